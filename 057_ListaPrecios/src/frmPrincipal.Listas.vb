' Lo que la ventana de listas de precios necesita: el constructor e Instance, las listas (ListasPrecios)
' Y sus productos con el precio nuevo (ListasPreciosProductos; los productos y su precio de venta salen de prod).
Partial Public Class frmPrincipal

    ''' <summary>El terminal de este equipo (disco y procesador), al que pertenecen las listas que se crean aquí.</summary>
    Private terminal As String

    ''' <summary>
    ''' The constructor builds the helpers before InitializeComponent, then colours, resizes and
    ''' translates the finished controls, and ends with CargarListas, so the form always opens on
    ''' the list view.
    ''' </summary>
    Public Sub New(ByVal conexionBD As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)
        cn = conexionBD
        conexion = New ConexionNet(cn)
        w = New RedimensionarNet(cn, disco, proc)
        colorNet = New ColorearNet(cn, disco, proc, Reflection.Assembly.GetExecutingAssembly.GetName().Name & "." & Me.GetType.ToString)
        ' terminal is disco followed directly by proc, with no separator. It is shown in
        ' lblTerminal and saved as TerminalLista only when a list is first inserted.
        terminal = disco & proc
        IdiomaConfigIni = idiomaTrad
        InitializeComponent()
        colorNet.ColorearFormulario(Me)
        ' ancho and alto start as the designer size and are passed to ObtenerDimensiones, and
        ' CambiarTamaño then receives both the current size and these two values.
        Dim ancho As Integer = Me.Width, alto As Integer = Me.Height
        w.ObtenerDimensiones(ancho, alto)
        w.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, True)
        ' Translation runs for any language code other than "ENG", so the designer text is kept
        ' only for "ENG".
        If IdiomaConfigIni <> "ENG" Then
            translator = New IdiomasNet()
            translator.TraducirFormulario(cn, Me)
        End If
        lblTerminal.Text = terminal
        ' cajaent is the box that Teclado_Click writes into, and it starts out on the new-price
        ' box.
        cajaent = txt_nuevoprecio
        CargarListas()
    End Sub

    ''' <summary>La ventana ya abierta, o una nueva.</summary>
    Public Shared ReadOnly Property Instance(ByVal conexionBD As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String) As frmPrincipal
        Get
            ' A form that was closed is disposed, so a new one is built. Otherwise the open form
            ' is activated and the arguments passed in are ignored.
            If instancia Is Nothing OrElse instancia.IsDisposed Then
                instancia = New frmPrincipal(conexionBD, disco, proc, idiomaTrad)
            Else
                instancia.Activate()
            End If
            Return instancia
        End Get
    End Property

    ''' <summary>Todas las listas en la rejilla, por código.</summary>
    Private Sub CargarListas()
        ' The grid is cleared first so that reloading never lists a row twice.
        grid_lista_precios.Rows.Clear()
        Dim lector = conexion.ConsultaBD_DataTableReader("SELECT Id_lista, NombreLista, TerminalLista, Fecha_alta, Desde, Hasta, HorarioDesde, HorarioHasta FROM ListasPrecios ORDER BY Id_lista")
        ' Null dates show as an empty cell, and other dates show as short dates in the current
        ' culture.
        Dim fecha = Function(valor As Object) If(IsDBNull(valor), "", CDate(valor).ToShortDateString())
        While lector.Read()
            grid_lista_precios.Rows.Add(lector("Id_lista"), lector("NombreLista"), lector("TerminalLista"), fecha(lector("Fecha_alta")), fecha(lector("Desde")), fecha(lector("Hasta")),
                                        lector("HorarioDesde"), lector("HorarioHasta"))
        End While
        lector.Close()
        numfilas = grid_lista_precios.Rows.Count
        ' CargarListas also switches from the edit panel back to the list panel, which is why
        ' saving, cancelling and deleting all end by calling it.
        Panel_lista.Visible = False
        panel_listaprecios.Visible = True
    End Sub

    ''' <summary>Muestra la lista (nueva si no existe) con sus productos, y los productos que se pueden añadir.</summary>
    Private Sub AbrirLista(ByVal idLista As Long)
        ' Defaults are set before the query, so an id with no row, such as the one cmdnuevo_Click
        ' passes, opens with an empty name, today's dates and the list active.
        lb_codigolista.Text = idLista
        Txt_nombrelista.Text = ""
        DateTimePicker_desde.Value = Date.Today
        DateTimePicker_hasta.Value = Date.Today
        chkActivarLista.Checked = True
        Dim lector = conexion.ConsultaBD_DataTableReader("SELECT * FROM ListasPrecios WHERE Id_lista = ?", idLista)
        If lector.Read() Then
            Txt_nombrelista.Text = lector("NombreLista").ToString()
            DateTimePicker_desde.Value = CDate(lector("Desde"))
            DateTimePicker_hasta.Value = CDate(lector("Hasta"))
            DateTimePicker_horadesde.Text = lector("HorarioDesde").ToString()
            DateTimePicker_horahasta.Text = lector("HorarioHasta").ToString()
            chkActivarLista.Checked = CBool(lector("Activa"))
        End If
        lector.Close()
        ' Included products come from ListasPreciosProductos with the original price saved there,
        ' not the current pvp in prod.
        grid_productosincluidos.Rows.Clear()
        lector = conexion.ConsultaBD_DataTableReader("SELECT Producto, PrecioOriginal, NuevoPrecio, CodigoProducto FROM ListasPreciosProductos WHERE Id_lista = ?", idLista)
        While lector.Read()
            grid_productosincluidos.Rows.Add(lector("Producto"), lector("PrecioOriginal"), lector("NuevoPrecio"), lector("CodigoProducto"))
        End While
        lector.Close()
        Dim productos As New DataTable
        ' Every product in prod is listed by name, and its codigo, nombre and pvp columns are read
        ' by name in grid_productos_CellClick and bt_okproducto_Click.
        productos.Load(conexion.ConsultaBD_DataTableReader("SELECT codigo, nombre, pvp FROM prod ORDER BY nombre"))
        grid_productos.DataSource = productos
        panel_listaprecios.Visible = False
        Panel_lista.Visible = True
    End Sub

    Private Sub cmdnuevo_Click(sender As Object, e As EventArgs) Handles cmdnuevo.Click
        ' The new id is the highest Id_lista plus one, so 7 gives 8, and an empty table gives a
        ' null MAX and therefore 1. Nothing is written until bt_aceptar_Click.
        Dim lector = conexion.ConsultaBD_DataTableReader("SELECT MAX(Id_lista) FROM ListasPrecios")
        lector.Read()
        AbrirLista(If(IsDBNull(lector(0)), 0, CLng(lector(0))) + 1)
        lector.Close()
    End Sub

    Private Sub grid_lista_precios_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_lista_precios.CellClick
        If e.RowIndex < 0 Then Return
        Dim idLista = CLng(grid_lista_precios.Rows(e.RowIndex).Cells(Id_lista.Index).Value)
        ' Deleting asks with the list name as the message and the column header as the title. The
        ' product rows are removed before the list row.
        If e.ColumnIndex = Eliminar.Index Then
            If MsgBox(CStr(grid_lista_precios.Rows(e.RowIndex).Cells(NombreLista.Index).Value), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Eliminar.HeaderText) = MsgBoxResult.Yes Then
                conexion.GrabacionBD("DELETE FROM ListasPreciosProductos WHERE Id_lista = ?", idLista)
                conexion.GrabacionBD("DELETE FROM ListasPrecios WHERE Id_lista = ?", idLista)
                CargarListas()
            End If
        ElseIf e.ColumnIndex = Modificar.Index OrElse e.ColumnIndex = Ver_Lista.Index Then
            AbrirLista(idLista)
        End If
    End Sub

    Private Sub grid_productos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_productos.CellClick
        If e.RowIndex < 0 Then Return
        ' fila keeps the clicked row for bt_okproducto_Click and holds its last value until
        ' another row is clicked.
        fila = e.RowIndex
        txt_precioactual.Text = grid_productos.Rows(fila).Cells("pvp").Value.ToString()
        txt_nuevoprecio.Text = ""
        cajaent = txt_nuevoprecio
    End Sub

    ''' <summary>Añade a la lista el producto elegido con su precio nuevo (o le cambia el precio si ya estaba).</summary>
    Private Sub bt_okproducto_Click(sender As Object, e As EventArgs) Handles bt_okproducto.Click
        ' Nothing is added when the product grid is empty or no new price has been entered.
        If grid_productos.Rows.Count = 0 OrElse txt_nuevoprecio.Text.Length = 0 Then Return
        Dim producto = grid_productos.Rows(fila)
        ' Rows are matched by product code compared as text, so a product appears only once, and
        ' adding it again only replaces its new price.
        Dim incluido = grid_productosincluidos.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) CStr(r.Cells(CodigoProducto.Index).Value) = CStr(producto.Cells("codigo").Value))
        If incluido Is Nothing Then
            ' Text that is not numeric is stored as a new price of 0.
            grid_productosincluidos.Rows.Add(producto.Cells("nombre").Value, producto.Cells("pvp").Value, If(IsNumeric(txt_nuevoprecio.Text), CDbl(txt_nuevoprecio.Text), 0), producto.Cells("codigo").Value)
        Else
            incluido.Cells(NuevoPrecio.Index).Value = If(IsNumeric(txt_nuevoprecio.Text), CDbl(txt_nuevoprecio.Text), 0)
        End If
    End Sub

    ''' <summary>Guarda la lista y sus productos, y vuelve a la vista de listas.</summary>
    Private Sub bt_aceptar_Click(sender As Object, e As EventArgs) Handles bt_aceptar.Click
        ' A name is required. Without one, the name box gets focus and nothing is saved.
        If Txt_nombrelista.Text.Length = 0 Then
            Txt_nombrelista.Focus()
            Return
        End If
        Dim idLista = CLng(lb_codigolista.Text)
        Dim valores() As Object = {Txt_nombrelista.Text, DateTimePicker_desde.Value.Date, DateTimePicker_hasta.Value.Date, DateTimePicker_horadesde.Text, DateTimePicker_horahasta.Text,
            If(chkActivarLista.Checked, 1, 0), idLista}
        ' The UPDATE runs first. When GrabacionBD returns 0 for it, the list is new and is
        ' inserted with the same values plus the terminal and today's date.
        If conexion.GrabacionBD("UPDATE ListasPrecios SET NombreLista = ?, Desde = ?, Hasta = ?, HorarioDesde = ?, HorarioHasta = ?, Activa = ? WHERE Id_lista = ?", valores) = 0 Then
            ' The order of valores must fit both statements. The first six fill the SET and
            ' Id_lista comes last for the WHERE, and the INSERT names its columns in that same
            ' order before TerminalLista and Fecha_alta.
            conexion.GrabacionBD("INSERT INTO ListasPrecios (NombreLista, Desde, Hasta, HorarioDesde, HorarioHasta, Activa, Id_lista, TerminalLista, Fecha_alta) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
                                 valores.Concat({terminal, Date.Today}).ToArray())
        End If
        ' The products are replaced in full: every stored row for the list is deleted, then each
        ' grid row is inserted, so products taken out of the grid disappear.
        conexion.GrabacionBD("DELETE FROM ListasPreciosProductos WHERE Id_lista = ?", idLista)
        For Each incluido As DataGridViewRow In grid_productosincluidos.Rows
            conexion.GrabacionBD("INSERT INTO ListasPreciosProductos (Id_lista, CodigoProducto, Producto, PrecioOriginal, NuevoPrecio) VALUES (?, ?, ?, ?, ?)",
                                 idLista, incluido.Cells(CodigoProducto.Index).Value, incluido.Cells(Producto.Index).Value, incluido.Cells(PrecioOriginal.Index).Value, incluido.Cells(NuevoPrecio.Index).Value)
        Next
        CargarListas()
    End Sub

    ''' <summary>
    ''' Cancel and back both drop unsaved edits, because CargarListas just reloads the list view
    ''' from the database.
    ''' </summary>
    Private Sub bt_cancelar_Click(sender As Object, e As EventArgs) Handles bt_cancelar.Click, bt_volverlista.Click
        CargarListas()
    End Sub

    ''' <summary>El teclado escribe en el precio nuevo.</summary>
    Private Sub Teclado_Click(sender As Object, e As EventArgs) Handles bt_0.Click, bt_1.Click, bt_2.Click, bt_3.Click, bt_4.Click, bt_5.Click, bt_6.Click, bt_7.Click, bt_8.Click, bt_9.Click, bt_ce.Click
        ' bt_ce clears the box, and every other button appends its own text. None of these buttons
        ' enters a decimal separator.
        If sender Is bt_ce Then
            cajaent.Text = ""
        Else
            cajaent.Text &= CType(sender, Button).Text
        End If
    End Sub

    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        Me.Close()
    End Sub

End Class
