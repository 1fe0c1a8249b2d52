<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConsultaFacturasVF
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents lblPais As Label
    Friend WithEvents tmrEnvios As Timer
    Friend WithEvents tmrEspera As Timer
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents ImagenTitulo As Button
    Friend WithEvents botones As Panel
    Friend WithEvents LblRehacer As Label
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    Friend WithEvents cmdEnviarEmail As Button
    Friend WithEvents cabecera As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lblTitulo As Label
    Friend WithEvents frHijo As Panel
    Friend WithEvents Button5 As Button
    Friend WithEvents btnRectificados As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents btnAnuladas As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents lblTotal As Label
    Friend WithEvents Button3 As Button
    Friend WithEvents lblTotalImpuestos As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents btnFiltroTodos As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents btnFiltroRecibidos As Button
    Friend WithEvents btnFiltroRechazados As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents Label26 As Label
    Friend WithEvents dpDesde As DateTimePicker
    Friend WithEvents Label27 As Label
    Friend WithEvents Button10 As Button
    Friend WithEvents dpHasta As DateTimePicker
    Friend WithEvents frEspera As Panel
    Friend WithEvents lblCuentaEnvios As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents progreso As ProgressBar
    Friend WithEvents grid_Facturas As DataGridView
    Friend WithEvents Numero As DataGridViewTextBoxColumn
    Friend WithEvents NumTicket As DataGridViewTextBoxColumn
    Friend WithEvents numAbono As DataGridViewTextBoxColumn
    Friend WithEvents Directorio As DataGridViewTextBoxColumn
    Friend WithEvents clave As DataGridViewTextBoxColumn
    Friend WithEvents RefFactura As DataGridViewTextBoxColumn
    Friend WithEvents Mensaje As DataGridViewTextBoxColumn
    Friend WithEvents FechaVenta As DataGridViewTextBoxColumn
    Friend WithEvents Tipo As DataGridViewTextBoxColumn
    Friend WithEvents NomCliente As DataGridViewTextBoxColumn
    Friend WithEvents Descuento As DataGridViewTextBoxColumn
    Friend WithEvents Impuesto As DataGridViewTextBoxColumn
    Friend WithEvents total As DataGridViewTextBoxColumn
    Friend WithEvents TipoEnvio As DataGridViewTextBoxColumn
    Friend WithEvents Reenviar As DataGridViewImageColumn
    Friend WithEvents btnFactura As Button
    Friend WithEvents btnTicket As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnComprobar As Button
    Friend WithEvents Label6 As Label
End Class
