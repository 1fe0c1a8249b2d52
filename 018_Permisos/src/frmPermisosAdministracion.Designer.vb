' Diseño de frmPermisosAdministracion, que no está en el repositorio: los controles que declara el formulario, en la
' disposición más sencilla (tres columnas de interruptores con su texto, las copias de ticket, la ayuda y Salir).
Partial Public Class frmPermisosAdministracion

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblpedirempleado = New System.Windows.Forms.Label()
        Me.bt_pedirempleado = New VisorCocina.btnOnOff()
        Me.lblpedircontrasena = New System.Windows.Forms.Label()
        Me.bt_pedircontrasena = New VisorCocina.btnOnOff()
        Me.lblPedirEmpleadoCaja = New System.Windows.Forms.Label()
        Me.btnPedirEmpleadoCaja = New VisorCocina.btnOnOff()
        Me.lblPedirPwdEntrar = New System.Windows.Forms.Label()
        Me.btnPedirPwdEntrar = New VisorCocina.btnOnOff()
        Me.lblPedirPwdEmpEntrar = New System.Windows.Forms.Label()
        Me.btnPedirPwdEmpEntrar = New VisorCocina.btnOnOff()
        Me.lblPedirClaveGerencia = New System.Windows.Forms.Label()
        Me.btnPedirClaveGerencia = New VisorCocina.btnOnOff()
        Me.lblActivarPwdCajetin = New System.Windows.Forms.Label()
        Me.btnActivarPwdCajetin = New VisorCocina.btnOnOff()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnPedirClavePrecio = New VisorCocina.btnOnOff()
        Me.lblEmpleadosEnviarCocina = New System.Windows.Forms.Label()
        Me.btnEmpleadosEnviarCocina = New VisorCocina.btnOnOff()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnPedirEmpleadoInactividad = New VisorCocina.btnOnOff()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TrackBarMinutos = New System.Windows.Forms.TrackBar()
        Me.lblMinutos = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Lblutilizarsalones = New System.Windows.Forms.Label()
        Me.bt_utilizarsalones = New VisorCocina.btnOnOff()
        Me.lblCierrecaja = New System.Windows.Forms.Label()
        Me.btnCierrecaja = New VisorCocina.btnOnOff()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnCierreCiegoParcial = New VisorCocina.btnOnOff()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCierreTotalizado = New VisorCocina.btnOnOff()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnCortePrograma = New VisorCocina.btnOnOff()
        Me.lblEmailcierre = New System.Windows.Forms.Label()
        Me.btnEmailcierre = New VisorCocina.btnOnOff()
        Me.lblPReservas = New System.Windows.Forms.Label()
        Me.btnActivarReservas = New VisorCocina.btnOnOff()
        Me.lblConfirmacionReserva = New System.Windows.Forms.Label()
        Me.btnConfirmacionReserva = New VisorCocina.btnOnOff()
        Me.lblPTelefonico = New System.Windows.Forms.Label()
        Me.btnActivarPTelefonico = New VisorCocina.btnOnOff()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnActivarVisor = New VisorCocina.btnOnOff()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnActivarPropina = New VisorCocina.btnOnOff()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnDespuesImprimir = New VisorCocina.btnOnOff()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnPrecioterminal = New VisorCocina.btnOnOff()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnPrecioSalon = New VisorCocina.btnOnOff()
        Me.lblPrecioTipoVenta = New System.Windows.Forms.Label()
        Me.btnPrecioTipoVenta = New VisorCocina.btnOnOff()
        Me.lblTicket1 = New System.Windows.Forms.Label()
        Me.btnTicket1 = New System.Windows.Forms.Button()
        Me.btnTicket2 = New System.Windows.Forms.Button()
        Me.btnTicket3 = New System.Windows.Forms.Button()
        Me.lblPreticket1 = New System.Windows.Forms.Label()
        Me.btnPreticket1 = New System.Windows.Forms.Button()
        Me.btnPreticket2 = New System.Windows.Forms.Button()
        Me.btnPreticket3 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnCocina1 = New System.Windows.Forms.Button()
        Me.btnCocina2 = New System.Windows.Forms.Button()
        Me.btnCocina3 = New System.Windows.Forms.Button()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.bt_saliropciones = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(10, 10)
        Me.Panel1.Size = New System.Drawing.Size(330, 560)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 8)
        Me.Label10.Size = New System.Drawing.Size(310, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Empleados y contraseñas"
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        '
        'lblpedirempleado
        '
        Me.lblpedirempleado.Location = New System.Drawing.Point(8, 40)
        Me.lblpedirempleado.Size = New System.Drawing.Size(230, 34)
        Me.lblpedirempleado.Name = "lblpedirempleado"
        Me.lblpedirempleado.Text = "Pedir empleado en cada venta"
        Me.lblpedirempleado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_pedirempleado
        '
        Me.bt_pedirempleado.Location = New System.Drawing.Point(240, 46)
        Me.bt_pedirempleado.Size = New System.Drawing.Size(84, 21)
        Me.bt_pedirempleado.Name = "bt_pedirempleado"
        Me.bt_pedirempleado.TabIndex = 1
        '
        'lblpedircontrasena
        '
        Me.lblpedircontrasena.Location = New System.Drawing.Point(8, 80)
        Me.lblpedircontrasena.Size = New System.Drawing.Size(230, 34)
        Me.lblpedircontrasena.Name = "lblpedircontrasena"
        Me.lblpedircontrasena.Text = "Pedir contraseña del empleado"
        Me.lblpedircontrasena.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_pedircontrasena
        '
        Me.bt_pedircontrasena.Location = New System.Drawing.Point(240, 86)
        Me.bt_pedircontrasena.Size = New System.Drawing.Size(84, 21)
        Me.bt_pedircontrasena.Name = "bt_pedircontrasena"
        Me.bt_pedircontrasena.TabIndex = 2
        '
        'lblPedirEmpleadoCaja
        '
        Me.lblPedirEmpleadoCaja.Location = New System.Drawing.Point(8, 120)
        Me.lblPedirEmpleadoCaja.Size = New System.Drawing.Size(230, 34)
        Me.lblPedirEmpleadoCaja.Name = "lblPedirEmpleadoCaja"
        Me.lblPedirEmpleadoCaja.Text = "Pedir empleado al abrir la caja"
        Me.lblPedirEmpleadoCaja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPedirEmpleadoCaja
        '
        Me.btnPedirEmpleadoCaja.Location = New System.Drawing.Point(240, 126)
        Me.btnPedirEmpleadoCaja.Size = New System.Drawing.Size(84, 21)
        Me.btnPedirEmpleadoCaja.Name = "btnPedirEmpleadoCaja"
        Me.btnPedirEmpleadoCaja.TabIndex = 3
        '
        'lblPedirPwdEntrar
        '
        Me.lblPedirPwdEntrar.Location = New System.Drawing.Point(8, 160)
        Me.lblPedirPwdEntrar.Size = New System.Drawing.Size(230, 34)
        Me.lblPedirPwdEntrar.Name = "lblPedirPwdEntrar"
        Me.lblPedirPwdEntrar.Text = "Pedir contraseña al entrar"
        Me.lblPedirPwdEntrar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPedirPwdEntrar
        '
        Me.btnPedirPwdEntrar.Location = New System.Drawing.Point(240, 166)
        Me.btnPedirPwdEntrar.Size = New System.Drawing.Size(84, 21)
        Me.btnPedirPwdEntrar.Name = "btnPedirPwdEntrar"
        Me.btnPedirPwdEntrar.TabIndex = 4
        '
        'lblPedirPwdEmpEntrar
        '
        Me.lblPedirPwdEmpEntrar.Location = New System.Drawing.Point(8, 200)
        Me.lblPedirPwdEmpEntrar.Size = New System.Drawing.Size(230, 34)
        Me.lblPedirPwdEmpEntrar.Name = "lblPedirPwdEmpEntrar"
        Me.lblPedirPwdEmpEntrar.Text = "Pedir contraseña del empleado al entrar"
        Me.lblPedirPwdEmpEntrar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPedirPwdEmpEntrar
        '
        Me.btnPedirPwdEmpEntrar.Location = New System.Drawing.Point(240, 206)
        Me.btnPedirPwdEmpEntrar.Size = New System.Drawing.Size(84, 21)
        Me.btnPedirPwdEmpEntrar.Name = "btnPedirPwdEmpEntrar"
        Me.btnPedirPwdEmpEntrar.TabIndex = 5
        '
        'lblPedirClaveGerencia
        '
        Me.lblPedirClaveGerencia.Location = New System.Drawing.Point(8, 240)
        Me.lblPedirClaveGerencia.Size = New System.Drawing.Size(230, 34)
        Me.lblPedirClaveGerencia.Name = "lblPedirClaveGerencia"
        Me.lblPedirClaveGerencia.Text = "Pedir clave de gerencia"
        Me.lblPedirClaveGerencia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPedirClaveGerencia
        '
        Me.btnPedirClaveGerencia.Location = New System.Drawing.Point(240, 246)
        Me.btnPedirClaveGerencia.Size = New System.Drawing.Size(84, 21)
        Me.btnPedirClaveGerencia.Name = "btnPedirClaveGerencia"
        Me.btnPedirClaveGerencia.TabIndex = 6
        '
        'lblActivarPwdCajetin
        '
        Me.lblActivarPwdCajetin.Location = New System.Drawing.Point(8, 280)
        Me.lblActivarPwdCajetin.Size = New System.Drawing.Size(230, 34)
        Me.lblActivarPwdCajetin.Name = "lblActivarPwdCajetin"
        Me.lblActivarPwdCajetin.Text = "Contraseña del cajetín"
        Me.lblActivarPwdCajetin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnActivarPwdCajetin
        '
        Me.btnActivarPwdCajetin.Location = New System.Drawing.Point(240, 286)
        Me.btnActivarPwdCajetin.Size = New System.Drawing.Size(84, 21)
        Me.btnActivarPwdCajetin.Name = "btnActivarPwdCajetin"
        Me.btnActivarPwdCajetin.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 320)
        Me.Label11.Size = New System.Drawing.Size(230, 34)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Pedir clave para cambiar el precio"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPedirClavePrecio
        '
        Me.btnPedirClavePrecio.Location = New System.Drawing.Point(240, 326)
        Me.btnPedirClavePrecio.Size = New System.Drawing.Size(84, 21)
        Me.btnPedirClavePrecio.Name = "btnPedirClavePrecio"
        Me.btnPedirClavePrecio.TabIndex = 8
        '
        'lblEmpleadosEnviarCocina
        '
        Me.lblEmpleadosEnviarCocina.Location = New System.Drawing.Point(8, 360)
        Me.lblEmpleadosEnviarCocina.Size = New System.Drawing.Size(230, 34)
        Me.lblEmpleadosEnviarCocina.Name = "lblEmpleadosEnviarCocina"
        Me.lblEmpleadosEnviarCocina.Text = "Pedir empleado al enviar a cocina"
        Me.lblEmpleadosEnviarCocina.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnEmpleadosEnviarCocina
        '
        Me.btnEmpleadosEnviarCocina.Location = New System.Drawing.Point(240, 366)
        Me.btnEmpleadosEnviarCocina.Size = New System.Drawing.Size(84, 21)
        Me.btnEmpleadosEnviarCocina.Name = "btnEmpleadosEnviarCocina"
        Me.btnEmpleadosEnviarCocina.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 400)
        Me.Label2.Size = New System.Drawing.Size(230, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Pedir empleado tras inactividad"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPedirEmpleadoInactividad
        '
        Me.btnPedirEmpleadoInactividad.Location = New System.Drawing.Point(240, 406)
        Me.btnPedirEmpleadoInactividad.Size = New System.Drawing.Size(84, 21)
        Me.btnPedirEmpleadoInactividad.Name = "btnPedirEmpleadoInactividad"
        Me.btnPedirEmpleadoInactividad.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 440)
        Me.Label3.Size = New System.Drawing.Size(70, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Minutos:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TrackBarMinutos
        '
        Me.TrackBarMinutos.Location = New System.Drawing.Point(80, 440)
        Me.TrackBarMinutos.Size = New System.Drawing.Size(190, 45)
        Me.TrackBarMinutos.Name = "TrackBarMinutos"
        Me.TrackBarMinutos.Minimum = 1
        Me.TrackBarMinutos.Maximum = 60
        Me.TrackBarMinutos.Value = 5
        '
        'lblMinutos
        '
        Me.lblMinutos.Location = New System.Drawing.Point(275, 440)
        Me.lblMinutos.Size = New System.Drawing.Size(45, 30)
        Me.lblMinutos.Name = "lblMinutos"
        Me.lblMinutos.Text = "5"
        Me.lblMinutos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(345, 10)
        Me.Panel2.Size = New System.Drawing.Size(330, 560)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 8)
        Me.Label15.Size = New System.Drawing.Size(310, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Caja y servicio"
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        '
        'Lblutilizarsalones
        '
        Me.Lblutilizarsalones.Location = New System.Drawing.Point(8, 40)
        Me.Lblutilizarsalones.Size = New System.Drawing.Size(230, 34)
        Me.Lblutilizarsalones.Name = "Lblutilizarsalones"
        Me.Lblutilizarsalones.Text = "Utilizar salones"
        Me.Lblutilizarsalones.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_utilizarsalones
        '
        Me.bt_utilizarsalones.Location = New System.Drawing.Point(240, 46)
        Me.bt_utilizarsalones.Size = New System.Drawing.Size(84, 21)
        Me.bt_utilizarsalones.Name = "bt_utilizarsalones"
        Me.bt_utilizarsalones.TabIndex = 11
        '
        'lblCierrecaja
        '
        Me.lblCierrecaja.Location = New System.Drawing.Point(8, 80)
        Me.lblCierrecaja.Size = New System.Drawing.Size(230, 34)
        Me.lblCierrecaja.Name = "lblCierrecaja"
        Me.lblCierrecaja.Text = "Cierre de caja ciego"
        Me.lblCierrecaja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCierrecaja
        '
        Me.btnCierrecaja.Location = New System.Drawing.Point(240, 86)
        Me.btnCierrecaja.Size = New System.Drawing.Size(84, 21)
        Me.btnCierrecaja.Name = "btnCierrecaja"
        Me.btnCierrecaja.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 120)
        Me.Label6.Size = New System.Drawing.Size(230, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Cierre ciego parcial"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCierreCiegoParcial
        '
        Me.btnCierreCiegoParcial.Location = New System.Drawing.Point(240, 126)
        Me.btnCierreCiegoParcial.Size = New System.Drawing.Size(84, 21)
        Me.btnCierreCiegoParcial.Name = "btnCierreCiegoParcial"
        Me.btnCierreCiegoParcial.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 160)
        Me.Label4.Size = New System.Drawing.Size(230, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Cierre totalizado"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCierreTotalizado
        '
        Me.btnCierreTotalizado.Location = New System.Drawing.Point(240, 166)
        Me.btnCierreTotalizado.Size = New System.Drawing.Size(84, 21)
        Me.btnCierreTotalizado.Name = "btnCierreTotalizado"
        Me.btnCierreTotalizado.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 200)
        Me.Label5.Size = New System.Drawing.Size(230, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Corte del programa"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnCortePrograma
        '
        Me.BtnCortePrograma.Location = New System.Drawing.Point(240, 206)
        Me.BtnCortePrograma.Size = New System.Drawing.Size(84, 21)
        Me.BtnCortePrograma.Name = "BtnCortePrograma"
        Me.BtnCortePrograma.TabIndex = 15
        '
        'lblEmailcierre
        '
        Me.lblEmailcierre.Location = New System.Drawing.Point(8, 240)
        Me.lblEmailcierre.Size = New System.Drawing.Size(230, 34)
        Me.lblEmailcierre.Name = "lblEmailcierre"
        Me.lblEmailcierre.Text = "Enviar e-mail en el cierre de caja"
        Me.lblEmailcierre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnEmailcierre
        '
        Me.btnEmailcierre.Location = New System.Drawing.Point(240, 246)
        Me.btnEmailcierre.Size = New System.Drawing.Size(84, 21)
        Me.btnEmailcierre.Name = "btnEmailcierre"
        Me.btnEmailcierre.TabIndex = 16
        '
        'lblPReservas
        '
        Me.lblPReservas.Location = New System.Drawing.Point(8, 280)
        Me.lblPReservas.Size = New System.Drawing.Size(230, 34)
        Me.lblPReservas.Name = "lblPReservas"
        Me.lblPReservas.Text = "Reservas"
        Me.lblPReservas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnActivarReservas
        '
        Me.btnActivarReservas.Location = New System.Drawing.Point(240, 286)
        Me.btnActivarReservas.Size = New System.Drawing.Size(84, 21)
        Me.btnActivarReservas.Name = "btnActivarReservas"
        Me.btnActivarReservas.TabIndex = 17
        '
        'lblConfirmacionReserva
        '
        Me.lblConfirmacionReserva.Location = New System.Drawing.Point(8, 320)
        Me.lblConfirmacionReserva.Size = New System.Drawing.Size(230, 34)
        Me.lblConfirmacionReserva.Name = "lblConfirmacionReserva"
        Me.lblConfirmacionReserva.Text = "Confirmación de reservas"
        Me.lblConfirmacionReserva.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnConfirmacionReserva
        '
        Me.btnConfirmacionReserva.Location = New System.Drawing.Point(240, 326)
        Me.btnConfirmacionReserva.Size = New System.Drawing.Size(84, 21)
        Me.btnConfirmacionReserva.Name = "btnConfirmacionReserva"
        Me.btnConfirmacionReserva.TabIndex = 18
        '
        'lblPTelefonico
        '
        Me.lblPTelefonico.Location = New System.Drawing.Point(8, 360)
        Me.lblPTelefonico.Size = New System.Drawing.Size(230, 34)
        Me.lblPTelefonico.Name = "lblPTelefonico"
        Me.lblPTelefonico.Text = "Pedidos telefónicos"
        Me.lblPTelefonico.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnActivarPTelefonico
        '
        Me.btnActivarPTelefonico.Location = New System.Drawing.Point(240, 366)
        Me.btnActivarPTelefonico.Size = New System.Drawing.Size(84, 21)
        Me.btnActivarPTelefonico.Name = "btnActivarPTelefonico"
        Me.btnActivarPTelefonico.TabIndex = 19
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 400)
        Me.Label7.Size = New System.Drawing.Size(230, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Visor de cocina"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnActivarVisor
        '
        Me.btnActivarVisor.Location = New System.Drawing.Point(240, 406)
        Me.btnActivarVisor.Size = New System.Drawing.Size(84, 21)
        Me.btnActivarVisor.Name = "btnActivarVisor"
        Me.btnActivarVisor.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 440)
        Me.Label1.Size = New System.Drawing.Size(230, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Propinas"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnActivarPropina
        '
        Me.btnActivarPropina.Location = New System.Drawing.Point(240, 446)
        Me.btnActivarPropina.Size = New System.Drawing.Size(84, 21)
        Me.btnActivarPropina.Name = "btnActivarPropina"
        Me.btnActivarPropina.TabIndex = 21
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 480)
        Me.Label12.Size = New System.Drawing.Size(230, 34)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Después de imprimir"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDespuesImprimir
        '
        Me.btnDespuesImprimir.Location = New System.Drawing.Point(240, 486)
        Me.btnDespuesImprimir.Size = New System.Drawing.Size(84, 21)
        Me.btnDespuesImprimir.Name = "btnDespuesImprimir"
        Me.btnDespuesImprimir.TabIndex = 22
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(680, 10)
        Me.Panel3.Size = New System.Drawing.Size(330, 560)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 8)
        Me.Label8.Size = New System.Drawing.Size(230, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Precio por terminal"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrecioterminal
        '
        Me.btnPrecioterminal.Location = New System.Drawing.Point(240, 14)
        Me.btnPrecioterminal.Size = New System.Drawing.Size(84, 21)
        Me.btnPrecioterminal.Name = "btnPrecioterminal"
        Me.btnPrecioterminal.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 48)
        Me.Label9.Size = New System.Drawing.Size(230, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Precio por salón"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrecioSalon
        '
        Me.btnPrecioSalon.Location = New System.Drawing.Point(240, 54)
        Me.btnPrecioSalon.Size = New System.Drawing.Size(84, 21)
        Me.btnPrecioSalon.Name = "btnPrecioSalon"
        Me.btnPrecioSalon.TabIndex = 24
        '
        'lblPrecioTipoVenta
        '
        Me.lblPrecioTipoVenta.Location = New System.Drawing.Point(8, 88)
        Me.lblPrecioTipoVenta.Size = New System.Drawing.Size(230, 34)
        Me.lblPrecioTipoVenta.Name = "lblPrecioTipoVenta"
        Me.lblPrecioTipoVenta.Text = "Precio por tipo de venta"
        Me.lblPrecioTipoVenta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrecioTipoVenta
        '
        Me.btnPrecioTipoVenta.Location = New System.Drawing.Point(240, 94)
        Me.btnPrecioTipoVenta.Size = New System.Drawing.Size(84, 21)
        Me.btnPrecioTipoVenta.Name = "btnPrecioTipoVenta"
        Me.btnPrecioTipoVenta.TabIndex = 25
        '
        'lblTicket1
        '
        Me.lblTicket1.Location = New System.Drawing.Point(8, 138)
        Me.lblTicket1.Size = New System.Drawing.Size(310, 22)
        Me.lblTicket1.Name = "lblTicket1"
        Me.lblTicket1.Text = "Copias de ticket"
        '
        'btnTicket1
        '
        Me.btnTicket1.Location = New System.Drawing.Point(8, 162)
        Me.btnTicket1.Size = New System.Drawing.Size(100, 40)
        Me.btnTicket1.Name = "btnTicket1"
        Me.btnTicket1.Text = "1"
        Me.btnTicket1.UseVisualStyleBackColor = True
        '
        'btnTicket2
        '
        Me.btnTicket2.Location = New System.Drawing.Point(113, 162)
        Me.btnTicket2.Size = New System.Drawing.Size(100, 40)
        Me.btnTicket2.Name = "btnTicket2"
        Me.btnTicket2.Text = "2"
        Me.btnTicket2.UseVisualStyleBackColor = True
        '
        'btnTicket3
        '
        Me.btnTicket3.Location = New System.Drawing.Point(218, 162)
        Me.btnTicket3.Size = New System.Drawing.Size(100, 40)
        Me.btnTicket3.Name = "btnTicket3"
        Me.btnTicket3.Text = "3"
        Me.btnTicket3.UseVisualStyleBackColor = True
        '
        'lblPreticket1
        '
        Me.lblPreticket1.Location = New System.Drawing.Point(8, 218)
        Me.lblPreticket1.Size = New System.Drawing.Size(310, 22)
        Me.lblPreticket1.Name = "lblPreticket1"
        Me.lblPreticket1.Text = "Copias de preticket"
        '
        'btnPreticket1
        '
        Me.btnPreticket1.Location = New System.Drawing.Point(8, 242)
        Me.btnPreticket1.Size = New System.Drawing.Size(100, 40)
        Me.btnPreticket1.Name = "btnPreticket1"
        Me.btnPreticket1.Text = "1"
        Me.btnPreticket1.UseVisualStyleBackColor = True
        '
        'btnPreticket2
        '
        Me.btnPreticket2.Location = New System.Drawing.Point(113, 242)
        Me.btnPreticket2.Size = New System.Drawing.Size(100, 40)
        Me.btnPreticket2.Name = "btnPreticket2"
        Me.btnPreticket2.Text = "2"
        Me.btnPreticket2.UseVisualStyleBackColor = True
        '
        'btnPreticket3
        '
        Me.btnPreticket3.Location = New System.Drawing.Point(218, 242)
        Me.btnPreticket3.Size = New System.Drawing.Size(100, 40)
        Me.btnPreticket3.Name = "btnPreticket3"
        Me.btnPreticket3.Text = "3"
        Me.btnPreticket3.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 298)
        Me.Label13.Size = New System.Drawing.Size(310, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Copias de cocina"
        '
        'btnCocina1
        '
        Me.btnCocina1.Location = New System.Drawing.Point(8, 322)
        Me.btnCocina1.Size = New System.Drawing.Size(100, 40)
        Me.btnCocina1.Name = "btnCocina1"
        Me.btnCocina1.Text = "1"
        Me.btnCocina1.UseVisualStyleBackColor = True
        '
        'btnCocina2
        '
        Me.btnCocina2.Location = New System.Drawing.Point(113, 322)
        Me.btnCocina2.Size = New System.Drawing.Size(100, 40)
        Me.btnCocina2.Name = "btnCocina2"
        Me.btnCocina2.Text = "2"
        Me.btnCocina2.UseVisualStyleBackColor = True
        '
        'btnCocina3
        '
        Me.btnCocina3.Location = New System.Drawing.Point(218, 322)
        Me.btnCocina3.Size = New System.Drawing.Size(100, 40)
        Me.btnCocina3.Name = "btnCocina3"
        Me.btnCocina3.Text = "3"
        Me.btnCocina3.UseVisualStyleBackColor = True
        '
        'txtHelp
        '
        Me.txtHelp.Location = New System.Drawing.Point(10, 580)
        Me.txtHelp.Size = New System.Drawing.Size(830, 70)
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.Multiline = True
        Me.txtHelp.ReadOnly = True
        '
        'bt_saliropciones
        '
        Me.bt_saliropciones.Location = New System.Drawing.Point(850, 580)
        Me.bt_saliropciones.Size = New System.Drawing.Size(160, 70)
        Me.bt_saliropciones.Name = "bt_saliropciones"
        Me.bt_saliropciones.Text = "SALIR"
        Me.bt_saliropciones.UseVisualStyleBackColor = True
        '
        'PanelFondo
        '
        Me.PanelFondo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Controls.Add(Me.Panel1)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.lblpedirempleado)
        Me.Panel1.Controls.Add(Me.bt_pedirempleado)
        Me.Panel1.Controls.Add(Me.lblpedircontrasena)
        Me.Panel1.Controls.Add(Me.bt_pedircontrasena)
        Me.Panel1.Controls.Add(Me.lblPedirEmpleadoCaja)
        Me.Panel1.Controls.Add(Me.btnPedirEmpleadoCaja)
        Me.Panel1.Controls.Add(Me.lblPedirPwdEntrar)
        Me.Panel1.Controls.Add(Me.btnPedirPwdEntrar)
        Me.Panel1.Controls.Add(Me.lblPedirPwdEmpEntrar)
        Me.Panel1.Controls.Add(Me.btnPedirPwdEmpEntrar)
        Me.Panel1.Controls.Add(Me.lblPedirClaveGerencia)
        Me.Panel1.Controls.Add(Me.btnPedirClaveGerencia)
        Me.Panel1.Controls.Add(Me.lblActivarPwdCajetin)
        Me.Panel1.Controls.Add(Me.btnActivarPwdCajetin)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.btnPedirClavePrecio)
        Me.Panel1.Controls.Add(Me.lblEmpleadosEnviarCocina)
        Me.Panel1.Controls.Add(Me.btnEmpleadosEnviarCocina)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btnPedirEmpleadoInactividad)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TrackBarMinutos)
        Me.Panel1.Controls.Add(Me.lblMinutos)
        Me.PanelFondo.Controls.Add(Me.Panel2)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Lblutilizarsalones)
        Me.Panel2.Controls.Add(Me.bt_utilizarsalones)
        Me.Panel2.Controls.Add(Me.lblCierrecaja)
        Me.Panel2.Controls.Add(Me.btnCierrecaja)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.btnCierreCiegoParcial)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.btnCierreTotalizado)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.BtnCortePrograma)
        Me.Panel2.Controls.Add(Me.lblEmailcierre)
        Me.Panel2.Controls.Add(Me.btnEmailcierre)
        Me.Panel2.Controls.Add(Me.lblPReservas)
        Me.Panel2.Controls.Add(Me.btnActivarReservas)
        Me.Panel2.Controls.Add(Me.lblConfirmacionReserva)
        Me.Panel2.Controls.Add(Me.btnConfirmacionReserva)
        Me.Panel2.Controls.Add(Me.lblPTelefonico)
        Me.Panel2.Controls.Add(Me.btnActivarPTelefonico)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.btnActivarVisor)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.btnActivarPropina)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.btnDespuesImprimir)
        Me.PanelFondo.Controls.Add(Me.Panel3)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.btnPrecioterminal)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.btnPrecioSalon)
        Me.Panel3.Controls.Add(Me.lblPrecioTipoVenta)
        Me.Panel3.Controls.Add(Me.btnPrecioTipoVenta)
        Me.Panel3.Controls.Add(Me.lblTicket1)
        Me.Panel3.Controls.Add(Me.btnTicket1)
        Me.Panel3.Controls.Add(Me.btnTicket2)
        Me.Panel3.Controls.Add(Me.btnTicket3)
        Me.Panel3.Controls.Add(Me.lblPreticket1)
        Me.Panel3.Controls.Add(Me.btnPreticket1)
        Me.Panel3.Controls.Add(Me.btnPreticket2)
        Me.Panel3.Controls.Add(Me.btnPreticket3)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.btnCocina1)
        Me.Panel3.Controls.Add(Me.btnCocina2)
        Me.Panel3.Controls.Add(Me.btnCocina3)
        Me.PanelFondo.Controls.Add(Me.txtHelp)
        Me.PanelFondo.Controls.Add(Me.bt_saliropciones)
        '
        'frmPermisosAdministracion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 660)
        Me.Controls.Add(Me.PanelFondo)
        Me.Name = "frmPermisosAdministracion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Permisos de administración"
        Me.ResumeLayout(False)
    End Sub
End Class
