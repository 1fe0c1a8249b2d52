' Sets up a payment form for a sale, starting from defaults read out of numeric and string lookup
' tables. The constructor first lays the form out through lanzarPrincipal and then translates it.
' It then applies customer data, fills the total, amount-handed-over and change boxes, and shows
' the repair controls when the sale includes repairs. The customer fields can be overwritten
' during construction, but only when a customer object other than Billing.ValueHolder.Value is
' passed.
Imports Utilidades
Imports Billing
Imports Billing.GlobalState

Namespace Caja_Textil
Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of these defaults comes from a NumberTable lookup, and the constructor may later
    ''' replace CustomerDebt, CustomerLabel and CashDeposit.
    ''' </summary>
    Private CustomerDebt As Long = NumberTable.GetInteger(23100)
    Private CustomerLabel As String = ""
    Private CashDeposit As Boolean = NumberTable.GetInteger(23104) <> 0
    Private IsCompactMode As Boolean = NumberTable.GetInteger(23108) <> 0
    Private RoundingFactor As Double = NumberTable.GetDouble(23112)
    Private SaleNumber As Long = NumberTable.GetInteger(23120)
    Private ReceiptNumber As Long = NumberTable.GetInteger(23124)
    Private DiscountRate As Double = NumberTable.GetDouble(23128)
    Private TaxAmount As Double = NumberTable.GetDouble(23136)
    Private Surcharge As Double = NumberTable.GetDouble(23144)
    Private ShowDiscount As Boolean = NumberTable.GetInteger(23152) <> 0
    Private AllowCredit As Boolean = NumberTable.GetInteger(23156) <> 0
    Private PrintTicket As Boolean = NumberTable.GetInteger(23160) <> 0
    Private ConfirmOnClose As Boolean = NumberTable.GetInteger(23164) <> 0
    Private AutoSave As Boolean = NumberTable.GetInteger(23168) <> 0
    Private PaidAmount As Double = NumberTable.GetDouble(23172)
    Private IsPaidInFull As Boolean = NumberTable.GetInteger(23180) <> 0
    Private ChangeDue As Double = NumberTable.GetDouble(23184)
    Private DeliveryAmount As Double = NumberTable.GetDouble(23192)
    Private CardAmount As Double = NumberTable.GetDouble(23200)
    Private CashAmount As Double = NumberTable.GetDouble(23208)
    Private Notes As String = ""
    Private DeliveryNote As String = ""
    Private Reference As String = ""
    Private IsFiscal As Boolean = NumberTable.GetInteger(23216) <> 0
    Private ShowHistory As Boolean = NumberTable.GetInteger(23220) <> 0
    Private SaleItems As List(Of Package) = New List(Of Package)
    Private RequiresSignature As Boolean = NumberTable.GetInteger(23224) <> 0
    Private IsReadOnly As Boolean = NumberTable.GetInteger(23228) <> 0
    ''' <summary>
    ''' This is built during field initialization, so it already exists when the constructor calls
    ''' lanzarPrincipal and ColorearFormulario uses it. The name it receives joins the assembly
    ''' name, a string-table separator and this form's type name.
    ''' </summary>
    Private Colorizer As Colorear = New Colorear(GlobalState.Connection, GlobalState.DocumentSeries, GlobalState.DocumentNumber, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & StringTable.GetString(7922) & Me.GetType.ToString)

    Public Sub New(posicion As Point, tamaño As Size, total As Double, cliente As Object, ingresoDinDep As Boolean, fechaVentaCaja As Date, _tieneArreglos As Boolean, _empleado As Object)

        ' CType raises InvalidCastException if the argument is neither Nothing nor a PanelItem.
        Employee = CType(_empleado, PanelItem)

        lanzarPrincipal(tamaño, posicion)

        TranslateForm()
        ' When cliente is the very same object as Billing.ValueHolder.Value, the customer block is
        ' skipped and the customer fields keep their table defaults.
        If cliente Is Billing.ValueHolder.Value Then
        Else
            CustomerRecord = CType(cliente, Customer)
            CustomerDebt = CustomerRecord.id_Txt
            CustomerLabel = CustomerRecord.nombre_Apellidos_Txt & StringTable.GetString(5913) & CustomerRecord.documentoIdentidad_Txt
            CashDeposit = ingresoDinDep
            ' The first branch is empty, so nothing changes at or below the table threshold. Above
            ' it, cmdDeuda is changed only if CashDeposit, read as 1 or 0, equals the table value.
            ' In that case it takes cmdTerminarVenta's position.
            If CustomerDebt <= NumberTable.GetInteger(23232) Then

            ElseIf If(CashDeposit, 1, 0) = NumberTable.GetInteger(23236) Then
                cmdDeuda.Visible = NumberTable.GetInteger(23240) <> 0
                cmdDeuda.Location = cmdTerminarVenta.Location
            End If

        End If

        ' FormatNumber's three TriState flags control the leading zero, parentheses for negatives
        ' and digit grouping. With 2 decimal places, a total of 12.5 is shown with two decimals,
        ' as in "12.50".
        txtTotal.Text = FormatNumber(total, GlobalState.DecimalPlaces, CType(NumberTable.GetInteger(23244), TriState), CType(NumberTable.GetInteger(23248), TriState), CType(NumberTable.GetInteger(23252), TriState))
        txtEntrega.Text = FormatNumber(NumberTable.GetInteger(23256), GlobalState.DecimalPlaces, CType(NumberTable.GetInteger(23260), TriState), CType(NumberTable.GetInteger(23264), TriState), CType(NumberTable.GetInteger(23268), TriState))
        txtCambio.Text = FormatNumber(NumberTable.GetInteger(23272), GlobalState.DecimalPlaces, CType(NumberTable.GetInteger(23276), TriState), CType(NumberTable.GetInteger(23280), TriState), CType(NumberTable.GetInteger(23284), TriState))

        SaleDate = fechaVentaCaja
        HasRepairs = _tieneArreglos
        ' Without repairs these controls are left exactly as they were before this constructor
        ' ran.
        If HasRepairs Then
            chk_Recogida.Visible = NumberTable.GetInteger(23288) <> 0
            chk_Recogida.Checked = ReadFlagSetting()
            txtCantTrabajos.Visible = NumberTable.GetInteger(23292) <> 0
            lblTrabajos.Visible = NumberTable.GetInteger(23296) <> 0
            txtCantTrabajos.Text = CStr(cantidadTrabajos())
            cmdGuarNumTrabajos.Visible = NumberTable.GetInteger(23300) <> 0
            ' The controls are chained from left to right. With a label at Left 10 and Width 50,
            ' the text box starts at 60 plus the table gap, and the button follows the text box in
            ' the same way.
            txtCantTrabajos.Left = lblTrabajos.Left + lblTrabajos.Width + NumberTable.GetInteger(23304)
            cmdGuarNumTrabajos.Left = txtCantTrabajos.Left + txtCantTrabajos.Width + NumberTable.GetInteger(23308)

        End If

    End Sub

    Private Sub TranslateForm()
        ' Translation is skipped when ReceiptType equals the table string. Otherwise a new Idiomas
        ' replaces the one held in GlobalState.
        If GlobalState.ReceiptType <> StringTable.GetString(161) Then
            GlobalState.Language = New Idiomas
            GlobalState.Language.TraducirFormulario(GlobalState.Connection, Me)
        End If

    End Sub

    ''' <summary>
    ''' The order is origin and destination first, then coloring, then resizing from the current
    ''' size to the requested one, and finally positioning at the given point.
    ''' </summary>
    Public Sub lanzarPrincipal(tamaño As Size, posicion As Point)
        IncluirOrigenDestino()

        Colorizer.ColorearFormulario(Me)

        GlobalState.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, NumberTable.GetInteger(10284) <> 0)

        Me.Top = posicion.Y

        Me.Left = posicion.X

    End Sub


End Class
End Namespace
