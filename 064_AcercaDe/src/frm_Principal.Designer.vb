<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    Public HaRegistrado As Boolean
    Private _conexionBD As Utilidades.ConexionBD
    Private _statusCode As Integer
    Private _selectedIndex As Integer
    Private _dataConnection As System.Data.OleDb.OleDbConnection
    Private _secondaryConnection As System.Data.OleDb.OleDbConnection
    Private _resizer As Utilidades.Redimensionar
    Private _colorizer As Utilidades.Colorear
    Private _initialValues As Utilidades.VariablesIniciales
    Private _lastMessage As String
    Private _languageCode As String
    Private _registrationText As String
    Private _scaleX As Double
    Private _scaleY As Double
    Private _basePath As String
    Private _helpFileName As String
    Private _imagePath As String
    Private _languageSettings As Utilidades.Idiomas
    Private _highlightColor As Color
    Private _accentColor As Color
    Private Shared _defaultInstance As frm_Principal

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents LblInfo_Zoom3 As Label
    Friend WithEvents LblInfo_Zoom4 As Label
    Friend WithEvents LblInfo_Zoom1 As Label
    Friend WithEvents lblInfo_bandera As Label
    Friend WithEvents LblInfo_Zoom2 As Label
    Friend WithEvents frHijo As Panel
    Friend WithEvents fr_SeparacionH1 As Panel
    Friend WithEvents lblTitulo As Label
    Friend WithEvents Bandera As PictureBox
    Friend WithEvents fr_botones As Panel
    Friend WithEvents cmd_Ayuda As Button
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents ImagenTitulo As Button
    Friend WithEvents Frame4 As Panel
    Friend WithEvents lbIdiomas As ListBox
    Friend WithEvents fr_Zoom4 As Button
    Friend WithEvents fr_Zoom3 As Button
    Friend WithEvents fr_Zoom2 As Button
    Friend WithEvents fr_Zoom1 As Button
    Friend WithEvents fr_cabecera As Panel
    Friend WithEvents fr_Principal As Panel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents lblVersion As Label
    Friend WithEvents lblFechaCad As Label
    Friend WithEvents lblFechaInst As Label
    Friend WithEvents lblInfoFecha2 As Label
    Friend WithEvents lblInfoFecha1 As Label
    Friend WithEvents lblTipoReg As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents cmdCondiciones As Button
    Friend WithEvents cmdRegistro As Button
    Friend WithEvents lblInfoMto As Label
    Friend WithEvents frTPV As Panel
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents frLogoTPV As Panel
    Friend WithEvents Label41 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents frProyectoTPV As Panel
    Friend WithEvents cmdAyudaHtml As Button
    Friend WithEvents frPanelFechas As Panel
    Friend WithEvents Label32 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents frLogoPELLARIX As Panel
    Friend WithEvents Label25 As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents frProyectoPELLARIX As Panel
    Friend WithEvents lblEmailsPellarix As Label
    Friend WithEvents lblEmailComprasPellarix As Label
    Friend WithEvents lblWhatsApp As Label
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents Label10 As Label
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents imgQRPellarix As PictureBox
    Friend WithEvents ImgQRTpv As PictureBox
    Friend WithEvents imgQrSolver As PictureBox
    Friend WithEvents Label4 As Label
    Friend WithEvents lblNomPrograma As Label
    Friend WithEvents lblUltimaActualizacion As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents lblVersionPellarix As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents lblVersionTPV As Label
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents cmdAsistenteIA As Button
    Friend WithEvents lblDll As Label
End Class
