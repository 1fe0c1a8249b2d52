' Builds the main form. The constructor reads a disk and a processor value from the local reports
' database. It then opens the main connection through ConexionNet and creates the colouring and
' resizing helpers from those values. Next it prepares the reports connection, works out the
' database name and the translation language, and calls lanzarPrincipal last. _dbConnection and
' _isAccessDatabase are shared by these steps, so their order matters.
Imports System.Data.OleDb
Imports UtilidadesNet

Partial Public Class frmPrincipalSolver
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Public Sub New()

        Me._isAccessDatabase = False

        ' Must run before the helpers are created, because they receive _diskName and
        ' _procedureName. Both stay empty strings when DatosdeSeguridad has no rows.
        ObtenerDisco_Procesador(_diskName, _procedureName)

        Me._connectionManager = ConexionNet.AbrirConexion

        Me._dbConnection = Me._connectionManager._conexion


        'Instanciamos un objetos de la clase Utilidades Windows
        _resizer = New RedimensionarNet(Me._dbConnection, _diskName, _procedureName)
        ' The colorizer's identifier is the assembly name and the form's full type name joined
        ' with a dot.
        _colorizer = New ColorearNet(Me._dbConnection, _diskName, _procedureName, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        ' Plain concatenation, so disk "A" and processor "B" give the key "AB".
        Me._connectionKey = _diskName & _procedureName


        AbroConexionInformes()

        ' Must follow the assignment of _dbConnection, because obtenerNombreBD reads it.
        _databaseName = obtenerNombreBD()


        Me._translationLanguage = "es-ES"

        ' Only the first row is read. If there is no row, "es-ES" stays, and a null column also
        ' falls back to "es-ES".
        Dim _dt As DataTableReader = Me._connectionManager.ConsultaBD_DataTableReader("SELECT CONFIGURACION_REGIONAL FROM DatosPorDefecto")
        If _dt.Read Then Me._translationLanguage = IIf(IsDBNull(_dt("CONFIGURACION_REGIONAL")), "es-ES", _dt("CONFIGURACION_REGIONAL"))


        ' The match is case-insensitive and is made on any part of the connection string, so a
        ' path containing "Restaurante.MDB" also sets the flag.
        If LCase(Me._dbConnection.ConnectionString).Contains("restaurante.mdb") Or LCase(Me._dbConnection.ConnectionString).Contains("restaurante.accdb") Then
            Me._isAccessDatabase = True
        End If


        ' Called last because it uses _colorizer, _resizer and _translationLanguage, which are all
        ' set above.
        lanzarPrincipal()


    End Sub

    ''' <summary>
    ''' Only the first call builds the form. Later calls ignore their arguments and just activate
    ''' the existing instance.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, proc As String, idiomaTrad As String) As frmPrincipalSolver 'SINGLETON
        Get

            If _instance Is Nothing Then

                _instance = New frmPrincipalSolver(conexion, disco, proc, idiomaTrad)
            Else

                _instance.Activate()
            End If

            Return _instance
        End Get
    End Property

    Public Sub lanzarPrincipal()

        ' Controls must exist before they are coloured, resized or translated.
        Me.InitializeComponent()

        'Llamamos a la funcion de colorear dentro de Utilidades Windows
        _colorizer.ColorearFormulario(Me)

        'Obtenemos las dimensiones actuales del formulario
        _resizer.ObtenerDimensiones(Me._originalWidth, Me._originalHeight)

        'Redimensionamos la aplicacion
        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, Me._originalWidth, Me._originalHeight, True)

        'Obtenemos las dimensiones en ancho y alto del formulario
        'original igualando el valor actual que representa el 100%
        'con el valor original
        Me._originalWidth = Me.Width
        ' After resizing, the current size becomes the new 100% reference.
        Me._originalHeight = Me.Height

        ApplyTranslation()

        Me._secondaryColor = _colorizer.Obtenercolorletra


    End Sub

    'Traducimos los componentes de acuerdo al idioma seleccionado
    Private Sub ApplyTranslation()


        ' Spanish needs no translation step, so IdiomasNet is only created for other languages.
        If Me._translationLanguage <> "es-ES" Then


            Me._languages = New UtilidadesNet.IdiomasNet

            Me._languages.TraducirFormulario(Me._dbConnection, Me)

        End If

    End Sub

    Public Sub AbroConexionInformes()

        ' Points at Informes.mdb next to the executable. The connection is only created here, not
        ' opened.
        Dim carpeta As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Informes.mdb"
        Me._reportConnection = New OleDbConnection(carpeta)

    End Sub

    Private Sub ChooseDatabase()

        Dim dlg As New OpenFileDialog()
        dlg.Title = "Abrir bases de datos Access"
        dlg.InitialDirectory = "C:\"
        dlg.Filter = "Bases de datos Access (*.accdb,*.mdb)|*.accdb;*.mdb"
        dlg.FilterIndex = 2
        dlg.RestoreDirectory = True

        If dlg.ShowDialog() = DialogResult.OK Then

            Try
                Dim localFile As String = dlg.FileName

                If localFile.Length > 0 Then
                    Dim miConexion As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & localFile
                    Dim nuevaConexion As New OleDbConnection(miConexion)
                    Try
                        nuevaConexion.Open()
                        ' The field is replaced only after Open succeeds, so a failed open keeps
                        ' the previous connection.
                        Me._dbConnection = nuevaConexion
                    Catch ex As Exception
                        nuevaConexion.Dispose()
                        MessageBox.Show("Error al abrir la base de datos " & ex.Message)
                    End Try
                End If
            Catch ex As Exception
                Dim res As DialogResult = MessageBox.Show("Error al abrir la base de datos " & ex.Message)
                Return
            End Try
        End If

    End Sub

    Public Function obtenerNombreBD() As String

        Dim nombreBase As String = ""
        ' Takes the file name of the data source, so "C:\datos\Empresa.mdb" yields "Empresa.mdb"
        ' and later "EMPRESA.MDB".
        nombreBase = Split(System.IO.Path.GetFileName(Me._dbConnection.DataSource), "\")(0)

        If LCase(Me._dbConnection.ConnectionString).Contains("restaurante.mdb") Or LCase(Me._dbConnection.ConnectionString).Contains("restaurante.accdb") Then
            ' For the restaurant database, the connection's Database property is used instead of
            ' the file name.
            nombreBase = Me._dbConnection.Database
            Me._isAccessDatabase = True
        End If


        Return UCase(nombreBase)
    End Function

    ''' <summary>
    ''' Results come back through the ByRef parameters, which are cleared first.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)

        'Inicializamos las variables
        disco = ""
        procesador = ""

        'Creamos la conexion con la base de datos
        Dim carpeta As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Informes.mdb"
        Dim con As New OleDbConnection(carpeta)


        con.Open()

        Try
            Dim _miConexion As New ConexionNet(con)


            Dim dt As DataTableReader = _miConexion.ConsultaBD_DataTableReader("SELECT Disco, Procesador FROM DatosdeSeguridad")

            ' Only the first row of DatosdeSeguridad is used.
            If dt.Read Then
                disco = dt("Disco")
                procesador = dt("Procesador")
            End If


        Finally
            ' Closes the connection even when the query throws.
            con.Close()
        End Try

    End Sub

    Private Sub OnResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin

    End Sub

    Private Sub OnResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

    End Sub

    Private Sub OnResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub OnLanguageTimerTick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrIdiomas.Tick

        ' The timer switches itself off, so the handler runs once each time it is enabled.
        tmrIdiomas.Enabled = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' _components is released only on an explicit Dispose, not when called with disposing
            ' False.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
