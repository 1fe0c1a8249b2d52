' Menu dialog of cash-desk options, built at a caller-given size and position, colored, and
' translated when the language differs from the reference one. Some buttons only open other
' modules' forms (expenses, withdrawals, counting, reservations, price lists, listings, room
' design) and leave this dialog open with no result. Other buttons pick a closed sale through
' frmSeleccionVentasCerradas. They then set Accion plus VentaModificar, VentaEliminar, esBoleta,
' EsBDAnterior or EsAbono, close with DialogResult OK, and leave the caller to act on those
' properties after ShowDialog returns. While the register is open, ticket modification, deletion
' and credit notes first need frmDirector to return OK. Ticket modification also writes shared
' CashDeskHelpers state, may copy the sale from a file database into the local one, and returns
' the sale through DevolverVenta.
Imports App
Imports App.CashDeskHelpers
Imports UtilidadesNet

Public Class frmOpcionesCaja
    ''' <summary>
    ''' Employee passed on to every child dialog opened from here. The partial-payment form also
    ''' receives its Name.
    ''' </summary>
    Dim empleadoActivo As CashDeskHelpers.ItemDetails
    ''' <summary>
    ''' lanzarPrincipal must run first because it calls InitializeComponent, and translation walks
    ''' controls that exist only afterwards. The room defaults of -1 and "" reach the
    ''' partial-payment form unchanged when the caller omits them.
    ''' </summary>
    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal emp As Object, Optional ByVal _codSalon As Integer = -1, Optional ByVal _nomSalon As String = "", Optional ByVal _objMesa As Object = Nothing)
        lanzarPrincipal(tamaño, posicion)
        comprobarcntidioma()
        Me.empleadoActivo = emp
        Me.objMesa = _objMesa
        Me.codsalon = _codSalon
        Me.nomsalon = _nomSalon
    End Sub
    ''' <summary>
    ''' Translates only when CurrentLanguage differs from the reference text in the string table.
    ''' Otherwise the designer texts stay as they are.
    ''' </summary>
    Private Sub comprobarcntidioma()
        If CurrentLanguage <> StringTable.GetText(150) Then
            Translator = New UtilidadesNet.IdiomasNet
            Translator.TraducirFormulario(Connection, Me)
        End If
    End Sub
    ''' <summary>
    ''' Builds the controls, applies colors, scales from the designer size to the requested one,
    ''' then places the form at the requested point.
    ''' </summary>
    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        InitializeComponent()
        ColorSettings.ColorearFormulario(Me)
        ' The form's current designer Width and Height are given as the source size and the
        ' caller's size as the target. The last argument is passed as False.
        Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X
    End Sub
    ''' <summary>
    ''' Output flags read by the caller after OK. The reprint button sets both. The deletion and
    ''' credit-note buttons set only esBoleta.
    ''' </summary>
    Public Property EsAbono As Boolean = False
    Public Property esBoleta As Boolean = False
    ''' <summary>
    ''' Stays empty until a button that closes with OK stores a string-table code naming the chosen
    ''' operation. After Cancel it keeps whatever it held.
    ''' </summary>
    Private mAccion As String = ""
    Public Property Accion() As String
        Get
            Return mAccion
        End Get
        Set(ByVal value As String)
            mAccion = value
        End Set
    End Property
    Public Property EsBDAnterior As Boolean = False
    ''' <summary>
    ''' -1 until set. Modification stores the number left in numventa after DevolverVenta, which
    ''' stays -1 unless that call writes back through its parameter. Reprint and credit notes store
    ''' the selected sale directly.
    ''' </summary>
    Private mVentaModificar As Long = -1
    Public Property VentaModificar() As Long
        Get
            Return mVentaModificar
        End Get
        Set(ByVal value As Long)
            mVentaModificar = value
        End Set
    End Property
    Private mClienteMostrar As Long = -1
    Public Property ClienteMostrar() As Long
        Get
            Return mClienteMostrar
        End Get
        Set(ByVal value As Long)
            mClienteMostrar = value
        End Set
    End Property
    ''' <summary>
    ''' Set only by the deletion button. It stays -1 when the dialog ends any other way.
    ''' </summary>
    Private mVentaEliminar As Long = -1
    Public Property VentaEliminar() As Long
        Get
            Return mVentaEliminar
        End Get
        Set(ByVal value As Long)
            mVentaEliminar = value
        End Set
    End Property
    ''' <summary>
    ''' Field initializers run before the constructor body, so this object already exists when
    ''' lanzarPrincipal colors the form. Its last argument joins the assembly name, a string-table
    ''' separator and this form's type name.
    ''' </summary>
    Dim ColorSettings As New UtilidadesNet.ColorearNet(
           CashDeskHelpers.Connection,
           CashDeskHelpers.BranchCode,
           CashDeskHelpers.LicenseSerial,
           System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & StringTable.GetText(5545) & Me.GetType.ToString)
    ''' <summary>
    ''' Stored by the constructor. codsalon and nomsalon are forwarded to the partial-payment form.
    ''' </summary>
    Dim objMesa As CashDeskHelpers.LinkRecord
    Dim codsalon As Integer
    Dim nomsalon As String
    ''' <summary>
    ''' Cancel tells the caller to ignore Accion and the sale properties.
    ''' </summary>
    Private Sub bt_saliropciones_Click(sender As Object, e As System.EventArgs) Handles bt_saliropciones.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the expenses form modally. Its result does not affect this dialog, which stays open.
    ''' </summary>
    Private Sub bt_retiradas_Click(sender As Object, e As EventArgs) Handles bt_gastos.Click
        Dim frm As New GastosRetiradas.frmGastos(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, CashDeskHelpers.CurrentLanguage)
        Dim res As DialogResult = frm.ShowDialog
        Return
    End Sub

    ''' <summary>
    ''' Makes three GrabacionBD calls through Connection2 before the partial-payment form opens. The
    ''' third builds its text around CurrentSaleNumber. The child form opens at this form's position
    ''' and size.
    ''' </summary>
    Private Sub btnCobroParcial_Click(sender As Object, e As EventArgs) Handles btnCobroParcial.Click
        Dim HostName As Integer = CashDeskHelpers.Connection2.GrabacionBD(StringTable.GetText(40253))
        Dim CodFamPago As Integer = CashDeskHelpers.Connection2.GrabacionBD(StringTable.GetText(40387))
        Dim Nkpositivo As Integer = CashDeskHelpers.Connection2.GrabacionBD(StringTable.GetText(48137) & (CurrentSaleNumber) & StringTable.GetText(13071))
        Dim loc As New Point(Me.Left, Me.Top)
        Dim tam As New Size(Me.Width, Me.Height)


        ' The current sale number is passed as text, together with the employee's name, the
        ' employee object and the room code and name from the constructor.
        Dim frm As New frmCobroParcial(loc, tam, nomsalon, CStr(CurrentSaleNumber), empleadoActivo.Name, empleadoActivo, codsalon)
        Dim res As DialogResult = frm.ShowDialog()
        ' Only OK closes this menu with a partial-payment Accion. Any other result leaves it open.
        If res = Windows.Forms.DialogResult.OK Then
            Accion = StringTable.GetText(40242)
            DialogResult = Windows.Forms.DialogResult.OK

            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Shown modeless with Show, so nothing waits for the counting form and this menu stays usable.
    ''' </summary>
    Private Sub bt_conteo_Click(sender As Object, e As EventArgs) Handles bt_conteo.Click
        Dim frm As New ConteoCierreCaja.frmPrincipal(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, CashDeskHelpers.CurrentLanguage)
        frm.Show()
    End Sub

    ''' <summary>
    ''' Withdrawals form, modal. Its result does not change this dialog.
    ''' </summary>
    Private Sub bt_retiradas_Click_1(sender As Object, e As EventArgs) Handles bt_retiradas.Click
        Dim frm As New GastosRetiradas.frmRetiradas(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, CashDeskHelpers.CurrentLanguage)
        Dim res As DialogResult = frm.ShowDialog
    End Sub

    Private Sub btnReservas_Click(sender As Object, e As EventArgs) Handles btnReservas.Click
        ' Obtained through the form's Instance method instead of New and shown modeless.
        Dim frm As Reservas.frmPrincipal = Reservas.frmPrincipal.Instance(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, CashDeskHelpers.CurrentLanguage)
        frm.Show()
    End Sub
    ''' <summary>
    ''' Selects a closed sale and returns it for modification. While the register is open, a
    ''' frmDirector OK is required first, and any other result ends the handler with nothing
    ''' changed. Both branches then run the same sequence: select the sale, clear IsRegistered, and,
    ''' on OK, optionally copy the sale from the file database, set IsRegistered and OwnerEmail,
    ''' write the electronic rectifying document when card or cash is accepted, call DevolverVenta,
    ''' and close with OK. The branches differ only in how the rectifying number is obtained.
    ''' </summary>
    Private Sub bt_modificacionticket_Click(sender As Object, e As EventArgs) Handles bt_modificacionticket.Click
        ' Child dialogs open at the fixed point (8, 28), not at this form's position, with this
        ' form's size.
        Dim loc As New Point(8, 28)
        Dim tam As New Size(Me.Width, Me.Height)
        If CashDeskHelpers.IsRegisterOpen Then
            Dim director As New frmDirector(loc, tam, empleadoActivo, 587, 59)
            Dim res2 As DialogResult = director.ShowDialog
            If res2 = Windows.Forms.DialogResult.OK Then
                Dim frm As New frmSeleccionVentasCerradas(loc, tam, empleadoActivo, bt_modificacionticket.Text)
                Dim res As DialogResult = frm.ShowDialog
                ' Cleared whatever the selection dialog returned. It is set back to True only when
                ' a sale is accepted.
                IsRegistered = False
                If res = Windows.Forms.DialogResult.OK Then
                    If (frm.EsBDAnterior) Then
                        ' Runs before DevolverVenta, so the copied header and lines are already in
                        ' the local database when the sale is returned through Connection2.
                        PasarABDNueva(frm.Valor, frm.esBoleta)
                    End If
                    Dim numventa As Long = -1
                    CashDeskHelpers.IsRegistered = True
                    ' Holds the selected sale number as text. Both rectifying writes below receive
                    ' it twice.
                    CashDeskHelpers.OwnerEmail = CStr(frm.Valor)
                    If CashDeskHelpers.AcceptsCard OrElse CashDeskHelpers.AcceptsCash Then
                        Dim conex As New FacturacionElectronicaPV.ConexionNet(CashDeskHelpers.Connection)
                        ' While the register is open, the rectifying number comes from
                        ' ObtenerNumAbonoHosteleria. The closed-register branch uses
                        ' ObtenerNumFactRetificativa instead.
                        CashDeskHelpers.RectifyingNumber = FacturacionElectronicaPeru.FuncionesModificacionFacturas.ObtenerNumAbonoHosteleria(conex)
                        ' The header must be written before the detail, and both use the same
                        ' RectifyingNumber just obtained.
                        FacturacionElectronicaPeru.FuncionesModificacionFacturas.GrabarCabecera_Rectificativa(conex, "", CashDeskHelpers.RectifyingNumber, OwnerEmail, -1, 0, OwnerEmail, frm.esBoleta, False)
                        FacturacionElectronicaPeru.FuncionesModificacionFacturas.GrabarDetalle_Rectificativa(conex, CashDeskHelpers.RectifyingNumber, OwnerEmail, OwnerEmail, frm.esBoleta, 0, False)
                    End If
                    ' numventa starts at -1 and is copied into VentaModificar. The caller
                    ' therefore sees -1 unless DevolverVenta updates the variable it receives.
                    CashDeskHelpers.gFactura.DevolverVenta(CashDeskHelpers.Connection2, frm.Valor, numventa, frm.esBoleta)
                    Accion = StringTable.GetText(39954)
                    VentaModificar = numventa
                    DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            End If
        Else
            Dim frm As New frmSeleccionVentasCerradas(loc, tam, empleadoActivo, bt_modificacionticket.Text)
            Dim res As DialogResult = frm.ShowDialog
            IsRegistered = False
            If res = Windows.Forms.DialogResult.OK Then
                If (frm.EsBDAnterior) Then
                    PasarABDNueva(frm.Valor, frm.esBoleta)
                End If

                Dim numventa As Long = -1
                CashDeskHelpers.IsRegistered = True
                CashDeskHelpers.OwnerEmail = CStr(frm.Valor)
                If CashDeskHelpers.AcceptsCard OrElse CashDeskHelpers.AcceptsCash Then
                    Dim cx As New FacturacionElectronicaPV.ConexionNet(CashDeskHelpers.Connection)
                    ' With the register closed, the number comes from ObtenerNumFactRetificativa
                    ' with False, instead of the ObtenerNumAbonoHosteleria call used in the
                    ' open-register branch.
                    CashDeskHelpers.RectifyingNumber = FacturacionElectronicaPeru.FuncionesModificacionFacturas.ObtenerNumFactRetificativa(cx, False)
                    FacturacionElectronicaPeru.FuncionesModificacionFacturas.GrabarCabecera_Rectificativa(cx, "", CashDeskHelpers.RectifyingNumber, OwnerEmail, -1, 0, OwnerEmail, frm.esBoleta, False)
                    FacturacionElectronicaPeru.FuncionesModificacionFacturas.GrabarDetalle_Rectificativa(cx, CashDeskHelpers.RectifyingNumber, OwnerEmail, OwnerEmail, frm.esBoleta, 0, False)
                End If
                CashDeskHelpers.gFactura.DevolverVenta(CashDeskHelpers.Connection2, frm.Valor, numventa, frm.esBoleta)

                Accion = StringTable.GetText(39954)
                VentaModificar = numventa
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies one sale, header and lines, from a file-based OleDb database into the local database
    ''' through Connection2. If the file built from StartupPath, a string-table fragment and the
    ''' profile suffix does not exist, nothing happens at all. esboleta selects both the source
    ''' tables and the target tables. Each row becomes a value string built field by field:
    ''' text-like values pass through Venta.ValorSQL, nullable numbers become 0, and flag fields are
    ''' normalized to -1 or 0.
    ''' </summary>
    Public Sub PasarABDNueva(ByVal numventa As Long, ByVal esboleta As Boolean)
        Dim anyo As String = ObtenerAnyoTpv()
        If IO.File.Exists(Application.StartupPath & StringTable.GetText(40002) & anyo) Then
            ' Loads CashDeskHelpers.ClientAddress, which the header insert below uses in place of
            ' a value from the source row.
            CashDeskHelpers.LoadClientAddress()
            Dim sCnn As String = StringTable.GetText(14666) & Application.StartupPath & StringTable.GetText(40002) & anyo & StringTable.GetText(40017)
            Dim OleDbCnexion As New System.Data.OleDb.OleDbConnection(sCnn)
            ' A newly constructed connection is closed, so this always opens it.
            If OleDbCnexion.State = ConnectionState.Closed Then
                OleDbCnexion.Open()
            End If
            Dim conexNet As New UtilidadesNet.ConexionNet(OleDbCnexion)
            Dim tb_ventatotal As String = StringTable.GetText(40136)
            If (esboleta) Then tb_ventatotal = StringTable.GetText(60255)

            Dim rst As Data.DataTableReader
            Dim sqlnew As String
            ' The sale number is appended to the query text as a plain number.
            rst = conexNet.ConsultaBD_DataTableReader(StringTable.GetText(81767) & tb_ventatotal & StringTable.GetText(3349) & numventa)
            ' When the header row is missing, no header is inserted, but the line copy below still
            ' runs.
            If rst.Read Then
                sqlnew = StringTable.GetText(81796) & CStr(numventa) & StringTable.GetText(4143)
                sqlnew = sqlnew & StringTable.GetText(81811) & Venta.ValorSQL(rst(StringTable.GetText(81824))) & StringTable.GetText(4143)
                sqlnew = sqlnew & StringTable.GetText(81835) & Venta.ValorSQL(rst(StringTable.GetText(75403))) & StringTable.GetText(4143)
                ' IIf evaluates both branches, but here both only read the field. A DBNull becomes
                ' 0, and any other value is copied as is.
                sqlnew = sqlnew & StringTable.GetText(43757) & (IIf(IsDBNull(rst(StringTable.GetText(25321))), 0, rst(StringTable.GetText(25321)))) & StringTable.GetText(4143)
                sqlnew = sqlnew & StringTable.GetText(77494) & (IIf(IsDBNull(rst(StringTable.GetText(81852))), 0, rst(StringTable.GetText(81852)))) & StringTable.GetText(4143)
                sqlnew = sqlnew & StringTable.GetText(81873) & Venta.ValorSQL(rst(StringTable.GetText(25653))) & StringTable.GetText(4143)
                sqlnew = sqlnew & StringTable.GetText(43877) & (IIf(IsDBNull(rst(StringTable.GetText(81892))), 0, rst(StringTable.GetText(81892)))) & StringTable.GetText(4143)
                sqlnew = sqlnew & StringTable.GetText(81913) & Venta.ValorSQL(rst(StringTable.GetText(25233))) & StringTable.GetText(4143)
                sqlnew = sqlnew & StringTable.GetText(4252) & rst(StringTable.GetText(17821)) & StringTable.GetText(4143)
                sqlnew = sqlnew & StringTable.GetText(43714) & Venta.ValorSQL(rst(StringTable.GetText(25738))) & StringTable.GetText(4143)
                sqlnew = sqlnew & StringTable.GetText(43844) & Venta.ValorSQL(rst(StringTable.GetText(81926))) & StringTable.GetText(4143)
                sqlnew = sqlnew & StringTable.GetText(60052) & Venta.ValorSQL(rst(StringTable.GetText(81957))) & StringTable.GetText(4143)
                sqlnew = sqlnew & StringTable.GetText(81966) & Venta.ValorSQL(rst(StringTable.GetText(25738))) & StringTable.GetText(4143)
                sqlnew = sqlnew & StringTable.GetText(66333) & rst(StringTable.GetText(1208)) & StringTable.GetText(4143)
                sqlnew = sqlnew & StringTable.GetText(4201) & Venta.ValorSQL(rst(StringTable.GetText(954))) & StringTable.GetText(4143)
                ' Flag normalization: a stored -1 stays -1, and any other value, such as 1 or 0,
                ' becomes 0.
                sqlnew = sqlnew & StringTable.GetText(81991) & (IIf(rst(StringTable.GetText(82026)) = -1, -1, 0)) & StringTable.GetText(4143)
                sqlnew = sqlnew & StringTable.GetText(82059) & Venta.ValorSQL(rst(StringTable.GetText(81824))) & StringTable.GetText(4143)
                ' Taken from the client address loaded above, not from the source row.
                sqlnew = sqlnew & StringTable.GetText(82082) & Venta.ValorSQL(CashDeskHelpers.ClientAddress) & StringTable.GetText(4143)
                sqlnew = sqlnew & StringTable.GetText(82101) & (IIf(rst(StringTable.GetText(82116)) = -1, -1, 0)) & StringTable.GetText(4143)
                sqlnew = sqlnew & StringTable.GetText(82129) & Venta.ValorSQL(rst(StringTable.GetText(82152))) & StringTable.GetText(4143)
                ' A fixed fragment from the string table, with no value from the source row.
                sqlnew = sqlnew & StringTable.GetText(4417)
                sqlnew = sqlnew & StringTable.GetText(82173) & (IIf(IsDBNull(rst(StringTable.GetText(58846))), 0, rst(StringTable.GetText(58846)))) & StringTable.GetText(4143)
                sqlnew = sqlnew & StringTable.GetText(82190) & (IIf(IsDBNull(rst(StringTable.GetText(82209))), 0, rst(StringTable.GetText(82209)))) & StringTable.GetText(4143)
                ' The target table follows esboleta, mirroring the choice of source table above.
                If esboleta = False Then
                    CashDeskHelpers.Connection2.Insert_BD_Local(StringTable.GetText(82226), sqlnew, "", False, "")
                Else
                    CashDeskHelpers.Connection2.Insert_BD_Local(StringTable.GetText(82259), sqlnew, "", False, "")
                End If


            End If
            rst.Close()
            ' Reuses the variable to pick the lines table, again switched by esboleta.
            tb_ventatotal = StringTable.GetText(5514)
            If (esboleta) Then tb_ventatotal = StringTable.GetText(3291)

            Dim rstLineas As Data.DataTableReader
            Dim sqlLineasNEW As String
            Dim sqlBuscar = StringTable.GetText(81767) & tb_ventatotal & StringTable.GetText(82290) & numventa
            rstLineas = conexNet.ConsultaBD_DataTableReader(sqlBuscar)
            ' Inserts each source line separately. A sale with no lines produces no line inserts.
            Do While rstLineas.Read
                sqlLineasNEW = StringTable.GetText(4118) & CStr(numventa) & StringTable.GetText(4143)
                sqlLineasNEW = sqlLineasNEW & StringTable.GetText(4146) & Venta.ValorSQL(rstLineas(StringTable.GetText(3582))) & StringTable.GetText(4143)
                sqlLineasNEW = sqlLineasNEW & StringTable.GetText(4161) & Venta.ValorSQL(rstLineas(StringTable.GetText(599))) & StringTable.GetText(4143)
                sqlLineasNEW = sqlLineasNEW & StringTable.GetText(52988) & Venta.ValorSQL(rstLineas(StringTable.GetText(82333))) & StringTable.GetText(4143)
                sqlLineasNEW = sqlLineasNEW & StringTable.GetText(53007) & Venta.ValorSQL(rstLineas(StringTable.GetText(667))) & StringTable.GetText(4143)
                sqlLineasNEW = sqlLineasNEW & StringTable.GetText(66352) & rstLineas(StringTable.GetText(17821)) & StringTable.GetText(4143)
                sqlLineasNEW = sqlLineasNEW & StringTable.GetText(82350) & rstLineas(StringTable.GetText(969)) & StringTable.GetText(4143)
                sqlLineasNEW = sqlLineasNEW & StringTable.GetText(53022) & Venta.ValorSQL(rstLineas(StringTable.GetText(82367))) & StringTable.GetText(4143)
                sqlLineasNEW = sqlLineasNEW & StringTable.GetText(82390) & (IIf(rstLineas(StringTable.GetText(78465)) = -1, -1, 0)) & StringTable.GetText(4143)
                sqlLineasNEW = sqlLineasNEW & StringTable.GetText(4444) & (IIf(rstLineas(StringTable.GetText(1071)) = -1, -1, 0)) & StringTable.GetText(4143)
                sqlLineasNEW = sqlLineasNEW & StringTable.GetText(4508) & (IIf(rstLineas(StringTable.GetText(1100)) = -1, -1, 0)) & StringTable.GetText(4143)
                ' A null value is replaced by a fixed string-table default before ValorSQL is
                ' applied.
                sqlLineasNEW = sqlLineasNEW & StringTable.GetText(67050) & Venta.ValorSQL(IIf(IsDBNull(rstLineas(StringTable.GetText(26498))), StringTable.GetText(4115), rstLineas(StringTable.GetText(26498)))) & StringTable.GetText(4143)
                sqlLineasNEW = sqlLineasNEW & StringTable.GetText(66333) & rstLineas(StringTable.GetText(1208)) & StringTable.GetText(4143)
                sqlLineasNEW = sqlLineasNEW & StringTable.GetText(82405) & Venta.ValorSQL(rstLineas(StringTable.GetText(1299))) & StringTable.GetText(4143)
                sqlLineasNEW = sqlLineasNEW & StringTable.GetText(4346) & Venta.ValorSQL(rstLineas(StringTable.GetText(82432))) & StringTable.GetText(4143)
                sqlLineasNEW = sqlLineasNEW & StringTable.GetText(4371) & Venta.ValorSQL(rstLineas(StringTable.GetText(3635))) & StringTable.GetText(4143)
                sqlLineasNEW = sqlLineasNEW & StringTable.GetText(4402) & Venta.ValorSQL(rstLineas(StringTable.GetText(171))) & StringTable.GetText(4143)
                ' A null value becomes 0.
                sqlLineasNEW = sqlLineasNEW & StringTable.GetText(4571) & (IIf(IsDBNull(rstLineas(StringTable.GetText(1577))), 0, rstLineas(StringTable.GetText(1577)))) & StringTable.GetText(4143)
                If esboleta = False Then
                    CashDeskHelpers.Connection2.Insert_BD_Local(StringTable.GetText(82455), sqlLineasNEW, "", False, "")
                Else
                    CashDeskHelpers.Connection2.Insert_BD_Local(StringTable.GetText(82486), sqlLineasNEW, "", False, "")
                End If


            Loop
            rstLineas.Close()

        End If
    End Sub
    ''' <summary>
    ''' Maps CurrentProfile to the suffix of the file database's name. Four of the six profiles
    ''' share the same suffix. An unmatched profile returns "", so the file check uses the path
    ''' without a suffix.
    ''' </summary>
    Private Function ObtenerAnyoTpv() As String
        Dim res As String = ""
        Dim motor As String = CashDeskHelpers.CurrentProfile
        Dim anyo As String = ""


        Select Case motor
            Case StringTable.GetText(24410)
                anyo = StringTable.GetText(39678)
            Case StringTable.GetText(24437)
                anyo = StringTable.GetText(39707)
            Case StringTable.GetText(24460)
                anyo = StringTable.GetText(39738)
            Case StringTable.GetText(24477)
                anyo = StringTable.GetText(39678)
            Case StringTable.GetText(24500)
                anyo = StringTable.GetText(39678)
            Case StringTable.GetText(24519)
                anyo = StringTable.GetText(39678)
        End Select
        res = anyo
        Return res
    End Function
    ''' <summary>
    ''' Reprint needs no authorization and writes nothing. It passes the selection's sale number and
    ''' its esBoleta, EsBDAnterior and EsAbono flags to the caller.
    ''' </summary>
    Private Sub bt_reimpresionticket_Click(sender As Object, e As EventArgs) Handles bt_reimpresionticket.Click
        Dim loc As New Point(8, 28)
        Dim tam As New Size(Me.Width, Me.Height)



        Dim frm As New frmSeleccionVentasCerradas(loc, tam, empleadoActivo, bt_reimpresionticket.Text)
        Dim res As DialogResult = frm.ShowDialog
        If res = Windows.Forms.DialogResult.OK Then
            VentaModificar = frm.Valor
            Accion = StringTable.GetText(39979)
            esBoleta = frm.esBoleta
            EsBDAnterior = frm.EsBDAnterior
            EsAbono = frm.EsAbono
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    Private Sub bt_activarprecios_Click(sender As Object, e As EventArgs) Handles bt_activarprecios.Click
        ' Obtained through Instance with an extra string-table argument and shown modeless.
        Dim frm As Lista_Precios.frmSelAccion = Lista_Precios.frmSelAccion.Instance(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, CashDeskHelpers.CurrentLanguage, StringTable.GetText(81))
        frm.Show()
    End Sub
    Private Sub frmOpcionesCaja_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    Private Sub bt_listadoscaja_Click(sender As Object, e As EventArgs) Handles bt_listadoscaja.Click
        ' Listings form obtained through Instance and shown modeless. This dialog stays open.
        Dim frm As Listados_Principal.frmPrincipal = Listados_Principal.frmPrincipal.Instance(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, CashDeskHelpers.CurrentLanguage)
        frm.Show()
    End Sub
    ''' <summary>
    ''' Reads the license type. Types 4 and 8 show the expired-module notice modally and return
    ''' False. Every other value returns True without showing anything.
    ''' </summary>
    Private Function ValidarLicTactil() As Boolean
        Dim obj As New UtilidadesNet.Utilidades1Net(CashDeskHelpers.Connection2,
                                               CashDeskHelpers.BranchCode,
                                               CashDeskHelpers.LicenseSerial,
                                               CashDeskHelpers.CurrentProfile,
                                               Application.StartupPath)
        Dim ValorTipoLicencia As Integer = obj.ObtenerTipoLic()
        If (ValorTipoLicencia = 4 Or
                    ValorTipoLicencia = 8) Then
            Dim frm As New Avisos.frmModCaducado(CashDeskHelpers.Connection,
                                                 CashDeskHelpers.BranchCode,
                                                 CashDeskHelpers.LicenseSerial,
                                                 CashDeskHelpers.Resizer,
                                                 CashDeskHelpers.CurrentLanguage)
            Dim res As DialogResult = frm.ShowDialog
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' The license check runs before any dialog, and a False result stops here. Deletion writes
    ''' nothing itself. It returns the selected sale in VentaEliminar with its esBoleta flag for the
    ''' caller to act on. Unlike modification, it leaves IsRegistered untouched and opens dialogs at
    ''' (0, 0).
    ''' </summary>
    Private Sub btnEliminarVenta_Click(sender As Object, e As EventArgs) Handles btnEliminarVenta.Click
        If ValidarLicTactil() = False Then
            Exit Sub
        End If
        Dim loc As New Point(0, 0)
        Dim tam As New Size(Me.Width, Me.Height)
        If CashDeskHelpers.IsRegisterOpen Then
            ' While the register is open, a frmDirector OK is required before the sale list
            ' appears.
            Dim director As New frmDirector(loc, tam, empleadoActivo, 587, 59)
            Dim res2 As DialogResult = director.ShowDialog
            If res2 = Windows.Forms.DialogResult.OK Then
                Dim frm As New frmSeleccionVentasCerradas(loc, tam, empleadoActivo, btnEliminarVenta.Text)
                Dim res As DialogResult = frm.ShowDialog
                If res = Windows.Forms.DialogResult.OK Then
                    Accion = StringTable.GetText(40119)
                    VentaEliminar = frm.Valor
                    esBoleta = frm.esBoleta
                    DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            End If
        Else
            Dim frm As New frmSeleccionVentasCerradas(loc, tam, empleadoActivo, btnEliminarVenta.Text)
            Dim res As DialogResult = frm.ShowDialog
            If res = Windows.Forms.DialogResult.OK Then
                Accion = StringTable.GetText(40119)
                VentaEliminar = frm.Valor
                esBoleta = frm.esBoleta
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub

    Private Sub btnDiseñoSalon_Click(sender As Object, e As EventArgs) Handles btnDiseñoSalon.Click
        ' Room design form obtained through Instance with a string-table argument and shown
        ' modeless.
        Dim frm As CrearSalones.frmNuevoSalon = CrearSalones.frmNuevoSalon.Instance(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, CashDeskHelpers.CurrentLanguage, StringTable.GetText(81))
        frm.Show()
    End Sub

    ''' <summary>
    ''' When cash or card is accepted, the modification handler does all the work, including its
    ''' authorization and rectifying-document steps. Otherwise the selected sale number goes
    ''' straight to VentaModificar with no database write here. CreditNoteAction then records one of
    ''' two string-table codes depending on esBoleta.
    ''' </summary>
    Private Sub btnAbonos_Click_1(sender As Object, e As EventArgs) Handles btnAbonos.Click
        If AcceptsCash = True OrElse AcceptsCard = True Then
            ' Passes sender and e through. The modification handler does not read them.
            bt_modificacionticket_Click(sender, e)
        Else
            Dim loc As New Point(8, 28)
            Dim tam As New Size(Me.Width, Me.Height)


            If CashDeskHelpers.IsRegisterOpen Then
                Dim director As New frmDirector(loc, tam, empleadoActivo, 587, 59)
                Dim res2 As DialogResult = director.ShowDialog
                If res2 = Windows.Forms.DialogResult.OK Then
                    Dim frm As New frmSeleccionVentasCerradas(loc, tam, empleadoActivo, btnAbonos.Text)
                    Dim res As DialogResult = frm.ShowDialog
                    ' Cleared whatever the selection returned, as in the modification handler.
                    ' This path never sets it back to True.
                    IsRegistered = False
                    If res = Windows.Forms.DialogResult.OK Then
                        Accion = StringTable.GetText(39915)
                        VentaModificar = frm.Valor
                        esBoleta = frm.esBoleta
                        If esBoleta Then
                            ' The code stored here depends only on esBoleta. Both branches of the
                            ' register check set it the same way.
                            CashDeskHelpers.CreditNoteAction = StringTable.GetText(39926)
                        Else
                            CashDeskHelpers.CreditNoteAction = StringTable.GetText(39939)
                        End If


                        DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                    End If
                End If
            Else
                ' With the register closed, the selection opens directly, without the frmDirector
                ' step.
                Dim frm As New frmSeleccionVentasCerradas(loc, tam, empleadoActivo, btnAbonos.Text)
                Dim res As DialogResult = frm.ShowDialog
                IsRegistered = False
                If res = Windows.Forms.DialogResult.OK Then
                    Accion = StringTable.GetText(39915)
                    VentaModificar = frm.Valor
                    esBoleta = frm.esBoleta
                    If esBoleta Then
                        CashDeskHelpers.CreditNoteAction = StringTable.GetText(39926)
                    Else
                        CashDeskHelpers.CreditNoteAction = StringTable.GetText(39939)
                    End If

                    DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            End If
        End If


    End Sub
End Class
