<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpcionesCaja
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpcionesCaja))
        Me.Panel_opcionescaja = New System.Windows.Forms.Panel()
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.btnDiseñoSalon = New System.Windows.Forms.Button()
        Me.btnEliminarVenta = New System.Windows.Forms.Button()
        Me.fr_separacionH1 = New System.Windows.Forms.Panel()
        Me.btnCobroParcial = New System.Windows.Forms.Button()
        Me.btnReservas = New System.Windows.Forms.Button()
        Me.bt_listadoscaja = New System.Windows.Forms.Button()
        Me.bt_retiradas = New System.Windows.Forms.Button()
        Me.bt_gastos = New System.Windows.Forms.Button()
        Me.bt_activarprecios = New System.Windows.Forms.Button()
        Me.bt_reimpresionticket = New System.Windows.Forms.Button()
        Me.bt_modificacionticket = New System.Windows.Forms.Button()
        Me.bt_conteo = New System.Windows.Forms.Button()
        Me.lb_situacionpanelopciones = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.bt_saliropciones = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnAbonos = New System.Windows.Forms.Button()
        Me.Panel_opcionescaja.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_opcionescaja
        '
        Me.Panel_opcionescaja.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel_opcionescaja.Controls.Add(Me.btnAbonos)
        Me.Panel_opcionescaja.Controls.Add(Me.BotonAyuda1)
        Me.Panel_opcionescaja.Controls.Add(Me.btnDiseñoSalon)
        Me.Panel_opcionescaja.Controls.Add(Me.btnEliminarVenta)
        Me.Panel_opcionescaja.Controls.Add(Me.fr_separacionH1)
        Me.Panel_opcionescaja.Controls.Add(Me.btnCobroParcial)
        Me.Panel_opcionescaja.Controls.Add(Me.btnReservas)
        Me.Panel_opcionescaja.Controls.Add(Me.bt_listadoscaja)
        Me.Panel_opcionescaja.Controls.Add(Me.bt_retiradas)
        Me.Panel_opcionescaja.Controls.Add(Me.bt_gastos)
        Me.Panel_opcionescaja.Controls.Add(Me.bt_activarprecios)
        Me.Panel_opcionescaja.Controls.Add(Me.bt_reimpresionticket)
        Me.Panel_opcionescaja.Controls.Add(Me.bt_modificacionticket)
        Me.Panel_opcionescaja.Controls.Add(Me.bt_conteo)
        Me.Panel_opcionescaja.Controls.Add(Me.lb_situacionpanelopciones)
        Me.Panel_opcionescaja.Controls.Add(Me.Label9)
        Me.Panel_opcionescaja.Controls.Add(Me.bt_saliropciones)
        Me.Panel_opcionescaja.Controls.Add(Me.Label10)
        Me.Panel_opcionescaja.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_opcionescaja.Location = New System.Drawing.Point(0, 0)
        Me.Panel_opcionescaja.Name = "Panel_opcionescaja"
        Me.Panel_opcionescaja.Size = New System.Drawing.Size(1008, 729)
        Me.Panel_opcionescaja.TabIndex = 246
        '
        'BotonAyuda1
        '
        Me.BotonAyuda1.Location = New System.Drawing.Point(62, 629)
        Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.BotonAyuda1.Size = New System.Drawing.Size(96, 60)
        Me.BotonAyuda1.TabIndex = 372
        Me.BotonAyuda1.WebAyuda = "https://help.example/wiki/caja-y-cierre/opciones-de-la-caja"
        '
        'btnDiseñoSalon
        '
        Me.btnDiseñoSalon.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnDiseñoSalon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDiseñoSalon.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnDiseñoSalon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDiseñoSalon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDiseñoSalon.ForeColor = System.Drawing.Color.Black
        Me.btnDiseñoSalon.Image = CType(resources.GetObject("btnDiseñoSalon.Image"), System.Drawing.Image)
        Me.btnDiseñoSalon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDiseñoSalon.Location = New System.Drawing.Point(588, 474)
        Me.btnDiseñoSalon.Name = "btnDiseñoSalon"
        Me.btnDiseñoSalon.Size = New System.Drawing.Size(408, 56)
        Me.btnDiseñoSalon.TabIndex = 371
        Me.btnDiseñoSalon.Text = "DISEÑO SALÓN"
        Me.btnDiseñoSalon.UseVisualStyleBackColor = False
        Me.btnDiseñoSalon.Visible = False
        '
        'btnEliminarVenta
        '
        Me.btnEliminarVenta.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnEliminarVenta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEliminarVenta.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnEliminarVenta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEliminarVenta.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEliminarVenta.ForeColor = System.Drawing.Color.Black
        Me.btnEliminarVenta.Image = CType(resources.GetObject("btnEliminarVenta.Image"), System.Drawing.Image)
        Me.btnEliminarVenta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEliminarVenta.Location = New System.Drawing.Point(62, 226)
        Me.btnEliminarVenta.Name = "btnEliminarVenta"
        Me.btnEliminarVenta.Size = New System.Drawing.Size(408, 56)
        Me.btnEliminarVenta.TabIndex = 370
        Me.btnEliminarVenta.Text = "ELIMINAR VENTA"
        Me.btnEliminarVenta.UseVisualStyleBackColor = False
        '
        'fr_separacionH1
        '
        Me.fr_separacionH1.BackColor = System.Drawing.Color.Red
        Me.fr_separacionH1.Location = New System.Drawing.Point(0, 87)
        Me.fr_separacionH1.Name = "fr_separacionH1"
        Me.fr_separacionH1.Size = New System.Drawing.Size(1008, 1)
        Me.fr_separacionH1.TabIndex = 369
        '
        'btnCobroParcial
        '
        Me.btnCobroParcial.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnCobroParcial.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCobroParcial.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnCobroParcial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCobroParcial.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCobroParcial.ForeColor = System.Drawing.Color.Black
        Me.btnCobroParcial.Image = CType(resources.GetObject("btnCobroParcial.Image"), System.Drawing.Image)
        Me.btnCobroParcial.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCobroParcial.Location = New System.Drawing.Point(249, 504)
        Me.btnCobroParcial.Name = "btnCobroParcial"
        Me.btnCobroParcial.Size = New System.Drawing.Size(408, 56)
        Me.btnCobroParcial.TabIndex = 272
        Me.btnCobroParcial.Text = "COBRO PARCIAL"
        Me.btnCobroParcial.UseVisualStyleBackColor = False
        Me.btnCobroParcial.Visible = False
        '
        'btnReservas
        '
        Me.btnReservas.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnReservas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReservas.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnReservas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReservas.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReservas.ForeColor = System.Drawing.Color.Black
        Me.btnReservas.Image = CType(resources.GetObject("btnReservas.Image"), System.Drawing.Image)
        Me.btnReservas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReservas.Location = New System.Drawing.Point(588, 419)
        Me.btnReservas.Name = "btnReservas"
        Me.btnReservas.Size = New System.Drawing.Size(408, 56)
        Me.btnReservas.TabIndex = 271
        Me.btnReservas.Text = "RESERVAS"
        Me.btnReservas.UseVisualStyleBackColor = False
        Me.btnReservas.Visible = False
        '
        'bt_listadoscaja
        '
        Me.bt_listadoscaja.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_listadoscaja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_listadoscaja.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_listadoscaja.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_listadoscaja.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_listadoscaja.ForeColor = System.Drawing.Color.Black
        Me.bt_listadoscaja.Image = CType(resources.GetObject("bt_listadoscaja.Image"), System.Drawing.Image)
        Me.bt_listadoscaja.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_listadoscaja.Location = New System.Drawing.Point(539, 281)
        Me.bt_listadoscaja.Name = "bt_listadoscaja"
        Me.bt_listadoscaja.Size = New System.Drawing.Size(408, 56)
        Me.bt_listadoscaja.TabIndex = 265
        Me.bt_listadoscaja.Text = "LISTADO VENTAS"
        Me.bt_listadoscaja.UseVisualStyleBackColor = False
        '
        'bt_retiradas
        '
        Me.bt_retiradas.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_retiradas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_retiradas.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_retiradas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_retiradas.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_retiradas.ForeColor = System.Drawing.Color.Black
        Me.bt_retiradas.Image = CType(resources.GetObject("bt_retiradas.Image"), System.Drawing.Image)
        Me.bt_retiradas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_retiradas.Location = New System.Drawing.Point(539, 226)
        Me.bt_retiradas.Name = "bt_retiradas"
        Me.bt_retiradas.Size = New System.Drawing.Size(408, 56)
        Me.bt_retiradas.TabIndex = 264
        Me.bt_retiradas.Text = "RETIRADAS"
        Me.bt_retiradas.UseVisualStyleBackColor = False
        '
        'bt_gastos
        '
        Me.bt_gastos.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_gastos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_gastos.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_gastos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_gastos.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_gastos.ForeColor = System.Drawing.Color.Black
        Me.bt_gastos.Image = CType(resources.GetObject("bt_gastos.Image"), System.Drawing.Image)
        Me.bt_gastos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_gastos.Location = New System.Drawing.Point(539, 171)
        Me.bt_gastos.Name = "bt_gastos"
        Me.bt_gastos.Size = New System.Drawing.Size(408, 56)
        Me.bt_gastos.TabIndex = 263
        Me.bt_gastos.Text = "GASTOS"
        Me.bt_gastos.UseVisualStyleBackColor = False
        '
        'bt_activarprecios
        '
        Me.bt_activarprecios.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_activarprecios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_activarprecios.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_activarprecios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_activarprecios.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_activarprecios.ForeColor = System.Drawing.Color.Black
        Me.bt_activarprecios.Image = CType(resources.GetObject("bt_activarprecios.Image"), System.Drawing.Image)
        Me.bt_activarprecios.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_activarprecios.Location = New System.Drawing.Point(539, 336)
        Me.bt_activarprecios.Name = "bt_activarprecios"
        Me.bt_activarprecios.Size = New System.Drawing.Size(408, 56)
        Me.bt_activarprecios.TabIndex = 262
        Me.bt_activarprecios.Text = "ACTIVAR PRECIOS"
        Me.bt_activarprecios.UseVisualStyleBackColor = False
        '
        'bt_reimpresionticket
        '
        Me.bt_reimpresionticket.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_reimpresionticket.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_reimpresionticket.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_reimpresionticket.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_reimpresionticket.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_reimpresionticket.ForeColor = System.Drawing.Color.Black
        Me.bt_reimpresionticket.Image = CType(resources.GetObject("bt_reimpresionticket.Image"), System.Drawing.Image)
        Me.bt_reimpresionticket.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_reimpresionticket.Location = New System.Drawing.Point(62, 391)
        Me.bt_reimpresionticket.Name = "bt_reimpresionticket"
        Me.bt_reimpresionticket.Size = New System.Drawing.Size(408, 56)
        Me.bt_reimpresionticket.TabIndex = 260
        Me.bt_reimpresionticket.Text = "REIMPRESION TICKET"
        Me.bt_reimpresionticket.UseVisualStyleBackColor = False
        '
        'bt_modificacionticket
        '
        Me.bt_modificacionticket.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_modificacionticket.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_modificacionticket.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_modificacionticket.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_modificacionticket.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_modificacionticket.ForeColor = System.Drawing.Color.Black
        Me.bt_modificacionticket.Image = CType(resources.GetObject("bt_modificacionticket.Image"), System.Drawing.Image)
        Me.bt_modificacionticket.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_modificacionticket.Location = New System.Drawing.Point(62, 336)
        Me.bt_modificacionticket.Name = "bt_modificacionticket"
        Me.bt_modificacionticket.Size = New System.Drawing.Size(408, 56)
        Me.bt_modificacionticket.TabIndex = 261
        Me.bt_modificacionticket.Text = "MODIFICACION TICKET"
        Me.bt_modificacionticket.UseVisualStyleBackColor = False
        '
        'bt_conteo
        '
        Me.bt_conteo.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_conteo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_conteo.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_conteo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_conteo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_conteo.ForeColor = System.Drawing.Color.Black
        Me.bt_conteo.Image = CType(resources.GetObject("bt_conteo.Image"), System.Drawing.Image)
        Me.bt_conteo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_conteo.Location = New System.Drawing.Point(62, 281)
        Me.bt_conteo.Name = "bt_conteo"
        Me.bt_conteo.Size = New System.Drawing.Size(408, 56)
        Me.bt_conteo.TabIndex = 259
        Me.bt_conteo.Text = "CONTEO / CIERRE CAJA"
        Me.bt_conteo.UseVisualStyleBackColor = False
        '
        'lb_situacionpanelopciones
        '
        Me.lb_situacionpanelopciones.AutoSize = True
        Me.lb_situacionpanelopciones.Location = New System.Drawing.Point(9, 71)
        Me.lb_situacionpanelopciones.Name = "lb_situacionpanelopciones"
        Me.lb_situacionpanelopciones.Size = New System.Drawing.Size(124, 13)
        Me.lb_situacionpanelopciones.TabIndex = 260
        Me.lb_situacionpanelopciones.Text = "situacionpanelopciones"
        Me.lb_situacionpanelopciones.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(201, 18)
        Me.Label9.TabIndex = 243
        Me.Label9.Text = "OPCIONES DE LA CAJA"
        Me.Label9.Visible = False
        '
        'bt_saliropciones
        '
        Me.bt_saliropciones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_saliropciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_saliropciones.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_saliropciones.ForeColor = System.Drawing.Color.Black
        Me.bt_saliropciones.Image = CType(resources.GetObject("bt_saliropciones.Image"), System.Drawing.Image)
        Me.bt_saliropciones.Location = New System.Drawing.Point(158, 629)
        Me.bt_saliropciones.Name = "bt_saliropciones"
        Me.bt_saliropciones.Size = New System.Drawing.Size(789, 60)
        Me.bt_saliropciones.TabIndex = 236
        Me.bt_saliropciones.Text = "SALIR"
        Me.bt_saliropciones.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_saliropciones.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_saliropciones.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(1008, 27)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "OPCIONES DE LA CAJA"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAbonos
        '
        Me.btnAbonos.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnAbonos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAbonos.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnAbonos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbonos.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbonos.ForeColor = System.Drawing.Color.Black
        Me.btnAbonos.Image = CType(resources.GetObject("btnAbonos.Image"), System.Drawing.Image)
        Me.btnAbonos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbonos.Location = New System.Drawing.Point(62, 171)
        Me.btnAbonos.Name = "btnAbonos"
        Me.btnAbonos.Size = New System.Drawing.Size(408, 56)
        Me.btnAbonos.TabIndex = 376
        Me.btnAbonos.Text = "ABONOS"
        Me.btnAbonos.UseVisualStyleBackColor = False
        '
        'frmOpcionesCaja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.Panel_opcionescaja)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmOpcionesCaja"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmOpcionesCaja"
        Me.Panel_opcionescaja.ResumeLayout(False)
        Me.Panel_opcionescaja.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_opcionescaja As Panel
    Friend WithEvents lb_situacionpanelopciones As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents bt_saliropciones As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents bt_listadoscaja As Button
    Friend WithEvents bt_retiradas As Button
    Friend WithEvents bt_gastos As Button
    Friend WithEvents bt_activarprecios As Button
    Friend WithEvents bt_modificacionticket As Button
    Friend WithEvents bt_reimpresionticket As Button
    Friend WithEvents bt_conteo As Button
    Friend WithEvents btnCobroParcial As Button
    Friend WithEvents btnReservas As Button
    Friend WithEvents fr_separacionH1 As Panel
    Friend WithEvents btnEliminarVenta As Button
    Friend WithEvents btnDiseñoSalon As Button
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    Friend WithEvents btnAbonos As Button
End Class
