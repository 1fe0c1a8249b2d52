' Drains and listens for print orders kept in Firebase under the path imprimir/{branch}/{second
' key}. MonitorComandasPendientes reads every child at that path, hands each payload to a
' ProcesarComanda, and deletes the child once the processor is built. It repeats until a pass
' deletes nothing. PonerEscuchadorFireBase subscribes to the same path shape, with the second
' segment built from the database name, and routes each change to ListenerContext.OnValueAdded.
Imports System.Data.SqlClient
Imports ConexionAndroid
Imports FireSharp
Imports FireSharp.Response
Imports Newtonsoft.Json.Linq

Partial Public Class frmCaja
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True if at least one record was processed and deleted in any pass, and False if
    ''' nothing was pending or readable.
    ''' </summary>
    Private Async Function MonitorComandasPendientes(branchId As String, cashRegisterId As String) As Task(Of Boolean)
        Dim hasProcessed As Boolean = False

        Do
            Dim response = Await _firebaseClient.GetAsync(String.Format("imprimir/{0}/{1}", branchId, cashRegisterId))

            Dim responseBody = If(response?.Body, "")

            ' An absent node comes back as the JSON text null, so this means there is nothing to
            ' print.
            If String.IsNullOrWhiteSpace(responseBody) OrElse responseBody = "null" Then
                Return hasProcessed
            End If

            Dim parsedBody As JObject = Nothing

            ' Any body that is not a JSON object, such as an array, ends the method with the
            ' result gathered so far.
            Try
                parsedBody = JObject.Parse(responseBody)
            Catch
                Return hasProcessed
            End Try


            Dim records As New List(Of OrderRecord)

            For Each currentProperty In parsedBody.Properties()

                ' A record without ts keeps Long.MaxValue and sorts last. A ts that fails TryParse
                ' is set to 0 and sorts first.
                Dim record As New OrderRecord With {.key = currentProperty.Name, .datos = Nothing, .ts = Long.MaxValue}
                Dim tokenValue = currentProperty.Value

                If tokenValue.Type = JTokenType.Object Then
                    If tokenValue("datos") IsNot Nothing Then
                        record.datos = CStr(tokenValue("datos"))
                    End If
                    If tokenValue("ts") IsNot Nothing Then
                        Long.TryParse(tokenValue("ts").ToString, record.ts)
                    End If
                ElseIf tokenValue.Type = JTokenType.String Then
                    record.datos = CStr(tokenValue)
                End If

                ' Children of other token types, or with empty datos, are skipped and stay in
                ' Firebase.
                If Not String.IsNullOrWhiteSpace(record.datos) Then
                    records.Add(record)
                End If

            Next

            If records.Count = 0 Then Return hasProcessed

            ' Example: {b:{ts:5}, a:{ts:5}, c:"x"} orders as a, b, c, with c last because it has
            ' Long.MaxValue.
            records = records.OrderBy(Function(sss) sss.ts).ThenBy(Function(sss) sss.key, StringComparer.Ordinal).ToList

            Dim processedCount = 0

            For Each currentRecord In records
                Dim processorCreated As Boolean = False
                ' If the constructor throws, the node is kept and read again on the next pass or
                ' call.
                Try
                    Dim processor As New ProcesarComanda(App.CashDeskHelpers.Connection2, App.CashDeskHelpers.BranchCode, App.CashDeskHelpers.LicenseSerial, currentRecord.datos)
                    processorCreated = True
                Catch
                    processorCreated = False
                End Try

                If processorCreated Then
                    Try
                        ' Deletion happens only after the processor was built. A failed delete
                        ' leaves the node in place and does not count as processed.
                        Await FuncionesFirebase.BorrarDatos(String.Format("imprimir/{0}/{1}/{2}", branchId, cashRegisterId, currentRecord.key))
                        processedCount += 1
                        hasProcessed = True
                    Catch
                    End Try

                End If
            Next

            If processedCount = 0 Then Return hasProcessed

            ' A productive pass rereads the path so that orders added meanwhile are also drained.
            Await Task.Delay(50)
        Loop
    End Function


    Private Async Sub PonerEscuchadorFireBase(branchId As String)

        Dim context As New ListenerContext
        context.Form = Me
        context.FirebasePath = branchId

        Dim statusText = ""

        ' If no case matches, statusText stays empty and UserKey is only the suffix.
        Select Case _databaseName
            Case App.StringTable.GetText(24410)
                statusText = App.StringTable.GetText(26513)
            Case App.StringTable.GetText(24437)
                statusText = App.StringTable.GetText(26534)
            Case App.StringTable.GetText(24460)
                statusText = App.StringTable.GetText(26555)
            Case App.StringTable.GetText(24477)
                statusText = App.StringTable.GetText(26576)
            Case App.StringTable.GetText(24500)
                statusText = App.StringTable.GetText(26597)
            Case App.StringTable.GetText(24519)
                statusText = App.StringTable.GetText(26618)
            Case App.StringTable.GetText(24532)
                statusText = App.StringTable.GetText(26639)
            Case App.StringTable.GetText(24563)
                statusText = App.StringTable.GetText(26660)
            Case App.StringTable.GetText(24584)
                statusText = App.StringTable.GetText(26681)
        End Select

        context.UserKey = statusText & App.StringTable.GetText(123274)

        Try
            ' On failure the message is shown and _eventStream keeps its previous value.
            _eventStream = Await _firebaseClient.OnAsync(String.Format("imprimir/{0}/{1}", context.FirebasePath, context.UserKey), AddressOf context.OnValueAdded, Nothing, Nothing, Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub


End Class
