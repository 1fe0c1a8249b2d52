''' <summary>
''' Checks and refreshes program licensing against a remote web service and mirrors the results in
''' local database tables. Building an instance runs the whole check at once: if the machine is
''' online and the connection string names neither of two excluded databases, it reads the TicketBAI
''' activation flag, chooses the standard or the demo update path from pending rows in
''' CodigoActualizacionesTBAI, and then caches prices. Local lookups are keyed by the disk path
''' joined with a process name, usually the remote-side one, while CompruebaActivacion and the
''' licence write-back use the local one. Each service call opens its own channel, checks EstaActivo
''' first and swallows exceptions, so a failing service leaves local data as it was.
''' </summary>
Public Class CompruebaAz
    Public DescuentoAz As Double = 0

    ''' <summary>
    ''' Set to True by the two update methods once the service has answered; TieneActivadoTicketbai
    ''' uses a local variable of the same name and leaves this field as it is.
    ''' </summary>
    Private _hayActivacion As Boolean = False
    Private _conexiones As ConexionNet
    Private _codigoProg As Integer = -1
    Private _discoPrograma As String = ""
    Private _codUsuAzul As String = ""
    Private _procArchivoAzul As String = ""
    Private _procArchivoLocal As String = ""
    Private ultimaVersion As String

    ''' <summary>
    ''' bd must already carry an open connection, because the constructor ends by calling
    ''' ComprobarLicAzure, which queries the database and may call the web service before the object
    ''' is returned.
    ''' </summary>
    Sub New(ByVal bd As ConexionNet, ByVal _disco As String, ByVal _proc As String, ByVal _procAzure As String, ByVal _codProg As Integer)
        _conexiones = bd
        _discoPrograma = _disco
        _procArchivoLocal = _proc
        _procArchivoAzul = _procAzure
        _codigoProg = _codProg
        _codUsuAzul = "<CODIGO_CLIENTE>"
        ultimaVersion = ultimaVersion
        ComprobarLicAzure()

    End Sub


    Private Sub ComprobarLicAzure()
        ' VB's And does not short-circuit, so the ping and both case-insensitive Contains checks
        ' always run; the check continues only when online and the connection string contains
        ' neither "ferrecontrol" nor "actualizaciones".
        If TieneConexionAInternet() And Not LCase(_conexiones._conexion.ConnectionString).Contains("ferrecontrol") And Not LCase(_conexiones._conexion.ConnectionString).Contains("actualizaciones") Then
            Dim codUsuarioAzure As String = ""
            Dim claveAzure As String = ""
            Dim unidadDiscoUsuario As String = ""
            Dim fecha As Date = DateTime.Now
            Dim Disco As Long = 0
            Dim NumSerieDiscoEquipo As String = ""
            Dim codLicTB As String = ""
            Dim _ultimoError As String = ""
            Dim intentos As Long = 0
            Dim licenciaTB As String = ""
            Dim nVeces As Integer = 1
            Dim vb As String = ""
            Dim Rs As OleDb.OleDbDataReader
            Dim resultado As Boolean = True
            'Habra algo que sea comun a todas las licencias...???
            resultado = True
            If resultado Then
                'si tenie conexion a internet actualizo todas las cosas..
                'traigo codigo de acuatizacion TBAI
                If TieneActivadoTicketbai() Then
                    ' A row still marked Descargado = False for this disk and process key means a
                    ' standard update is pending; with no such row the demo path runs instead.
                    vb = "Select * from CodigoActualizacionesTBAI where Descargado = False and Disco='" & TextoSql(_discoPrograma & _procArchivoAzul) & "'"
                    Rs = _conexiones.ConsultaBD(vb)
                    If (Rs.Read()) Then
                        ' The reader is closed before either update method runs, because those
                        ' methods open their own readers on the same connection.
                        Rs.Close()
                        'Existe una actualizacion de forma standard para el programa...
                        ActualizarProgramaTB(nVeces, fecha, _codigoProg)
                    Else
                        Rs.Close()
                        'Actualizamos el programa como Demo..
                        ActualizarProgramaDemoTB(nVeces, fecha, _codigoProg)
                    End If
                End If
                ' Prices are refreshed on every qualifying start, whether or not TicketBAI is
                ' activated.
                ObtenerPrecios()

            Else
                'No tiene conexio a intrnet Mirar si puede seguir trabajando...
                _hayActivacion = False
            End If
        End If
    End Sub

    Public Function TieneActivadoTicketbai() As Boolean
        Dim _hayActivacion As Boolean = False
        Dim Rs As OleDb.OleDbDataReader
        ' CodAyuda 1884 marks the TicketBAI row in EmpresasAzul; its Desbloqueo column is the
        ' activation flag.
        Rs = _conexiones.ConsultaBD("Select * from EmpresasAzul where CodAyuda=1884")
        If (Rs.Read) Then
            If (Rs.Item("Desbloqueo") = "1") Then
                _hayActivacion = True
            Else
                _hayActivacion = False
            End If
        Else
            ' On first use the row is missing: the method returns False and inserts the row with
            ' Desbloqueo True, so a later call finds it and reads the flag from it.
            _hayActivacion = False
            _conexiones.GrabacionBD("Insert into EmpresasAzul (CodAyuda, Desbloqueo,Bloqueo) values(1884, True, 0)")
        End If
        Rs.Close()
        Return _hayActivacion
    End Function
    'Cada vez que arranca el sistema obtenemos los precios
    Public Sub ObtenerPrecios()
        ' Stays 0 if the service is inactive; in that case nothing is written and the cached table
        ' keeps its previous content.
        Dim precio As Double = 0

        Try
            Dim myBinding As New ServiceModel.BasicHttpBinding()
            Dim myEndpoint As New ServiceModel.EndpointAddress("http://servicios.example/Service1.svc")
            Dim myChannelFactory As New ServiceModel.ChannelFactory(Of ActualizacionesAzure.IService1)(myBinding, myEndpoint)
            Dim myServiceInterface As ActualizacionesAzure.IService1 = myChannelFactory.CreateChannel()
            If myServiceInterface.EstaActivo Then
                precio = myServiceInterface.ObtenerPrecioBasico(_codigoProg)

                'Grabamos el precio para poder recuperarlo cuando no tenga conexión
                Dim nReg As Integer = 0
                Dim sqlGrabPrecio As String = ""
                ' The whole table is emptied before each insert, so after each write
                ' PreciosProgramaTBA holds exactly one row, flagged by Normal (1 for the basic
                ' price, 0 for the full price).
                nReg = _conexiones.GrabacionBD("delete from PreciosProgramaTBA Where 1=1")
                ' The Double is joined to the SQL text with the current culture's formatting, so
                ' the decimal separator depends on the machine's regional settings.
                sqlGrabPrecio = "insert Into PreciosProgramaTBA (Precio, Normal) Values (" & precio & ",1)"
                _conexiones.GrabacionBD(sqlGrabPrecio)
                precio = myServiceInterface.ObtenerPrecioCompleto(_codigoProg)
                Dim nGrabaciones As Integer = 0
                nGrabaciones = _conexiones.GrabacionBD("delete from PreciosProgramaTBA Where 1=1")


                sqlGrabPrecio = "insert Into PreciosProgramaTBA (Precio, Normal) Values (" & precio & ",0)"
                nGrabaciones = _conexiones.GrabacionBD(sqlGrabPrecio)

            End If


            Dim proxy As ServiceModel.IClientChannel = CType(myServiceInterface, ServiceModel.IClientChannel)
            ' Closing the proxy releases the channel; it is skipped when an earlier call throws,
            ' and the empty Catch ignores the failure.
            proxy.Close()
        Catch ex As Exception

        End Try
    End Sub
    Friend Function CompruebaActivacion() As Long
        '0 si no esta activo, >0 si está activo y el código que tiene activado
        Dim resultado As Long = 0

        ' Unlike most lookups here, this one is keyed on the local process name, the same key the
        ' update methods use when they write a licence code back.
        Dim sqlTipoLic As String = "Select * from LicenciasUsuAzul where DiscoOrig='" & TextoSql(_discoPrograma & _procArchivoLocal) & "'"
        Dim Rs As OleDb.OleDbDataReader = _conexiones.ConsultaBD(sqlTipoLic)
        If (Rs.Read) Then
            'existe la activación de un producto o no...
            If Not (IsDBNull(Rs.Item("CodProd"))) Then
                ' Returns the stored product code, or 0 when there is no row or CodProd is null.
                resultado = CLng(Rs.Item("CodProd"))
            End If
        End If
        Rs.Close()
        Return resultado
    End Function

    Private Function FormatearCodigo(ByVal codigo As String) As String
        Dim resultado As String = ""
        ' Splits a code into three hyphen-separated groups, always ending with the last character:
        ' "ABC" gives "A-B-C".
        If codigo.Length = 3 Then
            resultado = codigo.Substring(0, 1) & "-" & codigo.Substring(1, 1) & "-" & codigo.Substring(codigo.Length - 1, 1)
        ElseIf codigo.Length = 4 Then
            ' "ABCD" gives "A-BC-D", or "AB-C-D" when Principal.tipo_programa is "1".
            resultado = codigo.Substring(0, 1) & "-" & codigo.Substring(1, 2) & "-" & codigo.Substring(codigo.Length - 1, 1)
            If Principal.tipo_programa = "1" Then
                resultado = codigo.Substring(0, 2) & "-" & codigo.Substring(2, 1) & "-" & codigo.Substring(codigo.Length - 1, 1)
            End If
        Else
            If codigo.Length > 4 Then
                ' Longer codes keep the first four characters and the last one: "ABCDEFG" gives
                ' "AB-CD-G"; codes shorter than three characters give "".
                resultado = codigo.Substring(0, 2) & "-" & codigo.Substring(2, 2) & "-" & codigo.Substring(codigo.Length - 1, 1)
            End If
        End If
        Return resultado
    End Function

    Private Function ObtenerEntornoAcceso(ByVal camino As String) As String
        '1 Prueba, 2 Real, 3 Test2
        Dim resultado As String = ""
        Try
            ' Takes the second hyphen-separated group and returns its third character: "X-AB7Q"
            ' gives "7".
            Dim anyo_Codigo As String = camino.Split("-"c)(1)
            Dim primeraCadena As String = anyo_Codigo.Substring(2, 1)
            resultado = primeraCadena
        Catch ex As Exception

        End Try
        ' Any failure, such as no hyphen or a second group shorter than three characters, is
        ' caught and the result stays "".
        Return resultado
    End Function
    Private Function ObtenerLicenciaProgramaDemo(ByVal camino As String, ByVal _programa As Integer) As String
        Dim _NumLicenciaTemporalCliente As String = ""

        Try
            Dim myBinding As New ServiceModel.BasicHttpBinding()
            Dim myEndpoint As New ServiceModel.EndpointAddress("http://servicios.example/Service1.svc")
            Dim myChannelFactory As New ServiceModel.ChannelFactory(Of ActualizacionesAzure.IService1)(myBinding, myEndpoint)
            Dim myServiceInterface As ActualizacionesAzure.IService1 = myChannelFactory.CreateChannel()
            ' Any exception from channel creation or the call yields "", so callers cannot tell an
            ' empty answer from a failed call.
            _NumLicenciaTemporalCliente = myServiceInterface.ObtenerLicencia_X_LicenciaTemporal(camino, _programa)
            Dim proxy As ServiceModel.IClientChannel = CType(myServiceInterface, ServiceModel.IClientChannel)
            proxy.Close()
        Catch ex As Exception
            _NumLicenciaTemporalCliente = ""
        End Try
        Return _NumLicenciaTemporalCliente
    End Function

    Private Function EstaProgramaDaDeBaja() As Boolean
        Dim resultado As Boolean = False
        Dim Rs As OleDb.OleDbDataReader
        Dim sql As String

        sql = "Select * from LicenciasUsuAzul where DiscoOrig='" & TextoSql(_discoPrograma & _procArchivoAzul) & "'"
        Rs = _conexiones.ConsultaBD(sql)
        If (Rs.Read) Then
            ' CDate on a null FechaBaja throws, and nothing here catches the exception.
            Dim fechaBaja As Date = CDate(Rs.Item("FechaBaja"))
            Dim dif = DateDiff(DateInterval.Day, fechaBaja, DateTime.Now)
            ' Counts days from FechaBaja to now: a date 10 days ago gives 10 and returns True, 45
            ' days ago returns False, and a future date gives a negative count and returns True.
            If dif < 30 Then
                resultado = True
            End If
        End If
        Rs.Close()
        Return resultado
    End Function
    ''' <summary>
    ''' Devuelve el camino para poder actualizar los programas en AZUL
    ''' </summary>
    ''' <returns></returns>
    Friend Function ObtenerCaminoAcceso(EsTB As Boolean) As String
        Dim resultado As String = ""
        ' EsTB selects the temporary table LicenciasUsuAzulTemp; otherwise LicenciasUsuAzul is
        ' read. Both are keyed by disk path plus remote process name.
        Dim sql As String = "Select * from " & IIf(EsTB, "LicenciasUsuAzulTemp", "LicenciasUsuAzul") & " where DiscoOrig='" & TextoSql(_discoPrograma & _procArchivoAzul) & "'"
        Dim Rs As OleDb.OleDbDataReader = _conexiones.ConsultaBD(sql)
        If (Rs.Read) Then
            'existe la activación de un producto o no...
            resultado = IIf(IsDBNull(Rs.Item("CodigoLicencia")), "", Rs.Item("CodigoLicencia"))
        End If
        Rs.Close()
        Return resultado
    End Function

    Public Function TieneConexionAInternet() As Boolean
        TieneConexionAInternet = False
        ' Errors from the network checks are skipped, so the function returns False unless a ping
        ' actually succeeds.
        On Error Resume Next
        If My.Computer.Network.IsAvailable Then
            ' The ping runs only when a network interface is reported available, and waits at most
            ' 1000 ms.
            If My.Computer.Network.Ping("www.google.com", 1000) Then
                TieneConexionAInternet = True
            End If
        End If
        On Error GoTo 0
    End Function

    Friend Sub ActualizarProgramaTB(nVeces As Integer, fecha As Date, nuevoValor As Integer)
        Dim actualizar As Boolean = True

        ' The code is looked up in the main licence table first and in the temporary table only
        ' when the main one gives blank.
        Dim nuevaLicencia As String = ObtenerCaminoAcceso(False)
        If Trim(nuevaLicencia).Length = 0 Then
            nuevaLicencia = ObtenerCaminoAcceso(True)
        End If


        If actualizar Then

            Try
                Dim myBinding As New ServiceModel.BasicHttpBinding()
                Dim myEndpoint As New ServiceModel.EndpointAddress("http://servicios.example/Service1.svc")
                Dim myChannelFactory As New ServiceModel.ChannelFactory(Of ActualizacionesAzure.IService1)(myBinding, myEndpoint)
                Dim myServiceInterface As ActualizacionesAzure.IService1 = myChannelFactory.CreateChannel()
                If myServiceInterface.EstaActivo Then
                    ' Inside the call the code is read again from the main table alone, so the
                    ' service receives the main table's value even when it is blank.
                    nuevaLicencia = ObtenerCaminoAcceso(False)
                    Dim _ultimoError As String = nuevaLicencia
                    Dim fechaActualizacion As Date = fecha
                    Dim veces As Integer = nVeces
                    Dim precio As Double = 0
                    Dim codigoEquipo As Long = -1
                    Dim numEquipos As Integer = -1
                    Dim version As String = "0"
                    Dim fechaInicio As Date = New Date(1900, 1, 1)
                    Dim fechaFin As Date = New Date(1900, 1, 1)
                    Dim observaciones As String = ""
                    Dim descuento As Double = 0
                    Dim codigoCliente As Long = 0
                    Dim codigoProducto As Long = 0
                    Dim licenciaActualizada As String = ""
                    ' nuevoValor is passed through as the program code; ComprobarLicAzure supplies
                    ' _codigoProg.
                    licenciaActualizada = myServiceInterface.ActualizarLicenciaTB(nuevaLicencia, _discoPrograma, _procArchivoAzul, nuevoValor, licenciaActualizada, codigoEquipo, numEquipos, DateTime.Now)
                    ' Marked as activated as soon as the service has answered, even when it
                    ' returned no new licence.
                    _hayActivacion = True
                    If licenciaActualizada.Length > 0 Then
                        ' A non-empty answer replaces CodigoLicencia in the local row keyed by
                        ' disk path plus local process name; a Nothing result makes .Length throw,
                        ' and the empty Catch swallows it.
                        _conexiones.Update_BD_Local("LicenciasUsuAzul", "CodigoLicencia='" & TextoSql(licenciaActualizada) & "'", "", False, "DiscoOrig='" & TextoSql(_discoPrograma & _procArchivoLocal) & "'", False, "", "", "", -1)
                    End If
                End If
                Dim proxy As ServiceModel.IClientChannel = CType(myServiceInterface, ServiceModel.IClientChannel)
                proxy.Close()
            Catch ex As Exception

            End Try
        End If

    End Sub
    Friend Sub ActualizarProgramaDemoTB(nVeces As Integer, fecha As Date, nuevoValor As Integer)
        Dim actualizar As Boolean = True

        Dim nuevaLicencia As String = ObtenerCaminoAcceso(False)
        If Trim(nuevaLicencia).Length = 0 Then
            nuevaLicencia = ObtenerCaminoAcceso(True)
        End If


        If actualizar Then

            Try
                Dim myBinding As New ServiceModel.BasicHttpBinding()
                Dim myEndpoint As New ServiceModel.EndpointAddress("http://servicios.example/Service1.svc")
                Dim myChannelFactory As New ServiceModel.ChannelFactory(Of ActualizacionesAzure.IService1)(myBinding, myEndpoint)
                Dim myServiceInterface As ActualizacionesAzure.IService1 = myChannelFactory.CreateChannel()
                If myServiceInterface.EstaActivo Then
                    ' Unlike the standard path, the demo call sends the code from the temporary
                    ' table LicenciasUsuAzulTemp.
                    nuevaLicencia = ObtenerCaminoAcceso(True)
                    Dim _ultimoError As String = nuevaLicencia
                    Dim fechaActualizacion As Date = fecha
                    Dim veces As Integer = nVeces
                    Dim precio As Double = 0
                    Dim codigoEquipo As Long = -1
                    Dim numEquipos As Integer = -1
                    Dim version As String = "0"
                    Dim fechaInicio As Date = New Date(1900, 1, 1)
                    Dim fechaFin As Date = New Date(1900, 1, 1)
                    Dim observaciones As String = ""
                    Dim descuento As Double = 0
                    Dim codigoCliente As Long = 0
                    Dim takeNumber As String = ObtenerTakeNumber()
                    Dim codigoProducto As Long = 0
                    Dim nuevaLicenciaD As String = ""
                    nuevaLicenciaD = myServiceInterface.ActualizarDemoTB(nuevaLicencia, _discoPrograma, _procArchivoAzul, nuevoValor, nuevaLicenciaD, codigoEquipo, numEquipos, DateTime.Now)
                    _hayActivacion = True
                    If nuevaLicenciaD.Length > 0 Then
                        ' The returned demo licence is still written to the main table
                        ' LicenciasUsuAzul, not to the temporary one.
                        Dim res As Integer = _conexiones.Update_BD_Local("LicenciasUsuAzul", "CodigoLicencia='" & TextoSql(nuevaLicenciaD) & "'", "", False, "DiscoOrig='" & TextoSql(_discoPrograma & _procArchivoLocal) & "'", False, "", "", "", -1)
                    End If
                End If
                Dim proxy As ServiceModel.IClientChannel = CType(myServiceInterface, ServiceModel.IClientChannel)
                proxy.Close()
            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Function LicenciaVigente(camino As String) As Boolean
        Dim resultado As Boolean = False
        ' An empty code returns False without parsing.
        If camino.Length > 0 Then
            Try
                Dim camAcceso As String() = camino.Split("-"c)
                ' Worked case: groups "A1203", "x", "QQ15", "ABC25" give month 3 from the first
                ' group after index 3, day 15, and year 2025, so the date is 15 March 2025.
                Dim licTemp As Integer = CInt(camAcceso(0).Substring(1, 2))
                Dim primerNumero As Integer = CInt(camAcceso(0).Substring(3))

                Dim diatemp As Integer = CInt(camAcceso(2).Substring(2, 2))
                Dim anyo As Integer = CInt("20" & camAcceso(3).Substring(3))
                Dim fecha As Date = New Date(anyo, primerNumero, diatemp)
                ' Returns True only when that date is no later than thirteen months from now.
                If fecha > DateTime.Now.AddMonths(13) Then
                    resultado = False
                Else
                    resultado = True
                End If

            Catch ex As Exception
                ' Missing groups, non-numeric parts or an invalid date such as month 13 all land
                ' here and return False.
                resultado = False
            End Try
        End If
        Return resultado
    End Function

    Private Sub MostrarPromocion()
        Dim mensajePromocion As String = ""
        Dim sql As String = "Select * from EmpresasAzul where DiscoEmpresa='" & TextoSql(_discoPrograma & _procArchivoAzul) & "'"
        Dim sNumRegistrosPais As OleDb.OleDbDataReader
        sNumRegistrosPais = _conexiones.ConsultaBD(sql)
        If sNumRegistrosPais.Read Then
            If Not IsDBNull(sNumRegistrosPais.Item("Observaciones")) Then
                ' The promotion message comes from the Observaciones column of the company row for
                ' this disk and process key.
                mensajePromocion = CStr(sNumRegistrosPais.Item("Observaciones"))
            End If
        End If
        sNumRegistrosPais.Close()
        Dim descuento As String = "0"
        Dim contado As String = "50"
        sql = "Select * from LicenciasUsuAzul where DiscoOrig='" & TextoSql(_discoPrograma & _procArchivoAzul) & "'"
        sNumRegistrosPais = _conexiones.ConsultaBD(sql)
        If sNumRegistrosPais.Read Then
            If Not IsDBNull(sNumRegistrosPais.Item("Descuento")) Then
                descuento = CStr(sNumRegistrosPais.Item("Descuento"))
                ' Percent signs and spaces are stripped so the text can be converted to a number
                ' later: "15 %" becomes "15".
                descuento = descuento.Replace("%", "")
                descuento = descuento.Replace(" ", "")
                ' TakeNumber is examined only when Descuento is not null; a null, 50 or any other
                ' value leaves "50", and only 100 gives "100".
                If IsDBNull(sNumRegistrosPais.Item("TakeNumber")) Then
                    contado = "50"
                ElseIf sNumRegistrosPais.Item("TakeNumber") = 50 Then
                    contado = "50"
                ElseIf sNumRegistrosPais.Item("TakeNumber") = 100 Then
                    contado = "100"
                End If
            End If
        End If
        sNumRegistrosPais.Close()
        Try
            Dim myBinding As New ServiceModel.BasicHttpBinding()
            Dim myEndpoint As New ServiceModel.EndpointAddress("http://servicios.example/Service1.svc")
            Dim myChannelFactory As New ServiceModel.ChannelFactory(Of ActualizacionesAzure.IService1)(myBinding, myEndpoint)
            Dim myServiceInterface As ActualizacionesAzure.IService1 = myChannelFactory.CreateChannel()
            If myServiceInterface.EstaActivo Then
                Dim resulta As Boolean
                ' CLng on a non-numeric discount throws inside the Try and is swallowed, so
                ' nothing is sent.
                resulta = myServiceInterface.GuardarEstadoPromocion(contado, mensajePromocion, CLng(descuento))


            End If
            Dim proxy As ServiceModel.IClientChannel = CType(myServiceInterface, ServiceModel.IClientChannel)
            proxy.Close()
        Catch ex As Exception

        End Try
    End Sub


    Private Function ObtenerTakeNumber() As String
        Dim resultado As String = ""

        Dim Rs As OleDb.OleDbDataReader
        Dim sql As String
        sql = "Select * from LicenciasUsuAzul where DiscoOrig='" & TextoSql(_discoPrograma & _procArchivoAzul) & "'"
        Rs = _conexiones.ConsultaBD(sql)
        If (Rs.Read) Then
            If Not (IsDBNull(Rs.Item("TakeNumber"))) Then
                ' Only 50 and 100 are recognised; a null or any other value returns "".
                If Rs.Item("TakeNumber") = 50 Then
                    resultado = "50"
                ElseIf Rs.Item("TakeNumber") = 100 Then
                    resultado = "100"
                End If
            End If
        End If
        Rs.Close()
        Return resultado
    End Function

    Private Sub GrabarActivacion(ccod As String, cVer As String, cFechaAlta As Date, cFechaFin As Date, cPrecio As Double, cNumEquipos As Long)
        Dim existe As Long = 0
        ' Counts rows that already hold this exact code for the disk and process key; when one
        ' exists, nothing at all is written.
        Dim Rs As OleDb.OleDbDataReader = _conexiones.ConsultaBD("Select Count(*) As Total from LicenciasUsuAzul where CodigoLicencia='" & TextoSql(ccod) & "' and DiscoOrig='" & TextoSql(_discoPrograma & _procArchivoAzul) & "'")
        If (Rs.Read) Then
            existe = CLng(Rs.Item("Total"))
        End If
        Rs.Close()
        If existe = 0 Then
            ' Removes any older licence row for the key before inserting, so the key keeps a
            ' single licence row.
            _conexiones.GrabacionBD("Delete from LicenciasUsuAzul where DiscoOrig='" & TextoSql(_discoPrograma & _procArchivoAzul) & "'")
            ' Dates are written with CStr, so their text follows the machine's regional format.
            Dim nRegistros As Integer = _conexiones.GrabacionBD("Insert into LicenciasUsuAzul (CodigoLicencia, Version, FechaAlta, DiscoOrig) values ('" & TextoSql(ccod) & "','" & TextoSql(cVer) & "','" & CStr(cFechaAlta) & "','" & TextoSql(_discoPrograma & _procArchivoAzul) & "')")
            ' An empty version writes only the licence row, without the price and equipment rows.
            If cVer <> "" Then
                Dim nPrecios As Integer = _conexiones.GrabacionBD("Insert into PreciosLicenciasAzul (CodigoLicencia, Precio, DiscoOrig) values ('" & TextoSql(ccod) & "'," & CStr(cPrecio) & ",'" & TextoSql(_discoPrograma & _procArchivoAzul) & "')")
                Dim nEquipos As Integer = _conexiones.GrabacionBD("Insert into LicenciasEquiposAzul (CodigoLicencia, FechaFin, DiscoOrig, NumEquipos) values ('" & TextoSql(ccod) & "','" & CStr(cFechaFin) & "','" & TextoSql(_discoPrograma & _procArchivoAzul) & "'," & CStr(cNumEquipos) & ")")
            End If
        End If
    End Sub

    Private Sub ActualizarProcesoLocal(codigo As Long)
        ' Deletes, then inserts, so the key is left with exactly one process row holding the new
        ' product code.
        Dim nRegistros As Integer = _conexiones.GrabacionBD("Delete from ProcesosLocalesAzul where DiscoOrig='" & TextoSql(_discoPrograma & _procArchivoAzul) & "'")
        _conexiones.GrabacionBD("Insert into ProcesosLocalesAzul (CodProd, DiscoOrig) values (" & CStr(codigo) & ",'" & TextoSql(_discoPrograma & _procArchivoAzul) & "')")
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal: "a'b" becomes
    ''' "a''b".
    ''' </summary>
    Private Shared Function TextoSql(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function


End Class
