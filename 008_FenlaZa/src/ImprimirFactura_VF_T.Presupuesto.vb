' Builds a printable budget for a vehicle sales invoice number and sends it to a local report.
' CrearPresupuesto reads the invoice header and customer, and takes extra contact data from
' CLIENTE_B when the customer has a positive proportion. It then turns each vehicle row of the
' invoice into one DatosListados and merges in branch texts held in class fields. Translated
' labels are added, and the list goes to listaResultado before MostrarReport renders
' DatosFacturasVT.rdlc. CogerComentario reads an invoice's Concepto text through the same
' connection.
Imports Microsoft.Reporting.WinForms

Partial Public Class ImprimirFactura_VF_T
    ''' <summary>
    ''' Every query and every label translation goes through this connection, so it must be assigned
    ''' before either method runs.
    ''' </summary>
    Dim conexion As ConexionNet
    ''' <summary>
    ''' The branch text fields below are only read in this file and are copied unchanged into every
    ''' report row, so they must hold their values before CrearPresupuesto is called.
    ''' </summary>
    Dim textoOtrasDatosFilial As String
    Dim textoFilialOrganizadora As String
    Dim textoPaisFilial As String
    Dim textoNombreFilial As String
    Dim textoCiutadFilial As String
    Dim textoContactoFilial As String
    Dim serieFactura As String
    Dim textoFilialColaboradora As String
    ''' <summary>
    ''' When True, rows carry the taxable base only; when False they carry base plus tax.
    ''' </summary>
    Dim mostrarDatosGestorCliente As Boolean

    ''' <summary>
    ''' If the header query finds no row, the date keeps its default value, transport is 0 and the
    ''' customer texts stay empty, but vehicle rows are still built.
    ''' </summary>
    Public Sub CrearPresupuesto(numero As Long)

        Dim lista As New List(Of DatosListados)

        Dim consulta As String = ""
        Dim dr As DataTableReader

        Dim fechaFactura As Date
        Dim transporteFactura As Double
        Dim textoPaisClienteFactura As String = ""
        Dim textoCiutadClienteFactura As String = ""
        Dim textoContactoClienteFactura As String = ""
        Dim textoEmailClienteFactura As String = ""
        Dim personaEncargadaClienteFactura As String = ""
        Dim gestoraClienteFactura As String = ""

        consulta = "SELECT * FROM FACTURAV_T JOIN clientes USING(idCliente) WHERE numero=" & numero
        dr = conexion.ConsultaBD_DataTableReader(consulta)
        If dr.Read Then
            fechaFactura = dr.Item("fecha")
            ' A null transport cost is read as 0 so it can be copied into the numeric report
            ' fields.
            If IsDBNull(dr("gastos_transporte")) Then
                transporteFactura = 0.0
            Else
                transporteFactura = dr("gastos_transporte")
            End If
            ' The date and transport are read before this point because dr is replaced here by the
            ' CLIENTE_B reader. With a proportion of 0 or less, the customer contact texts stay
            ' empty.
            If dr("porcentajeProporcionDelCliente") > 0 Then
                consulta = "SELECT * FROM CLIENTE_B WHERE CCAA='09' AND idCliente=" & dr("idCliente")
                dr = conexion.ConsultaBD_DataTableReader(consulta)
                If dr.Read Then
                    ' Holds the customer's name and first surname, which the report shows in
                    ' Texto6.
                    textoPaisClienteFactura = dr.Item("nombre") & " " & dr.Item("apellido1")
                    textoCiutadClienteFactura = IIf(IsDBNull(dr.Item("provincia")), "", dr.Item("provincia"))
                    textoContactoClienteFactura = IIf(IsDBNull(dr.Item("telefono")), "", dr.Item("telefono"))
                    textoEmailClienteFactura = IIf(IsDBNull(dr.Item("email")), "", dr.Item("email"))
                    personaEncargadaClienteFactura = IIf(IsDBNull(dr.Item("personaEncargada")), "", dr.Item("personaEncargada"))
                    gestoraClienteFactura = IIf(IsDBNull(dr.Item("gestora")), "", dr.Item("gestora"))
                End If
            End If
        End If


        ' Returns one row per vehicle tied to the invoice by serie and numero. The inner joins
        ' leave out lines with no matching vehicle or customer. IVA21_E adds the equivalence
        ' surcharge to the 21% tax.
        consulta = "SELECT  FACTURAST.numero, FACTURAST.idCliente,  FACTURAST.serie, FACTURAST.unidadesGasto, FACTURAST.importeEuros, facturast.porcentajeProporcionDelCliente, FACTURAST.tipoOperacion, " _
                  & "FacturasT.baseImponible21, FCLITEM, FCLDES, IVA_P, (FacturasT.IVA21_E + FacturasT.RecargoEquivalencia21_E) as IVA21_E,V.SERIE, V.EXPEDIENTE_NUMERO, V.VEHICULO_MATRICULA,V.VEHICULO_MODELO,C.COMENTARIO," _
                  & "V.MATRICULA_AUX, V.NUMERO as numVehiculo, V.ACRISTALAMIENTO, v.FECHA_FACTURA as fechaFacturaVehiculo, PermitirImprimirOrdenAjeno " _
                  & "FROM FACTURASV_T AS FACTURAST INNER JOIN VEHICULOS_T AS V ON (FACTURAST.SERIE=V.FCLSERIE and facturast.numero=V.FCLNUM) " _
                  & "INNER JOIN CLIENTES as c ON (FACTURAST.idCliente=C.idCliente) " _
                  & "WHERE FacturasT.NUMERO=" & numero
        dr = conexion.ConsultaBD_DataTableReader(consulta)
        Dim datosLis As DatosListados
        While dr.Read
            datosLis = New DatosListados()
            datosLis.Texto1 = textoFilialOrganizadora
            ' With colaboradora "A" and branch name "B" this gives "A - B". When colaboradora is
            ' empty, it gives just "B".
            datosLis.Texto2 = IIf(textoFilialColaboradora <> "", textoFilialColaboradora & " - " & textoNombreFilial, textoNombreFilial)

            datosLis.Texto20 = IIf(textoFilialColaboradora <> "", textoFilialColaboradora & " - ", "")
            datosLis.Texto3 = textoPaisFilial
            datosLis.Texto4 = textoCiutadFilial
            datosLis.Texto5 = textoContactoFilial
            datosLis.Texto6 = textoPaisClienteFactura
            ' The budget heading pairs the literal "Pres. " with the invoice series held in
            ' serieFactura.
            datosLis.Texto11 = "Pres. " & serieFactura
            datosLis.Texto12 = textoContactoClienteFactura
            datosLis.Texto13 = ""
            datosLis.Texto14 = textoCiutadClienteFactura
            datosLis.Texto15 = gestoraClienteFactura
            datosLis.Texto16 = textoEmailClienteFactura
            datosLis.Texto17 = personaEncargadaClienteFactura
            datosLis.Fecha1 = fechaFactura
            datosLis.Numerico1 = numero
            datosLis.Texto9 = dr.Item("tipoOperacion")
            datosLis.Numerico4 = dr.Item("unidadesGasto")
            datosLis.Numerico5 = transporteFactura
            datosLis.Numerico20 = dr.Item("numero")
            datosLis.Numerico21 = transporteFactura

            datosLis.Numerico3 = dr.Item("ACRISTALAMIENTO")
            If mostrarDatosGestorCliente Then
                datosLis.Numerico2 = dr.Item("baseImponible21")
                datosLis.Texto29 = ""
            Else
                ' Gross amount, for example a base of 100 plus an IVA21_E of 21 gives 121.
                datosLis.Numerico2 = dr.Item("baseImponible21") + dr.Item("IVA21_E")
                datosLis.Texto29 = ""
            End If

            datosLis.Numerico6 = dr.Item("FCLITEM")

            datosLis.Texto35 = textoOtrasDatosFilial
            lista.Add(datosLis)
        End While

        ' Labels are translated once per row, with 20 lookups each, so every row carries the same
        ' texts in the current language. Texto29 ends up as the translated TRANSPORTE label and
        ' replaces the empty value set above.
        For Each datosLis In lista
            datosLis.Texto27 = Principal.traducirTexto(conexion, "DESEMBOLSO")
            datosLis.Texto28 = Principal.traducirTexto(conexion, "DES MANIPULADO")
            datosLis.Texto29 = Principal.traducirTexto(conexion, "TRANSPORTE")
            datosLis.Texto30 = Principal.traducirTexto(conexion, "pres_impreso")
            datosLis.Texto31 = Principal.traducirTexto(conexion, "Sin Desembolsos")
            datosLis.Texto32 = Principal.traducirTexto(conexion, "pres_impreso2")
            datosLis.Texto33 = Principal.traducirTexto(conexion, "Suplido")

            datosLis.Texto21 = Principal.traducirTexto(conexion, "Pres. ")
            datosLis.Texto22 = Principal.traducirTexto(conexion, "PEDIDO")
            datosLis.Texto23 = Principal.traducirTexto(conexion, "Su Ref.")
            datosLis.Texto24 = Principal.traducirTexto(conexion, "Fra. ")
            datosLis.Texto44 = Principal.traducirTexto(conexion, "ESTADO")
            datosLis.Texto36 = Principal.traducirTexto(conexion, "EXPEDIENTE")
            datosLis.Texto37 = Principal.traducirTexto(conexion, "RECAMBIOS")
            datosLis.Texto38 = Principal.traducirTexto(conexion, "REFERENCIA")
            datosLis.Texto39 = Principal.traducirTexto(conexion, "DESCRIPCION")
            datosLis.Texto40 = Principal.traducirTexto(conexion, "PVP")
            datosLis.Texto41 = Principal.traducirTexto(conexion, "CANTIDAD")
            datosLis.Texto42 = Principal.traducirTexto(conexion, "P. VENTA")
            datosLis.Texto43 = Principal.traducirTexto(conexion, "TOTAL")
        Next

        ' The list must be placed in listaResultado before MostrarReport is called with the report
        ' definition.
        listaResultado = lista

        MostrarReport("DatosFacturasVT.rdlc")

    End Sub

    ''' <summary>
    ''' A tipo of "FacturasP" selects the Proveedor_TotalFactura column, and any other value keeps
    ''' Cliente_TotalFactura. Only Concepto is returned, as an empty string when no row matches or
    ''' the field is null.
    ''' </summary>
    Private Function CogerComentario(numero As Long, tipo As String) As String
        Dim resultado As String = ""
        Dim tipoClienteConsul As String = "Cliente"
        Dim consulta As String

        Select Case tipo
            Case "FacturasV"
                tipoClienteConsul = "Cliente"
            Case "FacturasP"
                tipoClienteConsul = "Proveedor"
        End Select
        consulta = "SELECT " & tipoClienteConsul & "_TotalFactura as total, c.* FROM FacturasV_T t JOIN Clientes c Using(IdCliente) WHERE numero=" & numero

        Dim dr As DataTableReader = conexion.ConsultaBD_DataTableReader(consulta)

        If dr.Read Then
            If Not IsDBNull(dr("Concepto")) Then
                resultado = dr("Concepto")
            End If
        End If

        Return resultado
    End Function
End Class
