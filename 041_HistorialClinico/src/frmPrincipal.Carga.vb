' Sets up the clinical history form for one client and fills it from the database. Either
' constructor stores the connection and paths, sets the language and client code, opens the report
' connection and calls lanzarPrincipal. On Load the query helper is rebuilt on the stored
' connection, the migration settings are read, and PantallaInicial fills every text, determination
' and photo history for _patientId. On Shown a professional must be chosen, and when no client
' code was supplied a client search runs; cancelling either dialog closes the form. Text and photo
' histories come back newest first, with the author's name attached to each entry.
Imports Utilidades
Partial Public Class frmPrincipal
    Inherits Form

    ''' <summary>
    ''' Takes the connection and settings from the calling program; disco lands in
    ''' _connectionString, proc in _databasePath and idiomaTrad in _currentFilePath. Passing -1 as
    ''' codigocliente makes the Shown handler start a client search.
    ''' </summary>
    Sub New(conexion As OleDb.OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idiomaTrad As String, codigocliente As Long)
        _patientId = -1
        _historyId = -1
        _isLoading = False
        _currentPatientId = ""
        _codigoUsuario = ""
        _initialValues = New VariablesIniciales
        _accessConnection = conexion
        _dbConnection = New ConexionBD(_accessConnection)
        _connectionString = disco
        _databasePath = proc
        _imageResizer = tamaño
        _currentFilePath = idiomaTrad
        _patientId = codigocliente
        ' _currentPatientName holds the two path strings joined, as in the parameterless
        ' constructor.
        _currentPatientName = _connectionString & _databasePath
        AbroConexionInformes()
        _currentDoctorName = obtenerNombreBD()
        lanzarPrincipal()
    End Sub
    ''' <summary>
    ''' Standalone start: it opens its own connection and builds the resize and colour helpers,
    ''' which the other constructor does not create.
    ''' </summary>
    Sub New()
        _patientId = -1
        _historyId = -1
        _isLoading = False
        _currentPatientId = ""
        _codigoUsuario = ""
        _initialValues = New VariablesIniciales
        ' Fills _connectionString and _databasePath before the helpers below are built from them.
        ObtenerDisco_Procesador(_connectionString, _databasePath)
        _dbConnection = ConexionBD.AbrirConexion()
        _accessConnection = _dbConnection._conexion
        _imageResizer = New Redimensionar(_accessConnection, _connectionString, _databasePath)
        _colorHelper = New Colorear(_accessConnection, _connectionString, _databasePath, Reflection.Assembly.GetExecutingAssembly().GetName.Name & ".Formularios." & Me.Name)
        _currentPatientName = _connectionString & _databasePath
        AbroConexionInformes()
        _currentDoctorName = obtenerNombreBD()
        _currentFilePath = "es-ES"
        ' A fixed client code of 1 means the Shown handler never launches the client search for
        ' this constructor.
        _patientId = 1
        lanzarPrincipal()
    End Sub

    Private Sub OnExitClick(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        ' _instance is cleared before closing so a stale form reference is not kept.
        _instance = Nothing
        Me.Close()
    End Sub
    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles Me.Load
        ' A fresh ConexionBD is wrapped around the shared OleDb connection, replacing the helper
        ' made in the constructor.
        _dbConnection = New ConexionBD(_accessConnection)
        CargarDatosMigracion()

        ' Historial de cliente 
        PantallaInicial()

    End Sub
    ''' <summary>
    ''' Only the first row of DatosMigracion is read. A null or empty TipoAplicacion, no row at all,
    ''' or any value other than the two below leaves _isLoading False and _currentPatientId empty.
    ''' </summary>
    Public Sub CargarDatosMigracion()
        Dim consulta As String
        _currentPatientId = ""
        _isLoading = False
        consulta = "select * from DatosMigracion"
        Dim dtr As DataTableReader
        dtr = _dbConnection.ConsultaBD_DataTableReader(consulta)
        If (dtr.Read) Then
            If IsDBNull(dtr("TipoAplicacion")) Then
                _isLoading = False
                _currentPatientId = ""
            Else
                If dtr("TipoAplicacion") = "" Then
                    _isLoading = False
                    _currentPatientId = ""
                End If
                ' For both application types the farm code is copied into _currentPatientId and
                ' _isLoading is set.
                If dtr("TipoAplicacion") = "VetIntranet" Then
                    _isLoading = True
                    _currentPatientId = dtr("codigogranja")
                End If
                If dtr("TipoAplicacion") = "Ganaderia" Then
                    _isLoading = True
                    _currentPatientId = dtr("codigogranja")
                End If
            End If
        End If
    End Sub
    Sub PantallaInicial()
        'Frame lo traemos a 0
        frOKCancel.Location = New Point(0, 0)
        ' _fotoPath must be set before LoadPhotoHistory runs, because every photo path is built
        ' from it.
        _codigoUsuario = LeerPrimerValor()
        lblNomPaciente.Text = GetPatientName(_patientId) 'NOMBRE CLIENTE 
        _fotoPath = BuildPatientSummary() 'IMAGEN
        'HISTORIAL DE TEXTO y FOTOGRAFICO 
        _motivosEntries = LoadTextHistory(COD_ATRIBUTO_MOTIVO) 'LISTA de ATRIBUTOS MOTIVOS  
        ' An index of -1 is passed to each Show call as its starting position; the same pattern
        ' repeats for each attribute below.
        ShowTextEntry(_motivosEntries, txtMotivos, lblNumMotivos, lblFechaMotivo, -1)
        _antecedentEntries = LoadTextHistory(COD_ATRIBUTO_ANTECEDENTES)
        ShowTextEntry(_antecedentEntries, txtAntecedentes, lblNumAntecedente, lblFechaAntecedente, -1)
        _alergiasEntries = LoadTextHistory(COD_ATRIBUTO_ALERGIAS)
        ShowTextEntry(_alergiasEntries, txtAlergias, lblNumAlergias, lblFechaAlergias, -1)
        _profilaxisEntries = LoadTextHistory(COD_ATRIBUTO_PROFILAXIS)
        ShowTextEntry(_profilaxisEntries, txtProfilaxis, lblNumProfilaxis, lblFechaProfilaxis, -1)
        _situacionEntries = LoadTextHistory(COD_ATRIBUTO_SITUACION)
        ShowTextEntry(_situacionEntries, txtSituacion, lblNumSituacion, lblFechaSituacion, -1)
        _exploracionEntries = LoadTextHistory(COD_ATRIBUTO_EXPLORACION)
        ShowTextEntry(_exploracionEntries, txtExploracion, lblNumExploracion, lblFechaExploracion, -1)
        _perimeterEntries = LoadTextHistory(COD_ATRIBUTO_PERIMETRO)
        ShowTextEntry(_perimeterEntries, txtPerimetro, lblNumPerimetro, lblFechaPerimetro, -1)
        _dateEntries = LoadTextHistory(COD_ATRIBUTO_FECHA)
        ShowTextEntry(_dateEntries, txtFecha, lblNumFecha, lblFechaFecha, -1)
        ' _inestetismosEntries holds the PRUEBAS history, while _inestetismosHistory holds the
        ' INESTETISMOS one.
        _inestetismosEntries = LoadTextHistory(COD_ATRIBUTO_PRUEBAS)
        ShowTextEntry(_inestetismosEntries, txtPruebas, lblNumPruebas, lblFechaPruebas, -1)
        _inestetismosHistory = LoadTextHistory(COD_ATRIBUTO_INESTETISMOS)
        ShowTextEntry(_inestetismosHistory, txtInestetismos, lblNumInestetismos, lblFechaInestetismos, -1)
        _observacionesEntries = LoadTextHistory(COD_ATRIBUTO_PROPUESTAS)
        ShowTextEntry(_observacionesEntries, txtPropuestas, lblNumPropuestas, lblFechaPropuestas, -1)
        ' _fechasEntries holds the OBSERVACIONES history, not dates.
        _fechasEntries = LoadTextHistory(COD_ATRIBUTO_OBSERVACIONES)
        ShowTextEntry(_fechasEntries, txtObservaciones, lblNumObservaciones, lblFechaObservaciones, -1)
        _determinacionesList = LoadDeterminaciones()
        ShowDeterminaciones(-1)
        txtEdad.Text = GetPatientAge()
        _fotosList = LoadPhotoHistory()
        ShowPhoto(-1)
        Frame4.Visible = False
    End Sub
    ''' <summary>
    ''' Returns an empty string when the client row is missing or has no birth date. Example: a
    ''' client born in December and checked in June, 30 calendar years later, gets 30 from DateDiff.
    ''' The birthday has not yet passed, so 29 is shown.
    ''' </summary>
    Private Function GetPatientAge() As String
        Dim edad As String = ""
        Dim dtr As DataTableReader
        Dim consulta As String
        consulta = "SELECT NacimientoCliente FROM Cliente WHERE codigo=" & _patientId
        dtr = _dbConnection.ConsultaBD_DataTableReader(consulta)
        If (dtr.Read) AndAlso Not IsDBNull(dtr("NacimientoCliente")) Then
            ' DateDiff by year counts year boundaries crossed, so one is taken off while this
            ' year's birthday has not yet come.
            Dim nacimiento As Date = CDate(dtr("NacimientoCliente"))
            Dim anios As Long = DateDiff(DateInterval.Year, nacimiento, Date.Now)
            If nacimiento.AddYears(CInt(anios)).Date > Date.Today Then anios -= 1
            edad = anios.ToString
        End If
        Return edad
    End Function
    Private Sub OnHelpClick(sender As Object, e As EventArgs) Handles cmd_Ayuda.Click, cmdAyudaHtml.Click
        Dim strLenguaje As String = ""
        ' Only the value "esES" from obtenerNombreBD selects the Spanish help; otherwise an empty
        ' language is passed.
        If _currentDoctorName = "esES" Then strLenguaje = "es"
        ' The help page name is the form title in lower case with spaces removed, e.g. "Historial
        ' Clinico" opens Ayuda\historialclinico.htm.
        _imageResizer.AbrirAyuda(strLenguaje, Application.StartupPath & "\Ayuda\" & LCase(Replace(lblTitulo.Text, " ", "")) & ".htm")
    End Sub
    Private Sub OnConfigClick(sender As Object, e As EventArgs) Handles Bandera.Click
        ' The regional settings form opens modeless and gets the current connection, paths and
        ' language.
        Dim frmCR As New ConfiguracionRegional.frmPrincipal(_accessConnection, _connectionString, _databasePath, _currentFilePath)
        frmCR.Show()
    End Sub

    Private Sub OnSearchClick(sender As Object, e As EventArgs) Handles cmdBuscar.Click
        Dim resultado As Boolean
        ' Only the client code and name label change on this path; the histories already on screen
        ' are not reloaded.
        resultado = SearchPatient()
    End Sub

    ''' <summary>
    ''' The search dialog returns "0" when cancelled, "-1" to request a new client, or "code·name".
    ''' In the last case the code before the middle dot becomes _patientId, e.g. "125·Smith John"
    ''' selects client 125.
    ''' </summary>
    Private Function SearchPatient() As Boolean
        Dim resultado As String
        Dim buscador As New Buscar.Clientes
        resultado = buscador.Buscar(_accessConnection)
        If resultado = "0" Then Return False
        If resultado = "-1" Then
            ' Clicking the New button is delegated to its own handler, and the search counts as
            ' failed.
            cmdNuevo.PerformClick()
            Return False
        End If
        Dim codFicha As String
        Dim ApellidosNombre As String
        codFicha = Split(resultado, "·")(0)
        ApellidosNombre = Split(resultado, "·")(1)
        ' CLng throws if the text before the dot is not numeric.
        _patientId = CLng(codFicha)
        lblNomPaciente.Text = GetPatientName(CLng(codFicha))
        Return True


    End Function


    ''' <summary>
    ''' Runs once the form is visible, so the dialogs appear over it. A chosen professional is
    ''' stored in _historyId, not a history record.
    ''' </summary>
    Private Sub OnShownSelectEmployee(sender As Object, e As EventArgs) Handles Me.Shown
        Dim frmSelEmp As New frmSeleccionEmpleados(_accessConnection, _connectionString, _databasePath, _imageResizer, _currentFilePath)
        If frmSelEmp.ShowDialog = DialogResult.OK Then
            _historyId = frmSelEmp.emp.codigo ' Almacenamos el profesional 
            ' Replace swaps the placeholder inside the current button text for the first name plus
            ' the surname initial.
            cmdProfesional.Text = cmdProfesional.Text.Replace(RESERVA_SELECCIONARPROFESIONAL, frmSelEmp.emp.nombre & " " & Microsoft.VisualBasic.Left(frmSelEmp.emp.apellidos, 1))
            ' No hay cliente 
            If _patientId = -1 Then
                ' lanzamos buscar 
                If Not SearchPatient() Then
                    _instance = Nothing
                    Me.Close()
                Else
                    ' The screen is reloaded here because SearchPatient only updates the name
                    ' label.
                    PantallaInicial()
                End If

            End If
        Else
            _instance = Nothing
            Me.Close()
        End If
        frmSelEmp.Dispose()
    End Sub
    Private Sub OnSelectProfessional(sender As Object, e As EventArgs) Handles cmdProfesional.Click
        Dim frmSelEmp As New frmSeleccionEmpleados(_accessConnection, _connectionString, _databasePath, _imageResizer, _currentFilePath)
        If frmSelEmp.ShowDialog = DialogResult.OK Then
            _historyId = frmSelEmp.emp.codigo ' Almacenamos el profesional 
            ' Unlike the Shown handler, the text is rebuilt from the placeholder constant, so
            ' choosing again does not stack names.
            cmdProfesional.Text = RESERVA_SELECCIONARPROFESIONAL & frmSelEmp.emp.nombre & " " & Microsoft.VisualBasic.Left(frmSelEmp.emp.apellidos, 1)
        End If
        frmSelEmp.Dispose()
    End Sub
    ''' <summary>
    ''' Returns an empty string when no client has that code.
    ''' </summary>
    Private Function GetPatientName(ByVal codigoCliente As Long) As String
        Dim nombreCompleto As String = ""
        Dim consulta As String
        consulta = "select Nombre, ApellidoPaterno as apellidos from cliente where codigo=" & codigoCliente
        Dim dtr As DataTableReader
        dtr = _dbConnection.ConsultaBD_DataTableReader(consulta)
        If dtr.Read Then
            nombreCompleto = dtr("Nombre") & " " & dtr("apellidos")
        End If
        Return nombreCompleto
    End Function

    '********************************************** HISTORIAL DE TEXTO
    Private Function LoadTextHistory(ByVal ATRIBUTO As String) As List(Of HistorialTexto)
        Dim listaTextos As List(Of HistorialTexto)
        Dim consulta As String
        listaTextos = New List(Of HistorialTexto)

        consulta = "Select Texto as " & ATRIBUTO & ", Fecha_Texto as Fecha, idVet_AtributoTexto as ID, " &
            " Empleado.Nombre, Empleado.apellidos FROM Vet_AtributoTexto, Empleado " &
            " where idVet_Clientes= " & _patientId &
            " and vet_AtributoTexto.idEmpleado= Empleado.codigo and idVet_Atributo=(select idVet_Atributo from Vet_Atributo where Nombre='" & ATRIBUTO &
            "' or Codigo='" & ATRIBUTO &
            "') Order by idVet_AtributoTexto DESC"
        Dim dtr As DataTableReader
        dtr = _dbConnection.ConsultaBD_DataTableReader(consulta)
        Do While (dtr.Read())
            ' The author label is the first name, the surname's first letter and a trailing dash.
            Dim objTexto As New HistorialTexto(dtr(ATRIBUTO), dtr("Fecha"), dtr("ID"), dtr("Nombre") & " " & Microsoft.VisualBasic.Left(dtr("apellidos").ToString, 1) & " -")
            listaTextos.Add(objTexto)
        Loop

        Return listaTextos
    End Function
    '************************************************HISTORIAL DE FOTOS 
    Private Function LoadPhotoHistory() As List(Of HistorialFotografico)
        Dim listaFotografico As List(Of HistorialFotografico)
        listaFotografico = New List(Of HistorialFotografico)
        Dim consulta As String
        consulta = "Select Fotografia, Fecha_Fotografia as Fecha, idVet_AtributoFotografico as ID, " &
            " Empleado.Nombre, Empleado.apellidos" &
            " From Vet_AtributoFotografico , Empleado where Vet_AtributoFotografico.idVet_Clientes= " & _patientId &
            " and empleado.codigo=Vet_AtributoFotografico.idempleado" &
            " Order by idVet_AtributoFotografico DESC"
        Dim dtr As DataTableReader
        dtr = _dbConnection.ConsultaBD_DataTableReader(consulta)
        Do While (dtr.Read())
            ' Each file path is StartupPath, then ImagenesClientesVeterinaria, then the client
            ' folder from _fotoPath, then the stored file name.
            Dim objFotografico As New HistorialFotografico(IO.Path.Combine(Application.StartupPath, ImagenesClientesVeterinaria, _fotoPath, dtr("Fotografia")), dtr("Fecha"),
                                                            dtr("ID"), dtr("Nombre") & " " & dtr("apellidos"))
            listaFotografico.Add(objFotografico)
        Loop
        Return listaFotografico
    End Function
End Class
