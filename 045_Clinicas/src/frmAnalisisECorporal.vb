' Declares the controls of a Windows Forms screen, along with its database connection, adapter,
' table and flag fields, and sets the form up when it is constructed. The constructor first runs
' InicializarGlobales and then lanzarPrincipal. lanzarPrincipal initializes the controls, builds a
' coloring helper from the global connection, user and group, and colors the form. It then resizes
' the form from stored dimensions and records the resulting font and button colors in shared
' globals. Dispose releases the designer component container and then always hands off to the base
' form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAnalisisECorporal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created in lanzarPrincipal for this form; besides coloring the form, it supplies the font
    ''' color copied into gc_ColorLetraFicha.
    ''' </summary>
    Private mcolorear As Utilidades.Colorear

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets Handles clauses bind their events; assigning a
    ''' different instance to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents frOKCancel As System.Windows.Forms.Panel
    Friend WithEvents lblBorrar As System.Windows.Forms.Label
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents lblNomCliente As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents imgCliente As System.Windows.Forms.PictureBox
    Friend WithEvents frHijo As System.Windows.Forms.Panel

    Friend WithEvents lblpagina As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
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
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents cmdAdiposa As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents frAdiposidad As System.Windows.Forms.Panel
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents cmdTejido As System.Windows.Forms.Button
    Friend WithEvents cmdEstrias As System.Windows.Forms.Button
    Friend WithEvents cmdRelajacion As System.Windows.Forms.Button

    Friend WithEvents cmdCelulitis As System.Windows.Forms.Button
    Friend WithEvents frCelulitis As System.Windows.Forms.Panel
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents frTejido As System.Windows.Forms.Panel
    Friend WithEvents Check4 As System.Windows.Forms.CheckBox
    Friend WithEvents Check120 As System.Windows.Forms.CheckBox
    Friend WithEvents Check2 As System.Windows.Forms.CheckBox
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents frEstrias As System.Windows.Forms.Panel
    Friend WithEvents Check10 As System.Windows.Forms.CheckBox
    Friend WithEvents Check11 As System.Windows.Forms.CheckBox
    Friend WithEvents Text5 As System.Windows.Forms.TextBox
    Friend WithEvents frRelajacion As System.Windows.Forms.Panel
    Friend WithEvents Check122 As System.Windows.Forms.CheckBox
    Friend WithEvents Check5 As System.Windows.Forms.CheckBox
    Friend WithEvents Check8 As System.Windows.Forms.CheckBox
    Friend WithEvents Check9 As System.Windows.Forms.CheckBox
    Friend WithEvents Text4 As System.Windows.Forms.TextBox
    Friend WithEvents Check121 As System.Windows.Forms.CheckBox
    Friend WithEvents Check6 As System.Windows.Forms.CheckBox
    Friend WithEvents Check7 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Text8 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Text7 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Text6 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Text3C As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Text2C As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CheckC4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckC3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckC2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckC1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Text1C As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Text32 As System.Windows.Forms.TextBox
    Friend WithEvents Text24 As System.Windows.Forms.TextBox
    Friend WithEvents Text16 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Text31 As System.Windows.Forms.TextBox
    Friend WithEvents Text23 As System.Windows.Forms.TextBox
    Friend WithEvents Text15 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Text30 As System.Windows.Forms.TextBox
    Friend WithEvents Text22 As System.Windows.Forms.TextBox
    Friend WithEvents Text14 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Text29 As System.Windows.Forms.TextBox
    Friend WithEvents Text21 As System.Windows.Forms.TextBox
    Friend WithEvents Text13 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Text28 As System.Windows.Forms.TextBox
    Friend WithEvents Text20 As System.Windows.Forms.TextBox
    Friend WithEvents Text12 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Text27 As System.Windows.Forms.TextBox
    Friend WithEvents Text19 As System.Windows.Forms.TextBox
    Friend WithEvents Text11 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Text26 As System.Windows.Forms.TextBox
    Friend WithEvents Text18 As System.Windows.Forms.TextBox
    Friend WithEvents Text10 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Text25 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Text17 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Text9 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Typed dataset instance held by the form; the code shown never fills it.
    ''' </summary>
    Friend WithEvents InformesDataSet1 As Clinicas.InformesDataSet
    Friend WithEvents cmd_nuevaficha As System.Windows.Forms.Button

    ''' <summary>
    ''' MIConexion has no initializer, so it stays Nothing until something assigns it. MIConexion2
    ''' is built in its field initializer, which runs before the constructor body and therefore
    ''' before InicializarGlobales. It uses whatever gc_Conexion holds at that moment.
    ''' </summary>
    Private MIConexion As Utilidades.ConexionBD
    Private MIConexion2 As Utilidades.ConexionBD = New Utilidades.ConexionBD(gc_Conexion)
    Private acceso As Boolean
    ''' <summary>
    ''' The adapters and tables below have no initializer and stay Nothing until assigned, so any
    ''' use before then will fail.
    ''' </summary>
    Private adaptadorConsulta As OleDb.OleDbDataAdapter
    Private AdaptadorTrabajo2 As OleDb.OleDbDataAdapter
    Private Table As DataTable
    Private tableTrabajo2 As DataTable
    ''' <summary>
    ''' Starts at 0, which is also the value a Integer would get by default.
    ''' </summary>
    Private CodigoFicha As Integer = 0
    ''' <summary>
    ''' Like acceso, this starts as False because it is an uninitialized Boolean field.
    ''' </summary>
    Private haHabido As Boolean

    ''' <summary>
    ''' Friend limits construction to code in the same assembly.
    ''' </summary>
    Friend Sub New()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        InicializarGlobales()
        ' Must follow InicializarGlobales, because lanzarPrincipal reads gc_Conexion,
        ' gc_CodigoUsuario and gc_CodigoGrupo to build the coloring helper.
        lanzarPrincipal()
    End Sub
    ''' <summary>
    ''' The order of steps matters here: controls are initialized, then the form is colored, then
    ''' resized, and only after that are the color globals captured.
    ''' </summary>
    Sub lanzarPrincipal()
        iniciarControles()
        ' The last argument is a per-form key made of the assembly name, a hyphen and the form's
        ' full type name, which GetType.ToString includes with its namespace. It takes the form
        ' "<assembly>-<namespace>.frmAnalisisECorporal", so two forms of different types in the
        ' same assembly get different keys.
        mcolorear = New Utilidades.Colorear(gc_Conexion, gc_CodigoUsuario, gc_CodigoGrupo, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name + "-" + Me.GetType.ToString)
        mcolorear.ColorearFormulario(Me)

        ' m_Ancho and m_Alto are passed in as variables for ObtenerDimensiones to fill.
        ' CambiarTamaño then receives both the form's current Width/Height and those values, and
        ' the final True is passed along as given.
        mg_Redimensionar.ObtenerDimensiones(m_Ancho, m_Alto)
        mg_Redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, m_Ancho, m_Alto, True)
        ' Overwrites the stored dimensions with the size the form has after CambiarTamaño, so
        ' later code reading m_Ancho and m_Alto sees the resized values rather than the ones
        ' obtained above.
        m_Ancho = Me.Width
        m_Alto = Me.Height
        ' Passes the whole form once its controls are initialized, colored and resized.
        NoBorrarCampos(Me)


        ' These globals are set from this form and are shared with whatever else reads them. They
        ' are read only after ColorearFormulario and CambiarTamaño have run on the form.
        gc_ColorLetraFicha = mcolorear.Obtenercolorletra
        ' The button color is taken from the exit button's current flat border color, not from the
        ' coloring helper.
        gc_ColorBotones = cmd_Salir.FlatAppearance.BorderColor


    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure MyBase.Dispose runs even if disposing the component
        ' container throws.
        Try
            ' The component container is disposed only on an explicit Dispose call (disposing
            ' True), not when called with False.
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
