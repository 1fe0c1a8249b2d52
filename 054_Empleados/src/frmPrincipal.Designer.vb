Partial Public Class frmPrincipal

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Los controles que declara frmPrincipal.vb: la barra superior, el panel táctil de empleados, la ficha del
    ''' empleado, el teclado en pantalla y la barra de botones inferior.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.PanelFondo = New Panel() : Me.SeparacionSuperior = New Panel() : Me.Panel1 = New Panel() : Me.PanelTeclado = New Panel()
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda() : Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal()
        Me.PanelTactil_empleados = New PanelTactil2017.PanelTactil()
        Me.Label2 = New Label() : Me.lb_proveedores = New Label() : Me.PictureBox1 = New PictureBox() : Me.pic_icono = New PictureBox()
        Me.PictureBox3 = New PictureBox() : Me.pic_foto = New PictureBox()
        Me.lb_diavisita = New Label() : Me.lb_diapago = New Label()
        Me.cmdnuevo = New Button() : Me.cmdmodificar = New Button() : Me.cmdeliminar = New Button()
        Me.bt_salir = New Button() : Me.bt_aceptar = New Button() : Me.bt_cancelar = New Button() : Me.bt_color_empleado = New Button()
        Me.chek_repartidor = New CheckBox() : Me.chkControlHorario = New CheckBox() : Me.chkNivelAcceso = New CheckBox()
        Me.PanelFondo.SuspendLayout()
        Me.SuspendLayout()

        'Ficha del empleado: etiqueta y caja de cada dato
        Dim campo = Sub(etiqueta As Label, caja As TextBox, nombre As String, texto As String, x As Integer, y As Integer, ancho As Integer)
                        etiqueta.Text = texto : etiqueta.AutoSize = True : etiqueta.Location = New Point(x, y + 3)
                        caja.Name = nombre : caja.Location = New Point(x + 95, y) : caja.Size = New Size(ancho, 20)
                        Me.PanelFondo.Controls.Add(etiqueta) : Me.PanelFondo.Controls.Add(caja)
                    End Sub
        Me.lb_nombre = New Label() : Me.txt_nombre = New TextBox() : campo(Me.lb_nombre, Me.txt_nombre, "txt_nombre", "Nombre", 12, 200, 200)
        Me.Label1 = New Label() : Me.txt_apellido = New TextBox() : campo(Me.Label1, Me.txt_apellido, "txt_apellido", "Apellidos", 320, 200, 200)
        Me.lb_nif = New Label() : Me.txt_nif = New TextBox() : campo(Me.lb_nif, Me.txt_nif, "txt_nif", "NIF", 12, 226, 120)
        Me.lb_direccion = New Label() : Me.txt_direccion = New TextBox() : campo(Me.lb_direccion, Me.txt_direccion, "txt_direccion", "Dirección", 12, 252, 508)
        Me.lb_poblacion = New Label() : Me.txt_poblacion = New TextBox() : campo(Me.lb_poblacion, Me.txt_poblacion, "txt_poblacion", "Población", 12, 278, 200)
        Me.lb_provincia = New Label() : Me.txt_provincia = New TextBox() : campo(Me.lb_provincia, Me.txt_provincia, "txt_provincia", "Provincia", 320, 278, 200)
        Me.lb_cp = New Label() : Me.txt_cp = New TextBox() : campo(Me.lb_cp, Me.txt_cp, "txt_cp", "C.P.", 12, 304, 80)
        Me.lb_telefono = New Label() : Me.txt_telefono = New TextBox() : campo(Me.lb_telefono, Me.txt_telefono, "txt_telefono", "Teléfono", 320, 304, 200)
        Me.lb_movil = New Label() : Me.txt_movil = New TextBox() : campo(Me.lb_movil, Me.txt_movil, "txt_movil", "Móvil", 12, 330, 200)
        Me.lb_mail = New Label() : Me.txt_mail = New TextBox() : campo(Me.lb_mail, Me.txt_mail, "txt_mail", "Email", 320, 330, 200)
        Me.Label3 = New Label() : Me.txt_ss = New TextBox() : campo(Me.Label3, Me.txt_ss, "txt_ss", "Seg. Social", 12, 356, 200)
        Me.lb_banco = New Label() : Me.txt_banco = New TextBox() : campo(Me.lb_banco, Me.txt_banco, "txt_banco", "Banco", 12, 382, 200)
        Me.lb_cuenta = New Label() : Me.txt_cuenta = New TextBox() : campo(Me.lb_cuenta, Me.txt_cuenta, "txt_cuenta", "Cuenta", 320, 382, 200)
        Me.lb_observaciones = New Label() : Me.txt_observaciones = New TextBox() : campo(Me.lb_observaciones, Me.txt_observaciones, "txt_observaciones", "Observaciones", 12, 408, 508)
        Me.txt_observaciones.Multiline = True : Me.txt_observaciones.Height = 50

        'pic_foto / bt_color_empleado / casillas
        Me.pic_foto.Location = New Point(640, 200) : Me.pic_foto.Size = New Size(150, 150) : Me.pic_foto.Name = "pic_foto"
        Me.pic_foto.BorderStyle = BorderStyle.FixedSingle : Me.pic_foto.SizeMode = PictureBoxSizeMode.StretchImage
        Me.bt_color_empleado.Location = New Point(810, 200) : Me.bt_color_empleado.Size = New Size(180, 40) : Me.bt_color_empleado.Name = "bt_color_empleado"
        Me.bt_color_empleado.FlatStyle = FlatStyle.Flat : Me.bt_color_empleado.Text = "Color"
        Me.chek_repartidor.Name = "chek_repartidor" : Me.chek_repartidor.Location = New Point(810, 250) : Me.chek_repartidor.AutoSize = True : Me.chek_repartidor.Text = "Repartidor"
        Me.chkControlHorario.Name = "chkControlHorario" : Me.chkControlHorario.Location = New Point(810, 280) : Me.chkControlHorario.AutoSize = True : Me.chkControlHorario.Text = "Control horario"
        Me.chkNivelAcceso.Name = "chkNivelAcceso" : Me.chkNivelAcceso.Location = New Point(810, 310) : Me.chkNivelAcceso.AutoSize = True : Me.chkNivelAcceso.Text = "Acceso total"
        Me.lb_diavisita.Visible = False : Me.lb_diapago.Visible = False : Me.PictureBox3.Visible = False
        Me.PanelFondo.Controls.AddRange(New Control() {Me.pic_foto, Me.bt_color_empleado, Me.chek_repartidor, Me.chkControlHorario, Me.chkNivelAcceso, Me.lb_diavisita, Me.lb_diapago, Me.PictureBox3})

        'SeparacionSuperior
        Me.SeparacionSuperior.Location = New Point(0, 0) : Me.SeparacionSuperior.Size = New Size(1024, 56) : Me.SeparacionSuperior.Name = "SeparacionSuperior"
        Me.BotonAyuda1.Location = New Point(2, 2) : Me.BotonAyuda1.Size = New Size(52, 52) : Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.Label2.AutoSize = True : Me.Label2.Location = New Point(60, 14) : Me.Label2.Font = New Font("Microsoft Sans Serif", 18.0!, FontStyle.Bold) : Me.Label2.Text = "EMPLEADOS"
        Me.pic_icono.Location = New Point(955, 3) : Me.pic_icono.Size = New Size(50, 50)
        Me.PictureBox1.Location = New Point(900, 3) : Me.PictureBox1.Size = New Size(50, 50)
        Me.SeparacionSuperior.Controls.AddRange(New Control() {Me.BotonAyuda1, Me.Label2, Me.pic_icono, Me.PictureBox1})
        Me.LineaHorizontal1.Location = New Point(0, 56) : Me.LineaHorizontal1.Size = New Size(1024, 1) : Me.LineaHorizontal1.Name = "LineaHorizontal1"

        'lb_proveedores / PanelTactil_empleados
        Me.lb_proveedores.AutoSize = True : Me.lb_proveedores.Location = New Point(17, 62) : Me.lb_proveedores.Text = "Empleados"
        Me.PanelTactil_empleados.Location = New Point(17, 80) : Me.PanelTactil_empleados.Size = New Size(978, 110) : Me.PanelTactil_empleados.Name = "PanelTactil_empleados"

        'PanelTeclado: las teclas del teclado en pantalla, en tres filas
        Dim tecla = Function(texto As String, fila As Integer, columna As Integer) As Button
                        Dim b As New Button() With {.FlatStyle = FlatStyle.Flat, .Size = New Size(60, 60), .Location = New Point(2 + 66 * columna, 1 + 60 * fila),
                            .Text = texto, .Tag = texto, .Font = New Font("Microsoft Sans Serif", 15.75!, FontStyle.Bold)}
                        Me.PanelTeclado.Controls.Add(b)
                        Return b
                    End Function
        Me.bt_7 = tecla("7", 0, 0) : Me.bt_8 = tecla("8", 0, 1) : Me.bt_9 = tecla("9", 0, 2) : Me.bt_0 = tecla("0", 0, 3) : Me.Button25 = tecla("K", 0, 4)
        Me.Button33 = tecla("s", 0, 5) : Me.Button32 = tecla("t", 0, 6) : Me.Button14 = tecla("l", 0, 7) : Me.Button35 = tecla("í", 0, 8) : Me.Button22 = tecla("é", 0, 9)
        Me.Button21 = tecla("ć", 0, 10) : Me.Button11 = tecla("ñ", 0, 11) : Me.Button10 = tecla("ó", 0, 12) : Me.Button36 = tecla("ý", 0, 13) : Me.Button9 = tecla("á", 0, 14)
        Me.bt_4 = tecla("4", 1, 0) : Me.bt_5 = tecla("5", 1, 1) : Me.bt_6 = tecla("6", 1, 2) : Me.Button29 = tecla("i", 1, 3) : Me.Button30 = tecla("r", 1, 4)
        Me.Button31 = tecla("e", 1, 5) : Me.Button23 = tecla("u", 1, 6) : Me.Button18 = tecla("p", 1, 7) : Me.Button19 = tecla("o", 1, 8) : Me.Button20 = tecla("y", 1, 9)
        Me.Button12 = tecla("n", 1, 10) : Me.Button7 = tecla("c", 1, 11) : Me.Button8 = tecla("d", 1, 12) : Me.Button6 = tecla("v", 1, 13) : Me.Button34 = tecla("ú", 1, 14)
        Me.bt_1 = tecla("1", 2, 0) : Me.bt_2 = tecla("2", 2, 1) : Me.bt_3 = tecla("3", 2, 2) : Me.bt_ce = tecla("CE", 2, 3) : Me.Button28 = tecla("j", 2, 4)
        Me.Button27 = tecla("h", 2, 5) : Me.Button26 = tecla("f", 2, 6) : Me.Button24 = tecla("v", 2, 7) : Me.Button17 = tecla("ñ", 2, 8) : Me.Button16 = tecla("m", 2, 9)
        Me.Button15 = tecla("n", 2, 10) : Me.Button13 = tecla("b", 2, 11) : Me.Button5 = tecla("z", 2, 12) : Me.Button2 = tecla("x", 2, 13)
        Me.PanelTeclado.Location = New Point(6, 476) : Me.PanelTeclado.Size = New Size(1003, 181) : Me.PanelTeclado.Name = "PanelTeclado"

        'Panel1: nuevo, modificar, eliminar, salir; aceptar y cancelar ocupan su sitio al editar
        Dim boton = Sub(b As Button, nombre As String, texto As String, x As Integer)
                        b.Name = nombre : b.Text = texto : b.FlatStyle = FlatStyle.Flat : b.Location = New Point(x, 2) : b.Size = New Size(190, 57)
                        Me.Panel1.Controls.Add(b)
                    End Sub
        boton(Me.cmdnuevo, "cmdnuevo", "Nuevo", 249) : boton(Me.cmdmodificar, "cmdmodificar", "Modificar", 438)
        boton(Me.cmdeliminar, "cmdeliminar", "Eliminar", 627) : boton(Me.bt_salir, "bt_salir", "Salir", 816)
        boton(Me.bt_aceptar, "bt_aceptar", "Aceptar", 816) : boton(Me.bt_cancelar, "bt_cancelar", "Cancelar", 627)
        Me.bt_aceptar.Visible = False : Me.bt_cancelar.Visible = False
        Me.Panel1.Location = New Point(0, 660) : Me.Panel1.Size = New Size(1024, 62) : Me.Panel1.Name = "Panel1"

        'PanelFondo
        Me.PanelFondo.Controls.AddRange(New Control() {Me.SeparacionSuperior, Me.LineaHorizontal1, Me.lb_proveedores, Me.PanelTactil_empleados, Me.PanelTeclado, Me.Panel1})
        Me.PanelFondo.Dock = DockStyle.Fill : Me.PanelFondo.Name = "PanelFondo"

        'frmPrincipal
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.ClientSize = New Size(1008, 729)
        Me.Controls.Add(Me.PanelFondo)
        Me.Name = "frmPrincipal"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Empleados"
        Me.PanelFondo.ResumeLayout(False)
        Me.PanelFondo.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

End Class
