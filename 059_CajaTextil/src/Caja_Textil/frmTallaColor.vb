' Shows one product's entries as a grid with a column per size and a row per colour, and lets the
' user pick one cell and confirm it. On load, ComprobarBBDD reads the product's size/colour
' records into Lista_TC_Extendida, and MuestraGridListaTallasColores builds the grid from the size
' and colour tables. It then places each record in its cell through UbicarCelda, storing the
' record in the cell Tag. A cell click fills the detail panel and sets _selectedEntry. Aceptar
' closes with DialogResult 1 (OK), while Salir and Cancelar close with 2 (Cancel).
Imports Billing

Namespace Caja_Textil
    Public Class frmTallaColor
        Dim cBD As GlobalState.Product
        Dim MiColores As Utilidades.Colorear
        ''' <summary>
        ''' Filled by ComprobarBBDD and read by every grid rebuild, so toggling between stock and
        ''' prices does not query the records again.
        ''' </summary>
        Dim Lista_TC_Extendida As New List(Of GlobalState.Product)
        ''' <summary>
        ''' Holds False at start and is set to True only by btMuestraStock_Click.
        ''' </summary>
        Dim verStock As Boolean = (0 <> 0)
        ''' <summary>
        ''' The record behind the last clicked filled cell. It stays Nothing until a cell with a
        ''' record is clicked.
        ''' </summary>
        Friend _selectedEntry As GlobalState.Product = Nothing
        Public Sub New(posicion As Point, tamaño As Size, _producto As Object)
            ' MiColores must exist before lanzarPrincipal, because lanzarPrincipal colours the
            ' form with it.
            MiColores = New Utilidades.Colorear(GlobalState.Connection, GlobalState.DocumentSeries, GlobalState.DocumentNumber, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "#" & Me.GetType().ToString)
            ' _producto is late-bound to Product here, so any other runtime type fails at this
            ' point.
            cBD = _producto
            Call lanzarPrincipal(tamaño, posicion)
            ' Translation runs after InitializeComponent so that the controls it translates
            ' already exist.
            cargarfichadesdeBBDD()
            Me.Text = "A"
            lblNomProd.Text = cBD.Nombre
            lblNomProd.ForeColor = Color.DarkRed
        End Sub
        Private Sub cargarfichadesdeBBDD()
            If GlobalState.ReceiptType <> "CASTELLANO" Then
                GlobalState.Language = New Utilidades.Idiomas
                Call GlobalState.Language.TraducirFormulario(GlobalState.Connection, Me)
            End If
        End Sub
        Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
            Call InitializeComponent()
            Call MiColores.ColorearFormulario(Me)
            ' Passes the form's designer size together with the requested size, then places the
            ' form at the requested point.
            GlobalState.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
            Me.Top = posicion.Y
            Me.Left = posicion.X
        End Sub


        Private Sub frmTallaColor_Load(sender As Object, e As EventArgs) Handles Me.Load
            ComprobarBBDD()
            ' The form opens showing stock (False selects Stock), which matches the focus colour
            ' given to btMuestraStock.
            MuestraGridListaTallasColores(False)
            btMuestraStock.BackColor = MiColores.ObtenerColor_Foco
            btMuestraPrecios.BackColor = MiColores.ObtenercolorFondoBoton
        End Sub

        Private Sub ComprobarBBDD()
            ' Cleared first so that reloading does not duplicate records.
            Lista_TC_Extendida.Clear()
            Dim rs As DataTableReader
            Dim sql As String = "SELECT * FROM T_Tallas_color WHERE Cod_Producto=" & cBD.Id & " "
            ' A SessionId above 1 reads the archive table instead of the live one.
            If GlobalState.SessionId > 1 Then
                sql = "SELECT * FROM ARC_Tallas_Color WHERE Cod_Producto=" & cBD.Id & " "
            End If
            rs = GlobalState.Connection2.ConsultaBD_DataTableReader(sql)
            Dim obj As GlobalState.Product
            Dim Fabricando As Double
            Dim VU As Double
            Dim Stock As Double
            While rs.Read
                ' A null FABRICANDO becomes 0. In an archive session, a non-null, non-empty
                ' ARC_Numero_Bultos above 0 replaces it, so a value of 0 keeps FABRICANDO.
                Fabricando = IIf(IsDBNull(rs("FABRICANDO")), 0, rs("FABRICANDO"))
                If GlobalState.SessionId > 1 Then
                    ' IsDBNull returns a Boolean, so comparing it with 0 is true only when the
                    ' value is not null.
                    If IsDBNull(rs("ARC_GESTION_COMPRAS.ARC_Numero_Bultos")) = 0 Then
                        If rs("ARC_GESTION_COMPRAS.ARC_Numero_Bultos").ToString.Length > 0 Then
                            Fabricando = IIf(rs("ARC_GESTION_COMPRAS.ARC_Numero_Bultos") > 0, rs("ARC_GESTION_COMPRAS.ARC_Numero_Bultos"), Fabricando)
                        End If
                    End If
                End If
                Stock = IIf(IsDBNull(rs("Stock")) = True, 0, rs("Stock"))
                VU = IIf(IsDBNull(rs("PVU")) = True, 0, rs("PVU"))
                obj = New GlobalState.Product(cBD.Id, IIf(IsDBNull(rs("Talla")), "", rs("Talla")), IIf(IsDBNull(rs("Color")), "", rs("Color")), "", IIf(IsDBNull(rs("Datos_Extendidos")), "", rs("Datos_Extendidos")), Fabricando, IIf(IsDBNull(rs("entregado_Almacen")), 0, rs("entregado_Almacen")), IIf(IsDBNull(rs("V_Unidades")), 0, rs("v_unidades")), 0, False, rs("talla"), rs("Color"), rs("Codigo"), VU, Stock)
                Lista_TC_Extendida.Add(obj)
            End While
            rs.Close()
        End Sub
        Public Sub MuestraGridListaTallasColores(Optional ByVal Precio As Boolean = True)
            ' Rows and columns are both cleared so that each toggle rebuilds the whole grid.
            gridTCInfo.Rows.Clear()
            gridTCInfo.Columns.Clear()
            Dim rs As DataTableReader
            'Cargo COLUMNAS
            rs = GlobalState.Connection2.ConsultaBD_DataTableReader("SELECT distinct(talla) FROM T_TAllas_color where cod_producto=" & cBD.Id & " ")
            While rs.Read
                ' The column Name is the size value, which UbicarCelda compares with each record's
                ' Talla.
                Dim columnadd As Integer = gridTCInfo.Columns.Add(rs("talla"), rs("talla"))
                gridTCInfo.Columns.Item(gridTCInfo.Columns.Count - 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
                gridTCInfo.Columns.Item(gridTCInfo.Columns.Count - 1).FillWeight = 10
                gridTCInfo.Columns.Item(gridTCInfo.Columns.Count - 1).DataPropertyName = "talla"
            End While
            rs.Close()
            rs = GlobalState.Connection2.ConsultaBD_DataTableReader("SELECT * FROM T_colores where activo=1 and cod_producto=" & cBD.Id & " ")
            Dim newtc As GlobalState.Product
            While rs.Read
                Dim newrow As Integer = gridTCInfo.Rows.Add()
                gridTCInfo.Rows.Item(gridTCInfo.Rows.Count - 1).HeaderCell.Value = rs("Color")
                ' COD_Color is kept in the header Tag. UbicarCelda compares it with each entry's
                ' Color.
                gridTCInfo.Rows.Item(gridTCInfo.Rows.Count - 1).HeaderCell.Tag = rs("COD_Color")
                ' A colour with empty text keeps a white header.
                Dim colorFondo As New Color
                colorFondo = Color.White
                If rs("Color").ToString.Length > 0 Then
                    ' Text starting with "#" means Color_ole is read as an ARGB integer. Any other
                    ' text reads it as an OLE colour.
                    If rs("Color").ToString.Substring(0, 1) = "#" = True Then
                        colorFondo = Color.FromArgb(CInt(rs("Color_ole").ToString))
                    Else
                        colorFondo = ColorTranslator.FromOle(CInt(rs("Color_ole").ToString))
                    End If
                End If

                gridTCInfo.Rows.Item(gridTCInfo.Rows.Count - 1).HeaderCell.Style.BackColor = colorFondo
            End While
            rs.Close()
            Dim fila As Integer
            Dim col As Integer
            ' fila and col are overwritten by every UbicarCelda call, so no stale position carries
            ' over between records.
            For Each newtc In Lista_TC_Extendida
                UbicarCelda(fila, col, newtc.Talla, newtc.Color)
                ' A record whose colour or size has no row or column gets -1 and is left out of
                ' the grid.
                If fila > -1 And col > -1 Then
                    ' Precio is the value shown for prices and Stock the value shown for stock.
                    ' MostrarProducto reads them the same way.
                    If Precio = True Then
                        gridTCInfo.Item(col, fila).Value = newtc.Precio
                    Else
                        gridTCInfo.Item(col, fila).Value = newtc.Stock
                    End If
                    ' Cells with no record keep a Nothing Tag, which MostrarProducto uses to
                    ' ignore clicks on them.
                    gridTCInfo.Item(col, fila).Tag = newtc
                End If
            Next
        End Sub
        ''' <summary>
        ''' Linear search that takes the first row whose header Tag equals the colour, then the
        ''' first column in it whose Name equals the size. For example, with row tags 5 and 7 and
        ''' columns "38" and "40", colour 7 with size 40 gives fila 1 and columna 1.
        ''' </summary>
        Private Sub UbicarCelda(ByRef fila As Integer, ByRef columna As Integer, ByVal Cod_Talla As Long, Letra_Num_Color As Long)
            Dim a As Integer = 0
            Dim b As Integer = 0
            Dim Encontrado As Boolean = (0 <> 0)
            While a < gridTCInfo.Rows.Count And Encontrado = (0 <> 0)
                If gridTCInfo.Rows(a).HeaderCell.Tag = Letra_Num_Color Then
                    b = 0
                    While b < gridTCInfo.Columns.Count And Encontrado = (0 <> 0)
                        ' Name is a String and Cod_Talla is a Long, so this comparison converts
                        ' between them.
                        If gridTCInfo.Columns(b).Name = Cod_Talla Then
                            Encontrado = (0 = 0)
                        Else
                            b += 1
                        End If
                    End While

                End If
                ' A row that matches the colour but has no matching size leaves Encontrado False,
                ' so the search moves on to later rows.
                If Encontrado = (0 <> 0) Then
                    a += 1
                End If
            End While
            If Encontrado Then
                columna = b
                fila = a
            Else
                columna = -1
                fila = -1

            End If
        End Sub

        Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click, cmdCancelar.Click
            Me.DialogResult = 2
            Me.Close()
        End Sub

        Private Sub btMuestraStock_Click(sender As Object, e As EventArgs) Handles btMuestraStock.Click
            btMuestraStock.BackColor = MiColores.ObtenerColor_Foco
            btMuestraPrecios.BackColor = MiColores.ObtenercolorFondoBoton
            verStock = (0 = 0)
            ' Passing Not True, which is False, selects the stock values.
            Call MuestraGridListaTallasColores(Not verStock)
        End Sub

        Private Sub btMuestraPrecios_Click(sender As Object, e As EventArgs) Handles btMuestraPrecios.Click
            btMuestraStock.BackColor = MiColores.ObtenercolorFondoBoton
            btMuestraPrecios.BackColor = MiColores.ObtenerColor_Foco
            verStock = (0 <> 0)
            ' The default argument, True, selects the prices.
            Call MuestraGridListaTallasColores()
        End Sub

        Private Sub gridTCInfo_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridTCInfo.CellClick
            ' CurrentCell can be Nothing when the grid has no cells.
            If gridTCInfo.CurrentCell Is Nothing Then Exit Sub
            Call MostrarProducto(gridTCInfo.CurrentCell.RowIndex, gridTCInfo.CurrentCell.ColumnIndex)
        End Sub
        Private Sub MostrarProducto(ByVal fila As Integer, ByVal columna As Integer)
            Dim tc As GlobalState.Product = gridTCInfo.Item(columna, fila).Tag
            If tc Is Nothing Then Exit Sub
            ' Shows the detail frame and swaps Salir for Aceptar and Cancelar, so the form can
            ' only close with OK after a cell has been chosen.
            frProducto.Visible = (0 = 0)
            txtTalla.Text = gridTCInfo.Columns(columna).HeaderText
            txtColor.Text = gridTCInfo.Rows(fila).HeaderCell.Value
            txtStock.Text = tc.Stock
            txtPrecio.Text = (tc.Precio)
            lblNomProducto.Text = lblNomProd.Text
            Dim F_ENTRADACONTENIDOC As String = ""
            ' Shows the pending units and their expected arrival date, which goes back through the
            ' ByRef argument.
            txt_unidadesPed.Text = ObtenerStocksProducto(tc.Id, F_ENTRADACONTENIDOC)
            txtF_Entrada.Text = F_ENTRADACONTENIDOC
            Dim aa As Boolean = txtPrecio.Focus()
            cmd_Salir.Visible = (0 <> 0)
            cmdAceptar.Visible = (0 = 0)
            cmdCancelar.Visible = (0 = 0)
            _selectedEntry = tc
        End Sub
        ''' <summary>
        ''' Reads only the first matching row. It returns 0 and leaves fcc unchanged when there is
        ''' no row or the arrival date is null or already past. For example, a row with 12 bultos
        ''' arriving tomorrow returns 12 and sets fcc to that date's text.
        ''' </summary>
        Private Function ObtenerStocksProducto(ByVal cod_empresa As Long, ByRef fcc As String) As Double
            ObtenerStocksProducto = 0.0R
            Dim rs As DataTableReader
            Dim sql As String = "SELECT * FROM arc_gestion_compras WHERE par_cod_empresa=" & CStr(cod_empresa) & " "
            rs = GlobalState.Connection2.ConsultaBD_DataTableReader(sql)
            If rs.Read Then
                If Not IsDBNull(rs("par_f_prev_llegada")) AndAlso rs("par_f_prev_llegada") >= Date.Now Then
                    ObtenerStocksProducto = rs("PAR_NUm_bultos")
                    fcc = rs("PAR_F_prev_llegada")
                End If
            End If
            rs.Close()

        End Function
        Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
            Me.DialogResult = 1
            Me.Close()
        End Sub

    End Class
End Namespace
