Namespace Caja_Textil
Partial Class frmAbonoVenta
    Inherits System.Windows.Forms.Form

    Friend WithEvents frDescuento As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fr_SeparacionH2 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionV As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents grid_Detalles_abono As System.Windows.Forms.DataGridView
    Friend WithEvents grid_Detalles As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents frUnidadesDevolucion As System.Windows.Forms.Panel
    Friend WithEvents cmdAceptarUds As System.Windows.Forms.Button
    Friend WithEvents cmCancelarUds As System.Windows.Forms.Button
    Friend WithEvents txtUnidades As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    Friend WithEvents codigo_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codHijo_Abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombre_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio_unit_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuento_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidades_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents num_factura_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recargo_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents servido_item_abono As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents tipoimpuesto_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipo_venta_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_2_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoimpuesto_2_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn5 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents indice_item_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tallacolor_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents orden_abono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Coste_abono As DataGridViewTextBoxColumn
    Friend WithEvents MargenComercial_Abono As DataGridViewTextBoxColumn
    Friend WithEvents codigo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codhijo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombre_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio_unit_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuento_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidades_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Num_Factura As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
