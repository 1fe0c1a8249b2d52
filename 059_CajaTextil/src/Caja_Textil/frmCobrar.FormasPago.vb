' Loads the payment methods from the FormasDePago table into touch-panel buttons, lets function
' keys pick among them, and checks a stored status for the current till. LoadPaymentMethods fills
' _paymentItems in query row order and captions each button F1, F2 and so on.
' HandleShortcutKeyDown relies on that same order, so F-key n selects the item at index n-1 and
' passes its Id and Nombre to SeleccionFPago. F12 finishes the sale instead, and button clicks go
' to botonBoton_Click.
Imports PanelTactil
Imports LocucionVoz
Imports Billing

Namespace Caja_Textil
Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form

    Private Sub HandleShortcutKeyDown(sender As Object, e As KeyEventArgs)

        ' Every key is marked as handled first, and only keys that reach Case Else are released
        ' again, so an F-key with no matching item is still swallowed.
        e.SuppressKeyPress = 1

        Select Case e.KeyValue

            Case Keys.F1
                ' Each F-key case checks that the list is long enough before indexing it, so on a
                ' till with three methods F4 to F11 do nothing.
                If _paymentItems.Count > 0 Then
                    ' The list holds Object, so .Valor is resolved by late binding at run time.
                    With CType(_paymentItems(0).Valor, GlobalState.PaymentMethod)
                        SeleccionFPago(.Id, .Nombre)
                    End With
                End If
            Case Keys.F2
                If _paymentItems.Count >= 2 Then
                    With CType(_paymentItems(1).Valor, GlobalState.PaymentMethod)
                        SeleccionFPago(.Id, .Nombre)
                    End With
                End If
            Case Keys.F3
                If _paymentItems.Count >= 3 Then
                    With CType(_paymentItems(2).Valor, GlobalState.PaymentMethod)
                        SeleccionFPago(.Id, .Nombre)
                    End With
                End If
            Case Keys.F4
                If _paymentItems.Count >= 4 Then
                    With CType(_paymentItems(3).Valor, GlobalState.PaymentMethod)
                        SeleccionFPago(.Id, .Nombre)
                    End With
                End If
            Case Keys.F5
                If _paymentItems.Count >= 5 Then
                    With CType(_paymentItems(4).Valor, GlobalState.PaymentMethod)
                        SeleccionFPago(.Id, .Nombre)
                    End With
                End If
            Case Keys.F6
                If _paymentItems.Count >= 6 Then
                    With CType(_paymentItems(5).Valor, GlobalState.PaymentMethod)
                        SeleccionFPago(.Id, .Nombre)
                    End With
                End If
            Case Keys.F7
                If _paymentItems.Count >= 7 Then
                    With CType(_paymentItems(6).Valor, GlobalState.PaymentMethod)
                        SeleccionFPago(.Id, .Nombre)
                    End With
                End If
            Case Keys.F8
                If _paymentItems.Count >= 8 Then
                    With CType(_paymentItems(7).Valor, GlobalState.PaymentMethod)
                        SeleccionFPago(.Id, .Nombre)
                    End With
                End If
            Case Keys.F9
                If _paymentItems.Count >= 9 Then
                    With CType(_paymentItems(8).Valor, GlobalState.PaymentMethod)
                        SeleccionFPago(.Id, .Nombre)
                    End With
                End If
            Case Keys.F10
                If _paymentItems.Count >= 10 Then
                    With CType(_paymentItems(9).Valor, GlobalState.PaymentMethod)
                        SeleccionFPago(.Id, .Nombre)
                    End With
                End If
            Case Keys.F11
                If _paymentItems.Count >= 11 Then
                    With CType(_paymentItems(10).Valor, GlobalState.PaymentMethod)
                        SeleccionFPago(.Id, .Nombre)
                    End With
                End If

            Case Keys.F12
                ' The click handler is called directly, with the button as sender and Nothing as
                ' its event args.
                cmdTerminarVenta_Click(cmdTerminarVenta, Nothing)

            Case Else
                e.SuppressKeyPress = 0

        End Select

    End Sub

    ''' <summary>
    ''' Returns True only when the Cajas row for codigoCaja exists and its fecha_cierre_caja is
    ''' exactly "-". A missing row or a null value gives False.
    ''' </summary>
    Private Function ReadFlagSetting() As Boolean

        ' Assigning 0 to a Boolean gives False, and the 1 below gives True.
        Dim intRet As Boolean = 0

        With GlobalState.Connection2.ConsultaBD_DataTableReader("SELECT fecha_cierre_caja FROM Cajas WHERE codigo_caja = " & codigoCaja)

            Try
            If .Read() Then
                If IsDBNull(.Item("fecha_cierre_caja")) = False Then
                    If .Item("fecha_cierre_caja") = "-" Then

                        intRet = 1

                    End If

                End If
            End If

            Finally
            ' The Finally block closes the reader even when reading or comparing throws.
            .Close()
            End Try
        End With

        Return intRet

    End Function

    ''' <summary>
    ''' Rebuilds _paymentItems from scratch on each call and then hands the whole list to
    ''' panelFormasPago.
    ''' </summary>
    Private Sub LoadPaymentMethods()

        Dim intCont As Integer = 1

        _paymentItems = New List(Of Object)

        Dim intColor As Integer = 0

        Dim strConsulta As String = "SELECT * FROM FormasDePago WHERE codigo_forma_pago > 1"

        ' When TimeoutSeconds is above 1, the query keeps only active rows and also leaves out
        ' codes 4 and 7. Otherwise every row with a code above 1 is listed, whether active or not.
        If GlobalState.TimeoutSeconds > 1 Then strConsulta = "SELECT * FROM FormasDePago WHERE codigo_forma_pago NOT IN ( 1, 4, 7 ) AND activo = 1"

        With GlobalState.Connection2.ConsultaBD_DataTableReader(strConsulta)

            Dim intIndice As Integer = 0

            While .Read

                ' The PaymentMethod is kept as the panel object's Objeto, and the F-key handler reads
                ' its Id and Nombre back from there.
                Dim fPago As New GlobalState.PaymentMethod(.Item("codigo_forma_pago").ToString, .Item("nombre_forma_pago").ToString, .Item("descripcion").ToString, .Item("PathImagen").ToString, .Item("fuente").ToString, True)

                Dim colorBack As Color

                If (.Item("BackColor").ToString.Length > 0) Then
                    ' The stored BackColor is read as an integer and its alpha is forced to 255.
                    ' For example, 16711680 has alpha 0 but becomes opaque red.
                    colorBack = Color.FromArgb(255, Color.FromArgb(CInt(.Item("BackColor"))))
                Else
                    ' Rows without a color cycle through five palette entries by row position, so
                    ' the sixth row gets index 0 again. intColor advances on every row, so a row
                    ' with its own color still uses up a palette slot.
                    intIndice = intColor Mod 5
                    colorBack = GlobalState.GetPanelColor(intIndice)
                End If

                ' intCont starts at 1, so the first row is captioned "F1 : " plus its Nombre.
                objFPago = GlobalState.CreatePanelObject(fPago, "F" & intCont & " : " & fPago.Nombre, CStr(IIf(IsDBNull(.Item("descripcion")), "", .Item("descripcion"))), GlobalState.BorderColor, GlobalState.SuccessColor, colorBack, "", True)
                ' Whether the image shows depends only on HasPendingCredit, and it is the same for
                ' every button.
                objFPago.MostrarImagen = (GlobalState.HasPendingCredit)

                intCont += 1

                AddHandler objFPago.ClickBoton, AddressOf botonBoton_Click

                _paymentItems.Add(objFPago)
                intColor += 1

            End While

            .Close()
        End With

        ' The panel shows the items in the same order the F-keys index them.
        panelFormasPago.MostrarLista(_paymentItems)

    End Sub

End Class
End Namespace
