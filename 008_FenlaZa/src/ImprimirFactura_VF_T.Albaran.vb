' Builds the data rows for a printed delivery-note style report from three database queries, then
' opens the report. CrearAlbaran reads a header record by number and, when one of its columns is
' above zero, a client company record. It then turns each line record into one DatosListados row.
' Each row also carries the issuing company, client and header values, plus translated labels.
' CrearAlbaran reads the class fields but does not assign them, so they need values before it is
' called.
Partial Public Class ImprimirFactura_VF_T

    ''' <summary>
    ''' Every query and every label translation in CrearAlbaran goes through this connection.
    ''' </summary>
    Dim conAdoGeneral As ConexionNet
    Dim usuario As String
    Dim nombreEmpresaSeleccionada As String
    Dim telefonosEmpresaSeleccionada As String
    Dim direccionEmpresaSeleccionada As String
    Dim cif As String
    Dim comercial As String
    Dim cp As String
    Dim nombreComercialEmpresaSeleccionada As String
    ''' <summary>
    ''' Picks which of two texts CrearAlbaran writes into Texto29 while building each row.
    ''' </summary>
    Dim agruparTotalesPorIva As Boolean

    ''' <summary>
    ''' Builds the report rows for the record identified by numero, stores them in listaResultado
    ''' and opens the report.
    ''' </summary>
    Sub CrearAlbaran(numero As Long)
        Dim listaResult As New List(Of DatosListados)
        Dim cfiscal As String
        ' Fetched once and copied into Texto7 of every row.
        cfiscal = Principal.ObtenerComprobanteFiscal(conAdoGeneral)
        Dim strSelect As String = ""
        Dim rd As DataTableReader
        Dim fechaFactura As Date
        Dim importeEntregado As Double
        Dim nombreEmpresaCliente As String = ""
        Dim direccionEmpresaCliente As String = ""
        Dim telefonosEmpresaCliente As String = ""
        Dim cifCliente As String = ""
        Dim numeroCuenta As String = ""
        Dim ccc As String = ""
        Dim iban As String = ""
        Dim swift As String = ""

        ' The query text is the ObtenerCadena value with numero appended. If no record matches,
        ' fechaFactura keeps the default Date, importeEntregado stays 0 and all client strings
        ' stay empty.
        strSelect = mLenTexContadoDcha.ObtenerCadena(93905) & numero
        rd = conAdoGeneral.ConsultaBD_DataTableReader(strSelect)
        If rd.Read Then
            fechaFactura = rd.Item(mLenTexContadoDcha.ObtenerCadena(9691))
            ' A null amount is stored as 0, so Numerico21 always holds a number.
            If IsDBNull(rd.Item(mLenTexContadoDcha.ObtenerCadena(12858))) Then
                importeEntregado = 0
            Else
                importeEntregado = rd.Item(mLenTexContadoDcha.ObtenerCadena(12858))
            End If
            'Comprobamos que existan los datos de empresa del cliente
            If rd.Item(mLenTexContadoDcha.ObtenerCadena(48790)) > 0 Then
                ' The second query is keyed by a column of the header row. Reassigning rd abandons
                ' the header reader, which is why the date and amount are read before this line.
                strSelect = mLenTexContadoDcha.ObtenerCadena(115628) & rd.Item(mLenTexContadoDcha.ObtenerCadena(9702))
                rd = conAdoGeneral.ConsultaBD_DataTableReader(strSelect)
                If rd.Read Then
                    ' Joins two columns with a separator text between them into one display name.
                    nombreEmpresaCliente = rd.Item(mLenTexContadoDcha.ObtenerCadena(11777)) & mLenTexContadoDcha.ObtenerCadena(11713) & rd.Item(mLenTexContadoDcha.ObtenerCadena(14911))
                    ' Each optional client column becomes "" when it is DBNull, so the row fields
                    ' receive strings instead of DBNull.
                    direccionEmpresaCliente = IIf(IsDBNull(rd.Item(mLenTexContadoDcha.ObtenerCadena(14954))), "", rd.Item(mLenTexContadoDcha.ObtenerCadena(14954)))
                    telefonosEmpresaCliente = IIf(IsDBNull(rd.Item(mLenTexContadoDcha.ObtenerCadena(14904))), "", rd.Item(mLenTexContadoDcha.ObtenerCadena(14904)))
                    cifCliente = IIf(IsDBNull(rd.Item(mLenTexContadoDcha.ObtenerCadena(16869))), "", rd.Item(mLenTexContadoDcha.ObtenerCadena(16869)))
                    numeroCuenta = IIf(IsDBNull(rd.Item(mLenTexContadoDcha.ObtenerCadena(16888))), "", rd.Item(mLenTexContadoDcha.ObtenerCadena(16888)))
                    ccc = IIf(IsDBNull(rd.Item(mLenTexContadoDcha.ObtenerCadena(14949))), "", rd.Item(mLenTexContadoDcha.ObtenerCadena(14949)))
                    iban = IIf(IsDBNull(rd.Item(mLenTexContadoDcha.ObtenerCadena(14930))), "", rd.Item(mLenTexContadoDcha.ObtenerCadena(14930)))
                    swift = IIf(IsDBNull(rd.Item(mLenTexContadoDcha.ObtenerCadena(94614))), "", rd.Item(mLenTexContadoDcha.ObtenerCadena(94614)))

                End If
            End If
        End If

        ' The third query returns the line records. Each record becomes one row; if there are
        ' none, the list stays empty but the report is still opened.
        strSelect = mLenTexContadoDcha.ObtenerCadena(94641) & numero
        rd = conAdoGeneral.ConsultaBD_DataTableReader(strSelect)
        Do While rd.Read
            Dim rfila As New DatosListados()
            rfila.Texto1 = nombreEmpresaSeleccionada
            ' When there is a commercial name, it is prefixed with a separator text. For example,
            ' with an empty commercial name, Texto2 is just the address.
            rfila.Texto2 = IIf(nombreComercialEmpresaSeleccionada <> "", nombreComercialEmpresaSeleccionada & mLenTexContadoDcha.ObtenerCadena(91552) & direccionEmpresaSeleccionada, direccionEmpresaSeleccionada)
            ' Falls back to a fixed text when there is no commercial name.
            rfila.Texto20 = IIf(nombreComercialEmpresaSeleccionada <> "", nombreComercialEmpresaSeleccionada & mLenTexContadoDcha.ObtenerCadena(91552), mLenTexContadoDcha.ObtenerCadena(91557))
            rfila.Texto3 = telefonosEmpresaSeleccionada
            rfila.Texto4 = comercial
            rfila.Texto5 = cif
            rfila.Texto6 = nombreEmpresaCliente
            rfila.Texto11 = mLenTexContadoDcha.ObtenerCadena(91570) & cp
            rfila.Texto12 = telefonosEmpresaCliente
            rfila.Texto13 = mLenTexContadoDcha.ObtenerCadena(37723)
            rfila.Texto14 = direccionEmpresaCliente
            rfila.Texto15 = ccc
            rfila.Texto16 = cifCliente
            rfila.Texto17 = numeroCuenta
            rfila.Fecha1 = fechaFactura
            rfila.Numerico1 = numero
            ' Unlike the client columns above, these line columns are assigned without a DBNull
            ' check.
            rfila.Texto9 = rd.Item(mLenTexContadoDcha.ObtenerCadena(57598))
            rfila.Numerico4 = rd.Item(mLenTexContadoDcha.ObtenerCadena(14986))
            rfila.Numerico5 = rd.Item(mLenTexContadoDcha.ObtenerCadena(12858))
            rfila.Numerico20 = rd.Item(mLenTexContadoDcha.ObtenerCadena(15020))
            rfila.Numerico21 = importeEntregado
            rfila.Numerico2 = rd.Item(mLenTexContadoDcha.ObtenerCadena(91581))
            rfila.Numerico3 = rd.Item(mLenTexContadoDcha.ObtenerCadena(9761))
            ' The flag only decides which text goes into Texto29 for this row.
            If agruparTotalesPorIva Then
                rfila.Texto29 = mLenTexContadoDcha.ObtenerCadena(91594)
            Else
                rfila.Texto29 = mLenTexContadoDcha.ObtenerCadena(91619)
            End If
            rfila.Numerico6 = rd.Item(mLenTexContadoDcha.ObtenerCadena(13673))
            rfila.Texto35 = usuario
            rfila.Texto7 = cfiscal
            ' Texto8 is the result of IngSalSing applied to two columns of the current line
            ' record.
            rfila.Texto8 = IngSalSing(rd.Item(mLenTexContadoDcha.ObtenerCadena(14973)), rd.Item(mLenTexContadoDcha.ObtenerCadena(57577)))
            rfila.Texto10 = iban
            rfila.Texto18 = swift
            listaResult.Add(rfila)
        Loop
        ' A second pass sets the label texts. Every row receives the same twenty translated
        ' strings, and each one costs a translation call per row.
        For Each rfila1 As DatosListados In listaResult
            rfila1.Texto27 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(32690))
            rfila1.Texto28 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(32703))
            rfila1.Texto29 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(27509))
            rfila1.Texto30 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(115052))
            rfila1.Texto31 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(32741))
            rfila1.Texto32 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(115059))
            rfila1.Texto33 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(32752))
            rfila1.Texto21 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(115078))
            rfila1.Texto22 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(59399))
            rfila1.Texto23 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(115109))
            rfila1.Texto24 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(37475))
            rfila1.Texto44 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(27448))
            rfila1.Texto36 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(32786))
            rfila1.Texto37 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(27391))
            rfila1.Texto38 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(27408))
            rfila1.Texto39 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(27429))
            rfila1.Texto40 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(32813))
            rfila1.Texto41 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(115138))
            rfila1.Texto42 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(32831))
            rfila1.Texto43 = Principal.traducirTexto(conAdoGeneral, mLenTexContadoDcha.ObtenerCadena(32852))
        Next
        ' The list is assigned before AbrirInforme is called, so the report opens with the rows
        ' built here.
        listaResultado = listaResult

        AbrirInforme(mLenTexContadoDcha.ObtenerCadena(94752))
    End Sub


End Class
