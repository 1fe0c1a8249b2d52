' Sets up the diagnosis form's window: its database connection, colours, size and translated text,
' and releases its designer container when disposed. The constructor opens a ConexionBD from
' vbConfig, then calls CargarConfiguracion and then lanzarPrincipal. lanzarPrincipal builds the
' controls and only then colours, resizes and translates them. It also writes back the shared
' values vbAncho, vbAlto, vbColorLetra and vbColorBorde, so code that reads them after this form
' opens sees this form's values.
Imports Utilidades

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmDiagnosticos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Built in lanzarPrincipal after InitializeComponent, so it is Nothing until that call
    ''' returns.
    ''' </summary>
    Dim cf As Colorear

    ''' <summary>
    ''' The only object Dispose releases explicitly; it stays Nothing if the designer adds no
    ''' components that need it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being WithEvents, any Handles clause for this control is attached to whatever object the
    ''' field holds, so assigning a new control to it moves those handlers to the new one.
    ''' </summary>
    Friend WithEvents cmd_nuevaficha As System.Windows.Forms.Button
    Friend WithEvents Check12 As System.Windows.Forms.CheckBox
    Friend WithEvents Check13 As System.Windows.Forms.CheckBox
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents Text50 As System.Windows.Forms.TextBox
    Friend WithEvents Check14 As System.Windows.Forms.CheckBox
    Friend WithEvents Text51 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Text52 As System.Windows.Forms.TextBox
    Friend WithEvents Check2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Text53 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Text54 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text35 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Text36 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Text37 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Text38 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Text39 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Text40 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Text41 As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Text43 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Text44 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Text45 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Text46 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Text47 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Text48 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Text49 As System.Windows.Forms.TextBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Text42 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DTPicker1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents fr_botones As System.Windows.Forms.Panel
    Friend WithEvents frFlechas As System.Windows.Forms.Panel
    Friend WithEvents lbl_paginas As System.Windows.Forms.Label
    Friend WithEvents btnDerecha As System.Windows.Forms.Button
    Friend WithEvents btnIzquierda As System.Windows.Forms.Button
    Friend WithEvents lbl_Fecha As System.Windows.Forms.Label
    Friend WithEvents cmdEliminar As System.Windows.Forms.Button
    Friend WithEvents cmdObservaciones As System.Windows.Forms.Button
    Friend WithEvents cmdImprimir As System.Windows.Forms.Button
    Friend WithEvents cmdBuscar As System.Windows.Forms.Button
    Friend WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents imgCliente As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblNomCliente As System.Windows.Forms.Label
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents lblBorrar As System.Windows.Forms.Label
    Friend WithEvents frOKCancel As System.Windows.Forms.Panel
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents cmdEstilo As System.Windows.Forms.Button

    ''' <summary>
    ''' Assigned first thing in New, before the controls and their event wiring exist, so it is set
    ''' before any control event can fire.
    ''' </summary>
    Dim db As ConexionBD

    Dim Conex_Tratamiento As ConexionBD

    Dim Borrando As Boolean

    Dim da As OleDb.OleDbDataAdapter
    Dim da1 As OleDb.OleDbDataAdapter
    Dim dt As DataTable
    Dim dt2 As DataTable

    ''' <summary>
    ''' Starts at zero for every new instance.
    ''' </summary>
    Dim PaginaActual As Integer = 0
    Dim Todo_Bien As Boolean

    ''' <summary>
    ''' Friend, so only code in the same assembly can create this form. The connection is made
    ''' before CargarConfiguracion and lanzarPrincipal, so it already exists when they run.
    ''' </summary>
    Friend Sub New()

        db = New ConexionBD(vbConfig)

        ' Runs before InitializeComponent, so at this point every control field is still Nothing.
        CargarConfiguracion()
        Me.lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' Every control-dependent step here comes after InitializeComponent, since the control fields
    ''' are Nothing before it and reading cmdEstilo or passing Me to Traducir earlier would fail on
    ''' a null reference.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()
        ' The empty string adds no separator, so the key is the assembly name followed directly by
        ' the form's full type name. Each form class in the assembly therefore gets its own key.
        cf = New Colorear(vbConfig, vbEmpresa, vbUsuario, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "" & Me.GetType().ToString())
        cf.ColorearFormulario(Me)
        vbRedimensionar.ObtenerDimensiones(vbAncho, vbAlto)
        ' Receives the form's current size together with the vbAncho and vbAlto values just
        ' obtained.
        vbRedimensionar.CambiarTamaño(Me, Me.Width, Me.Height, vbAncho, vbAlto, True)
        ' Overwrites the shared values with this form's size after the resize, so code that reads
        ' them later starts from these dimensions.
        vbAncho = Me.Width
        vbAlto = Me.Height
        Traducir(Me)
        vbColorLetra = cf.Obtenercolorletra
        ' Read only after InitializeComponent and ColorearFormulario have run, so it holds the
        ' button's border colour as those calls left it.
        vbColorBorde = cmdEstilo.FlatAppearance.BorderColor
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' left alone and only the base cleanup runs.
            If disposing Then
                If components IsNot Nothing Then components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
