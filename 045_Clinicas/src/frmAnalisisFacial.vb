' A Windows Forms form for a client's facial analysis record, built from this designer-generated
' partial class plus a hand-written constructor. The constructor opens a language database
' connection, initializes the shared language settings and then calls lanzarPrincipal.
' lanzarPrincipal loads the form's text, colors the form, rescales it to the screen and publishes
' its size and colors through the shared Varios module. The rest declares the child controls,
' mostly check boxes, text boxes, panels and command buttons.
Imports System.Data.OleDb
Imports Utilidades.Idioma
Imports Utilidades
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmAnalisisFacial
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created in lanzarPrincipal and kept after the coloring step, because its font color is read
    ''' again once the form is colored.
    ''' </summary>
    Private Cfrm As Utilidades.Colorear
    Private cBD As Utilidades.ConexionBD
    ''' <summary>
    ''' Connection built in the constructor from the shared Access connection string in
    ''' Varios.conexionAccess.
    ''' </summary>
    Private cBDI As Utilidades.ConexionBD
    Private SerNuevo As Boolean

    Private DAAnalisisFacial As OleDbDataAdapter
    Private DTAnalisisFacial As DataTable
    Private Pagina As Integer = 0
    Private BuscarFecha As Boolean

    ''' <summary>
    ''' The steps run in a fixed order: the connection is opened and Varios.inicializarIdiomas runs
    ''' before lanzarPrincipal, which is where CargarIdioma loads the form's text.
    ''' </summary>
    Friend Sub New()

        'Creamos la Conexion con la BD de TODOS los Idiomas
        cBDI = New Utilidades.ConexionBD(Varios.conexionAccess)
        Varios.inicializarIdiomas()

        lanzarPrincipal()

    End Sub

    ''' <summary>
    ''' Public, so it can be called again after construction to reload the language, colors and size
    ''' in the same sequence.
    ''' </summary>
    Public Sub lanzarPrincipal()

        'Creacion del Objeto Cfrm que se utiliza para Colorear
        'Todas las pantallas del Proyecto.
        CargarIdioma()

        ' The last argument is a key made of the executing assembly's name, the ConfLib separator
        ' and this form's full type name, such as "<assembly
        ' name><separator><namespace>.frmAnalisisFacial".
        Cfrm = New Colorear(Varios.conexionAccess, Varios.CapetaPlantillas, Varios.ArchivoImgLogo,
                    Reflection.Assembly.GetExecutingAssembly().GetName().Name & ConfLib.Varios.Separador & Me.GetType().ToString)
        Cfrm.ColorearFormulario(Me)

        'CODIGO AÑADIDO PARA LA RESOLUCION DE PANTALLA
        Resolucion.ObtenerDimensiones(Varios.Ancho, Varios.Alto)
        ' Rescales this form and its controls from the size held in Varios.Ancho and Varios.Alto,
        ' using the values Resolucion.ObtenerDimensiones has just supplied.
        Resolucion.CambiarTamaño(Me, Me.Width, Me.Height, Varios.Ancho, Varios.Alto, True)
        ' The form's size after rescaling is written back to the shared Varios.Ancho and
        ' Varios.Alto, so any code that reads them next gets this form's size.
        Varios.Ancho = Me.Width
        Varios.Alto = Me.Height
        Varios.ActualizarTamaño_Inicializar(Me)

        'CODIGO AÑADIDO PARA QUE EL COLOREAR SE COMPORTE CON LOS PANELES
        Varios.COLOR_LETRA = Cfrm.Obtenercolorletra
        ' The form color is taken from the help button's flat border color and saved in a shared
        ' field for later coloring of panels.
        Varios.COLOR_FORMULARIO = cmd_Ayuda.FlatAppearance.BorderColor

    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' With Try/Finally, the base Dispose always runs, even if disposing the components
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing = True) and
            ' only if it was created. On the finalizer path, owned managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' Because these fields are declared WithEvents, event handlers elsewhere in the class can
    ''' attach to the controls through Handles clauses.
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The numbered Check and Text controls are grouped by the panels and labels declared around
    ''' them.
    ''' </summary>
    Friend WithEvents Check62 As System.Windows.Forms.CheckBox
    Friend WithEvents Check57 As System.Windows.Forms.CheckBox
    Friend WithEvents Check56 As System.Windows.Forms.CheckBox
    Friend WithEvents Check51 As System.Windows.Forms.CheckBox
    Friend WithEvents Check22 As System.Windows.Forms.CheckBox
    Friend WithEvents Check61 As System.Windows.Forms.CheckBox
    Friend WithEvents Check55 As System.Windows.Forms.CheckBox
    Friend WithEvents Check60 As System.Windows.Forms.CheckBox
    Friend WithEvents Check59 As System.Windows.Forms.CheckBox
    Friend WithEvents Check58 As System.Windows.Forms.CheckBox
    Friend WithEvents Check54 As System.Windows.Forms.CheckBox
    Friend WithEvents Check53 As System.Windows.Forms.CheckBox
    Friend WithEvents Check52 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents frCelulitis As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Check21 As System.Windows.Forms.CheckBox
    Friend WithEvents Check2 As System.Windows.Forms.CheckBox
    Friend WithEvents Check50 As System.Windows.Forms.CheckBox
    Friend WithEvents Check49 As System.Windows.Forms.CheckBox
    Friend WithEvents Check47 As System.Windows.Forms.CheckBox
    Friend WithEvents Check45 As System.Windows.Forms.CheckBox
    Friend WithEvents Check48 As System.Windows.Forms.CheckBox
    Friend WithEvents Check46 As System.Windows.Forms.CheckBox
    Friend WithEvents Check44 As System.Windows.Forms.CheckBox
    Friend WithEvents Text90 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdDiagnostico As System.Windows.Forms.Button
    Friend WithEvents cmdFacial2 As System.Windows.Forms.Button
    Friend WithEvents cmdAdiposa As System.Windows.Forms.Button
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
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Text93 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Text95 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Text94 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Text92 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Text91 As System.Windows.Forms.TextBox
    Friend WithEvents Check67 As CheckBox
    Friend WithEvents Check68 As CheckBox
    Friend WithEvents Check69 As CheckBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Check63 As CheckBox
    Friend WithEvents Check66 As CheckBox
    Friend WithEvents Check64 As CheckBox
    Friend WithEvents Check65 As CheckBox
    Friend WithEvents Label4 As Label
    ''' <summary>
    ''' Declared with short type names (CheckBox, Label, Panel, Button), as are the controls just
    ''' above it. These resolve because System.Windows.Forms is a namespace the project imports.
    ''' </summary>
    Friend WithEvents cmd_nuevaficha As Button
End Class
