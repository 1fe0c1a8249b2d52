' Los controles que crea el diseñador de frmPrincipal, la rejilla que CargarGrid lee
' como ControlPago, y los métodos que llama New y Load.
Partial Public Class frmPrincipal

    ''' <summary>
    ''' Designer-created controls. dgvGastos and dgvTotales each have twelve month columns, filled
    ''' in by colocarMeses1 and by CargarGrid.
    ''' </summary>
    Friend WithEvents pnlPrincipal As System.Windows.Forms.Panel
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    ''' <summary>
    ''' CargarGrid clears this grid and adds a single row with the twelve month totals. That is why
    ''' its month columns must line up with dgvGastos.
    ''' </summary>
    Friend WithEvents dgvTotales As System.Windows.Forms.DataGridView
    Friend WithEvents colTotalConcepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalMes01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalMes02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalMes03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalMes04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalMes05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalMes06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalMes07 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalMes08 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalMes09 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalMes10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalMes11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalMes12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalAux As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalClave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblResultado As System.Windows.Forms.Label
    Friend WithEvents btnDetalle As System.Windows.Forms.Button
    Friend WithEvents pnlEdicion As System.Windows.Forms.Panel
    Friend WithEvents btnGuardar As System.Windows.Forms.Button
    Friend WithEvents txtMonto As System.Windows.Forms.TextBox
    Friend WithEvents lblMonto As System.Windows.Forms.Label
    Friend WithEvents lblSigno As System.Windows.Forms.Label
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents pnlNuevo As System.Windows.Forms.Panel
    Friend WithEvents txtNuevo As System.Windows.Forms.TextBox
    Friend WithEvents lblNuevo As System.Windows.Forms.Label
    Friend WithEvents btnAceptarNuevo As System.Windows.Forms.Button
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    ''' <summary>
    ''' CargarGrid adds one row per concept read from the database and sums each record's amount
    ''' into the column whose month and year match it. It reaches this grid only through
    ''' ControlPago.
    ''' </summary>
    Friend WithEvents dgvGastos As System.Windows.Forms.DataGridView
    Friend WithEvents colGastoIcono As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents colGastoConcepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGastoMes01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGastoMes02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGastoMes03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGastoMes04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGastoMes05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGastoMes06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGastoMes07 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGastoMes08 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGastoMes09 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGastoMes10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGastoMes11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGastoMes12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGastoAux As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGastoClave As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>La rejilla de gastos (dgvGastos), por el nombre con que la lee CargarGrid.</summary>
    Private ReadOnly Property ControlPago As DataGridView
        Get
            ' ControlPago and dgvGastos are the same object. If the grid is renamed or replaced,
            ' this getter must follow, or CargarGrid will fill the wrong control.
            Return dgvGastos
        End Get
    End Property

    ''' <summary>Antes de formar la cadena de conexión: el usuario y la contraseña de la base.</summary>
    Private Sub inicializarFormulario()
        ' All of the setup is delegated to ObtenerNombreBD. Changes to how the database is located
        ' belong there, not here.
        ObtenerNombreBD()
    End Sub

    ''' <summary>Los nombres de los doce meses, desde el anterior a la fecha elegida, en las columnas de las dos rejillas.</summary>
    Private Sub colocarMeses1()
        ' Both arrays are matched by position, so gastos(i) and totales(i) always get the same
        ' month header.
        Dim gastos() As DataGridViewColumn = {colGastoMes01, colGastoMes02, colGastoMes03, colGastoMes04, colGastoMes05, colGastoMes06, colGastoMes07, colGastoMes08, colGastoMes09, colGastoMes10, colGastoMes11, colGastoMes12}
        Dim totales() As DataGridViewColumn = {colTotalMes01, colTotalMes02, colTotalMes03, colTotalMes04, colTotalMes05, colTotalMes06, colTotalMes07, colTotalMes08, colTotalMes09, colTotalMes10, colTotalMes11, colTotalMes12}
        ' Header i takes the month of the chosen date shifted by i - 1 months. For 15 Jan 2024, i
        ' = 0 gives December (12) and i = 11 gives November (11). AddMonths carries the year, so
        ' the count wraps past December.
        For i As Integer = 0 To 11
            gastos(i).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(i - 1).Month)
            ' The totals header is copied from the expense column rather than computed again, so
            ' the two grids cannot disagree.
            totales(i).HeaderText = gastos(i).HeaderText
        Next
    End Sub

    Private Sub cargarDatos()
        ' CargarGrid empties both grids before filling them. Calling this again after the date
        ' changes replaces the rows instead of adding a second set.
        CargarGrid()
    End Sub

    Private Sub btnSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSalir.Click
        ' The form has its own exit button.
        Me.Close()
    End Sub
End Class
