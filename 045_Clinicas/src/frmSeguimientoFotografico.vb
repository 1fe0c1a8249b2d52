' Photo-follow-up form: declares the panels, buttons, grid, picture boxes and touch panel that the
' designer wires up, plus fields for a secondary database connection, search and new-record flags,
' a header table, the selected grid row and a client name. Construction builds that secondary
' connection from the global gConexion, calls LeerParametro, then lanzarPrincipal. lanzarPrincipal
' applies the language, colours the form, rescales and positions it, and stores the button colours
' in globals. Dispose releases the designer's component container before the base form's cleanup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSeguimientoFotografico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kept as a field rather than a local because lanzarPrincipal reads the font colour back from
    ''' this same instance after colouring the form.
    ''' </summary>
    Dim objColor As Utilidades.Colorear

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents lblNomCliente As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents imgCliente As System.Windows.Forms.PictureBox
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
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
    Friend WithEvents cmdObservaciones As System.Windows.Forms.Button
    Friend WithEvents cmdImprimir As System.Windows.Forms.Button
    Friend WithEvents cmdBuscar As System.Windows.Forms.Button
    Friend WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdEliminarFoto As System.Windows.Forms.Button
    Friend WithEvents cmdModificarFoto As System.Windows.Forms.Button
    Friend WithEvents cmdNuevaFoto As System.Windows.Forms.Button
    Friend WithEvents panelFotos As PanelTactil.PanelTactil
    Friend WithEvents cmdEliminarObservacion As System.Windows.Forms.Button
    Friend WithEvents cmdModificarObservacion As System.Windows.Forms.Button
    Friend WithEvents cmdNuevaObservacion As System.Windows.Forms.Button
    Friend WithEvents frAltaObservaciones As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents gridObs As System.Windows.Forms.DataGridView
    Friend WithEvents DTPicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents picFoto As System.Windows.Forms.PictureBox
    Friend WithEvents frOkCancelFoto As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelFotos As System.Windows.Forms.Button
    Friend WithEvents cmdOkFotos As System.Windows.Forms.Button
    Friend WithEvents frBotonesFoto As System.Windows.Forms.Panel
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Servicio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Observaciones As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Prod_Mantenimiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdCancelarObservaciones As System.Windows.Forms.Button
    Friend WithEvents cmdAceptarObservaciones As System.Windows.Forms.Button
    Friend WithEvents lblEliminar As System.Windows.Forms.Label

#Region "Variables del formulario"
    ''' <summary>
    ''' Only gConexionAux is assigned in the constructor; this one stays Nothing until some other
    ''' code sets it.
    ''' </summary>
    Dim conexionAux As Utilidades.ConexionBD
    Dim gConexionAux As Utilidades.ConexionBD
    Dim buscando As Boolean
    Dim nuevo As Boolean
    Private tTablaCabec As TablaCabecera = Nothing
    Dim objDTFila As DataGridViewRow
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this object's events, and it rebinds them whenever a
    ''' new ObjetoPanel is assigned.
    ''' </summary>
    Friend WithEvents objPanel As PanelTactil.ObjetoPanel
    Dim NombreCliente As String
#End Region

    ''' <summary>
    ''' Runs in a fixed order: first the secondary connection built from gConexion, then
    ''' LeerParametro, then the visual setup in lanzarPrincipal.
    ''' </summary>
    Friend Sub New()

        gConexionAux = New Utilidades.ConexionBD(gConexion)
        LeerParametro()
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' The order matters: language first, then colouring, then resizing and positioning, and the
    ''' colour globals are read last, after the form has been coloured.
    ''' </summary>
    Public Sub lanzarPrincipal()

        Call cambiodeIdioma()

        'COLOREAR EL FORMULARIO...
        objColor = New Utilidades.Colorear(gConexion, glanguage, gEstilosBotonCerrar, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & gseparadorMVC & Me.GetType.ToString)
        Call objColor.ColorearFormulario(Me)

        'REDIMENSIONAR EL FORMULARIO...
        objRedimensionar.ObtenerDimensiones(gRX, gRY)
        ' Gets the form's current size and the gRX/gRY values that ObtenerDimensiones just filled
        ' in.
        objRedimensionar.CambiarTamaño(Me, Me.Width, Me.Height, gRX, gRY, True)
        ' The globals are overwritten with this form's size after resizing, so later code reading
        ' gRX/gRY sees these dimensions, not the ones ObtenerDimensiones returned.
        gRX = Me.Width
        gRY = Me.Height

        mposicionarme(Me)

        'Color de botones
        gColorBotonesF = objColor.Obtenercolorletra 'obtengo el color de la fuente del boton
        ' The exit button's border colour is the shared border colour for buttons; it is read only
        ' after ColorearFormulario has run on the form.
        gColorBordeBotonesF = cmd_Salir.FlatAppearance.BorderColor

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure MyBase.Dispose still runs even if disposing the component container
        ' throws.
        Try
            ' When disposing is False (a finalizer call), the managed components are left
            ' untouched and only the base cleanup runs.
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
