' Builds form controls at run time by reflection, then adds small helpers for movement CSV output
' and for the module expiry check. CrearControles scans the form's own instance properties and
' fills each settable one that is still Nothing. A Control becomes a new instance in a panel that
' fills the form, and a DataGridViewColumn is kept for the grid. Friend WithEvents fields are
' properties in VB, so they are found; plain fields are not. frmStockBase and frmMovimientos call
' CrearControles first, before any code uses those controls.
Imports System.Reflection
Imports StockApp.Support

''' <summary>
''' Los diseños de frmStockBase y frmMovimientos no están en el repositorio (sus campos sí): cada control declarado se
''' crea con su nombre y texto, en una rejilla sencilla que se puede recorrer; las columnas van a la primera rejilla de
''' datos del formulario.
''' </summary>
Friend Module Diseno
    Friend Sub CrearControles(form As Form)
        Dim zona As New FlowLayoutPanel With {.Name = "Diseno", .Dock = DockStyle.Fill, .AutoScroll = True}
        Dim columnas As New List(Of DataGridViewColumn)
        Dim rejilla As DataGridView = Nothing
        For Each p As PropertyInfo In form.GetType().GetProperties(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            ' Properties that already hold a value keep it, and indexed properties are skipped
            ' because GetValue would need index arguments.
            If Not p.CanWrite OrElse p.GetIndexParameters().Length > 0 OrElse p.GetValue(form) IsNot Nothing Then Continue For
            If GetType(Control).IsAssignableFrom(p.PropertyType) Then
                ' The property's declared type needs a public parameterless constructor, or
                ' CreateInstance throws.
                Dim c As Control = Activator.CreateInstance(p.PropertyType)
                c.Name = p.Name
                If TypeOf c Is Button OrElse TypeOf c Is Label Then c.Text = p.Name : c.Size = New Size(120, 30)
                ' Both statements after Then belong to the If. The first grid met takes all the
                ' columns, and GetProperties gives no guaranteed order.
                If TypeOf c Is DataGridView Then c.Size = New Size(600, 200) : If rejilla Is Nothing Then rejilla = c
                p.SetValue(form, c)
                zona.Controls.Add(c)
            ElseIf GetType(DataGridViewColumn).IsAssignableFrom(p.PropertyType) Then
                Dim col As DataGridViewColumn = Activator.CreateInstance(p.PropertyType)
                col.Name = p.Name : col.HeaderText = p.Name
                p.SetValue(form, col)
                columnas.Add(col)
            End If
        Next
        ' With no grid, the columns are still set on their properties but are never shown.
        If rejilla IsNot Nothing Then rejilla.Columns.AddRange(columnas.ToArray())
        form.ClientSize = New Size(1008, 729)
        form.Controls.Add(zona)
    End Sub
End Module

Partial Public Class frmStockBase
    Friend WithEvents ReduceResolutionButton As Button
    Friend WithEvents ColorizeButton As Button
    Friend WithEvents TotalHintButton As Button
    Friend WithEvents DateHintButton As Button
    Friend WithEvents UnitHintButton As Button

    ''' <summary>Lo primero de lanzarPrincipal: crea los controles.</summary>
    Private Sub llamadaOpciones()
        CrearControles(Me)
    End Sub
End Class

Partial Public Class frmMovimientos
    Private Const PERMISO_GASTOS As String = "GASTOS"
    Private Const TITULO_MENSAJES As String = "Movimientos"
    Private Const DECIMAL_MAXIMO_CANTIDAD_EN_PED_LINEA As Decimal = 99999
    Private Const ARTICULO_PVP_MAXIMO As Decimal = 999999
    Private Const NUM_LINEAS_FACTURA_MAXIMO As Integer = 999

    Private Sub InitializeComponent()
        CrearControles(Me)
    End Sub

    Private Sub frmMovimientos_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The handlers are attached on each Load, so SearchTextBox2 must already exist by then.
        AddHandler SearchTextBox2.TextChanged, AddressOf SearchTextChanged
        AddHandler SearchTextBox2.GotFocus, AddressOf SearchBoxGotFocus
        AddHandler SearchTextBox2.LostFocus, AddressOf SearchBoxLostFocus
    End Sub

    Private Sub frmMovimientos_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        _instance = Nothing
    End Sub

    Private Function ObtenerDescripcionMovimiento(bd As Utilidades.ConexionBD, codigo As String) As String
        Return codigo
    End Function

    Private Sub desactivar_Filtros()
        FilterFromPicker.Enabled = False
        FilterToPicker.Enabled = False
    End Sub

    ''' <summary>El texto entre comillas dobles para el CSV (las de dentro, dobladas), con su separador detrás salvo en el último campo.</summary>
    Private Function ConvertirAComillasDobles(texto As String, ultimo As Boolean) As String
        ' For example, a"b that is not the last field becomes "a""b"; with the separator after it.
        Return """" & texto.Replace("""", """""") & """" & If(ultimo, "", ";")
    End Function

    Private Function FormatearDecimalCsv(valor As Decimal, decimales As Integer) As String
        ' The invariant culture always uses a dot, so 2.5 with 2 decimals becomes 2.50; whatever
        ' the machine locale is.
        Return valor.ToString("F" & decimales, Globalization.CultureInfo.InvariantCulture) & ";"
    End Function

    Private Function FormatInt(valor As Integer) As String
        Return valor.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function
End Class

Partial Public Class frmPrincipalTPV
    Friend WithEvents ButtonListing As Button
    Friend WithEvents ButtonRestart As Button
    Friend WithEvents ButtonVersion As Button

    Public Sub New()
        InitializeComponent()
        LayoutPanels()
        _connection = New Utilidades.ConexionBD(AppState.Connection)
    End Sub

    ''' <summary>La caducidad del módulo (la licencia de 012): True mientras no ha caducado. Sin licencia válida, False.</summary>
    Private Function FechaCaducada() As Boolean
        Try
            ' The date test is >= today, so a licence that expires today still counts as valid.
            Return New Utilidades.Utilidades1(AppState.Connection, AppState.Folder, AppState.FileName, "", Application.StartupPath).ObtenerFechaCaducidad() >= Date.Today
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
