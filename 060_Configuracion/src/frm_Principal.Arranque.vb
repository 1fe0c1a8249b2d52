' Startup code for the main form. Both constructors set the connection, database path, user name
' and resizer, open the report connection, read SelectedLanguageName from obtenerNombreBD, and
' then build the layout through lanzarPrincipal before any translation runs. On Load the form
' wraps _oleConnection in a new ConexionBD and builds Helpers from it. It then picks the logo from
' text found in SelectedLanguageName and calls PantallaInicial. Two loaders read the first row of
' a settings table into form fields, and cmd_Salir closes the form with DialogResult.OK.
Imports Utilidades
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data.OleDb
Imports Utilidades.Idiomas

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    Friend WithEvents piclogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblIdFiscal As System.Windows.Forms.Label
    Friend WithEvents picTPV As System.Windows.Forms.PictureBox
    Friend WithEvents PicPellarix As System.Windows.Forms.PictureBox

    Private IsLoaded As Boolean = False
    Dim CurrentLanguage As String = ""
    Dim ScalePort As String = ""
    Dim ScaleEnabled As Boolean = False
    Dim IsInitialized As Boolean = False
    Dim TicketPrefix As String = ""
    Dim PrinterName As String = My.Resources.Resource.Idcliente_Tick
    Dim BackupFolder As String = ""
    Dim IsFirstRun As Boolean = False
    Dim ShowHelp As Boolean = False
    Dim ElapsedTicks As Long = 0
    Dim IsSaving As Boolean = False
    Dim IsLocked As Boolean = False

    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String)
        ' El diseño lo crea lanzarPrincipal (una segunda llamada dejaría los controles visibles sin sus manejadores).
        MyBase.New()

        InitialVariables = New VariablesIniciales()

        _oleConnection = conexion
        DatabasePath = disco
        _userName = proc
        ' CompanyTaxId is the plain concatenation of the path and the user name, with no separator
        ' between them.
        CompanyTaxId = DatabasePath + _userName
        CompanyName = idiomaTrad

        _resizer = tamaño

        'Abrimos la nueva conexión con la BD para informes
        Me.AbroConexionInformes()

        SelectedLanguageName = Me.obtenerNombreBD

        Me.lanzarPrincipal()

        ' Translation runs after lanzarPrincipal because it works on the controls that
        ' lanzarPrincipal creates. It is skipped when idiomaTrad is the ESPAÑOL literal, "0" or
        ' empty.
        If CompanyName <> LitIdioma.ESPAÑOL And Not (CompanyName = "0" Or CompanyName = "") Then
            Languages = New Idiomas()
            Languages.TraducirFormulario(_oleConnection, Me)

        End If

    End Sub

    ''' <summary>
    ''' Unlike the other constructor, this one opens its own connection with
    ''' ConexionBD.AbrirConexion and builds the resizer from that connection.
    ''' </summary>
    Public Sub New()


        ' El diseño lo crea lanzarPrincipal.
        InitialVariables = New VariablesIniciales()
        Global.Resources.DatabaseCredentials.LoadCredentials(DatabasePath, _userName)
        ' This concatenation reads DatabasePath and _userName only after LoadCredentials has run
        ' with them.
        CompanyTaxId = DatabasePath + _userName

        'Abrimos la nueva conexión con la BD para informes
        Me.AbroConexionInformes()
        _database = Utilidades.ConexionBD.AbrirConexion()
        _oleConnection = _database._conexion


        _resizer = New Utilidades.Redimensionar(_oleConnection, DatabasePath, _userName)


        SelectedLanguageName = Me.obtenerNombreBD

        lanzarPrincipal()

        Me.TranslateFormFromDatabase()
    End Sub

    ''' <summary>
    ''' This needs _database, so it must run after OnFormLoad or the parameterless constructor has
    ''' set it.
    ''' </summary>
    Sub Cargaridentificacionregional()
        Dim dr1 As DataTableReader
        'Cargo El identificacion fiscal del cliente Ticket categoria
        dr1 = _database.ConsultaBD_DataTableReader(My.Resources.Tablas.Tablas_IdentFiscCliesTickets)
        ' If there is no row, PrinterName falls back to the resource default and BackupFolder
        ' keeps its value. IIf evaluates both branches, so the column is read even when it is
        ' null.
        If dr1.Read Then
            PrinterName = IIf(IsDBNull(dr1(My.Resources.Tablas.Tablas_IdentFiscCliesTickets_nomld)), My.Resources.Resource.Idcliente_Tick, dr1(My.Resources.Tablas.Tablas_IdentFiscCliesTickets_nomld))
            BackupFolder = IIf(IsDBNull(dr1(My.Resources.Tablas.Tablas_regimen)), "", dr1(My.Resources.Tablas.Tablas_regimen))
        Else
            PrinterName = My.Resources.Resource.Idcliente_Tick
        End If
        dr1.Close()
        lblIdFiscal.Text = PrinterName
    End Sub
    Sub CargarDatosMigracion()

        CurrentLanguage = ""
        'Buscarlo en Tablas
        IsLoaded = True
        Dim dr As DataTableReader
        dr = _database.ConsultaBD_DataTableReader(My.Resources.Tablas.Tablas_MigrarDatosCobMig)
        If dr.Read Then
            ' Null or "" gives False with "". campoNo gives False with the dato column, and
            ' campoSi gives True with dato. Any other value leaves True and "".
            If IsDBNull(dr(My.Resources.Tablas.Tablas_MigrarDatosCobMig_campo)) Then
                IsLoaded = False
                CurrentLanguage = ""
            Else
                If (dr(My.Resources.Tablas.Tablas_MigrarDatosCobMig_campo) = "") Then
                    IsLoaded = False
                    CurrentLanguage = ""
                End If
                If (dr(My.Resources.Tablas.Tablas_MigrarDatosCobMig_campo) = My.Resources.Tablas.Tablas_MigrarDatosCobMig_campoNo) Then
                    IsLoaded = False
                    CurrentLanguage = dr(My.Resources.Tablas.Tablas_MigrarDatosCobMig_dato)
                End If
                If (dr(My.Resources.Tablas.Tablas_MigrarDatosCobMig_campo) = My.Resources.Tablas.Tablas_MigrarDatosCobMig_campoSi) Then
                    IsLoaded = True
                    CurrentLanguage = dr(My.Resources.Tablas.Tablas_MigrarDatosCobMig_dato)
                End If

            End If
        End If
        dr.Close()

    End Sub

    Private Sub CloseWithResult(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Aquí obtenemos la conexión con la BD de informes ("con" actual)
        _database = New ConexionBD(_oleConnection)
        Helpers = New Utilidades.Utilidades1(_database, DatabasePath, _userName, SelectedLanguageName, Application.StartupPath)
        CurrentIndex = Helpers.ObtenerTipoLic()
        If SelectedLanguageName.Contains(My.Resources.FrasesComunes.Hostal) Then
            'Mostramos la de hostals
            piclogo.Image = picTPV.Image
            piclogo.ErrorImage = picTPV.Image
        End If

        ' The two checks are independent. If SelectedLanguageName contains both phrases, this
        ' later one wins and the logo comes from PicPellarix.
        If SelectedLanguageName.Contains(My.Resources.FrasesComunes.PiscinasTenis) Then
            piclogo.Image = PicPellarix.Image
            piclogo.ErrorImage = PicPellarix.Image
        End If

        PantallaInicial()


    End Sub

End Class
