' Holds the private state of a Windows Forms form: a Colorear helper, an Empleado reference, a
' ConexionBD connection, two flags, a set of Boolean checkbox variables, and Friend WithEvents
' references to its labels, buttons, check boxes, radio buttons, text boxes, panels, picture
' boxes, progress bars and a chart. None of these declarations creates a control or opens the
' connection, so every reference stays Nothing and every Boolean stays False until assigned. The
' VB alias reaches Microsoft.VisualBasic functions such as VB.Left, which inside a Form would
' otherwise resolve to the inherited Control.Left property.
Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPersonalizado
    Inherits System.Windows.Forms.Form

#Region "Declaraciones Privadas"

    ''' <summary>
    ''' Dim at class level declares a Private field, so _color has the same access as _usuario and
    ''' cannot be seen outside this class; it is Nothing until an instance is assigned.
    ''' </summary>
    Dim _color As Utilidades.Colorear
    ''' <summary>
    ''' Starts as Nothing, so reading any member of it before an Empleado is assigned throws
    ''' NullReferenceException.
    ''' </summary>
    Private _usuario As Empleado

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls directly. WithEvents wraps
    ''' each field in a property: assigning a new control detaches Handles-clause handlers from the
    ''' old instance and attaches them to the new one, and setting a field to Nothing leaves those
    ''' handlers with no source.
    ''' </summary>
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Check49 As CheckBox
    Friend WithEvents Check47 As CheckBox
    Friend WithEvents Check45 As CheckBox
    Friend WithEvents Check48 As CheckBox
    Friend WithEvents Check46 As CheckBox
    Friend WithEvents Check44 As CheckBox
    Friend WithEvents Text90 As TextBox
    Friend WithEvents Check62 As CheckBox
    Friend WithEvents Check57 As CheckBox
    Friend WithEvents Check56 As CheckBox
    Friend WithEvents Check51 As CheckBox
    Friend WithEvents Check22 As CheckBox
    Friend WithEvents Check61 As CheckBox
    Friend WithEvents Check55 As CheckBox
    Friend WithEvents Check60 As CheckBox
    Friend WithEvents Check59 As CheckBox
    Friend WithEvents Check21 As CheckBox
    Friend WithEvents Check2 As CheckBox
    Friend WithEvents Check50 As CheckBox
    Friend WithEvents frCelulitis As Panel
    Friend WithEvents lblTitulo As Label
    Friend WithEvents cmdEliminar As Button
    Friend WithEvents cmdObservaciones As Button
    Friend WithEvents cmdImprimir As Button
    Friend WithEvents cmdBuscar As Button
    Friend WithEvents cmdNuevo As Button
    Friend WithEvents cmd_Ayuda As Button
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents fr_SeparacionH1 As Panel
    Friend WithEvents frFlechas As Panel
    Friend WithEvents lbl_paginas As Label
    Friend WithEvents btnDerecha As Button
    Friend WithEvents btnIzquierda As Button
    Friend WithEvents lbl_Fecha As Label
    Friend WithEvents fr_botones As Panel
    Friend WithEvents cmd_nuevaficha As Button
    Friend WithEvents ImagenTitulo As Button
    ''' <summary>
    ''' With nothing selected, SelectedIndex is -1 and SelectedItem is Nothing, so code that reads
    ''' the chosen entry has to allow for that case.
    ''' </summary>
    Friend WithEvents lbIdiomas As ListBox
    Friend WithEvents fr_Zoom4 As Button
    Friend WithEvents fr_Zoom3 As Button
    Friend WithEvents fr_Zoom2 As Button
    Friend WithEvents fr_Zoom1 As Button
    Friend WithEvents Frame4 As Panel
    Friend WithEvents Button1 As Button
    Friend WithEvents Check58 As CheckBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Text93 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Text95 As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents frPelosSuperflous_2 As Panel
    Friend WithEvents Text94 As TextBox
    Friend WithEvents lblpagina As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents frFacial As Panel
    Friend WithEvents frPelosSuperflous As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents Text92 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Text91 As TextBox
    Friend WithEvents Check67 As CheckBox
    Friend WithEvents Check68 As CheckBox
    Friend WithEvents Check69 As CheckBox
    Friend WithEvents Label6 As Label
    Friend WithEvents frContornoOjos As Panel
    Friend WithEvents Check63 As CheckBox
    Friend WithEvents Check66 As CheckBox
    Friend WithEvents Check64 As CheckBox
    Friend WithEvents Check65 As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents frInestFaciales As Panel
    Friend WithEvents Check54 As CheckBox
    Friend WithEvents Check53 As CheckBox
    Friend WithEvents Check52 As CheckBox
    Friend WithEvents Label5 As Label
    Friend WithEvents lblNomCliente As Label
    Friend WithEvents lblBorrar As Label
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents frOKCancel As Panel
    Friend WithEvents fr_cabecera As Panel
    ''' <summary>
    ''' Assigning a new Image to imgCliente or Bandera does not dispose the previous one; whoever
    ''' loaded that image still owns it.
    ''' </summary>
    Friend WithEvents imgCliente As PictureBox
    Friend WithEvents frHijo As Panel
    Friend WithEvents Bandera As PictureBox
    Friend WithEvents Label13 As Label
    ''' <summary>
    ''' A FlowLayoutPanel places its children in the order of its Controls collection and wraps when
    ''' space runs out; a child whose Visible is False takes no space, so the children after it move
    ''' up to fill the gap.
    ''' </summary>
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents frFacial_2 As Panel
    Friend WithEvents frEstiloVida As Panel
    Friend WithEvents Check20 As CheckBox
    Friend WithEvents Check18 As CheckBox
    Friend WithEvents Check16 As CheckBox
    Friend WithEvents Check14 As CheckBox
    Friend WithEvents Check19 As CheckBox
    Friend WithEvents Check15 As CheckBox
    Friend WithEvents Check17 As CheckBox
    Friend WithEvents Check13 As CheckBox
    Friend WithEvents frFacialTipoPiel_2 As Panel
    ''' <summary>
    ''' A RadioButton with AutoCheck clears only the siblings that share its parent container, so
    ''' the Panel that hosts each Option control decides which choices exclude one another; two
    ''' Option controls in different panels can both be checked at once.
    ''' </summary>
    Friend WithEvents Option120 As RadioButton
    Friend WithEvents Option113 As RadioButton
    Friend WithEvents Option119 As RadioButton
    Friend WithEvents Option118 As RadioButton
    Friend WithEvents Option114 As RadioButton
    Friend WithEvents Option110 As RadioButton
    Friend WithEvents Option111 As RadioButton
    Friend WithEvents Option112 As RadioButton
    Friend WithEvents Label14 As Label
    Friend WithEvents frFlacidez As Panel
    Friend WithEvents Check1 As CheckBox
    Friend WithEvents Check5 As CheckBox
    Friend WithEvents Check3 As CheckBox
    Friend WithEvents frArrugasLineas As Panel
    Friend WithEvents Option116 As RadioButton
    Friend WithEvents Option115 As RadioButton
    Friend WithEvents Label15 As Label
    Friend WithEvents frRespuestasPiel As Panel
    Friend WithEvents Check12 As CheckBox
    Friend WithEvents Check11 As CheckBox
    Friend WithEvents Check10 As CheckBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Check9 As CheckBox
    Friend WithEvents Check8 As CheckBox
    Friend WithEvents Check7 As CheckBox
    Friend WithEvents Check4 As CheckBox
    Friend WithEvents Check6 As CheckBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Panel13 As Panel
    Friend WithEvents Option117 As RadioButton
    Friend WithEvents Option19 As RadioButton
    Friend WithEvents Option18 As RadioButton
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents frAlteracionesM As Panel
    ''' <summary>
    ''' Check44F, Check45F and Check47F are fields separate from Check44, Check45 and Check47 above,
    ''' each with its own Checked state and its own Handles wiring.
    ''' </summary>
    Friend WithEvents Check44F As CheckBox
    Friend WithEvents Check47F As CheckBox
    Friend WithEvents Check45F As CheckBox
    Friend WithEvents frFacial_2_TipoPiel As Panel
    Friend WithEvents Panel16 As Panel
    Friend WithEvents Option15 As RadioButton
    Friend WithEvents Option16 As RadioButton
    Friend WithEvents Option17 As RadioButton
    Friend WithEvents Panel17 As Panel
    Friend WithEvents Option13 As RadioButton
    Friend WithEvents Option14 As RadioButton
    Friend WithEvents Label23 As Label
    Friend WithEvents Panel18 As Panel
    Friend WithEvents Option12 As RadioButton
    Friend WithEvents Option11 As RadioButton
    Friend WithEvents Option10 As RadioButton
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents frCorporal As Panel
    Friend WithEvents Label27 As Label
    Friend WithEvents Panel20 As Panel
    Friend WithEvents Text3C As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents Text2C As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents CheckC4 As CheckBox
    Friend WithEvents CheckC3 As CheckBox
    Friend WithEvents CheckC2 As CheckBox
    Friend WithEvents CheckC1 As CheckBox
    Friend WithEvents Label31 As Label
    Friend WithEvents Text1C As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Panel21 As Panel
    Friend WithEvents Label33 As Label
    Friend WithEvents Text32 As TextBox
    Friend WithEvents Text24 As TextBox
    Friend WithEvents Text16 As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents Text31 As TextBox
    Friend WithEvents Text23 As TextBox
    Friend WithEvents Text15 As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Text30 As TextBox
    Friend WithEvents Text22 As TextBox
    Friend WithEvents Text14 As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents Text29 As TextBox
    Friend WithEvents Text21 As TextBox
    Friend WithEvents Text13 As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents Text28 As TextBox
    Friend WithEvents Text20 As TextBox
    Friend WithEvents Text12 As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents Text27 As TextBox
    Friend WithEvents Text19 As TextBox
    Friend WithEvents Text11 As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents Text26 As TextBox
    Friend WithEvents Text18 As TextBox
    Friend WithEvents Text10 As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Text25 As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents Text17 As TextBox
    Friend WithEvents Label43 As Label
    Friend WithEvents Text9 As TextBox
    Friend WithEvents Text8 As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents Text7 As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents Text6 As TextBox
    Friend WithEvents Label47 As Label
    Friend WithEvents Panel22 As Panel
    Friend WithEvents frTejido As Panel
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Check120 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents Text1 As TextBox
    Friend WithEvents frRelajacion As Panel
    Friend WithEvents Check122 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents Text4 As TextBox
    Friend WithEvents Panel23 As Panel
    Friend WithEvents Check121 As CheckBox
    Friend WithEvents frEstrias As Panel
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents Text5 As TextBox
    Friend WithEvents CheckBox9 As CheckBox
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents Text3 As TextBox
    Friend WithEvents frAdiposidad As Panel
    Friend WithEvents Text2 As TextBox
    Friend WithEvents cmdTejido As Button
    Friend WithEvents cmdEstrias As Button
    Friend WithEvents cmdRelajacion As Button
    Friend WithEvents cmdCelulitis As Button
    Friend WithEvents cmdAdiposa As Button
    Friend WithEvents frDiagnosticoPiel As Panel
    Friend WithEvents Panel25 As Panel
    Friend WithEvents Button2 As Button
    ''' <summary>
    ''' Setting Value on Barra2 or Barra1 outside Minimum..Maximum throws
    ''' ArgumentOutOfRangeException; with the defaults of 0 and 100, a computed 120 has to be
    ''' limited to 100 before it is assigned.
    ''' </summary>
    Friend WithEvents Barra2 As ProgressBar
    Friend WithEvents Barra1 As ProgressBar
    Friend WithEvents Panel26 As Panel
    ''' <summary>
    ''' Fully qualified because this file imports only the VB alias; the
    ''' System.Windows.Forms.DataVisualization assembly has to be referenced for the class to
    ''' compile.
    ''' </summary>
    Friend WithEvents Grafico As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Panel27 As Panel
    Friend WithEvents ct_2 As TextBox
    Friend WithEvents Label56 As Label
    Friend WithEvents ct_1 As TextBox
    Friend WithEvents Label57 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents frDiagnosticos As Panel
    Friend WithEvents frHabitosToxicos As Panel
    ''' <summary>
    ''' Despite its name, DTPicker1 is a TextBox, so its value comes back as a free-form String
    ''' through Text; a date read from it has to be parsed, for example with Date.TryParse, which
    ''' returns False for input such as an empty box.
    ''' </summary>
    Friend WithEvents DTPicker1 As TextBox
    Friend WithEvents Label60 As Label
    Friend WithEvents Text42 As TextBox
    Friend WithEvents Label61 As Label
    Friend WithEvents Panel30 As Panel
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label62 As Label
    Friend WithEvents Text54 As TextBox
    Friend WithEvents Label63 As Label
    Friend WithEvents Text53 As TextBox
    Friend WithEvents Label64 As Label
    Friend WithEvents CheckBox11 As CheckBox
    Friend WithEvents Text52 As TextBox
    Friend WithEvents Label65 As Label
    Friend WithEvents Text51 As TextBox
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents Text50 As TextBox
    Friend WithEvents CheckBox13 As CheckBox
    Friend WithEvents CheckBox14 As CheckBox
    Friend WithEvents CheckBox15 As CheckBox
    Friend WithEvents Label66 As Label
    Friend WithEvents frHabitosAlimenticios As Panel
    Friend WithEvents Panel32 As Panel
    Friend WithEvents Text49 As TextBox
    Friend WithEvents Label67 As Label
    Friend WithEvents Text48 As TextBox
    Friend WithEvents Label68 As Label
    Friend WithEvents Text47 As TextBox
    Friend WithEvents Label69 As Label
    Friend WithEvents Text46 As TextBox
    Friend WithEvents Label70 As Label
    Friend WithEvents Text45 As TextBox
    Friend WithEvents Label71 As Label
    Friend WithEvents Text44 As TextBox
    Friend WithEvents Label72 As Label
    Friend WithEvents Text43 As TextBox
    Friend WithEvents Label73 As Label
    Friend WithEvents Label74 As Label
    Friend WithEvents Panel33 As Panel
    Friend WithEvents Panel34 As Panel
    Friend WithEvents Text41 As TextBox
    Friend WithEvents Label75 As Label
    Friend WithEvents Text40 As TextBox
    Friend WithEvents Label76 As Label
    Friend WithEvents Text39 As TextBox
    Friend WithEvents Label77 As Label
    Friend WithEvents Text38 As TextBox
    Friend WithEvents Label78 As Label
    Friend WithEvents Text37 As TextBox
    Friend WithEvents Label79 As Label
    Friend WithEvents Text36 As TextBox
    Friend WithEvents Label80 As Label
    Friend WithEvents Label81 As Label
    Friend WithEvents Text35 As TextBox
    Friend WithEvents Label82 As Label
    Friend WithEvents Label83 As Label

    ''' <summary>
    ''' Nothing until assigned; the declaration itself neither opens nor closes any connection.
    ''' </summary>
    Private conex As Utilidades.ConexionBD
    ''' <summary>
    ''' A class-level Boolean, False for each new form instance; it keeps its value across events
    ''' for the form's lifetime, unlike a local that resets on every call.
    ''' </summary>
    Dim pintadoLabel As Boolean

    ''' <summary>
    ''' Starts False for every new instance of the form; once set, it holds that value across
    ''' handlers until reassigned.
    ''' </summary>
    Dim Edita As Boolean

    ' Variables para los checkbox
    Dim piel_flacida As Boolean
    ''' <summary>
    ''' These and piel_flacida are plain Boolean fields, not properties, so WinForms data binding
    ''' cannot attach to them; each one matches its CheckBox's Checked value only when code copies
    ''' one into the other.
    ''' </summary>
    Dim piel_radiada As Boolean
    ''' <summary>
    ''' The seven adiposa_ flags are independent, so any combination from none to all seven can be
    ''' True; a count such as three affected regions is just the number of them set.
    ''' </summary>
    Dim adiposa_cara As Boolean
    Dim adiposa_brazos As Boolean
    Dim adiposa_abdomen As Boolean
    Dim adiposa_tobillo As Boolean
    Dim adiposa_cintura As Boolean
    Dim adiposa_culotte As Boolean
    Dim adiposa_muslos As Boolean
    ''' <summary>
    ''' The three celulitis_ flags are likewise independent, so two or all three can be True
    ''' together.
    ''' </summary>
    Dim celulitis_vasculo As Boolean
    Dim celulitis_granular As Boolean
    Dim celulitis_fibrosa As Boolean
    ''' <summary>
    ''' piel_normal, piel_blanca, piel_grasa and piel_seca are four separate flags, so the
    ''' declarations allow several to be True at once unless the code that sets one clears the
    ''' others.
    ''' </summary>
    Dim piel_normal As Boolean
    Dim piel_blanca As Boolean
    Dim piel_grasa As Boolean
    Dim piel_seca As Boolean
    ''' <summary>
    ''' Like every Boolean here, acne_activo defaults to False, so a flag that was never set reads
    ''' the same as one deliberately left unchecked.
    ''' </summary>
    Dim acne_activo As Boolean

#End Region

End Class
