' Gathers pending invoice records from the local database, loads the XML files already saved for
' them under Facturas_enviadas, and sends them in up to three batches (altas, modificaciones,
' anulaciones) through ComunicacionLROE. The constructor stores the connection, sets the shared
' Principal.tipo_programa from the database name and fixes the test flag. Enviar then calls
' ObtenerEmisor, which fills the company and certificate fields. Next it picks one loader by
' tipo_programa; the loader fills the three DataTables. Finally it calls the matching send routine
' for each table with rows, which saves request and response XML under date-based names and marks
' records with estado_registro 'P' when a response comes back.
Imports System.Data.OleDb
Imports System.IO
Imports System.Xml

Public Class GenerarLROE
    ''' <summary>
    ''' Set once in the constructor from ServidorPruebas and passed unchanged to every EnvioDatosWR
    ''' call.
    ''' </summary>
    Dim pruebasAEAT As Boolean = False
    ''' <summary>
    ''' Filled by ObtenerEmisor from the nombre_comercial column, not from cif; Enviar only compares
    ''' it with the exact value "E".
    ''' </summary>
    Private NIF_empresa As String = ""
    Private codEje As String = ""
    ''' <summary>
    ''' Together with Facturas_enviadas, gives the certificate path passed to EnvioDatosWR. It stays
    ''' Nothing if ObtenerEmisor finds no company row.
    ''' </summary>
    Private referenciaCertificado As String
    Private serieCertificado As String
    ''' <summary>
    ''' Read from the poblacion column of empresas, the same value given to the emitter as its town.
    ''' </summary>
    Private codigoEmisor As String = ""
    ''' <summary>
    ''' Copied into the CodFacturae column of every queued row, so all rows of a run carry the same
    ''' value.
    ''' </summary>
    Private codEmp As String = ""
    Private conexionBD As ConexionNet


    ''' <summary>
    ''' Each DataSet receives exactly one table named "Facturae" from a loader routine. The schema
    ''' classes get the DataSet, while Enviar tests the matching DataTable for rows. A second loader
    ''' call on the same instance throws DuplicateNameException, so Enviar can run only once per
    ''' object.
    ''' </summary>
    Dim dtComprobantes As New DataSet
    ''' <summary>
    ''' Empty until a loader replaces it with the table it adds to dtComprobantes, so Rows.Count is
    ''' 0 if no loader ran.
    ''' </summary>
    Dim dtComprobantes_Alta As New DataTable
    Dim dtComprobantes_Anulacion As New DataSet
    Dim dtComprobantes_Anulaciones As New DataTable
    Dim dtComprobantes_Modificacion As New DataSet
    Dim dtComprobantes_Modificaciones As New DataTable

    ''' <summary>
    ''' conexionBD must be assigned first, because obtenerNombreBD reads its DataSource and
    ''' ConnectionString.
    ''' </summary>
    Sub New(ByVal _bd As ConexionNet)

        conexionBD = _bd

        'coge el codigo de la empresa sobre el nombre de la base de datos, esto servira para leer el archivo de configuracion
        Principal.tipo_programa = obtenerNombreBD()
        ' Evaluated once here; later changes to the configuration do not affect this instance.
        pruebasAEAT = ServidorPruebas(conexionBD)

    End Sub
    ''' <summary>
    ''' Takes the data source file name up to its first dot, so a DataSource of "C:\datos\Zizur.mdb"
    ''' gives "zizur". When the connection string contains "usr_dtos" or "testprueba" in any case,
    ''' the Database property is used instead. The result is always lower case, which Enviar relies
    ''' on when it matches substrings.
    ''' </summary>
    Public Function obtenerNombreBD() As String
        Dim nombre As String = ""

        nombre = Split(Path.GetFileName(conexionBD._conexion.DataSource), ".")(0)
        If LCase(conexionBD._conexion.ConnectionString).Contains("usr_dtos") Or LCase(conexionBD._conexion.ConnectionString).Contains("testprueba") Then
            nombre = conexionBD._conexion.Database
        End If

        Return LCase(nombre)
    End Function
    ''' <summary>
    ''' Nothing is loaded or sent without an internet connection; the user only sees a message box
    ''' and all records keep their state for a later run.
    ''' </summary>
    Public Sub Enviar()
        If TieneConexionAInternet() Then
            ' Must run before the loaders, because they copy codEmp into each row, and before the
            ' sends, which use the certificate fields and codigoEmisor. It returns Nothing when
            ' empresas has no rows.
            Dim emisor As EmisorPV = ObtenerEmisor()

            ' Matching is by substring and the first group wins, so a name containing both "irun"
            ' and "sestao" goes to EnvioAutomaticoTicketbai. Any name that matches neither group
            ' falls through to the tpv loader.
            If Principal.tipo_programa.ToLower.Contains("madrid") Or Principal.tipo_programa.ToLower.Contains("zizur") Or Principal.tipo_programa.ToLower.Contains("irun") Then
                EnvioAutomaticoTicketbai()
            ElseIf Principal.tipo_programa.ToLower.Contains("sestao") Or Principal.tipo_programa.ToLower.Contains("berriz") Or Principal.tipo_programa.ToLower.Contains("elorrio") Then
                EnvioAutomaticoTicketbai_Facturacion()
            Else
                EnvioAutomaticoTicketbai_tpv()
            End If

            ' An empty NIF_empresa, or any value other than exactly "E", keeps "Suministro" with
            ' esEmpresa False.
            Dim opcion As String = "Suministro"
            Dim esEmpresa As Boolean = False
            If NIF_empresa.Length > 0 Then
                If NIF_empresa = "E" Then
                    opcion = "SuministroE"
                    esEmpresa = True
                End If
            End If

            ' Sends run in the fixed order altas, modificaciones, anulaciones, and each is skipped
            ' when its table is empty. There is no handler here, so an exception in one send stops
            ' the ones after it.
            If dtComprobantes_Alta.Rows.Count > 0 Then EnviarAlta(emisor, opcion, esEmpresa)

            If dtComprobantes_Modificaciones.Rows.Count > 0 Then EnviarModificacion(emisor, opcion, esEmpresa)


            If dtComprobantes_Anulaciones.Rows.Count > 0 Then EnviarAnulaciones(emisor, opcion, esEmpresa)

        Else
            Dim result As MsgBoxResult = MsgBox("No se ha podido enviar el mensaje hay que verificar la conexion a internet", MsgBoxStyle.Information, "FacturaLUX")
        End If

    End Sub

    ''' <summary>
    ''' Builds one XML for every row in dtComprobantes and saves it locally. It sends the XML and,
    ''' only when a response object comes back, saves the response and marks the facturae records as
    ''' sent.
    ''' </summary>
    Public Sub EnviarAlta(emisor As EmisorPV, modelo As String, esEmpresa As Boolean)
        ' The year passed is the current year at send time, not a value read from the records.
        Dim esquemaFactura As New EsquemaLROE(emisor, dtComprobantes, modelo, "", "1.1", "", "", Now.Year, esEmpresa)
        Dim xmlFactura As XmlDocument
        xmlFactura = esquemaFactura.CreaXMLFacturaElectronica

        'guardamos el xml
        Dim path_factura As String = Application.StartupPath & "\Facturas_enviadas\" & Now.Day & "_" & Now.Month & "_" & Now.Year & "_correcto.xml"

        ' If today's file exists, fallback names take the form D_M_Y__1.xml, D_M_Y__2.xml. These
        ' have a double underscore, because the prefix already ends in "_", and they drop the
        ' _correcto suffix.
        If IO.File.Exists(path_factura) Then
            'buscamos otro archivo disponible

            Dim path As String = Application.StartupPath & "\Facturas_enviadas\" & Now.Day & "_" & Now.Month & "_" & Now.Year & "_"

            ' The Do...Loop While tries suffix 1 first and keeps incrementing until a name is
            ' free; if 1 and 2 exist, the file gets 3.
            Dim i As Integer = 1
            Do
                path_factura = path & "_" & i & ".xml"
                i += 1
            Loop While IO.File.Exists(path_factura)
        End If

        ' The saved file keeps the XML exactly as built.
        xmlFactura.Save(path_factura)
        ' The send receives only this string, so later changes to xmlFactura have no effect on
        ' what is transmitted.
        Dim comprobanteXml As New RecepcionPV
        ' The text that is sent is the document's markup with surrounding whitespace trimmed.
        comprobanteXml.comprobanteXml = xmlFactura.OuterXml.Trim
        xmlFactura = Nothing
        Dim codigoErrorEnvio As String = ""


        Dim comunicacion As New ComunicacionLROE
        ' If referenciaCertificado is empty, the path is just the Facturas_enviadas folder
        ' followed by a backslash.
        Dim path_certificado As String = Application.StartupPath & "\Facturas_enviadas\" & referenciaCertificado

        ' The outcome is read back only through comunicacion.xmlRespuesta; no return value is
        ' checked.
        comunicacion.EnvioDatosWR(path_certificado, serieCertificado, comprobanteXml, pruebasAEAT, codigoEmisor, emisor, esEmpresa)

        ' Without a response, nothing is saved or updated. The records keep estado_registro '' and
        ' are selected again by the loaders on the next run.
        If IsNothing(comunicacion.xmlRespuesta) = False Then
            path_factura = Application.StartupPath & "\Facturas_enviadas\" & Now.Day & "_" & Now.Month & "_" & Now.Year & "_Respuesta.xml"

            'buscamos otro archivo disponible
            If IO.File.Exists(path_factura) Then
                Dim path As String = Application.StartupPath & "\Facturas_enviadas\" & Now.Day & "_" & Now.Month & "_" & Now.Year & "_Respuesta"
                'buscamos el archivo maximo


                Dim pos As Integer = 1

                ' path_factura exists on entry, so this pre-tested loop always runs at least once.
                ' The first fallback is D_M_Y_Respuesta_1.xml, and it advances until a free name
                ' is found.
                Do While IO.File.Exists(path_factura)
                    path_factura = path & "_" & pos & ".xml"
                    pos += 1
                Loop

            End If

            comunicacion.xmlRespuesta.Save(path_factura)

            Dim codEnvio As String = ""

            Dim valoresActualizarBD As String = ""
            ' codEnvio is always empty here, so tipo_factura is set to ''. Besides that, the
            ' update sets tipo_operacion 'A', estado_registro 'P', an empty cod_tipo_registro and
            ' correo_enviado false.
            valoresActualizarBD = " tipo_operacion = 'A', estado_registro='P', cod_tipo_registro='',"
            valoresActualizarBD += " tipo_factura = '" & codEnvio & "', correo_enviado = false"
            Dim fechaEnvio As String = ""


            ' The argument passed in the position that EnviarModificacion uses for a filter on
            ' facturas_simplificadas is an empty fechaEnvio here.
            Me.conexionBD.Update_BD_Local("facturae", valoresActualizarBD, "", False, fechaEnvio, False, "", "", "", -1)

            conexionBD.GrabacionBD("Envio de facturas")

        End If
    End Sub
    ''' <summary>
    ''' Same flow as EnviarAlta, but it uses dtComprobantes_Modificacion and the "_Modificacion"
    ''' file prefixes. It also marks rows in both facturae and facturas_simplificadas.
    ''' </summary>
    Public Sub EnviarModificacion(emisor As EmisorPV, modelo As String, esEmpresa As Boolean)
        Dim esquemaFacturaModificada As New EsquemaModificacionLROE(emisor, dtComprobantes_Modificacion, modelo, "", "1.1", "", "", Now.Year, esEmpresa)
        Dim xmlFactura As XmlDocument

        xmlFactura = esquemaFacturaModificada.CreaXMLFacturaElectronica

        'guardamos el xml
        Dim path_factura As String = Application.StartupPath & "\Facturas_enviadas\" & Now.Day & "_" & Now.Month & "_" & Now.Year & "_Modificacion_correcto.xml"

        If IO.File.Exists(path_factura) Then
            'buscamos otro archivo disponible

            Dim path As String = Application.StartupPath & "\Facturas_enviadas\" & Now.Day & "_" & Now.Month & "_" & Now.Year & "_Modificacion"

            ' Fallbacks are D_M_Y_Modificacion_1.xml, _2 and so on, without the _correcto suffix
            ' that the first name carries.
            Dim i As Integer = 1
            Do
                path_factura = path & "_" & i & ".xml"
                i += 1
            Loop While IO.File.Exists(path_factura)
        End If

        xmlFactura.Save(path_factura)

        Dim comprobanteXml As New RecepcionPV

        comprobanteXml.comprobanteXml = xmlFactura.OuterXml.Trim
        xmlFactura = Nothing
        Dim codigoErrorEnvio As String = ""

        Dim comunicacion As New ComunicacionLROE
        Dim path_certificado As String = Application.StartupPath & "\Facturas_enviadas\" & referenciaCertificado

        comunicacion.EnvioDatosWR(path_certificado, serieCertificado, comprobanteXml, pruebasAEAT, codigoEmisor, emisor, esEmpresa)

        If IsNothing(comunicacion.xmlRespuesta) = False Then
            'cogemos la respuesta buena
            'guardamos el xml
            path_factura = Application.StartupPath & "\Facturas_enviadas\" & Now.Day & "_" & Now.Month & "_" & Now.Year & "_Modificacion_Respuesta.xml"

            If IO.File.Exists(path_factura) Then
                'buscamos otro archivo disponible
                Dim path As String = Application.StartupPath & "\Facturas_enviadas\" & Now.Day & "_" & Now.Month & "_" & Now.Year & "_Modificacion_Respuesta"
                'buscamos el archivo maximo


                Dim i As Integer = 1
                ' Unlike the response loop in EnviarAlta, this is post-tested, but the first name
                ' tried is still _1 because the base name is known to exist.
                Do
                    path_factura = path & "_" & i & ".xml"
                    i += 1
                Loop While IO.File.Exists(path_factura)
            End If

            comunicacion.xmlRespuesta.Save(path_factura)

            Dim codEnvio As String = ""

            Dim valoresActualizarBD As String = ""
            ' Rows updated in facturae get tipo_operacion 'M' as well as the same state fields
            ' that EnviarAlta sets.
            valoresActualizarBD = " tipo_operacion = 'M',"
            valoresActualizarBD += " estado_registro='P', cod_tipo_registro='',"
            valoresActualizarBD += " tipo_factura = '" & codEnvio & "', correo_enviado = false"
            Dim fechaEnvio As String = ""


            Dim result As Integer = conexionBD.Update_BD_Local("facturae", valoresActualizarBD, "", False, fechaEnvio, False, "", "", "", -1)
            ' Only facturas_simplificadas rows with tipo_operacion 'M' and an empty
            ' estado_registro are moved to 'P'. These are the rows
            ' EnvioAutomaticoTicketbai_Facturacion reads from that table.
            result = conexionBD.Update_BD_Local("facturas_simplificadas", " estado_registro='P'", "", False, "tipo_operacion='M' and estado_registro=''", False, "", "", "", -1)
            conexionBD.GrabacionBD("Envio de facturas")
        End If


    End Sub

    ''' <summary>
    ''' Same flow as EnviarModificacion for cancellations, using dtComprobantes_Anulacion and the
    ''' "_Anulacion" prefixes.
    ''' </summary>
    Public Sub EnviarAnulaciones(emisor As EmisorPV, modelo As String, esEmpresa As Boolean)
        Dim esquemaFacturaAnuladas As New EsquemaAnulacionLROE(emisor, dtComprobantes_Anulacion, modelo, "", "1.1", "", "", Now.Year, esEmpresa)
        Dim xmlFactura As XmlDocument
        xmlFactura = esquemaFacturaAnuladas.CreaXMLFacturaElectronica

        'guardamos el xml
        Dim path_factura As String = Application.StartupPath & "\Facturas_enviadas\" & Now.Day & "_" & Now.Month & "_" & Now.Year & "_Anulacion_correcto.xml"

        If IO.File.Exists(path_factura) Then
            'buscamos otro archivo disponible

            Dim path As String = Application.StartupPath & "\Facturas_enviadas\" & Now.Day & "_" & Now.Month & "_" & Now.Year & "_Anulacion"

            ' Fallbacks are D_M_Y_Anulacion_1.xml and upward; the first free index is used.
            Dim i As Integer = 1
            Do
                path_factura = path & "_" & i & ".xml"
                i += 1
            Loop While IO.File.Exists(path_factura)
        End If

        xmlFactura.Save(path_factura)

        Dim comprobanteXml As New RecepcionPV

        comprobanteXml.comprobanteXml = xmlFactura.OuterXml.Trim
        xmlFactura = Nothing
        Dim codigoErrorEnvio As String = ""

        Dim comunicacion As New ComunicacionLROE
        Dim path_certificado As String = Application.StartupPath & "\Facturas_enviadas\" & referenciaCertificado

        comunicacion.EnvioDatosWR(path_certificado, serieCertificado, comprobanteXml, pruebasAEAT, codigoEmisor, emisor, esEmpresa)

        If IsNothing(comunicacion.xmlRespuesta) = False Then
            'cogemos la respuesta buena
            'guardamos el xml
            path_factura = Application.StartupPath & "\Facturas_enviadas\" & Now.Day & "_" & Now.Month & "_" & Now.Year & "_Anulacion_Respuesta.xml"

            If IO.File.Exists(path_factura) Then
                'buscamos otro archivo disponible
                Dim path As String = Application.StartupPath & "\Facturas_enviadas\" & Now.Day & "_" & Now.Month & "_" & Now.Year & "_Anulacion_Respuesta"
                'buscamos el archivo maximo

                Dim i As Integer = 1
                ' The first name tried is D_M_Y_Anulacion_Respuesta_1.xml, since the base name
                ' already exists when this loop is reached.
                Do
                    path_factura = path & "_" & i & ".xml"
                    i += 1
                Loop While IO.File.Exists(path_factura)
            End If

            comunicacion.xmlRespuesta.Save(path_factura)

            Dim codEnvio As String = ""


            Dim valoresActualizarBD As String = ""
            ' Unlike the alta and modificacion updates, this one does not set tipo_operacion, so
            ' facturae rows keep their existing value.
            valoresActualizarBD += " estado_registro='P', cod_tipo_registro='',"
            valoresActualizarBD += " tipo_factura = '" & codEnvio & "', correo_enviado = false"
            Dim fechaEnvio As String = ""


            Dim result As Integer = conexionBD.Update_BD_Local("facturae", valoresActualizarBD, "", False, fechaEnvio, False, "", "", "", -1)
            ' Marks the facturas_simplificadas cancellations ('B' with empty state) as 'P'; those
            ' rows are only queued by the Facturacion loader.
            result = conexionBD.Update_BD_Local("facturas_simplificadas", " estado_registro='P'", "", False, "tipo_operacion='B' and estado_registro=''", False, "", "", "", -1)
            result = conexionBD.GrabacionBD("Envio de facturas")

        End If


    End Sub

    ''' <summary>
    ''' Reads only the first row returned from empresas. With no rows it returns Nothing and leaves
    ''' every field at its initial value, so the sends then work with a Nothing emitter, empty codes
    ''' and Nothing certificate fields.
    ''' </summary>
    Private Function ObtenerEmisor() As EmisorPV

        Dim emisor As EmisorPV = Nothing
        Dim consulta As String = "select * from empresas"

        Dim RecordsetLocal As OleDbDataReader = conexionBD.ConsultaBD(consulta)
        If RecordsetLocal.Read Then
            ' Each DBNull column becomes "". IIf evaluates both branches, so every field is read
            ' even when it is null.
            emisor = New EmisorPV(IIf(IsDBNull(RecordsetLocal!nombre) = True, "", RecordsetLocal!nombre), _
                                  IIf(IsDBNull(RecordsetLocal!nombre_comercial) = True, "", RecordsetLocal!nombre_comercial), _
                                  IIf(IsDBNull(RecordsetLocal!cif) = True, "", RecordsetLocal!cif), _
                                  IIf(IsDBNull(RecordsetLocal!direccion) = True, "", RecordsetLocal!direccion), _
                                  IIf(IsDBNull(RecordsetLocal!codigo_postal) = True, "", RecordsetLocal!codigo_postal), _
                                  IIf(IsDBNull(RecordsetLocal!poblacion) = True, "", RecordsetLocal!poblacion), _
                                  IIf(IsDBNull(RecordsetLocal!provincia) = True, "", RecordsetLocal!provincia), _
                                  IIf(IsDBNull(RecordsetLocal!pais) = True, "", RecordsetLocal!pais), _
                                  IIf(IsDBNull(RecordsetLocal!email) = True, "", RecordsetLocal!email), _
                                  IIf(IsDBNull(RecordsetLocal!telefono) = True, "", RecordsetLocal!telefono))

            ' This is the same nombre_comercial value passed as the emitter's second argument;
            ' Enviar uses it to choose the model.
            NIF_empresa = IIf(IsDBNull(RecordsetLocal!nombre_comercial) = True, "", RecordsetLocal!nombre_comercial)
            codEje = IIf(IsDBNull(RecordsetLocal!codEje) = True, "", RecordsetLocal!codEje)
            referenciaCertificado = IIf(IsDBNull(RecordsetLocal!referenciaCertificadoAEAT) = True, "", RecordsetLocal!referenciaCertificadoAEAT)
            serieCertificado = IIf(IsDBNull(RecordsetLocal!certificadoAEAT) = True, "", RecordsetLocal!certificadoAEAT)
            ' codigoEmisor repeats the poblacion value already given to the emitter.
            codigoEmisor = IIf(IsDBNull(RecordsetLocal!poblacion) = True, "", RecordsetLocal!poblacion)
            codEmp = IIf(IsDBNull(RecordsetLocal!codEmp) = True, "", RecordsetLocal!codEmp)

        End If

        ' The reader is closed before returning so the connection is free for the loader queries
        ' that follow.
        RecordsetLocal.Close()

        Return emisor
    End Function
    ''' <summary>
    ''' Builds a file name from codigo plus suffixes and returns the saved XML as Base64. Codigo 125
    ''' with "Factura" and no abono gives "125_correcto.xml"; with "FacturaSimple" and esAbono True
    ''' it gives "125_Simple_Abono_correcto.xml". It returns "" when the folder or the file is
    ''' missing, and every caller treats "" as "skip this record".
    ''' </summary>
    Private Function ObtenerXML_Facturae(ByVal codigo As String, ByVal tipoDocumento As String, ByVal esAbono As Boolean) As String
        Dim XMLBase64 As String = ""

        If IO.Directory.Exists(Application.StartupPath & "\Facturas_enviadas") Then
            'obtenemos el documento de factura segun lo que vaya a ser.
            Dim txt As String = codigo
            ' Any tipoDocumento other than the two listed adds no suffix, the same as "Factura".
            Select Case tipoDocumento
                Case "Factura"
                    txt += ""
                Case "FacturaSimple"
                    txt += "_Simple"
            End Select

            If esAbono Then txt += "_Abono"
            Dim path As String = Application.StartupPath & "\Facturas_enviadas\" & txt & "_correcto.xml"

            If IO.File.Exists(path) Then
                Dim xmlVerifactu As New XmlDocument
                ' A file that is not well-formed XML makes Load throw; there is no handler here or
                ' in the loaders.
                xmlVerifactu.Load(path)
                XMLBase64 = FuncionesPV.EncodeStrToBase64(xmlVerifactu.OuterXml)

            End If

        End If

        Return XMLBase64
    End Function

    ''' <summary>
    ''' Loader for the first name group. It creates the three two-column tables, then reads the
    ''' pending facturae records of types 'A', 'M' and 'B' in cod_fact_fe order. A row is queued
    ''' only when its saved XML file is found; records without a file stay pending.
    ''' </summary>
    Public Sub EnvioAutomaticoTicketbai()
        'ALTAS
        dtComprobantes_Alta = dtComprobantes.Tables.Add("Facturae")

        dtComprobantes_Alta.Columns.Add("XMLBase64")
        dtComprobantes_Alta.Columns.Add("CodFacturae")

        'ANULACIONES
        dtComprobantes_Anulaciones = dtComprobantes_Anulacion.Tables.Add("Facturae")

        Dim rowXMLBase64FacturaeAnul As DataColumn = dtComprobantes_Anulaciones.Columns.Add("XMLBase64")

        Dim rowCodFacturaeAnul As DataColumn = dtComprobantes_Anulaciones.Columns.Add("CodFacturae")

        'MODIFICACIONES
        dtComprobantes_Modificaciones = dtComprobantes_Modificacion.Tables.Add("Facturae")

        Dim rowXMLBase64FacturaeMod As DataColumn = dtComprobantes_Modificaciones.Columns.Add("XMLBase64")

        dtComprobantes_Modificaciones.Columns.Add("CodFacturae")


        'ALTAS
        Dim consultaAlta As String = "select * from facturae where tipo_operacion='A' and estado_registro='' order by cod_fact_fe;"
        Dim RecordsetLocalAlta As OleDbDataReader
        RecordsetLocalAlta = conexionBD.ConsultaBD(consultaAlta)

        Dim XMLBase64 As String

        While RecordsetLocalAlta.Read
            If IsDBNull(RecordsetLocalAlta!cod_fact_fe) = False Then
                ' cod_fact_fe fills the String parameter by implicit conversion, so a numeric 125
                ' looks for "125_correcto.xml".
                XMLBase64 = ObtenerXML_Facturae(RecordsetLocalAlta!cod_fact_fe, "Factura", False)
                If XMLBase64.Length > 0 Then

                    Dim row As DataRow = dtComprobantes_Alta.NewRow
                    row("XMLBase64") = XMLBase64
                    row("CodFacturae") = codEmp
                    dtComprobantes_Alta.Rows.Add(row)
                End If

            End If
        End While

        RecordsetLocalAlta.Close()

        'MODIFICACIONES
        Dim consultaModificacion As String = "select * from facturae where tipo_operacion='M' and estado_registro='' order by cod_fact_fe;"
        Dim RecordsetLocalModificacion As OleDbDataReader
        RecordsetLocalModificacion = conexionBD.ConsultaBD(consultaModificacion)

        While RecordsetLocalModificacion.Read

            ' Both columns must be non-null, but the file is still looked up by cod_fact_fe, not
            ' by num_abono_rectificativo.
            If IsDBNull(RecordsetLocalModificacion!num_abono_rectificativo) = False And IsDBNull(RecordsetLocalModificacion!cod_fact_fe) = False Then
                XMLBase64 = ObtenerXML_Facturae(RecordsetLocalModificacion!cod_fact_fe, "Factura", False)
                If XMLBase64.Length > 0 Then
                    Dim row As DataRow = dtComprobantes_Modificaciones.NewRow
                    row("XMLBase64") = XMLBase64
                    row("CodFacturae") = codEmp
                    dtComprobantes_Modificaciones.Rows.Add(row)
                End If

            End If
        End While

        RecordsetLocalModificacion.Close()

        'Anuladas
        Dim consultaFacturaeAnul As String = "select * from facturae where tipo_operacion='B' and estado_registro='' order by cod_fact_fe;"
        Dim RecordsetLocalFacturaeAnul As OleDbDataReader = conexionBD.ConsultaBD(consultaFacturaeAnul)

        While RecordsetLocalFacturaeAnul.Read
            If IsDBNull(RecordsetLocalFacturaeAnul!num_abono_rectificativo) = False Then
                ' Cancellations are looked up by num_abono_rectificativo as a "FacturaSimple"
                ' document, so the file must be named "<num>_Simple_correcto.xml".
                XMLBase64 = ObtenerXML_Facturae(RecordsetLocalFacturaeAnul!num_abono_rectificativo, "FacturaSimple", False)
                If XMLBase64.Length > 0 Then

                    Dim row As DataRow = dtComprobantes_Anulaciones.NewRow
                    row("XMLBase64") = XMLBase64
                    row("CodFacturae") = codEmp
                    dtComprobantes_Anulaciones.Rows.Add(row)
                End If

            End If
        End While

        RecordsetLocalFacturaeAnul.Close()
    End Sub
    ''' <summary>
    ''' Loader for the second name group. Unlike the other loaders, it also reads
    ''' facturas_simplificadas, and it looks for both the plain and the "_Abono" files. It resolves
    ''' modification file numbers through FuncionesHistorialModificacioes.
    ''' </summary>
    Public Sub EnvioAutomaticoTicketbai_Facturacion()

        'ALTAS
        dtComprobantes_Alta = dtComprobantes.Tables.Add("Facturae")

        Dim rowXMLBase64Facturae_Alta As DataColumn = dtComprobantes_Alta.Columns.Add("XMLBase64")
        dtComprobantes_Alta.Columns.Add("CodFacturae")

        'ANULACIONES
        dtComprobantes_Anulaciones = dtComprobantes_Anulacion.Tables.Add("Facturae")

        Dim rowXMLBase64FacturaeAnul As DataColumn = dtComprobantes_Anulaciones.Columns.Add("XMLBase64")

        Dim rowCodFacturaeAnul As DataColumn = dtComprobantes_Anulaciones.Columns.Add("CodFacturae")

        'MODIFICACIONES
        dtComprobantes_Modificaciones = dtComprobantes_Modificacion.Tables.Add("Facturae")

        Dim rowXMLBase64FacturaeMod As DataColumn = dtComprobantes_Modificaciones.Columns.Add("XMLBase64")

        Dim rowCodFacturaeMod As DataColumn = dtComprobantes_Modificaciones.Columns.Add("CodFacturae")


        'ALTAS
        Dim consultaAlta As String = "select * from facturae where tipo_operacion='A' and estado_registro='' order by cod_fact_fe;"
        Dim RecordsetLocalAlta As OleDbDataReader
        RecordsetLocalAlta = conexionBD.ConsultaBD(consultaAlta)

        Dim XMLBase64 As String
        While RecordsetLocalAlta.Read
            If IsDBNull(RecordsetLocalAlta!cod_fact_fe) = False Then
                XMLBase64 = ObtenerXML_Facturae(RecordsetLocalAlta!cod_fact_fe, "Factura", False)
                If XMLBase64.Length > 0 Then
                    Dim row_factura As DataRow = dtComprobantes_Alta.NewRow
                    row_factura("XMLBase64") = XMLBase64
                    row_factura("CodFacturae") = codEmp
                    dtComprobantes_Alta.Rows.Add(row_factura)
                End If

            End If
        End While

        RecordsetLocalAlta.Close()

        ' The reader is forward-only and already closed, so the same altas query is run again.
        ' This pass looks for "<cod>_Abono_correcto.xml"; a record with both files adds two rows.
        consultaAlta = "select * from facturae where tipo_operacion='A' and estado_registro='' order by cod_fact_fe;"
        RecordsetLocalAlta = conexionBD.ConsultaBD(consultaAlta)

        While RecordsetLocalAlta.Read

            If IsDBNull(RecordsetLocalAlta!cod_fact_fe) = False Then
                XMLBase64 = ObtenerXML_Facturae(RecordsetLocalAlta!cod_fact_fe, "Factura", True)
                If XMLBase64.Length > 0 Then
                    Dim row_factura As DataRow = dtComprobantes_Alta.NewRow
                    row_factura("XMLBase64") = XMLBase64
                    row_factura("CodFacturae") = codEmp
                    dtComprobantes_Alta.Rows.Add(row_factura)
                End If

            End If
        End While

        RecordsetLocalAlta.Close()

        'MODIFICACIONES
        Dim consultaModificacion As String = "select * from facturae where tipo_operacion='M' and estado_registro='' order by cod_fact_fe;"
        Dim RecordsetLocalModificacion As OleDbDataReader
        RecordsetLocalModificacion = conexionBD.ConsultaBD(consultaModificacion)

        While RecordsetLocalModificacion.Read

            If IsDBNull(RecordsetLocalModificacion!num_abono_rectificativo) = False And IsDBNull(RecordsetLocalModificacion!cod_fact_fe) = False Then

                ' The file number comes from FuncionesHistorialModificacioes rather than from
                ' cod_fact_fe. The Long result is converted to text for the file name, so 42 looks
                ' for "42_correcto.xml".
                Dim num_rec As Long = FuncionesHistorialModificacioes.ObtenerNumAbonoRectificativo(conexionBD, RecordsetLocalModificacion!num_abono_rectificativo, False)
                XMLBase64 = ObtenerXML_Facturae(num_rec, "Factura", False)
                If XMLBase64.Length > 0 Then
                    Dim row As DataRow = dtComprobantes_Modificaciones.NewRow
                    row("XMLBase64") = XMLBase64
                    row("CodFacturae") = codEmp
                    dtComprobantes_Modificaciones.Rows.Add(row)
                End If

            End If
        End While

        RecordsetLocalModificacion.Close()

        ' Simplified invoices with pending modifications are read in num_registro order. Their
        ' lookup passes True to the history function and esAbono True, so the name ends in
        ' "_Abono_correcto.xml".
        consultaModificacion = "select * from facturas_simplificadas where tipo_operacion='M' and estado_registro='' order by num_registro;"
        RecordsetLocalModificacion = conexionBD.ConsultaBD(consultaModificacion)

        While RecordsetLocalModificacion.Read

            If IsDBNull(RecordsetLocalModificacion!num_abono_rectificativo) = False And IsDBNull(RecordsetLocalModificacion!cod_fact_fe) = False Then
                Dim num_rec As Long = FuncionesHistorialModificacioes.ObtenerNumAbonoRectificativo(conexionBD, RecordsetLocalModificacion!num_abono_rectificativo, True)
                XMLBase64 = ObtenerXML_Facturae(num_rec, "Factura", True)
                If XMLBase64.Length > 0 Then
                    Dim rowModFacturae As DataRow = dtComprobantes_Modificaciones.NewRow
                    rowModFacturae("XMLBase64") = XMLBase64
                    rowModFacturae("CodFacturae") = codEmp
                    dtComprobantes_Modificaciones.Rows.Add(rowModFacturae)
                End If

            End If
        End While

        RecordsetLocalModificacion.Close()

        'Anuladas
        Dim consultaFacturaeAnul As String = "select * from facturae where tipo_operacion='B' and estado_registro='' order by cod_fact_fe;"
        Dim RecordsetLocalFacturaeAnul As OleDbDataReader = conexionBD.ConsultaBD(consultaFacturaeAnul)

        While RecordsetLocalFacturaeAnul.Read
            If IsDBNull(RecordsetLocalFacturaeAnul!num_abono_rectificativo) = False Then
                XMLBase64 = ObtenerXML_Facturae(RecordsetLocalFacturaeAnul!num_abono_rectificativo, "FacturaSimple", False)
                If XMLBase64.Length > 0 Then
                    Dim rowFacturae As DataRow = dtComprobantes_Anulaciones.NewRow
                    rowFacturae("XMLBase64") = XMLBase64
                    rowFacturae("CodFacturae") = codEmp
                    dtComprobantes_Anulaciones.Rows.Add(rowFacturae)
                End If
            End If
        End While

        RecordsetLocalFacturaeAnul.Close()

        'Anuladas
        consultaFacturaeAnul = "select * from facturas_simplificadas where tipo_operacion='B' and estado_registro='' order by num_registro;"
        RecordsetLocalFacturaeAnul = conexionBD.ConsultaBD(consultaFacturaeAnul)

        While RecordsetLocalFacturaeAnul.Read
            If IsDBNull(RecordsetLocalFacturaeAnul!num_abono_rectificativo) = False Then
                XMLBase64 = ObtenerXML_Facturae(RecordsetLocalFacturaeAnul!num_abono_rectificativo, "FacturaSimple", True)
                If XMLBase64.Length > 0 Then
                    Dim rowFacturaeAnul As DataRow = dtComprobantes_Anulaciones.NewRow
                    rowFacturaeAnul("XMLBase64") = XMLBase64
                    rowFacturaeAnul("CodFacturae") = codEmp
                    dtComprobantes_Anulaciones.Rows.Add(rowFacturaeAnul)
                End If
            End If
        End While

        RecordsetLocalFacturaeAnul.Close()

    End Sub

    ''' <summary>
    ''' Default loader for any other tipo_programa. It reads only facturae and, for an alta whose
    ''' XML file is missing, hands the record to EnviarFacturaPV_T.
    ''' </summary>
    Public Sub EnvioAutomaticoTicketbai_tpv()
        'ALTAS
        dtComprobantes_Alta = dtComprobantes.Tables.Add("Facturae")

        dtComprobantes_Alta.Columns.Add("XMLBase64")
        Dim rowCantidadFacturae_Alta As DataColumn = dtComprobantes_Alta.Columns.Add("CodFacturae")

        'ANULACIONES
        dtComprobantes_Anulaciones = dtComprobantes_Anulacion.Tables.Add("Facturae")

        dtComprobantes_Anulaciones.Columns.Add("XMLBase64")

        Dim rowCodFacturaeAnul As DataColumn = dtComprobantes_Anulaciones.Columns.Add("CodFacturae")

        'MODIFICACIONES
        dtComprobantes_Modificaciones = dtComprobantes_Modificacion.Tables.Add("Facturae")

        Dim rowXMLBase64FacturaeMod As DataColumn = dtComprobantes_Modificaciones.Columns.Add("XMLBase64")

        dtComprobantes_Modificaciones.Columns.Add("CodFacturae")


        'ALTAS
        Dim consultaAlta As String = "select * from facturae where tipo_operacion='A' and estado_registro='' order by cod_fact_fe;"
        Dim RecordsetLocalAlta As OleDbDataReader
        RecordsetLocalAlta = conexionBD.ConsultaBD(consultaAlta)

        Dim XMLBase64 As String

        While RecordsetLocalAlta.Read
            If IsDBNull(RecordsetLocalAlta!cod_fact_fe) = False Then
                XMLBase64 = ObtenerXML_Facturae(RecordsetLocalAlta!cod_fact_fe, "Factura", False)
                ' XMLBase64 is not read again after EnviarFacturaPV_T.Enviar. The check below
                ' still sees the empty string, so a record handled here is not added to this
                ' batch.
                If XMLBase64.Length = 0 Then
                    'llamamos a la funcion de enviar
                    Dim enviarFactura As New EnviarFacturaPV_T(conexionBD, RecordsetLocalAlta!cod_fact_fe, False)
                    enviarFactura.Enviar()
                End If
                If XMLBase64.Length > 0 Then
                    Dim row As DataRow = dtComprobantes_Alta.NewRow
                    row("XMLBase64") = XMLBase64
                    row("CodFacturae") = codEmp
                    dtComprobantes_Alta.Rows.Add(row)
                End If

            End If
        End While

        RecordsetLocalAlta.Close()


        'MODIFICACIONES
        Dim consultaModificacion As String = "select * from facturae where tipo_operacion='M' and estado_registro='' order by cod_fact_fe;"
        Dim RecordsetLocalModificacion As OleDbDataReader
        RecordsetLocalModificacion = conexionBD.ConsultaBD(consultaModificacion)


        While RecordsetLocalModificacion.Read

            If IsDBNull(RecordsetLocalModificacion!num_abono_rectificativo) = False And IsDBNull(RecordsetLocalModificacion!cod_fact_fe) = False Then

                ' As in the Facturacion loader, the file number is resolved from
                ' num_abono_rectificativo with the flag False, and the file is looked up without
                ' "_Abono".
                Dim num_rec As Long = FuncionesHistorialModificacioes.ObtenerNumAbonoRectificativo(conexionBD, RecordsetLocalModificacion!num_abono_rectificativo, False)
                XMLBase64 = ObtenerXML_Facturae(num_rec, "Factura", False)
                If XMLBase64.Length > 0 Then
                    Dim row As DataRow = dtComprobantes_Modificaciones.NewRow
                    row("XMLBase64") = XMLBase64
                    row("CodFacturae") = codEmp
                    dtComprobantes_Modificaciones.Rows.Add(row)
                End If

            End If

        End While

        RecordsetLocalModificacion.Close()


        'Anuladas
        Dim consultaFacturaeAnul As String = "select * from facturae where tipo_operacion='B' and estado_registro='' order by cod_fact_fe;"
        Dim RecordsetLocalFacturaeAnul As OleDbDataReader = conexionBD.ConsultaBD(consultaFacturaeAnul)

        While RecordsetLocalFacturaeAnul.Read
            If IsDBNull(RecordsetLocalFacturaeAnul!num_abono_rectificativo) = False Then
                ' Cancellations use the same "<num>_Simple_correcto.xml" lookup as the other
                ' loaders.
                XMLBase64 = ObtenerXML_Facturae(RecordsetLocalFacturaeAnul!num_abono_rectificativo, "FacturaSimple", False)
                If XMLBase64.Length > 0 Then

                    Dim row As DataRow = dtComprobantes_Anulaciones.NewRow
                    row("XMLBase64") = XMLBase64
                    row("CodFacturae") = codEmp
                    dtComprobantes_Anulaciones.Rows.Add(row)
                End If

            End If
        End While

        RecordsetLocalFacturaeAnul.Close()

    End Sub
    ''' <summary>
    ''' Returns True only when a matching row exists and its num_abono_rectificativo is non-null
    ''' with non-empty text. A stored 0 becomes "0", which has length 1 and so counts as True. For
    ''' numRet 17 with esBoleta True, it queries facturas_devolucion with num_registro=17; otherwise
    ''' it queries Facturas.
    ''' </summary>
    Public Function esAbono(ByVal numRet As Long, ByVal esBoleta As Boolean) As Boolean
        Dim abono As Boolean = False
        Dim consulta As String = "select * from Facturas where num_registro=" & numRet
        If esBoleta Then
            consulta = "select * from facturas_devolucion where num_registro=" & numRet

        End If
        Dim RecordsetLocal As OleDbDataReader = conexionBD.ConsultaBD(consulta)
        If RecordsetLocal.Read Then
            If IsDBNull(RecordsetLocal!num_abono_rectificativo) = False Then
                If RecordsetLocal!num_abono_rectificativo.ToString.Length > 0 Then
                    abono = True
                End If
            End If
        End If
        ' The reader is closed whether or not a row was found, so each call leaves no open reader
        ' behind.
        RecordsetLocal.Close()


        Return abono

    End Function
End Class
