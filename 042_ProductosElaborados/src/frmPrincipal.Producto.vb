' Loads, lists and edits prepared products on the main form. A grid click stores the product code
' in iddatosgrid, and cargardatosdelproducto then reads that product and its family from the
' database into the edit controls, taking colour and image from fixed column positions.
' cargarproductos and cargar_datos_ingredientes fill one of two grids from the same query, with an
' optional raw SQL tail, and swap which grid is visible. The new-product button sets modouso to
' "Insertando". ModoCambios and the key handlers read that shared mode string to decide which
' buttons show and which keys the cost and price boxes accept.
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class frmPrincipal
    Inherits Form


    Public Sub cargardatosdelproducto()

        Dim i As Integer
        ' iddatosgrid must already hold a product code before this runs, as the CellClick handler
        ' arranges, because it is concatenated unquoted into the where clause.
        Dim sqlstring = "select * " +
                            " from productos_elaborados " +
                            " where codigoproducto= " & iddatosgrid
        ' Long, como los valores de List_zonas (el sustituto de datos da Int64 de una columna INTEGER): SelectedValue no casa un Integer con un Int64.
        Dim id_zona As Long


        Dim reader2 As DataTableReader
        reader2 = ConsultaBD_DataTableReader(sqlstring)
        ' Every matching row rewrites the same controls, so if several rows came back only the
        ' last one would stay on screen.
        While reader2.Read

            'datos tabla completos 
            mostarcaja = CBool(reader2("mostrar_caja"))
            If mostarcaja = False Then

                Check_mostrarcaja.Checked = False
            Else

                Check_mostrarcaja.Checked = True

            End If

            ' IIf evaluates both branches, so a null goes through the string "-1" and CInt turns
            ' it into -1, while any other value is converted to Integer.
            tipoproducto_elaborado = CInt(IIf(IsDBNull(reader2("tipo_producto")), "-1", reader2("tipo_producto")))
            If tipoproducto_elaborado = 1 Then

            Else

            End If


            lb_codigoproducto.Text = reader2("codigoproducto").ToString
            txt_nombre.Text = IIf(IsDBNull(reader2("nombreproducto")), vbNullString, reader2("nombreproducto"))
            txt_coste.Text = IIf(IsDBNull(reader2("coste")), vbNullString, reader2("coste"))
            txt_impuesto.Text = IIf(IsDBNull(reader2("impuesto")), vbNullString, reader2("impuesto"))
            txt_precioventa.Text = CStr(IIf(IsDBNull(reader2("pvp")), vbNullString, reader2("pvp")))
            txt_descripcion.Text = IIf(IsDBNull(reader2("descripcion")), vbNullString, reader2("descripcion"))
            txt_posicionpantalla.Text = IIf(IsDBNull(reader2("posicion_pantalla")), vbNullString, reader2("posicion_pantalla"))

            id_zona = CInt(IIf(IsDBNull(reader2("id_zona")), "-1", reader2("id_zona")))
            i = tipoproducto_elaborado 'Tipo de producto seran ingredientes o platos

            If i = 0 Then '0 para ingrediente


            Else


            End If
            If i = 1 Then

            Else


            End If

            ' Column 16 is read by position, so the column order of productos_elaborados matters.
            ' A null also lands in the fallback branch, because DBNull gives an empty string. A
            ' stored value has its alpha byte forced to 255, so 255 becomes opaque blue and
            ' color_producto then holds its ARGB text "-16776961".
            If ((reader2(16).ToString).Length > 0) Then
                Bt_color.BackColor = Color.FromArgb(255, (Color.FromArgb(CInt(reader2(16)))))
                color_producto = Bt_color.BackColor.ToArgb.ToString
            Else
                Bt_color.BackColor = color_boton
                color_producto = Bt_color.BackColor.ToArgb.ToString

            End If

            ' Column 19 holds an image file name relative to the imagenes folder beside the
            ' executable. The picture is loaded only if that file exists and any load error is
            ' swallowed, but nombreimagen keeps the name either way.
            If IsDBNull(reader2(19)) = False Then
                If ((reader2(19).ToString).Length > 0) Then
                    If File.Exists(Application.StartupPath & "\imagenes\" & reader2(19)) = True Then
                        On Error Resume Next
                        pic_imagen.Image = Image.FromFile(Application.StartupPath & "\imagenes\" & reader2(19))
                        On Error GoTo 0
                    End If
                End If
                nombreimagen = CStr(reader2(19))

            Else
                On Error Resume Next
                On Error GoTo 0
            End If

            ' The familias lookup is keyed by the product's codigofamilia value.
            Dim sql = "select * from familias where codigofamilia= " & CInt(IIf(IsDBNull(reader2("codigofamilia")), "-1", reader2("codigofamilia")))
            Dim lectura As DataTableReader
            lectura = ConsultaBD_DataTableReader(sql)

            ' A null codigofamilia became -1 in the query above. When no family row comes back,
            ' the label keeps whatever text it had before, while a row with a null name shows "Sin
            ' Familia".
            If lectura.Read Then
                lb_nombrefamilias.Text = IIf(IsDBNull(lectura("nombrefamilias")), "Sin Familia", lectura("nombrefamilias"))
            Else
            End If
            lectura.Close()

            ' Set once per row from the Long id_zona, so a product with a null zone arrives here
            ' as -1.
            List_zonas.SelectedValue = id_zona
        End While


    End Sub


    ''' <summary>
    ''' Fills the sales grid with every product passing the base filter and makes it the visible
    ''' grid in place of the ingredients grid.
    ''' </summary>
    Public Sub cargarproductos(Optional ByVal filtro As String = "")
        grid_productosventa.Visible = True
        grid_ingredientes.Visible = False
        Dim sqlstring = "select codigoproducto,nombreproducto,coste,pvp,impuesto" +
                            " from productos_elaborados " +
                            " where tipo_producto>=" & -1 & " and codigofamilia<>" & CStr(0)
        ' filtro is appended as raw SQL right after the where clause, so it must begin with a
        ' connector such as "and". Rows are ordered by name descending only when a filter is
        ' given.
        If Not String.IsNullOrEmpty(filtro) Then
            sqlstring = sqlstring + " " + filtro + " order by nombreproducto desc"
        End If

        Dim adaptador1 As OleDbDataAdapter

        adaptador1 = New OleDbDataAdapter(sqlstring, conn_ConsultasBD1)
        Dim datos1 As DataSet = New DataSet()
        adaptador1.Fill(datos1, "tabla")

        grid_productosventa.DataSource = datos1.Tables("tabla")
        ' Column indexes follow the select list, so column 0 is codigoproducto and is kept hidden.
        grid_productosventa.Columns(0).Visible = False

        ' Widths are percentages of the grid width, 95.8% in total. For a 500 pixel grid the name,
        ' cost, price and tax columns get 229, 100, 100 and 50 pixels.
        grid_productosventa.Columns(1).Width = (grid_productosventa.Width * 45.8) / 100

        grid_productosventa.Columns(2).Width = (grid_productosventa.Width * 20) / 100


        grid_productosventa.Columns(3).Width = (grid_productosventa.Width * 20) / 100
        grid_productosventa.Columns(4).Width = (grid_productosventa.Width * 10) / 100
        'alinear
        grid_productosventa.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grid_productosventa.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grid_productosventa.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Both grids are placed at the alturagrid marker, so whichever one is visible occupies the
        ' same spot.
        grid_productosventa.Top = alturagrid.Top
        grid_productosventa.Left = alturagrid.Left
    End Sub


    ''' <summary>
    ''' Uses the same query and filter rules as cargarproductos, but shows the result in the
    ''' ingredients grid, which it positions before filling.
    ''' </summary>
    Public Sub cargar_datos_ingredientes(Optional ByVal filtro As String = "")
        grid_productosventa.Visible = False
        grid_ingredientes.Visible = True

        grid_ingredientes.Top = alturagrid.Top
        grid_ingredientes.Left = alturagrid.Left

        Dim sqlstring = "select codigoproducto,nombreproducto,coste,pvp,impuesto" +
                            " from productos_elaborados " +
                            " where tipo_producto>=" & -1 & " and codigofamilia<>" & CStr(0)
        If Not String.IsNullOrEmpty(filtro) Then
            sqlstring = sqlstring + " " + filtro + " order by nombreproducto desc"
        End If

        Dim adaptador1 As OleDbDataAdapter
        adaptador1 = New OleDbDataAdapter(sqlstring, conn_ConsultasBD1)
        Dim datos1 As DataSet = New DataSet()
        Dim registros1 As Integer = adaptador1.Fill(datos1, "tabla")

        grid_ingredientes.DataSource = datos1.Tables("tabla")
        grid_ingredientes.Columns(0).Visible = False
        grid_ingredientes.Columns(1).Width = (grid_ingredientes.Width * 45.8) / 100
        grid_ingredientes.Columns(2).Width = (grid_ingredientes.Width * 20) / 100
        grid_ingredientes.Columns(3).Width = (grid_ingredientes.Width * 20) / 100
        grid_ingredientes.Columns(4).Width = (grid_ingredientes.Width * 10) / 100
        'alinear
        grid_ingredientes.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grid_ingredientes.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grid_ingredientes.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
    End Sub

    Private Sub grid_productoselaborados_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_productoselaborados.CellClick
        ' RowIndex is -1 for header clicks, which are ignored.
        If e.RowIndex > -1 Then
            grid_ingredientes_incluidos.Rows.Clear()

            Dim rowindex As Long = e.RowIndex
            If rowindex < 0 Or rowindex >= grid_productoselaborados.Rows.Count Then
                rowindex = 0
            End If

            ' Cell 0 holds the product code. iddatosgrid must be set before cargardatosdelproducto
            ' runs, because that method builds its query from it.
            iddatosgrid = grid_productoselaborados.Rows(CInt(rowindex)).Cells(0).Value.ToString()
            Panel_productoselaborados.Top = stoderecha.Top
            Panel_productoselaborados.Left = stoderecha.Left
            codigoproducto_global = iddatosgrid

            cargardatosdelproducto()
            Panel_ingredientesincluidos.Visible = True
            ' The included-ingredients list was cleared above and is reloaded here only after the
            ' product data has been shown.
            cargaringredientes()

        End If
    End Sub

    ''' <summary>
    ''' Switches the panel from product details to the included ingredients.
    ''' bt_datos_completos_Click undoes this by hiding the panel and swapping the two buttons back.
    ''' </summary>
    Private Sub bt_ver_ingredientes_Click(sender As Object, e As EventArgs) Handles bt_ingredientes.Click
        grid_ingredientes_incluidos.Rows.Clear()
        Panel_ingredientesincluidos.Visible = True
        Panel_ingredientesincluidos.Top = sto_ingredientes.Top
        Panel_ingredientesincluidos.Left = sto_ingredientes.Left

        cargaringredientes()
        bt_ingredientes.Visible = False
        bt_datos_completos.Visible = True
    End Sub



    Private Sub bt_mas_incluidos_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_datos_completos_Click(sender As Object, e As EventArgs) Handles bt_datos_completos.Click

        Panel_ingredientesincluidos.Visible = False
        bt_ingredientes.Visible = True
        bt_datos_completos.Visible = False
    End Sub

    ''' <summary>
    ''' Puts the form into insert mode: it clears the fields, swaps the navigation buttons for
    ''' accept and cancel, and sets modouso to "Insertando", the value that ModoCambios and the key
    ''' handlers test.
    ''' </summary>
    Private Sub ImageButton1_Click(sender As Object, e As EventArgs) Handles cmdnuevo.Click
        limpiardatos()

        cmdBuscar.Visible = False

        cmdnuevo.Visible = False
        cmdmodificar.Visible = False
        cmdeliminar.Visible = False
        bt_salir.Visible = False
        bt_aceptar.Visible = True
        bt_cancelar.Visible = True

        modouso = "Insertando"

        Check_mostrarcaja.ForeColor = Color.Black
        Check_mostrarcaja.Checked = True


        Me.habilitardatos()


        grid_ingredientes_incluidos.Rows.Clear()

        Panel_ingredientesincluidos.Visible = False
        ' Focus returns a Boolean that is discarded; the call is made only to move the cursor to
        ' the name box.
        Dim f = txt_nombre.Focus


        grid_ingredientes_incluidos.Enabled = False
        panel_productos.Visible = True
        panel_productos.Top = stoderecha.Top
        panel_productos.Left = stoderecha.Left

        Panel_productoselaborados.Visible = False


        grid_productosventa.Visible = True
        cargarproductos("")
    End Sub


    ''' <summary>
    ''' Marks ingredient changes with cambiosrealizadosingredientes = 1. In insert or modify mode it
    ''' hides new, modify and delete and shows accept and cancel. Each of those three buttons is
    ''' hidden only when its ModAcceso flag is true.
    ''' </summary>
    Public Sub ModoCambios()
        cambiosrealizadosingredientes = 1
        If modouso = "Insertando" Then

            txt_nombre.Focus()
            bt_salir.Visible = False

            bt_aceptar.Visible = True
            bt_cancelar.Visible = True

            If ModAcceso.insertar Then
                cmdnuevo.Visible = False
            End If
            If ModAcceso.modificar Then
                cmdmodificar.Visible = False
            End If
            If ModAcceso.eliminar Then
                cmdeliminar.Visible = False
            End If

            ' When the picture box was hidden, a placeholder image from the imagenes folder is
            ' loaded, ignoring any load error, before the box is shown.
            If pic_imagen.Visible = False Then
                On Error Resume Next
                pic_imagen.Image = Image.FromFile(Application.StartupPath + "\imagenes\sin imagen.jpg")
                On Error GoTo 0
            End If
            pic_imagen.Visible = True
            pic_imagen.Enabled = True

            pic_imagen.Visible = True


            Panel_productoselaborados.Visible = False

        ElseIf modouso = "Modificar" Then

            If ModAcceso.insertar Then
                cmdnuevo.Visible = False
            End If
            If ModAcceso.modificar Then
                cmdmodificar.Visible = False
            End If
            If ModAcceso.eliminar Then
                cmdeliminar.Visible = False
            End If
            bt_salir.Visible = False
            bt_aceptar.Visible = True
            bt_cancelar.Visible = True

        End If

    End Sub

    Private Sub txt_nombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_nombre.KeyPress

        ' Enter (13) or Tab (9) moves to the cost box. colorescajatexto resets all six boxes
        ' first, so only the newly focused one keeps color_foco.
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            Dim f = txt_coste.Focus
            Call colorescajatexto()
            txt_coste.BackColor = color_foco

        End If

    End Sub

    Public Sub colorescajatexto()
        txt_nombre.BackColor = color_cajatexto
        txt_coste.BackColor = color_cajatexto
        txt_impuesto.BackColor = color_cajatexto
        txt_precioventa.BackColor = color_cajatexto
        txt_descripcion.BackColor = color_cajatexto
        txt_posicionpantalla.BackColor = color_cajatexto
    End Sub

    Private Sub txt_coste_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_coste.KeyPress

        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            Dim f = txt_impuesto.Focus
            Call colorescajatexto()
            txt_impuesto.BackColor = color_foco

        End If


        ' In "Nuevo" mode digits are rejected and only control keys get through.
        If modouso = "Nuevo" Then
            If Char.IsDigit(e.KeyChar) Then
                e.Handled = True

            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False
            Else

                e.Handled = True

            End If

        End If
        If modouso = "Insertando" Or modouso = "Modificar" Then
            txt_precioventa.Enabled = True

            ' A typed period is rewritten to a comma, so the separator is always a comma and only
            ' one is allowed. Typing "." into "12" gives "12,", but typing it into "12,5" is
            ' rejected.
            If e.KeyChar = "." Then
                e.KeyChar = ","
            End If

            If Char.IsDigit(e.KeyChar) Then
                e.Handled = False
            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False
            ElseIf e.KeyChar = "," And txt_coste.Text.IndexOf(",") >= 0 Then
                e.Handled = True
            ElseIf e.KeyChar = "." And txt_coste.Text.IndexOf(",") >= 0 Then

                e.Handled = True
            ElseIf e.KeyChar = "," Or e.KeyChar = "." Then

                e.Handled = False
            Else
                e.Handled = True

            End If

        End If

    End Sub

    Private Sub txt_precioventa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_precioventa.KeyPress

        ' Enter or Tab chains focus on to the description box, the same way the name and cost
        ' boxes do.
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_descripcion.Focus()
            Call colorescajatexto()
            txt_descripcion.BackColor = color_foco

        End If


        If modouso = "Nuevo" Then
            If Char.IsDigit(e.KeyChar) Then
                e.Handled = True

            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False
            Else

                e.Handled = True

            End If

        End If
        ' Price accepts only digits and control keys, so unlike the cost box no decimal separator
        ' can be typed here.
        If modouso = "Insertando" Or modouso = "Modificar" Then

            If Char.IsDigit(e.KeyChar) Then
                e.Handled = False
            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False
            Else

                e.Handled = True

            End If

        End If
    End Sub


End Class
