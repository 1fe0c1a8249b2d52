' Decides on construction whether to report this installation's program usage to a remote licence
' service, and sends that report over a WCF BasicHttpBinding channel. The constructor stores the
' database connection and the `_disco`, `_proc` and `_procAzure` prefixes, then runs
' ComprobacionCada30Minutos. That method chooses between the last-use and first-use update paths.
' Both paths read a stored string through UltimaVersionOBSOLETOID2, call the service only when
' EstaActivo returns True, and write the service's reply back into tbAux. Most queries use `_disco
' & _procAzure` (a few use `_disco & _proc`) as the procedencia key for this installation's rows.
' Every service call builds its own channel and catches all exceptions, so network failures are
' silent to the caller.
Imports FenlaZa.VariablesGlobales
Imports System.ServiceModel
Public Class CompruebaAzVisor
    Public DescuentoAz As Double = 0
    ''' <summary>
    ''' Set to True as soon as ActualizarLicenciaVisor or ActualizarDemoVisor returns, before the
    ''' reply is checked, so it is True even when the reply is empty.
    ''' </summary>
    Dim _ActualizadoAAzure As Boolean = False
    Dim bd As ConexionNet
    ''' <summary>
    ''' Stays -1 until the constructor sets it. It is used as the execution code for the update
    ''' calls and as the product code for the price queries.
    ''' </summary>
    Dim _codProg As Integer = -1
    Dim _disco As String = ""
    Dim _ficheroSalida As String = ""
    Dim _proc As String = ""
    Dim _procAzure As String = ""
    Dim _vs_d As String

    ''' <summary>
    ''' Construction has side effects: the network check and any service call run synchronously
    ''' here, so creating an instance can wait for the one-second ping and a full web-service round
    ''' trip.
    ''' </summary>
    Sub New(ByVal bd As ConexionNet, ByVal _disco As String, ByVal _proc As String, ByVal _procAzure As String, ByVal _codProg As Integer)
        ' Establecer valores
        Me.bd = bd
        Me._disco = _disco
        Me._proc = _proc
        Me._procAzure = _procAzure
        Me._codProg = _codProg
        ' The folder value is joined to the file name without a separator, so it must already end
        ' with one for the file to sit inside that folder.
        _ficheroSalida = Propiedades.Carpeta_Ficheros_Auxiliares & "FicheroSalida.txt"
        _vs_d = _vs_d
        ComprobacionCada30Minutos()
    End Sub

    ''' <summary>
    ''' Runs once per instance, from the constructor. Nothing in this class repeats it on a timer.
    ''' </summary>
    Private Sub ComprobacionCada30Minutos()
        ' VB's And does not short-circuit, so the ping always runs, even when the connection
        ' string names one of the two excluded databases. LCase makes that name match
        ' case-insensitive.
        If TieneConexionAInternet() And ((Not LCase(bd._conexion.ConnectionString).Contains("pruebas_facturacion_web")) And (Not LCase(bd._conexion.ConnectionString).Contains("facturacion_web_admin"))) Then
            Dim sql As String = ""
            Dim formaCobroTexto As String = ""
            Dim Tarj As String = ""
            Dim fec As DateTime = Date.Now
            Dim numSerie As Long = 0
            Dim nombreOp As String = ""
            Dim descuentoOp As String = ""
            Dim formaCobroNum As String = ""
            Dim codigoOperador As Long = 0
            Dim num As Long = 0
            Dim cadena As String = ""
            Dim idFactura As Integer = 0

            ' This fixed value of 1 is what the update methods receive as their identifier.
            idFactura = 1  'La fecha es el identificador unico en realidad

            Dim dtrVeces As DataTableReader
            Dim Actualizar As Boolean = True
            Actualizar = True

            'Antes de nada, comprobamos si este cliente ya ha hecho/utilizado una facturación.
            If Actualizar = True Then
                ' Any row returned from this source counts as earlier use and selects the last-use
                ' path. No row selects the first-use path.
                sql = "SELECT * " &
                "FROM " & _disco & _procAzure & "'"
                dtrVeces = bd.ConsultaBD_DataTableReader(sql)
                If dtrVeces.Read Then
                    'El cliente ya ha hecho/utilizado una facturación.
                    'Comprobamos ahora, si su licencia está activada.
                    ActualizarFechasUltimoUsoPrograma(idFactura, fec, _codProg)
                Else
                    'El cliente no ha hecho/utilizado nunca una facturación.
                    'Actualizamos el programa como Demo.
                    ActualizarFechasPrimerUsoPrograma(idFactura, fec, _codProg)
                End If
            Else
                _ActualizadoAAzure = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads company row 1 and treats the activadoTicketBai column as enabled only when it equals
    ''' "1".
    ''' </summary>
    Function TieneActivadoTicketbai() As Boolean
        Dim Activado As Boolean = False
        Dim dtr As DataTableReader
        Dim sql As String
        sql = "select * from tbEmpresa where codigo = 1"
        dtr = bd.ConsultaBD_DataTableReader(sql)
        If dtr.Read Then
            If dtr("activadoTicketBai") = "1" Then
                Activado = True
            Else
                Activado = False
            End If
        Else
            Activado = False
            ' Seeds company row 1 when it is missing so later calls find a row. This call still
            ' returns False.
            Dim insert As Integer = bd.GrabacionBD("insert into tbEmpresa(codigo) values (1);")
        End If
        ' The reader is closed on both branches, including the one that inserted a row.
        dtr.Close()
        Return Activado
    End Function

    ''' <summary>
    ''' Fetches the basic and complete prices for `_codProg` and keeps each as one text row,
    ''' truncating tbAux and then tbAux2 before inserting. CStr formats with the current culture, so
    ''' 12.5 can be stored as "12,5".
    ''' </summary>
    Sub ObtenerPrecios()
        Dim precio As Double = 0
        Try
            Dim WService As New BasicHttpBinding()
            Dim endPoint As New EndpointAddress("http://" & ServidorLicencias & "/Service1.svc/basicHttp")
            Dim NewChannel As ChannelFactory(Of FenlaZa.ActualizacionesAzure.IService1) = New ChannelFactory(Of FenlaZa.ActualizacionesAzure.IService1)(WService, endPoint)
            Dim WsInterface As FenlaZa.ActualizacionesAzure.IService1 = NewChannel.CreateChannel()
            ' Both price tables are left untouched unless the service reports itself active.
            If WsInterface.EstaActivo = True Then
                precio = WsInterface.ObtenerPrecioBasico(_codProg)
                Dim insert As Integer = bd.GrabacionBD("truncate table telsatia.tbAux")
                bd.GrabacionBD("insert into telsatia.tbAux(texto) values('" & CStr(precio) & "')")

                precio = WsInterface.ObtenerPrecioCompleto(_codProg)
                bd.GrabacionBD("truncate table telsatia.tbAux2")
                bd.GrabacionBD("insert into telsatia.tbAux2(texto) values('" & CStr(precio) & "')")
            End If
            ' The proxy is closed through its IClientChannel interface. If an earlier call throws,
            ' the empty Catch skips this close.
            Dim clientwcf As IClientChannel = WsInterface
            clientwcf.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, reads the database table tbActualizaDemo, keyed by `_disco &amp; _proc`
    ''' rather than `_procAzure`. Returns 0 when there is no row or numSerie is null.
    ''' </summary>
    Friend Function LeerFicheroActualizaDemo() As Long
        Dim datos As Long = 0
        Dim sql As String

        sql = "select * from tbActualizaDemo where procedencia = '" & _disco & _proc & "'"
        Dim dtr As DataTableReader = bd.ConsultaBD_DataTableReader(sql)
        If dtr.Read Then
            If Not IsDBNull(dtr("numSerie")) Then
                datos = CLng(dtr("numSerie"))
            End If
        End If
        dtr.Close()
        Return datos
    End Function

    ''' <summary>
    ''' Reformats a serial string into three dash-separated groups. For example, "ABC" becomes
    ''' "A-B-C" and "ABCD" becomes "A-BC-D". "ABCDEFG" becomes "AB-CD-G", so the characters between
    ''' the fourth and the last are dropped. Strings shorter than three characters give "".
    ''' </summary>
    Private Function AjustarNSerieAzure(ByVal CadenaAPasar As String) As String
        Dim nserieAzure As String = ""
        If CadenaAPasar.Length = 3 Then
            'Caso del cliente que tiene 3
            nserieAzure = CadenaAPasar.Substring(0, 1) & "-" & CadenaAPasar.Substring(1, 1) & "-" & CadenaAPasar.Substring(CadenaAPasar.Length - 1, 1)
        ElseIf CadenaAPasar.Length = 4 Then
            'Caso de todos los demas que tienen 4
            nserieAzure = CadenaAPasar.Substring(0, 1) & "-" & CadenaAPasar.Substring(1, 2) & "-" & CadenaAPasar.Substring(CadenaAPasar.Length - 1, 1)
            ' When tipo_programa is "IN", four-character input is grouped 2-1-1 instead, so "ABCD"
            ' becomes "AB-C-D".
            If Principal.tipo_programa = "IN" Then
                nserieAzure = CadenaAPasar.Substring(0, 2) & "-" & CadenaAPasar.Substring(2, 1) & "-" & CadenaAPasar.Substring(CadenaAPasar.Length - 1, 1)
            End If
        ElseIf CadenaAPasar.Length > 4 Then
            'Caso del resto de clientes (son casi todos) que tienen más de 4
            nserieAzure = CadenaAPasar.Substring(0, 2) & "-" & CadenaAPasar.Substring(2, 2) & "-" & CadenaAPasar.Substring(CadenaAPasar.Length - 1, 1)
        End If
        Return nserieAzure
    End Function

    ''' <summary>
    ''' Last-use path: sends the identifier from tbMaquina to ActualizarLicenciaVisor with operator
    ''' and type -1 and the current time. It then stores the reply in tbAux for this installation's
    ''' `_disco &amp; _proc` row.
    ''' </summary>
    Friend Sub ActualizarFechasUltimoUsoPrograma(ByVal idFactura As Integer, ByVal fechaFact As DateTime, ByVal codEjecucion As Integer)
        Dim Actualizar As Boolean = True
        ' UltimaVersionOBSOLETOID2(False) reads tbMaquina and True reads tbAux. The tbAux value is
        ' tried only when the tbMaquina value is blank after trimming.
        Dim CadenaID As String = UltimaVersionOBSOLETOID2(False)

        If Trim(CadenaID).Length = 0 Then
            CadenaID = UltimaVersionOBSOLETOID2(True)
        End If
        If Actualizar = True Then
            Try

                Dim WService As New BasicHttpBinding()
                Dim endPoint As New EndpointAddress("http://" & ServidorLicencias & "/Service1.svc/basicHttp")
                Dim NewChannel As ChannelFactory(Of FenlaZa.ActualizacionesAzure.IService1) = New ChannelFactory(Of FenlaZa.ActualizacionesAzure.IService1)(WService, endPoint)
                Dim WsInterface As FenlaZa.ActualizacionesAzure.IService1 = NewChannel.CreateChannel()
                If WsInterface.EstaActivo = True Then
                    Dim respuesta As String = "1"
                    ' Read again from tbMaquina, so this value can be empty when that row holds
                    ' nothing.
                    Dim nombreOp As String = UltimaVersionOBSOLETOID2(False)
                    Dim fec As DateTime = fechaFact
                    Dim numSerie As Integer = idFactura
                    Dim descuentoOp As Double = 0
                    Dim codigoOperador As Long = -1
                    Dim tipo_ As Integer = -1

                    Dim fecha_activacion As DateTime = New DateTime(1900, 1, 1)
                    Dim fecha_bloqueo As DateTime = New DateTime(1900, 1, 1)
                    Dim tipo_bloqueo As String = ""
                    Dim descuento_bloqueo As Double = 0
                    Dim numero_bloqueos As Long = 0
                    Dim nuevo_disco As Long = 0
                    Dim error_ As String = ""

                    respuesta = WsInterface.ActualizarLicenciaVisor(nombreOp, _disco, _procAzure, codEjecucion, error_, codigoOperador, tipo_, Date.Now)
                    _ActualizadoAAzure = True
                    If respuesta.Length > 0 Then
                        ' TextoSql doubles any quotes in the reply. The literal then adds a space
                        ' before the closing quote, so the stored text is the reply followed by
                        ' one space.
                        Dim Update As Integer = bd.Update_BD_Local("tbAux", "texto = '" & TextoSql(respuesta) & " ' ", "", False, "where procedencia = '" & _disco & _proc & "'", False, "", "", "", -1)
                    End If
                End If
                Dim clientwcf As IClientChannel = WsInterface
                clientwcf.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' First-use path: the same steps as the last-use path, but the identifier comes from tbAux and
    ''' the service method is ActualizarDemoVisor.
    ''' </summary>
    Friend Sub ActualizarFechasPrimerUsoPrograma(ByVal idFactura As Integer, ByVal fechaFact As DateTime, ByVal codEjecucion As Integer)
        Dim Actualizar As Boolean = True
        Dim CadenaID As String = UltimaVersionOBSOLETOID2(False)

        If Trim(CadenaID).Length = 0 Then
            CadenaID = UltimaVersionOBSOLETOID2(True)
        End If
        If Actualizar = True Then
            Try

                Dim WService As New BasicHttpBinding()
                Dim endPoint As New EndpointAddress("http://" & ServidorLicencias & "/Service1.svc/basicHttp")
                Dim NewChannel As ChannelFactory(Of FenlaZa.ActualizacionesAzure.IService1) = New ChannelFactory(Of FenlaZa.ActualizacionesAzure.IService1)(WService, endPoint)
                Dim WsInterface As FenlaZa.ActualizacionesAzure.IService1 = NewChannel.CreateChannel()
                If WsInterface.EstaActivo = True Then
                    Dim respuesta As String = "1"
                    ' Unlike the last-use path, this value is taken from tbAux with no tbMaquina
                    ' lookup.
                    Dim nombreOp As String = UltimaVersionOBSOLETOID2(True)
                    Dim fec As DateTime = fechaFact
                    Dim numSerie As Integer = idFactura
                    Dim descuentoOp As Double = 0
                    Dim codigoOperador As Long = -1
                    Dim tipo_ As Integer = -1

                    Dim fecha_activacion As DateTime = New DateTime(1900, 1, 1)
                    Dim fecha_bloqueo As DateTime = New DateTime(1900, 1, 1)
                    Dim tipo_bloqueo As String = ""
                    Dim descuento_bloqueo As Double = 0
                    Dim numero_bloqueos As Long = 0
                    Dim nuevo_disco As String = ObtenerTipoPromocion()
                    Dim nuevo_cl As Long = 0
                    Dim error_ As String = ""

                    respuesta = WsInterface.ActualizarDemoVisor(nombreOp, _disco, _procAzure, codEjecucion, error_, codigoOperador, tipo_, Date.Now)
                    _ActualizadoAAzure = True
                    ' An empty reply leaves tbAux unchanged. A Nothing reply throws here and is
                    ' absorbed by the Catch.
                    If respuesta.Length > 0 Then
                        Dim Update As Integer = bd.Update_BD_Local("tbAux", "texto = '" & TextoSql(respuesta) & " ' ", "", False, "where procedencia = '" & _disco & _proc & "'", False, "", "", "", -1)
                    End If
                End If
                Dim clientwcf As IClientChannel = WsInterface
                clientwcf.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Escapes a value for a SQL string literal by doubling quotes, so "O'Hara" becomes "O''Hara".
    ''' Passing Nothing throws.
    ''' </summary>
    Private Function TextoSql(ByVal valor As String) As String
        Return valor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Takes the third character of the second dash-separated segment, so "AB-CDEF-G" gives "E".
    ''' Returns "X" when there is no second segment or it is shorter than three characters, because
    ''' the exception is caught.
    ''' </summary>
    Private Function AjustaNumCliente(ByVal CadenaAObtener As String) As String
        Dim resultado As String = "X"
        Try
            Dim cliente As String = CadenaAObtener.Split("-")(1)
            resultado = cliente.Substring(2, 1)
        Catch ex As Exception
        End Try
        Return resultado
    End Function

    ''' <summary>
    ''' Unlike the other service calls, this one does not check EstaActivo first. Any failure
    ''' returns "".
    ''' </summary>
    Private Function ObtenerLicencia_X_LicenciaTemporal(ByVal LicenciaTemporal As String, ByVal codEjecucion As Integer) As String
        Dim cadena As String = ""
        Try

            Dim WService As New BasicHttpBinding()
            Dim endPoint As New EndpointAddress("http://" & ServidorLicencias & "/Service1.svc/basicHttp")
            Dim NewChannel As ChannelFactory(Of FenlaZa.ActualizacionesAzure.IService1) = New ChannelFactory(Of FenlaZa.ActualizacionesAzure.IService1)(WService, endPoint)
            Dim WsInterface As FenlaZa.ActualizacionesAzure.IService1 = NewChannel.CreateChannel()
            cadena = WsInterface.ObtenerLicencia_X_LicenciaTemporal(LicenciaTemporal, codEjecucion)

            Dim clientwcf As IClientChannel = WsInterface
            clientwcf.Close()
        Catch ex As Exception
            cadena = ""
        End Try
        Return cadena
    End Function

    ''' <summary>
    ''' Treats the stored date as valid while fewer than 30 day boundaries have passed: 29 days ago
    ''' gives True, 30 gives False, and a future date gives a negative difference and so True. A
    ''' null or unparseable value makes CDate throw, and nothing here catches it.
    ''' </summary>
    Private Function TieneLicenciaAunValida() As Boolean
        Dim Esvalida As Boolean = False
        Dim dtr As DataTableReader
        Dim sql As String

        sql = "select * from tbLicencia_ where procedencia = '" & _disco & _procAzure & "'"
        dtr = bd.ConsultaBD_DataTableReader(sql)
        If dtr.Read Then
            Dim fecha As Date = CDate(dtr("activadoTicketBai"))
            If DateDiff(DateInterval.Day, fecha, Date.Now) < 30 Then
                Esvalida = True
            End If
        End If
        dtr.Close()
        Return Esvalida
    End Function

    Friend Function UltimaVersionOBSOLETOID2(ByVal NumeroCien As Boolean) As String
        Dim nseriereal As String = ""
        ' The flag only selects the table: True reads tbAux and False reads tbMaquina. Both are
        ' filtered by `_disco & _procAzure`.
        Dim sql As String = "select * from " & IIf(NumeroCien, "tbAux", "tbMaquina") & " where procedencia = '" & _disco & _procAzure & "'"
        Dim dtr As DataTableReader = bd.ConsultaBD_DataTableReader(sql)
        If dtr.Read Then
            ' A missing row or a null column both yield "", which the update paths then test with
            ' Trim.
            nseriereal = IIf(IsDBNull(dtr("activadoTicketBai")), "", dtr("activadoTicketBai"))
        End If
        dtr.Close()
        Return nseriereal
    End Function

    ''' <summary>
    ''' Returns True only when a network is available and the host in Texto_Com_Npt_6c19082 answers
    ''' a ping within 1000 ms.
    ''' </summary>
    Function TieneConexionAInternet() As Boolean
        Dim EstoyConectado As Boolean = False
        ' Any exception from the ping, for example an unresolvable host, skips to the next
        ' statement and leaves the result False.
        On Error Resume Next
        If My.Computer.Network.IsAvailable Then
            If My.Computer.Network.Ping(Texto_Com_Npt_6c19082, 1000) Then
                EstoyConectado = True
            End If
        End If
        ' Restores normal exception handling before returning.
        On Error GoTo 0
        Return EstoyConectado
    End Function

    ''' <summary>
    ''' An empty string returns False without parsing. Any split, substring or date-construction
    ''' failure also returns False through the Catch.
    ''' </summary>
    Private Function CompruebaFechaValida(ByVal cadena As String) As Boolean
        Dim FechaCorrecta As Boolean = False
        If cadena.Length > 0 Then
            Try
                Dim datos() As String = cadena.Split("-")
                Dim mesF As Integer = CInt(datos(0).Substring(1, 2))
                Dim diaF As Integer = CInt(datos(0).Substring(3))
                Dim hora As Integer = CInt(datos(2).Substring(2, 2))
                Dim anno As Integer = CInt("20" & datos(3).Substring(3))
                Dim fechaEntrada As Date = New Date(anno, diaF, hora)
                ' A date up to 13 months ahead of now passes. For example, today plus 14 months is
                ' rejected.
                If fechaEntrada > Date.Now.AddMonths(13) Then
                    FechaCorrecta = False
                Else
                    FechaCorrecta = True
                End If

            Catch ex As Exception
                FechaCorrecta = False
            End Try
        End If
        Return FechaCorrecta
    End Function

    ''' <summary>
    ''' Reads the promotion id from tbActualizaDemo and the discount row from tbPromocion, then
    ''' reports both through GuardarEstadoPromocion. When no discount row exists, the service
    ''' receives type "Descuento50" and discount 1.
    ''' </summary>
    Private Sub ActualizarPromociones()
        Dim idTipoPromo As String = ""
        Dim sql As String = "select * from tbActualizaDemo where procedencia = '" & _disco & _procAzure & "'"
        Dim dtr As DataTableReader = bd.ConsultaBD_DataTableReader(sql)
        If dtr.Read() Then
            If Not IsDBNull(dtr("activadoTicketBai")) Then
                idTipoPromo = CStr(dtr("activadoTicketBai"))
            End If
        End If
        dtr.Close()
        Dim descuento As String = "1"
        Dim tipoPromo As String = "Descuento50"

        sql = "select * from telsatia.tbPromocion where codigo_producto = '" & _disco & _procAzure & "'"
        dtr = bd.ConsultaBD_DataTableReader(sql)
        If dtr.Read Then
            If Not IsDBNull(dtr("idPromo")) Then
                descuento = CStr(dtr("idPromo"))
                ' Removing the "Descuento" and "Precio " prefixes leaves the number, so
                ' "Descuento50" becomes "50" before CLng converts it inside the Try.
                descuento = descuento.Replace("Descuento", "")
                descuento = descuento.Replace("Precio ", "")
                If IsDBNull(dtr("porcentajeDesc")) Then
                    tipoPromo = "Descuento50"
                Else
                    ' Only 50 and 100 change the type. Any other percentage keeps the default
                    ' "Descuento50".
                    If dtr("porcentajeDesc") = 50 Then
                        tipoPromo = "Descuento50"
                    ElseIf dtr("porcentajeDesc") = 100 Then
                        tipoPromo = "DtoCatalogacion"
                    End If
                End If
            End If
        End If
        dtr.Close()
        Try
            Dim WService As New BasicHttpBinding()
            Dim endPoint As New EndpointAddress("http://" & ServidorLicencias & "/Service1.svc/basicHttp")
            Dim NewChannel As ChannelFactory(Of FenlaZa.ActualizacionesAzure.IService1) = New ChannelFactory(Of FenlaZa.ActualizacionesAzure.IService1)(WService, endPoint)
            Dim WsInterface As FenlaZa.ActualizacionesAzure.IService1 = NewChannel.CreateChannel()
            If WsInterface.EstaActivo = True Then
                ' A discount text that is not numeric makes CLng throw here, and the Catch below
                ' absorbs it, so the service is not called.
                WsInterface.GuardarEstadoPromocion(tipoPromo, idTipoPromo, CLng(descuento))
            End If
            Dim clientwcf As IClientChannel = WsInterface
            clientwcf.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Maps porcentajeDesc to the same names as ActualizarPromociones: 50 gives "Descuento50" and
    ''' 100 gives "DtoCatalogacion". Unlike that method, it returns "" when there is no row, the
    ''' value is null, or the percentage is anything else.
    ''' </summary>
    Private Function ObtenerTipoPromocion() As String
        Dim tipoPromo As String = ""
        Dim sql As String = "select porcentajeDesc from telsatia.tbPromocion where procedencia = '" & _disco & _procAzure & "'"
        Dim dtr As DataTableReader = bd.ConsultaBD_DataTableReader(sql)
        If dtr.Read Then
            If Not IsDBNull(dtr("porcentajeDesc")) Then
                If dtr("porcentajeDesc") = 50 Then
                    tipoPromo = "Descuento50"
                ElseIf dtr("porcentajeDesc") = 100 Then
                    tipoPromo = "DtoCatalogacion"
                End If
            End If
        End If
        dtr.Close()
        Return tipoPromo
    End Function

    ''' <summary>
    ''' Inserts discount rows only when no operator code is found for this user and installation, or
    ''' the code is 0. An existing operator is left as it is.
    ''' </summary>
    Private Sub ActualizarDescuentosAzFichero(ByVal Usuario_Codes As String, ByVal Nombre_Comercial As String, ByVal FechaInicio As DateTime, ByVal FechaFin As DateTime, ByVal Porcentaje_Descuento As Double, ByVal Descuento_Cód_Op As Long)
        Dim CodOp As Long = 0

        Dim dtr As DataTableReader = bd.ConsultaBD_DataTableReader("select Codigo_Operador from %_descuentos_az.tbUsuario where codes_user = '" & Usuario_Codes & "' and procedencia = '" & _disco & _procAzure & "'")
        If dtr.Read Then
            CodOp = CLng(dtr("Codigo_Operador"))
        End If
        dtr.Close()

        If CodOp = 0 Then
            Dim IdDes As Integer = bd.GrabacionBD("insert into %_descuentos_az.tbUsuario (procedencia) values ('" & _disco & _procAzure & "'")
            Dim IdDesOp As Integer = bd.GrabacionBD("insert into %_descuentos_az.tbDescuentoOperador (codes_user,nombre_comercial,fecha_inicio,procedencia) values ('" & Usuario_Codes & "','" & Nombre_Comercial & "','" & FechaInicio & "','" & _disco & _procAzure & "')")
            ' "X" as the commercial name suppresses the percentage and end-date rows and keeps
            ' only the user and operator rows. Dates and the percentage are joined using the
            ' current culture's string format.
            If Nombre_Comercial <> "X" Then
                bd.GrabacionBD("insert into %_descuentos_az.tbDescuentoPorcentaje (codes_user,porcentaje_desc,procedencia) values ('" & Usuario_Codes & "','" & Porcentaje_Descuento & "','" & _disco & _procAzure & "')")
                Dim IdDesFin As Integer = bd.GrabacionBD("insert into %_descuentos_az.tbDescuentoFecha (codes_user,fecha_fin,procedencia,codigo_operador) values ('" & Usuario_Codes & "','" & FechaFin & "','" & _disco & _procAzure & "'," & Descuento_Cód_Op & ")")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deleting first keeps at most one history row per pc key. The new row carries the sale
    ''' number, 1900-01-01 in each of the four date columns, and the fixed codes 'S' and 'M'.
    ''' </summary>
    Private Sub ActualizarDatosHistoricoActivacion(ByVal NumVenta As Long)
        Dim num As Integer = bd.GrabacionBD("delete from tbHistoricoActivacion where pc = '" & _disco & _procAzure & "'")

        Dim num2 As Integer = bd.GrabacionBD("insert into tbHistoricoActivacion(num_venta,fecha_act,fech_venc_pr,fech_ult_conf,fecha_factura,tipo_licencia,forma_cobro,pc) values(" & NumVenta & ",'1900-01-01','1900-01-01','1900-01-01','1900-01-01','S','M','" & _disco & _procAzure & "')")

    End Sub

End Class
