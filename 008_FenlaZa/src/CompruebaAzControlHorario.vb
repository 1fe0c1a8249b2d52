''' <summary>
''' Checks and refreshes the control-horario licence for one machine against a remote licence
''' service, and holds helpers that read and write the related local tables. The constructor stores
''' the database connection and the identifiers, then runs the check at once. The check runs only
''' when a ping succeeds and the connection string has none of the three listed markers. It then
''' looks for an unfinished process in az_procesos_control_horario and picks the licence call or the
''' demo call. Each remote call opens its own channel on the same endpoint, ignores any exception
''' and closes the proxy afterwards. The identifiers are joined as Disco &amp; ProcEquiAzure for the
''' az_ tables, and as Disco &amp; ProcEqui for az_procesos and loc_preferencias.
''' </summary>
Public Class CompruebaAzControlHorario
    Public DescuentoAz As Double = 0
    ''' <summary>
    ''' Set to True after either Actualizar method gets an active answer from the service.
    ''' TieneActivadoTicketbai declares its own local with this name, so it never reads or changes
    ''' this field.
    ''' </summary>
    Dim activado As Boolean = False
    Dim ConexionBD As ConexionNet
    ''' <summary>
    ''' Stays -1 until the constructor copies the program code into it. ObtenerPrecios then sends it
    ''' to the service.
    ''' </summary>
    Dim TipoPrograma As Integer = -1
    Dim ProgramaTickets As String = ""
    Dim Disco As String = ""
    Dim ProcEqui As String = ""
    Dim ProcEquiAzure As String = ""
    Dim Version As String
    ''' <summary>
    ''' The whole check runs inside the constructor. Creating an instance can block for up to the
    ''' one-second ping plus several database queries and remote calls.
    ''' </summary>
    Sub New(ByVal bd As ConexionNet, ByVal _disco As String, ByVal _proc As String, ByVal _procAzure As String, ByVal _codProg As Integer)
        ConexionBD = bd
        Disco = _disco
        ProcEqui = _proc
        ProcEquiAzure = _procAzure
        TipoPrograma = _codProg
        ProgramaTickets = "Programa de tickets"
        Version = Version
        ' Must come last, because the check builds its queries and service calls from the fields
        ' assigned above.
        ComprobarAzureControlHorario()
    End Sub

    Private Sub ComprobarAzureControlHorario()
        ' `And` does not short-circuit, so the connection string is still lowercased and searched
        ' when the ping fails. The check goes on only when the ping succeeds and no marker is
        ' found.
        If TieneConexionAInternet() And Not LCase(ConexionBD._conexion.ConnectionString).Contains("tiendaejemplo") And Not LCase(ConexionBD._conexion.ConnectionString).Contains("diarioejemplo") And Not LCase(ConexionBD._conexion.ConnectionString).Contains("empresaejemplo") Then
            Dim ResultadoBD As String = ""
            Dim ResultadoBDLocal As String = ""
            Dim ResultadoBDAzure As String = ""
            Dim FechaHora As DateTime = Date.Now
            Dim CodResultado As Long = 0
            Dim Usuario As String = ""
            Dim LicenciaUsada As String = ""
            Dim Direccion As String = ""
            Dim ser As Long = 0
            Dim ConexLinea As String = ""

            Dim contconsult As Integer = 1
            Dim consulta As String = ""
            Dim Resultado As DataTableReader
            Dim activa As Boolean = True

            activa = True
            If activa Then
                ' The equipment id is the two strings joined with no separator. For example, Disco
                ' "C1234" and ProcEquiAzure "AB" give "C1234AB".
                consulta = "select * from az_procesos_control_horario where id_equipo = '" & Disco & ProcEquiAzure & "' and finalizado = 0"
                Resultado = ConexionBD.ConsultaBD_DataTableReader(consulta)
                ' Only the first row matters. An open process (finalizado = 0) leads to the
                ' licence call. No open process leads to the demo call.
                If Resultado.Read Then
                    ActualizarAzure_ArticulosServicio(contconsult, FechaHora, TipoPrograma)
                Else
                    'Necesitamos actualizar
                    ActualizarAzure_ControlHorario(contconsult, FechaHora, TipoPrograma)
                End If
            Else
                activado = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the first row of loc_preferencias is read. True only when activado_tbai is exactly
    ''' "SI". When the table is empty, a default row is inserted so later calls find one.
    ''' </summary>
    Public Function TieneActivadoTicketbai() As Boolean
        Dim activado As Boolean = False
        Dim Resultado As DataTableReader = ConexionBD.ConsultaBD_DataTableReader("select activado_tbai from loc_preferencias")
        If Resultado.Read Then
            If Resultado.Item("activado_tbai") = "SI" Then
                activado = True
            Else
                activado = False
            End If
        Else
            activado = False
            ' Seeds the table with 'NO', so the next call reads a row and answers False without
            ' inserting again.
            Dim rslt As Integer = ConexionBD.GrabacionBD("insert into loc_preferencias (activado_tbai) values ('NO')")
        End If
        Resultado.Close()
        Return activado
    End Function

    ''' <summary>
    ''' Asks the service for the basic and the complete price for TipoPrograma. Each price is stored
    ''' in az_preferencias_versiones under its own preference key, with a UTC timestamp. Nothing is
    ''' stored when the service reports inactive, and any failure is swallowed.
    ''' </summary>
    Public Sub ObtenerPrecios()
        Dim PrecioBasico As Double = 0
        Try
            Dim client As ServiceModel.BasicHttpBinding = New ServiceModel.BasicHttpBinding()
            Dim endpoint As ServiceModel.EndpointAddress = New ServiceModel.EndpointAddress("http://" & ServidorLicencias & ":8058/Service1.svc")
            Dim channelFactory As ServiceModel.ChannelFactory(Of ActualizacionesAzure.IService1) = New ServiceModel.ChannelFactory(Of ActualizacionesAzure.IService1)(client, endpoint)
            Dim servicio As ActualizacionesAzure.IService1 = channelFactory.CreateChannel()
            If servicio.EstaActivo Then
                Select Case 1
                    Case 1
                        PrecioBasico = servicio.ObtenerPrecioBasico(TipoPrograma)
                End Select
                ' Deleting before inserting keeps a single row per preference key, so readers of
                ' that key get only the latest price.
                Dim ResultadoBDBasico As Integer = ConexionBD.GrabacionBD("delete from az_preferencias_versiones where preferencia = 'control_horario_precio_basico'")
                ' The price is concatenated into the SQL as text, so its decimal separator follows
                ' the current culture.
                ConexionBD.GrabacionBD("insert into az_preferencias_versiones (preferencia, version, fecha) values ('control_horario_precio_basico', '" & PrecioBasico & "', GETUTCDATE())")
                ' PrecioBasico is reused here to hold the complete price, which the next insert
                ' stores.
                PrecioBasico = servicio.ObtenerPrecioCompleto(TipoPrograma)
                Dim ResultadoBDCompleto As Integer = ConexionBD.GrabacionBD("delete from az_preferencias_versiones where preferencia = 'control_horario_precio_completo'")
                Dim ResultadoBDCompletoInsert As Integer = ConexionBD.GrabacionBD("insert into az_preferencias_versiones (preferencia, version, fecha) values ('control_horario_precio_completo', '" & PrecioBasico & "', GETUTCDATE())")
            End If
            ' The channel from the factory also implements IClientChannel, so this cast lets it be
            ' closed. If an earlier call throws, the catch skips the close.
            Dim proxy As ServiceModel.IClientChannel = servicio
            proxy.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the terminador value of the first FINALIZADO row in az_procesos for Disco &amp;
    ''' ProcEqui. Returns 0 when there is no row or the value is null.
    ''' </summary>
    Friend Function ObtenerLicenciaEsfera() As Long
        Dim ser As Long = 0
        Dim consultaEsfera As String = "select * from az_procesos where id_equipo = '" & Disco & ProcEqui & "' and estado = 'FINALIZADO'"
        Dim ResultEsfera As DataTableReader = ConexionBD.ConsultaBD_DataTableReader(consultaEsfera)
        If ResultEsfera.Read Then
            If Not IsDBNull(ResultEsfera.Item("terminador")) Then
                ser = ResultEsfera.Item("terminador")
            End If
        End If
        ResultEsfera.Close()
        Return ser
    End Function

    ''' <summary>
    ''' Builds a dashed code from the first characters and the last one. "ABC" gives "A-B-C". "ABCD"
    ''' gives "A-BC-D", or "AB-C-D" when Principal.tipo_programa is "TPV". "ABCDEF" gives "AB-CD-F",
    ''' so the middle characters after index 3 are dropped. Strings shorter than 3 give "".
    ''' </summary>
    Private Function FormatearCodigo(ByVal codigo As String) As String
        Dim formateado As String = ""
        If codigo.Length = 3 Then
            formateado = codigo.Substring(0, 1) & "-" & codigo.Substring(1, 1) & "-" & codigo.Substring(codigo.Length - 1, 1)
        ElseIf codigo.Length = 4 Then
            formateado = codigo.Substring(0, 1) & "-" & codigo.Substring(1, 2) & "-" & codigo.Substring(codigo.Length - 1, 1)
            If Principal.tipo_programa = "TPV" Then
                formateado = codigo.Substring(0, 2) & "-" & codigo.Substring(2, 1) & "-" & codigo.Substring(codigo.Length - 1, 1)
            End If
        ElseIf codigo.Length > 4 Then
            formateado = codigo.Substring(0, 2) & "-" & codigo.Substring(2, 2) & "-" & codigo.Substring(codigo.Length - 1, 1)
        End If
        Return formateado
    End Function

    ''' <summary>
    ''' Licence path, used when an unfinished process exists. It sends the non-demo connection line
    ''' to ActualizarLicenciaControlHorario. A non-empty reply is stored as licencia_esfera in
    ''' loc_preferencias.
    ''' </summary>
    Friend Sub ActualizarAzure_ArticulosServicio(ByVal contconsult As Integer, ByVal FechaHora As DateTime, ByVal CodProg As Integer)
        Dim activo As Boolean = True
        'Cuando necesita licencia y se lo pedimos al azure, también enviamos el código de conexión
        Dim conexlinea As String = ObtenerConexionLinea(False)
        If Trim(conexlinea).Length = 0 Then
            conexlinea = ObtenerConexionLinea(True)
        End If
        If activo Then
            Try
                Dim client As ServiceModel.BasicHttpBinding = New ServiceModel.BasicHttpBinding()
                Dim endpoint As ServiceModel.EndpointAddress = New ServiceModel.EndpointAddress("http://" & ServidorLicencias & ":8058/Service1.svc")
                Dim channelFactory As ServiceModel.ChannelFactory(Of ActualizacionesAzure.IService1) = New ServiceModel.ChannelFactory(Of ActualizacionesAzure.IService1)(client, endpoint)
                Dim servicio As ActualizacionesAzure.IService1 = channelFactory.CreateChannel()
                If servicio.EstaActivo Then
                    Dim conexionLoc As String = ObtenerConexionLinea(False)
                    Dim conexionAux As String = conexionLoc
                    Dim fechaConsulta As DateTime = FechaHora
                    Dim intentos As Integer = contconsult
                    Dim descuento As Double = 0
                    Dim serie As Long = -1
                    Dim posicion As Integer = -1
                    Dim estado As String = "0"
                    Dim fechaInicio As DateTime = New DateTime(1900, 1, 1)
                    Dim fechaFin As DateTime = New DateTime(1900, 1, 1)
                    Dim observaciones As String = ""
                    Dim importe As Double = 0
                    Dim codigo As Long = 0
                    Dim codigoAux As Long = 0
                    Dim ResultadoBDLocal As String = ""
                    ' Sends the connection line, Disco, ProcEquiAzure, the program code and the
                    ' current local time. The returned string is what gets persisted.
                    ResultadoBDLocal = servicio.ActualizarLicenciaControlHorario(conexionLoc, Disco, ProcEquiAzure, CodProg, ResultadoBDLocal, serie, posicion, Date.Now)
                    ' Set whenever the service answers as active, even when the reply is empty and
                    ' nothing is written.
                    activado = True
                    If ResultadoBDLocal.Length > 0 Then
                        ' Single quotes in the reply are doubled so the text stays inside the SQL
                        ' literal. The row is chosen by version = Disco & ProcEqui, not by the
                        ' Azure identifier.
                        ConexionBD.Update_BD_Local("loc_preferencias", "licencia_esfera = '" & ResultadoBDLocal.Replace("'", "''") & "'", "", False, "where version = '" & Disco & ProcEqui & "'", False, "", "", "", -1)
                    End If
                End If
                Dim proxy As ServiceModel.IClientChannel = servicio
                proxy.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Demo path, used when no unfinished process exists. It differs from the licence path in two
    ''' ways: it sends the connection line with the "_demo" suffix, and it calls
    ''' ActualizarDemoControlHorario. The reply is stored in the same place.
    ''' </summary>
    Friend Sub ActualizarAzure_ControlHorario(ByVal contconsult As Integer, ByVal FechaHora As DateTime, ByVal CodProg As Integer)
        Dim activo As Boolean = True
        'Cuando necesita licencia y se lo pedimos al azure, también enviamos el código de conexión
        Dim conexlinea As String = ObtenerConexionLinea(False)
        If Trim(conexlinea).Length = 0 Then
            conexlinea = ObtenerConexionLinea(True)
        End If
        If activo Then
            Try
                Dim client As ServiceModel.BasicHttpBinding = New ServiceModel.BasicHttpBinding()
                Dim endpoint As ServiceModel.EndpointAddress = New ServiceModel.EndpointAddress("http://" & ServidorLicencias & ":8058/Service1.svc")
                Dim channelFactory As ServiceModel.ChannelFactory(Of ActualizacionesAzure.IService1) = New ServiceModel.ChannelFactory(Of ActualizacionesAzure.IService1)(client, endpoint)
                Dim servicio As ActualizacionesAzure.IService1 = channelFactory.CreateChannel()
                If servicio.EstaActivo Then
                    ' True adds the "_demo" suffix. This is the only connection value the demo
                    ' call sends.
                    Dim conexionLoc As String = ObtenerConexionLinea(True)
                    Dim conexionAux As String = conexionLoc
                    Dim fechaConsulta As DateTime = FechaHora
                    Dim intentos As Integer = contconsult
                    Dim descuento As Double = 0
                    Dim serie As Long = -1
                    Dim posicion As Integer = -1
                    Dim estado As String = "0"
                    Dim fechaInicio As DateTime = New DateTime(1900, 1, 1)
                    Dim fechaFin As DateTime = New DateTime(1900, 1, 1)
                    Dim observaciones As String = ""
                    Dim importe As Double = 0
                    Dim codigo As Long = 0
                    ' Runs an extra query against az_promociones each time the demo path reaches
                    ' this point.
                    Dim tipoPromocion As String = ObtenerTipoPromocion()
                    Dim codigoAux As Long = 0
                    Dim ResultadoBDLocal As String = ""
                    ResultadoBDLocal = servicio.ActualizarDemoControlHorario(conexionLoc, Disco, ProcEquiAzure, CodProg, ResultadoBDLocal, serie, posicion, Date.Now)
                    activado = True
                    If ResultadoBDLocal.Length > 0 Then
                        ConexionBD.Update_BD_Local("loc_preferencias", "licencia_esfera = '" & ResultadoBDLocal.Replace("'", "''") & "'", "", False, "where version = '" & Disco & ProcEqui & "'", False, "", "", "", -1)
                    End If
                End If
                Dim proxy As ServiceModel.IClientChannel = servicio
                proxy.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the third character of the segment after the first dash. For example, "AB-12Z34"
    ''' gives "Z". Returns "X" when there is no dash or that segment is shorter than three
    ''' characters.
    ''' </summary>
    Private Function ComprobarCaducidadDemo(ByVal licencia As String) As String
        Dim caducado As String = "X"
        Try
            Dim segundo As String = licencia.Split("-")(1)
            caducado = segundo.Substring(2, 1)
        Catch ex As Exception

        End Try
        Return caducado
    End Function

    ''' <summary>
    ''' Exchanges a temporary key for a licence through the service, without checking EstaActivo
    ''' first. Any failure returns "".
    ''' </summary>
    Private Function RenovarLicencia(ByVal otrakey As String, ByVal Tip As Integer) As String
        Dim licencia As String = ""

        Try
            Dim client As ServiceModel.BasicHttpBinding = New ServiceModel.BasicHttpBinding()
            Dim endpoint As ServiceModel.EndpointAddress = New ServiceModel.EndpointAddress("http://" & ServidorLicencias & ":8058/Service1.svc")
            Dim channelFactory As ServiceModel.ChannelFactory(Of ActualizacionesAzure.IService1) = New ServiceModel.ChannelFactory(Of ActualizacionesAzure.IService1)(client, endpoint)
            Dim servicio As ActualizacionesAzure.IService1 = channelFactory.CreateChannel()
            licencia = servicio.ObtenerLicencia_X_LicenciaTemporal(otrakey, Tip)
            Dim proxy As ServiceModel.IClientChannel = servicio
            proxy.Close()
        Catch ex As Exception
            licencia = ""
        End Try
        Return licencia
    End Function

    ''' <summary>
    ''' True only when az_license_local has a FINALIZADO row for this version whose fecha is fewer
    ''' than 30 days before now. For example, 29 days gives True and 30 gives False.
    ''' </summary>
    Private Function LicenciaDescargada() As Boolean
        'la licencia ha sido descargada
        Dim licencia As Boolean = False
        Dim consultaEsfera As String = "select * from az_license_local where version = '" & Disco & ProcEquiAzure & "' and estado = 'FINALIZADO'"
        Dim ResultEsfera As DataTableReader = ConexionBD.ConsultaBD_DataTableReader(consultaEsfera)
        If ResultEsfera.Read Then
            Dim fechaActivada As DateTime = CDate(ResultEsfera.Item("fecha"))
            If DateDiff(DateInterval.Day, fechaActivada, Date.Now) < 30 Then
                licencia = True
            End If
        End If
        ResultEsfera.Close()
        Return licencia
    End Function

    ''' <summary>
    ''' Builds "asi_" + cif + cod_aplicacion + servidor for this version, adding "_demo" when demo
    ''' is True. For example, cif "B1", application "07" and server "S" give "asi_B107S" or
    ''' "asi_B107S_demo". When nothing matches or the expression is null, the result is "".
    ''' </summary>
    Friend Function ObtenerConexionLinea(ByVal demo As Boolean) As String
        Dim ConexionLinea As String = ""
        Dim consulta As String = "select ('asi_'+empresas.cif+preferencias_aplic.cod_aplicacion+Preferencias.servidor" & IIf(demo, "+'_demo'", "+''") & ") as conex from preferencias_aplic, preferencias, empresas where preferencias_aplic.id_preferencias = preferencias.id_preferencias and preferencias.id_empresa = empresas.id_empresa and version = '" & Disco & ProcEquiAzure & "'"
        Dim result As DataTableReader = ConexionBD.ConsultaBD_DataTableReader(consulta)
        If result.Read Then
            ConexionLinea = IIf(IsDBNull(result.Item("conex")), "", result.Item("conex"))
        End If
        result.Close()
        Return ConexionLinea
    End Function

    ''' <summary>
    ''' The result starts as False. The network must be available and a ping must answer within 1000
    ''' ms. On Error Resume Next means any exception from either step leaves the result False.
    ''' </summary>
    Public Function TieneConexionAInternet() As Boolean
        TieneConexionAInternet = False
        On Error Resume Next
        If My.Computer.Network.IsAvailable Then
            If My.Computer.Network.Ping("www.example.com", 1000) Then
                TieneConexionAInternet = True
            End If
        End If
        On Error GoTo 0
    End Function

    ''' <summary>
    ''' Takes a date from fixed positions in the dash-separated licence. The month comes from the
    ''' first part after index 3, the day from characters 2–3 of the third part, and the year from
    ''' "20" plus the fourth part after index 3. For example, a first part "T0107" gives month 7.
    ''' Past dates are accepted. Dates more than 13 months ahead, too few parts, bad numbers or an
    ''' empty licence give False.
    ''' </summary>
    Private Function ComprobarFechaLicencia(ByVal licencia As String) As Boolean
        Dim valida As Boolean = False
        If licencia.Length > 0 Then
            Try
                Dim partes As String() = licencia.Split("-")
                Dim codigoTipo As Integer = CInt(partes(0).Substring(1, 2))
                Dim mes As Integer = CInt(partes(0).Substring(3))
                ' partes(1) is not read. Only parts 0, 2 and 3 carry the date.
                Dim dia As Integer = CInt(partes(2).Substring(2, 2))
                Dim anio As Integer = CInt("20" & partes(3).Substring(3))
                Dim fechaLicencia As DateTime = New DateTime(anio, mes, dia)
                If fechaLicencia > Date.Now.AddMonths(13) Then
                    valida = False
                Else
                    valida = True
                End If
            Catch ex As Exception
                valida = False
            End Try
        End If
        Return valida
    End Function

    ''' <summary>
    ''' Reads the stored conex and the promotion for this version, then reports both to the service.
    ''' The series is stripped of '-' and '/', so "12-34/5" becomes 12345. A percentage of 100 means
    ''' COMPLETO; 50, null or any other value leaves BASICO.
    ''' </summary>
    Private Sub GuardarEstadoPromocion()
        Dim conexion As String = ""
        Dim consulta As String = "select conex from az_license_local where version = '" & Disco & ProcEquiAzure & "'"
        Dim Resultado As DataTableReader = ConexionBD.ConsultaBD_DataTableReader(consulta)
        If Resultado.Read Then
            If Not IsDBNull(Resultado.Item("conex")) Then
                conexion = CStr(Resultado.Item("conex"))
            End If
        End If
        Resultado.Close()
        Dim serie As String = "0"
        Dim tipoPromocion As String = "BASICO"
        consulta = "select * from az_promociones where version = '" & Disco & ProcEquiAzure & "'"
        Resultado = ConexionBD.ConsultaBD_DataTableReader(consulta)
        If Resultado.Read Then
            If Not IsDBNull(Resultado.Item("serie")) Then
                serie = CStr(Resultado.Item("serie"))
                serie = serie.Replace("-", "")
                serie = serie.Replace("/", "")
                If IsDBNull(Resultado.Item("porcentaje")) Then
                    tipoPromocion = "BASICO"
                Else
                    If Resultado.Item("porcentaje") = 50 Then
                        tipoPromocion = "BASICO"
                    ElseIf Resultado.Item("porcentaje") = 100 Then
                        tipoPromocion = "COMPLETO"
                    End If
                End If
            End If
        End If
        Resultado.Close()
        Try
            Dim client As ServiceModel.BasicHttpBinding = New ServiceModel.BasicHttpBinding()
            Dim endpoint As ServiceModel.EndpointAddress = New ServiceModel.EndpointAddress("http://" & ServidorLicencias & ":8058/Service1.svc")
            Dim channelFactory As ServiceModel.ChannelFactory(Of ActualizacionesAzure.IService1) = New ServiceModel.ChannelFactory(Of ActualizacionesAzure.IService1)(client, endpoint)
            Dim servicio As ActualizacionesAzure.IService1 = channelFactory.CreateChannel()
            If servicio.EstaActivo Then
                ' CLng runs inside the Try. A series that is still not numeric after stripping
                ' makes the call be skipped silently.
                Dim guardado As Boolean = servicio.GuardarEstadoPromocion(tipoPromocion, conexion, CLng(serie))
            End If
            Dim proxy As ServiceModel.IClientChannel = servicio
            proxy.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Unlike GuardarEstadoPromocion, this returns "" when there is no row, the percentage is null,
    ''' or it is neither 50 nor 100.
    ''' </summary>
    Private Function ObtenerTipoPromocion() As String
        Dim tipoPromocion As String = ""
        Dim consulta As String = "select porcentaje from az_promociones where version = '" & Disco & ProcEquiAzure & "'"
        Dim Resultado As DataTableReader = ConexionBD.ConsultaBD_DataTableReader(consulta)
        If Resultado.Read Then
            If Not IsDBNull(Resultado.Item("porcentaje")) Then
                If Resultado.Item("porcentaje") = 50 Then
                    tipoPromocion = "BASICO"
                ElseIf Resultado.Item("porcentaje") = 100 Then
                    tipoPromocion = "COMPLETO"
                End If
            End If
        End If
        Resultado.Close()
        Return tipoPromocion
    End Function

    ''' <summary>
    ''' Writes only when no row with this reserva exists for the version. It inserts a FINALIZADO
    ''' row with ultima_actualizacion set 60 minutes ahead of UTC, then fills the licence fields.
    ''' </summary>
    Private Sub GrabarLicenciaReserva(ByVal reserva As String, ByVal tipo As String, ByVal fechaInicio As DateTime, ByVal fechaFin As DateTime, ByVal importe As Double, ByVal codigo As Long)
        Dim licencia As Long = 0
        Dim consultar As DataTableReader = ConexionBD.ConsultaBD_DataTableReader("select * from az_license_local where licencia = '" & reserva & "' and version = '" & Disco & ProcEquiAzure & "'")
        If consultar.Read Then
            licencia = consultar.Item("licencia")
        End If
        consultar.Close()
        If licencia = 0 Then
            Dim resulte As Integer = ConexionBD.GrabacionBD("insert into az_license_local (version, estado, ultima_actualizacion) values ('" & Disco & ProcEquiAzure & "', 'FINALIZADO', dateadd(minute, 60, GETUTCDATE()))")
            ' The update filters only by version, so it touches every row of this version, not
            ' just the one inserted above.
            Dim resulti As Integer = ConexionBD.GrabacionBD("update az_license_local set licencia = '" & reserva & "', tipo_licencia = '" & tipo & "', fecha = '" & fechaInicio & "' where version = '" & Disco & ProcEquiAzure & "'")
            ' Type "X" stores only licence, type and start date. Other types also get importe, and
            ' fecha_fin on rows whose codigo matches.
            If tipo <> "X" Then
                Dim resulto As Integer = ConexionBD.GrabacionBD("update az_license_local set licencia = '" & reserva & "', importe = '" & importe & "' where version = '" & Disco & ProcEquiAzure & "'")
                Dim resultu As Integer = ConexionBD.GrabacionBD("update az_license_local set licencia = '" & reserva & "', fecha_fin = '" & fechaFin & "' where version = '" & Disco & ProcEquiAzure & "' and codigo = " & codigo & "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Affects only DOWNLOAD jobs whose configuracion equals Disco &amp; ProcEquiAzure. It clears
    ''' ayuda and then writes the new value into the same rows.
    ''' </summary>
    Private Sub CambiarConfiguracionAterrizar(ByVal nueva As Long)
        Dim limpiar As Integer = ConexionBD.GrabacionBD("update loc_jobs_almacen set ayuda = null where job = 'DOWNLOAD' and configuracion = '" & Disco & ProcEquiAzure & "'")
        Dim actualizar As Integer = ConexionBD.GrabacionBD("update loc_jobs_almacen set ayuda = '" & nueva & "' where job = 'DOWNLOAD' and configuracion = '" & Disco & ProcEquiAzure & "'")
    End Sub
End Class
