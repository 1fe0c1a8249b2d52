<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfirmacionEliminacion
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfirmacionEliminacion))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bt_saliropciones = New System.Windows.Forms.Button()
        Me.btnEliminarVenta = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblImporte = New System.Windows.Forms.Label()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblNumVenta = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.bt_saliropciones)
        Me.Panel1.Controls.Add(Me.btnEliminarVenta)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 729)
        Me.Panel1.TabIndex = 0
        '
        'bt_saliropciones
        '
        Me.bt_saliropciones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_saliropciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_saliropciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_saliropciones.ForeColor = System.Drawing.Color.Black
        Me.bt_saliropciones.Image = CType(resources.GetObject("bt_saliropciones.Image"), System.Drawing.Image)
        Me.bt_saliropciones.Location = New System.Drawing.Point(504, 412)
        Me.bt_saliropciones.Name = "bt_saliropciones"
        Me.bt_saliropciones.Size = New System.Drawing.Size(385, 56)
        Me.bt_saliropciones.TabIndex = 372
        Me.bt_saliropciones.Text = "CANCELAR"
        Me.bt_saliropciones.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_saliropciones.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_saliropciones.UseVisualStyleBackColor = True
        '
        'btnEliminarVenta
        '
        Me.btnEliminarVenta.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnEliminarVenta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEliminarVenta.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnEliminarVenta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEliminarVenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEliminarVenta.ForeColor = System.Drawing.Color.Black
        Me.btnEliminarVenta.Image = CType(resources.GetObject("btnEliminarVenta.Image"), System.Drawing.Image)
        Me.btnEliminarVenta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEliminarVenta.Location = New System.Drawing.Point(119, 412)
        Me.btnEliminarVenta.Name = "btnEliminarVenta"
        Me.btnEliminarVenta.Size = New System.Drawing.Size(385, 56)
        Me.btnEliminarVenta.TabIndex = 371
        Me.btnEliminarVenta.Text = "     BORRAR"
        Me.btnEliminarVenta.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(237, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(535, 64)
        Me.Label9.TabIndex = 264
        Me.Label9.Text = "ELIMINAR VENTA"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.lblImporte)
        Me.Panel2.Controls.Add(Me.lblFecha)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.lblNumVenta)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Location = New System.Drawing.Point(119, 152)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(770, 254)
        Me.Panel2.TabIndex = 379
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(21, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(720, 75)
        Me.Label4.TabIndex = 379
        Me.Label4.Text = "ESTA OPERACION NO DEVOlVERA EL STOCK, SI LO QUIERE DEVOLVER ELIMINE INDIVIDUALMEN" &
    "TE LOS PRODUCTOS"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblImporte
        '
        Me.lblImporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImporte.Location = New System.Drawing.Point(221, 186)
        Me.lblImporte.Name = "lblImporte"
        Me.lblImporte.Size = New System.Drawing.Size(156, 30)
        Me.lblImporte.TabIndex = 378
        Me.lblImporte.Text = "1428.31"
        '
        'lblFecha
        '
        Me.lblFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFecha.Location = New System.Drawing.Point(544, 131)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(197, 30)
        Me.lblFecha.TabIndex = 377
        Me.lblFecha.Text = "1428.31"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 131)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(194, 30)
        Me.Label1.TabIndex = 373
        Me.Label1.Text = "NUMERO DE VENTA"
        '
        'lblNumVenta
        '
        Me.lblNumVenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumVenta.Location = New System.Drawing.Point(215, 131)
        Me.lblNumVenta.Name = "lblNumVenta"
        Me.lblNumVenta.Size = New System.Drawing.Size(156, 30)
        Me.lblNumVenta.TabIndex = 376
        Me.lblNumVenta.Text = "1428.31"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(377, 131)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 30)
        Me.Label2.TabIndex = 374
        Me.Label2.Text = "FECHA"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(21, 186)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(194, 30)
        Me.Label3.TabIndex = 375
        Me.Label3.Text = "IMPORTE"
        '
        'frmConfirmacionEliminacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmConfirmacionEliminacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmConfirmacionEliminacion"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents btnEliminarVenta As Button
    Friend WithEvents lblImporte As Label
    Friend WithEvents lblFecha As Label
    Friend WithEvents lblNumVenta As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents bt_saliropciones As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label4 As Label
End Class
