''' <summary>
''' El resto de la ventana de datos de la empresa (frmDatos.designer.vb): sus controles, el constructor y Dispose.
''' </summary>
Public Partial Class frmDatos

    ''' <summary>
    ''' Container whose members are disposed along with the form; it stays Nothing unless something
    ''' assigns it, and Dispose skips it in that case.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each WithEvents field is Nothing until the form assigns it a control. Assigning a control
    ''' attaches every Handles clause in the class that names the field, and assigning a different
    ''' control moves those handlers to it.
    ''' </summary>
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents PanelTeclado As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents SeparacionSuperior As System.Windows.Forms.Panel
    Friend WithEvents Separacioninferior As System.Windows.Forms.Panel
    ''' <summary>
    ''' Digit buttons bt_0 to bt_9 and the bt_ce and bt_aceptar keys sit beside PanelTeclado. Any
    ''' handler that maps a digit button to its digit depends on these field names, so rename them
    ''' together.
    ''' </summary>
    Friend WithEvents bt_0 As System.Windows.Forms.Button
    Friend WithEvents bt_1 As System.Windows.Forms.Button
    Friend WithEvents bt_2 As System.Windows.Forms.Button
    Friend WithEvents bt_3 As System.Windows.Forms.Button
    Friend WithEvents bt_4 As System.Windows.Forms.Button
    Friend WithEvents bt_5 As System.Windows.Forms.Button
    Friend WithEvents bt_6 As System.Windows.Forms.Button
    Friend WithEvents bt_7 As System.Windows.Forms.Button
    Friend WithEvents bt_8 As System.Windows.Forms.Button
    Friend WithEvents bt_9 As System.Windows.Forms.Button
    Friend WithEvents bt_aceptar As System.Windows.Forms.Button
    Friend WithEvents bt_ce As System.Windows.Forms.Button
    Friend WithEvents lb_cp As System.Windows.Forms.Label
    Friend WithEvents lb_direccion As System.Windows.Forms.Label
    Friend WithEvents lb_mail As System.Windows.Forms.Label
    Friend WithEvents lb_nif As System.Windows.Forms.Label
    Friend WithEvents lb_nombre As System.Windows.Forms.Label
    Friend WithEvents lb_pais As System.Windows.Forms.Label
    Friend WithEvents lb_poblacion As System.Windows.Forms.Label
    Friend WithEvents lb_provincia As System.Windows.Forms.Label
    Friend WithEvents lb_web As System.Windows.Forms.Label
    Friend WithEvents lblDatosEmpresa As System.Windows.Forms.Label
    ''' <summary>
    ''' The timer is a Windows Forms Timer, so its Tick events are raised on the form's UI thread
    ''' and can update the labels directly without marshalling.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    ''' <summary>
    ''' There is a text box for telephone, but no matching lb_ label field is declared. Code that
    ''' loops over label and text-box pairs must not assume that every txt_ field has an lb_
    ''' partner.
    ''' </summary>
    Friend WithEvents txt_cp As System.Windows.Forms.TextBox
    Friend WithEvents txt_direccion As System.Windows.Forms.TextBox
    Friend WithEvents txt_mail As System.Windows.Forms.TextBox
    Friend WithEvents txt_nif As System.Windows.Forms.TextBox
    Friend WithEvents txt_nombre As System.Windows.Forms.TextBox
    Friend WithEvents txt_pais As System.Windows.Forms.TextBox
    Friend WithEvents txt_poblacion As System.Windows.Forms.TextBox
    Friend WithEvents txt_provincia As System.Windows.Forms.TextBox
    Friend WithEvents txt_telefono As System.Windows.Forms.TextBox
    Friend WithEvents txt_web As System.Windows.Forms.TextBox

    ''' <summary>
    ''' InitializeComponent must run first, because it assigns the WithEvents fields. Any code
    ''' placed before it would find every control still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' disposing is True when Dispose is called from user code and False when it is called from the
    ''' finalizer. Only in the first case may other managed objects be released.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso short-circuits, so components.Dispose is never reached on a Nothing
            ' container or during finalization.
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            ' The call is in the Finally block so the base Form always releases its handle and
            ' child controls, even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
