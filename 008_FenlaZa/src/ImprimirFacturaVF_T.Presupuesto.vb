' Builds the printable rows for a budget-style invoice report from a single invoice code.
' CrearPresupuesto reads the company name, then the invoice header with the branch location and
' address, then one row per detail line. It fills each row with the header values, the values kept
' in this class's fields, and the line amounts. It also writes per-service discount totals to the
' local "sifact" table, can attach a QR image built from the invoice's qrverificacion column, and
' adds translated captions. It finally publishes the list in listaResultado and calls
' listadoPrecio("factura").
Partial Public Class ImprimirFacturaVF_T

    ''' <summary>
    ''' Main connection used for every read in CrearPresupuesto and passed to
    ''' ObtenerComprobanteFiscal and traducirTexto.
    ''' </summary>
    Dim con As ConexionNet
    ''' <summary>
    ''' Separate connection used only for the two resultcargos writes to the local "sifact" table.
    ''' </summary>
    Dim conLocal As ConexionNet
    Dim vProvincia As String
    Dim vAgente As String
    Dim vModoPago As String
    Dim vTelefonoCliente As String
    Dim vCodigoCliente As String
    Dim vDoCliente As String
    Dim vnumeroAsiento As String
    Dim vNombreCliente As String
    ''' <summary>
    ''' When False, the charge printed in Numerico2 has the line discount added back in; Numerico3
    ''' always carries the discount itself.
    ''' </summary>
    Dim visualizardescuento As Boolean
    Dim vConcepto As String
    ''' <summary>
    ''' When True, CrearPresupuesto reads qrverificacion and tries to attach a QR image path to
    ''' every row.
    ''' </summary>
    Dim parametroImagenBotones As Boolean

    ''' <summary>
    ''' numero is a Long and is concatenated straight into every WHERE clause, so only its digits
    ''' reach the SQL text.
    ''' </summary>
    Sub CrearPresupuesto(ByVal numero As Long)

        Dim lista As New List(Of DatosListados)

        ' Read once and copied into Texto7 of every detail row.
        Dim vComprobanteFactura As String = ObtenerComprobanteFiscal(con)

        Dim vSql As String = ""

        Dim Registro As DataTableReader
        Dim vFecha As Date
        Dim TextoCliente3 As String = ""
        ' Stays " - " when no row matches or every razonsocial is NULL.
        Dim vRazonSocial As String = " - "

        Dim vTotalDescuentos As Double

        ' Links company, series, branch and invoice so that only the company owning this invoice's
        ' series and branch is returned.
        vSql = "SELECT codigoempre, dbempresa.razonsocial, factura_puntoventa, emp.nombrecomercial, coddepartamento, codlocalidad, emp.codpostal, nit" &
        " From dbempresa INNER JOIN dbseries ON dbseries.empresa = dbempresa.id" &
        " INNER JOIN dbEmpreSucur As emp ON emp.codigoempre = dbempresa.codigo" &
        " INNER JOIN dbfactura ON(dbfactura.serie = dbseries.nombre And dbfactura.sucursal = emp.codigosucur) " &
        " WHERE dbfactura.codigo=" & numero

        Registro = con.ConsultaBD_DataTableReader(vSql)
        ' Each non-NULL razonsocial overwrites the previous one, so with several matches the last
        ' one read is used.
        While Registro.Read
            Dim datos As New DatosListados
            If Not IsDBNull(Registro("razonsocial")) Then
                vRazonSocial = Registro("razonsocial")
            End If
        End While

        Dim Texto20 As String = ""
        Dim Texto22 As String = ""
        Dim Texto24 As String = ""
        Dim Texto26 As String = ""
        Dim Texto29 As String = ""
        Dim Texto30 As String = ""
        Dim Texto31 As String = ""
        Dim Texto32 As String = ""
        Dim Texto33 As String = ""
        Dim Texto34 As String = ""
        Dim Texto35 As String = ""
        Dim Texto36 As String = ""

        vSql = "SELECT nit, dbempresa.do, razonsocial, direccion, dbclientes.telefonos, dbfactura.fechafactura, dbclientes.nombre, dbclientes.do," &
        " (SELECT MAX(descripcion) FROM dbvales WHERE codigo=dbfactura.codsifacturaproc) AS descripcion, dbclientes.direccion, dbSerie As Texto35," &
        " dbspro_facturascabecera.nombre AS fpago, dbemisores.nombre AS emisor," &
        " (SELECT MAX(coddepartamento) FROM dbEmpreSucur WHERE codigoempre=dbempresa.codigo AND codigosucur=dbfactura.sucursal) AS emp_codigodepartamento," &
        " (SELECT MAX(codlocalidad) FROM dbEmpreSucur WHERE codigoempre=dbempresa.codigo AND codigosucur=dbfactura.sucursal) AS emp_codigolocalidad" &
        " FROM dbfactura INNER JOIN dbclientes ON dbclientes.codigo = dbfactura.cliente" &
        " INNER JOIN dbspro_facturascabecera ON dbfactura.codsifacturaproc=dbspro_facturascabecera.codigo" &
        " INNER JOIN dbseries ON dbfactura.serie = dbseries.nombre" &
        " INNER JOIN dbempresa ON dbseries.empresa = dbempresa.id" &
        " INNER JOIN dbemisores ON dbemisores.codigo = dbfactura.codemisor" &
        " WHERE dbfactura.codigo=" & numero

        ' Only the first header row is read; if none exists vFecha keeps the default Date value
        ' and the branch texts stay empty.
        Registro = con.ConsultaBD_DataTableReader(vSql)
        If Registro.Read Then
            vFecha = Registro("fechafactura")
            ' A NULL importe counts as no discount; the value goes unchanged into Numerico21 of
            ' every row.
            If IsDBNull(Registro("importe")) Then
                vTotalDescuentos = 0
            Else
                vTotalDescuentos = Registro("importe")
            End If

            If Not IsDBNull(Registro("do")) Then
                TextoCliente3 = Registro("do")

                ' Removes dashes and spaces, e.g. "12-345 6" becomes "123456", before it is
                ' printed as Texto19.
                TextoCliente3 = Replace(TextoCliente3, "-", "")
                TextoCliente3 = Replace(TextoCliente3, " ", "")
            End If

            ' The location lookup runs only for a department code above zero; otherwise every
            ' branch text remains "".
            If Registro("emp_codigodepartamento") > 0 Then
                vSql = "SELECT nombre, ciudad FROM dbdepartamentos INNER JOIN dbciudades ON ruc=coddepartamento AND dbdepartamentos.codsifacturaproc=dbciudades.departamento" &
                    " WHERE dbciudades.codsifacturaproc=" & Registro("emp_codigolocalidad")
                ' Registro is replaced here, so every field read below comes from this location
                ' query, not from the header.
                Registro = con.ConsultaBD_DataTableReader(vSql)
                If Registro.Read Then
                    Texto20 = Registro("nombre") & " - " & Registro("ciudad") 'departamento - ciudad

                    Texto22 = IIf(IsDBNull(Registro("direccion")), "", Registro("direccion")) 'domicilio de la sucursal

                    Texto24 = IIf(IsDBNull(Registro("telefonos")), "", Registro("telefonos")) 'telefonos de la sucursal

                    Texto26 = IIf(IsDBNull(Registro("nombrecomercial")), "", Registro("nombrecomercial")) 'NOMBRE DE LA sucursal

                    Texto29 = IIf(IsDBNull(Registro("codsifacturaproc")), "", Registro("codsifacturaproc")) 'codigo de la sucursal

                    Texto30 = IIf(IsDBNull(Registro("codpostal")), "", Registro("codpostal"))
                    Texto31 = IIf(IsDBNull(Registro("email")), "", Registro("email"))
                    Texto32 = IIf(IsDBNull(Registro("web")), "", Registro("web"))
                    Texto36 = IIf(IsDBNull(Registro("correo")), "", Registro("correo"))
                    Texto34 = IIf(IsDBNull(Registro("numero")), "", Registro("numero"))
                    Texto35 = IIf(IsDBNull(Registro("barrio")), "", Registro("barrio"))
                    Texto33 = IIf(IsDBNull(Registro("referencia")), "", Registro("referencia"))

                    ' The email falls back to correo when the email column is empty or NULL.
                    If Texto31.Length = 0 Then Texto31 = Texto36
                    ' Appends the optional parts in order number, barrio, reference, e.g. "Calle
                    ' 1" with "45" and "Centro" gives "Calle 1 - 45 - Centro".
                    If Texto34.Length > 0 Then Texto22 = Texto22 & " - " & Texto34
                    If Texto35.Length > 0 Then Texto22 = Texto22 & " - " & Texto35
                    If Texto33.Length > 0 Then Texto22 = Texto22 & " - " & Texto33
                End If
            End If
        End If

        ' Maps each service code to the sum of its line discounts across all detail rows.
        Dim cantidadTipo As New Dictionary(Of Double, Double)

        ' The LEFT JOINs keep detail lines that have no balance record, and COALESCE turns their
        ' missing charge into 0.
        vSql = "SELECT dbatx.codsifact As item, numcuota As cantidad, dbatx.vencimiento As cuota, dbvales.grupoprov As unidadtexto," &
        " dbvales.descripcion As servicio, dbatx.codsifactserie As codservicio," &
         " COALESCE(dbsaldos_cobbrar.monto,0) As cargos, desclinea As descuento, dbatxlin.Orden As ordendetalle," &
         " dbatx.conceptomov AS tipo" &
         " FROM dbatx INNER JOIN dbatxlin ON dbatx.cod_proc=dbatxlin.cod_proc" &
         " LEFT JOIN dbsaldos_cobbrar ON((dbatxlin.referencia=dbsaldos_cobbrar.concepto OR dbatxlin.dbasientolin_sc=dbsaldos_cobbrar.codigo) AND dbatxlin.coddebito=dbsaldos_cobbrar.debito)" &
         " LEFT JOIN dbvales ON dbvales.codigo=dbsaldos_cobbrar.debito" &
            " WHERE 1=1 AND referencia=" & numero

        Registro = con.ConsultaBD_DataTableReader(vSql)
        ' Each detail line becomes one DatosListados row carrying copies of the header values, so
        ' a report can print the header from any row.
        While Registro.Read
            Dim datos As New DatosListados

            datos.Texto1 = vAgente

            ' With a name, gives "Nombre (C01)"; with an empty name, only the code "C01".
            datos.Texto2 = IIf(vNombreCliente <> "", vNombreCliente & " (" & vCodigoCliente & ")", vCodigoCliente)
            ' Holds only the name and the opening parenthesis, or "" when there is no name.
            datos.Texto20 = IIf(vNombreCliente <> "", vNombreCliente & " (", "")

            datos.Texto3 = vModoPago
            datos.Texto4 = vDoCliente
            datos.Texto5 = vTelefonoCliente
            datos.Texto6 = Texto20

            datos.Texto11 = "Valderel " & vnumeroAsiento

            datos.Texto12 = Texto24
            datos.Texto13 = ""
            datos.Texto14 = Texto22
            datos.Texto15 = Texto30
            datos.Texto16 = Texto26
            datos.Texto17 = Texto29

            datos.Fecha1 = vFecha
            datos.Numerico1 = numero

            datos.Texto9 = Registro("tipopres")

            datos.Numerico4 = Registro("cantidad")
            datos.Numerico5 = Registro("importe")
            datos.Numerico20 = Registro("ordendetalle")
            datos.Numerico21 = vTotalDescuentos

            datos.Numerico2 = Registro("cargos")
            ' Example: cargos 100 and descuento 10 give Numerico2 110 when discounts are hidden,
            ' and 100 when they are shown.
            If Not visualizardescuento Then datos.Numerico2 = Registro("cargos") + Registro("descuento")
            datos.Numerico3 = Registro("descuento")

            If visualizardescuento Then
                datos.Texto29 = ""
            Else
                datos.Texto29 = ""
            End If

            datos.Numerico6 = Registro("codservicio")

            datos.Texto35 = vProvincia

            datos.Texto7 = vComprobanteFactura

            datos.Texto8 = FormatoImporte(Registro("nit"), Registro("unidadtexto"))

            datos.Texto10 = Texto31
            datos.Texto18 = Texto32
            datos.Texto19 = TextoCliente3

            datos.Texto34 = vRazonSocial


            datos.Memo2 = vConcepto

            ' The first line of a service adds its key; later lines add to it, so discounts 2.5
            ' and 1.5 on service 7 give 4.
            If Not cantidadTipo.Keys.Contains(Registro("codservicio")) Then
                cantidadTipo.Add(Registro("codservicio"), Registro("descuento"))
            Else
                cantidadTipo(Registro("codservicio")) += Registro("descuento")

            End If


            lista.Add(datos)

        End While


        ' Published here and again after the captions are added, so listaResultado already holds
        ' the rows at this point.
        listaResultado = lista

        Dim query As String = ""
        query = ObtenerOrdenConsumo(numero, "")

        If query.Length > 0 Then
            ' Single quotes are doubled so the query text stays inside the SQL string literal.
            Dim resultado As Integer = conLocal.Update_BD_Local("sifact", "resultcargos='" & Replace(query, "'", "''") & "'", "", False, "", False, "", "", "", -1)
        End If

        If cantidadTipo.Count > 0 Then
            Dim array As String = ""

            ' Serialises the totals as consecutive pairs, e.g. services 7 and 9 with 4 and 0 give
            ' "(7,4)(9,0)".
            For Each key As KeyValuePair(Of Double, Double) In cantidadTipo
                array = array & "(" & key.Key & "," & key.Value & ")"

            Next

            ' Sends the same resultcargos assignment as the earlier call, and is made after it
            ' whenever both run.
            conLocal.Update_BD_Local("sifact", "resultcargos='" & array & "'", "", False, "", False, "", "", "", -1)
        End If

        Dim ImagenLogo As String = ""

        Dim vReader As DataTableReader

        If parametroImagenBotones = True Then
            ' Reads the whole invoice record only to get qrverificacion; a NULL value leaves
            ' ImagenLogo empty and skips the QR step.
            vReader = con.ConsultaBD_DataTableReader("SELECT  * FROM dbfactura WHERE codigo=" & numero)

            If vReader.Read Then
                ImagenLogo = IIf(IsDBNull(vReader("qrverificacion")), "", vReader("qrverificacion"))

            End If
            vReader.Close()

            Dim Escala As Single = 30
            Dim value As String = ImagenLogo

            If value.Length > 0 Then

                Dim backColor As Integer = System.Drawing.Color.FromArgb(255, 255, 255, 255).ToArgb
                Dim foreColor As Integer = System.Drawing.Color.FromArgb(255, 0, 0, 0).ToArgb

                ' Byte mode with UTF-8 text, scale 3, version 0, and black on white.
                Dim QRC As ThoughtWorks.QRCode.Codec.QRCodeEncoder = New ThoughtWorks.QRCode.Codec.QRCodeEncoder
                QRC.QRCodeEncodeMode = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE
                QRC.QRCodeScale = Int32.Parse(3)
                QRC.QRCodeVersion = 0
                QRC.QRCodeBackgroundColor = Color.FromArgb(backColor)
                QRC.QRCodeForegroundColor = Color.FromArgb(foreColor)

                Try
                    ' Using disposes the bitmap once it is saved as imgqr.png in the application's
                    ' startup folder.
                    Using imagenQr As Image = QRC.Encode(value, System.Text.Encoding.UTF8)
                    Escala = imagenQr.Height
                    imagenQr.Save(Application.StartupPath & "\imgqr.png", System.Drawing.Imaging.ImageFormat.Png)
                    End Using

                    ' Rows receive the file path only after the save succeeds; any exception is
                    ' swallowed and leaves Texto26 untouched.
                    For Each dato As DatosListados In lista
                        dato.Texto26 = Application.StartupPath & "\imgqr.png"
                    Next

                Catch ex As Exception

                End Try


            End If
        End If

        ' Caption keys go through traducirTexto once per row; these assignments replace the
        ' Texto29 set in the detail loop.
        For Each dato As DatosListados In lista
            dato.Texto27 = traducirTexto(con, "Cigla")
            dato.Texto28 = traducirTexto(con, "REgistro cliente")
            dato.Texto29 = traducirTexto(con, "Cliente")

            dato.Texto30 = traducirTexto(con, "Cta cte#")

            dato.Texto31 = traducirTexto(con, "Comprobante")
            dato.Texto32 = traducirTexto(con, "Valderel")
            dato.Texto33 = traducirTexto(con, "Fecha Venta")


            dato.Texto21 = traducirTexto(con, "No Consumer Socio")
            dato.Texto22 = traducirTexto(con, "Sucursal")
            dato.Texto23 = traducirTexto(con, "Farma")
            dato.Texto24 = traducirTexto(con, "Sanatorio")

            dato.Texto44 = traducirTexto(con, "Artiuclo")

            dato.Texto36 = traducirTexto(con, "iVA")
            dato.Texto37 = traducirTexto(con, "Cantidad")


            dato.Texto38 = traducirTexto(con, "Precio")
            dato.Texto39 = traducirTexto(con, "Total US$")
            dato.Texto40 = traducirTexto(con, "Concepto de la factura")

            dato.Texto41 = traducirTexto(con, "Total de la factura")

            dato.Texto42 = traducirTexto(con, "Pagado con")
            dato.Texto43 = traducirTexto(con, " Interesse por atraso")

        Next


        ' The final list, now with captions and the optional QR path, is published before
        ' listadoPrecio("factura") runs.
        listaResultado = lista

        listadoPrecio("factura")

    End Sub

End Class
