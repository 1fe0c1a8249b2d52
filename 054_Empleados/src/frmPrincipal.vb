' Declares the state of a designer-generated partial Windows Forms class: database connections
' typed OleDbConnection, helper objects from the UtilidadesNet library, strings for SQL text and
' form metadata, saved and public colour values, a shared instance slot, and the controls of the
' form. The fields only hold state here, so whatever runs against them reads and writes these
' shared members. Controls are declared WithEvents, so handler methods can subscribe to them with
' Handles clauses.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class-level Dim fields are Private, so they are visible only inside frmPrincipal. Each
    ''' reference-typed field is Nothing until code assigns it.
    ''' </summary>
    Dim Cn As OleDb.OleDbConnection
    Dim U As UtilidadesNet.Utilidades1Net

    ''' <summary>
    ''' WithEvents lets methods with a Handles clause receive this object's events. Assigning a new
    ''' object to the field detaches those handlers from the old object and attaches them to the new
    ''' one.
    ''' </summary>
    Friend WithEvents objPanel_empleado As PanelTactil2017.ObjetoPanel
    ''' <summary>
    ''' SQL text kept in a field keeps its value between calls, so one method's statement stays
    ''' visible to the next until it is overwritten.
    ''' </summary>
    Dim SentenciaSql As String
    Dim sEmpleado As String
    Dim sNombre As String
    Dim sPasswordSinCodificar As String
    ''' <summary>
    ''' A Boolean field starts False until it is assigned.
    ''' </summary>
    Dim bSinPass As Boolean
    Dim MacAdress As String
    Dim sCadenaAux As String
    ''' <summary>
    ''' Holds a reference to one existing TextBox, not a copy of it, so changes made through this
    ''' field show in that control. It is Nothing until set.
    ''' </summary>
    Dim CajaActiva As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These two connections are separate objects from the first, giving three OleDbConnection
    ''' fields that are each opened and closed on their own.
    ''' </summary>
    Dim cn1 As OleDb.OleDbConnection
    Dim cn2 As OleDb.OleDbConnection
    Dim R As UtilidadesNet.RedimensionarNet
    Dim COL As UtilidadesNet.ColorearNet
    Dim SentenciaSql_modelo As String
    Dim Formularios_modelo As String
    ''' <summary>
    ''' These are stored as Double and start at 0. Whole numbers within Double's exact-integer range
    ''' compare exactly, so equality tests on them stay reliable.
    ''' </summary>
    Dim Formularios_TIPOCAMPO As Double
    Dim Formularios_TIPOEDICION As Double
    Dim Formularios_EXPRESION As String
    Dim Formularios_CONTROL As String
    Dim Formularios_ETIQUETA As String

    Dim LM As UtilidadesNet.IdiomasNet

    ''' <summary>
    ''' Color is a structure, so these fields hold copies of colour values. Changing a control's
    ''' colour later does not alter what was saved here. Both start as Color.Empty.
    ''' </summary>
    Dim ColorFondoAnterior As System.Drawing.Color
    Dim ColorLetraAnterior As System.Drawing.Color

    ''' <summary>
    ''' These are Public, so any code that holds a reference to the form can read or replace the
    ''' palette. Unassigned entries stay Color.Empty.
    ''' </summary>
    Public color_padre As System.Drawing.Color
    Public color_resalto As System.Drawing.Color
    Public color_boton As System.Drawing.Color
    Public color_marcoboton As System.Drawing.Color
    Public color_hijo As System.Drawing.Color
    Public color_letra As System.Drawing.Color
    Public color_cajatexto As System.Drawing.Color
    Public color_foco As System.Drawing.Color
    Public color_barra As System.Drawing.Color

    ''' <summary>
    ''' Shared means there is one slot for the whole class, not one per form. Every instance sees
    ''' the same reference, and it keeps pointing at an object until code resets it.
    ''' </summary>
    Shared _Instance As frmPrincipal

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread. Tick handlers can therefore touch
    ''' controls directly without Invoke, but long work inside them blocks the form.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents SeparacionSuperior As System.Windows.Forms.Panel
    Friend WithEvents lb_proveedores As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents pic_icono As System.Windows.Forms.PictureBox
    Friend WithEvents PanelTactil_empleados As PanelTactil2017.PanelTactil
    Friend WithEvents cmdnuevo As System.Windows.Forms.Button
    Friend WithEvents cmdmodificar As System.Windows.Forms.Button
    Friend WithEvents cmdeliminar As System.Windows.Forms.Button
    Friend WithEvents bt_cancelar As System.Windows.Forms.Button
    Friend WithEvents bt_aceptar As System.Windows.Forms.Button
    Friend WithEvents bt_salir As System.Windows.Forms.Button
    Friend WithEvents txt_ss As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chek_repartidor As System.Windows.Forms.CheckBox
    Friend WithEvents bt_color_empleado As System.Windows.Forms.Button
    Friend WithEvents pic_foto As System.Windows.Forms.PictureBox
    Friend WithEvents txt_apellido As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lb_diavisita As System.Windows.Forms.Label
    Friend WithEvents txt_cuenta As System.Windows.Forms.TextBox
    Friend WithEvents lb_cuenta As System.Windows.Forms.Label
    Friend WithEvents txt_banco As System.Windows.Forms.TextBox
    Friend WithEvents lb_banco As System.Windows.Forms.Label
    Friend WithEvents lb_diapago As System.Windows.Forms.Label
    Friend WithEvents txt_observaciones As System.Windows.Forms.TextBox
    Friend WithEvents lb_observaciones As System.Windows.Forms.Label
    Friend WithEvents txt_mail As System.Windows.Forms.TextBox
    Friend WithEvents lb_mail As System.Windows.Forms.Label
    Friend WithEvents txt_movil As System.Windows.Forms.TextBox
    Friend WithEvents lb_movil As System.Windows.Forms.Label
    Friend WithEvents txt_telefono As System.Windows.Forms.TextBox
    Friend WithEvents lb_telefono As System.Windows.Forms.Label
    Friend WithEvents txt_direccion As System.Windows.Forms.TextBox
    Friend WithEvents lb_direccion As System.Windows.Forms.Label
    Friend WithEvents txt_poblacion As System.Windows.Forms.TextBox
    Friend WithEvents lb_poblacion As System.Windows.Forms.Label
    Friend WithEvents txt_cp As System.Windows.Forms.TextBox
    Friend WithEvents lb_cp As System.Windows.Forms.Label
    Friend WithEvents txt_provincia As System.Windows.Forms.TextBox
    Friend WithEvents lb_provincia As System.Windows.Forms.Label
    Friend WithEvents txt_nif As System.Windows.Forms.TextBox
    Friend WithEvents lb_nif As System.Windows.Forms.Label
    Friend WithEvents txt_nombre As System.Windows.Forms.TextBox
    Friend WithEvents lb_nombre As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelTeclado As System.Windows.Forms.Panel
    ''' <summary>
    ''' The order of these field declarations does not set layout, z-order or tab order. Those come
    ''' from each control's properties and from the order in which controls are added to their
    ''' container.
    ''' </summary>
    Friend WithEvents bt_8 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents bt_9 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents bt_6 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents bt_5 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents bt_4 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents bt_1 As System.Windows.Forms.Button
    Friend WithEvents bt_2 As System.Windows.Forms.Button
    Friend WithEvents bt_3 As System.Windows.Forms.Button
    Friend WithEvents bt_7 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents bt_0 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents bt_ce As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    ''' <summary>
    ''' Controls from external libraries follow the same WithEvents rule as the standard controls
    ''' above.
    ''' </summary>
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    ''' <summary>
    ''' Checked on a CheckBox defaults to False unless it is set elsewhere.
    ''' </summary>
    Friend WithEvents chkNivelAcceso As System.Windows.Forms.CheckBox
    Friend WithEvents chkControlHorario As System.Windows.Forms.CheckBox
End Class
