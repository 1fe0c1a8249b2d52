' Lets the user pick a family from a touch panel, see its data, and link products to it or unlink
' them, with every change written through BD. On load the BD connection and utilities object are
' built, then PantallaInicial lays out the panels and loads the families. Picking a family puts
' its code in lblCodFamilia.Tag. The product, save and delete handlers read the family code from
' there, so a family must be chosen before they run. SQL text is built by joining fragments from
' idiomas.DevuelveTexto with codes. The handlers also share the form-level state modo, Nivel and
' DescripcionFamilia.
Partial Public Class frmGenerica
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' BD must exist before UtilidadesBD, which takes it as an argument. Both must exist before
    ''' PantallaInicial, whose CargarFamilias call queries the database.
    ''' </summary>
    Private Sub Familia_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        BD = New UtilidadesNet.ConexionNet(usuario)
        UtilidadesBD = New UtilidadesNet.Utilidades1Net(BD, ValorSerieLicencia, EmpresaLicencia, XX, Application.StartupPath)
        PantallaInicial()
    End Sub
    ''' <summary>
    ''' Panel_lista_producto is placed at the same spot as Panel_datos_generica so the two can swap
    ''' in place. Panel_productosincluidos sits one pixel to the right of the data panel.
    ''' </summary>
    Sub PantallaInicial()
        lb_tipofamilia.Text = ObjetoFamilias.TituloObjeto
        frFamiliaNueva.BackColor = fColoresGrupos.ObtenercolorHijo
        Panel_datos_generica.Left = 1
        Panel_datos_generica.Top = 1
        Panel_lista_producto.Location = Panel_datos_generica.Location
        Panel_productosincluidos.Left = Panel_datos_generica.Left + Panel_datos_generica.Width + 1
        Panel_datos_generica.Top = 1
        CargarFamilias(False)
        ' modo gets the same text that bt_cancelar_Click sets. cmdguardar_Click compares modo with
        ' another text to decide whether to check for a duplicate code.
        modo = idiomas.DevuelveTexto(5112)
        deshabilitardatos()
        Label2.Left = pic_icono.Left + pic_icono.Width
        LineaHorizontal1.ColorLinea = color_linea
    End Sub
    Sub objPanel_Familias_Click(sender As Object, contenedor As PanelTactil2017.ObjetoPanel) Handles objPanel_Familias.ClickBoton

        ' The family code is kept in the label's Tag. The product link, save and delete handlers
        ' later read it back with CLng.
        lblCodFamilia.Tag = contenedor.Valor
        DescripcionFamilia = contenedor.TextoLabel
        colorPanel = contenedor.BackColor
        Label33.Text = idiomas.DevuelveTexto(5647) + DescripcionFamilia
        MostrarDatosFamilia(CLng(lblCodFamilia.Tag))
    End Sub
    Sub objPanel_productos_Click(sender As Object, contenedor As PanelTactil2017.ObjetoPanel) Handles objPanel_productos.ClickBoton
        ' Clicking a product already shown for the family runs a statement built from that
        ' product's code, level 0 and the current family code, after an OK/Cancel prompt. The
        ' product panel is then reloaded.
        Dim codProducto As Long = contenedor.Valor
        Dim DescProducto As String = contenedor.TextoLabel
        Dim resultado As String

        resultado = MsgBox(idiomas.DevuelveTexto(6031), MsgBoxStyle.OkCancel)

        If resultado = vbOK Then


            Dim nivelProducto As Integer = 0
            Dim filas As Integer = BD.GrabacionBD(idiomas.DevuelveTexto(6132) & CStr(codProducto) & idiomas.DevuelveTexto(6223) & CStr(nivelProducto) & idiomas.DevuelveTexto(6252) & lblCodFamilia.Tag & idiomas.DevuelveTexto(5964))
            cargarproductos()
        End If

    End Sub


    Private Sub cmdsalir_Click(sender As Object, e As EventArgs)

        dtObjetos = Nothing
        Close()
    End Sub

    Private Sub bt_cancelar_Click(sender As Object, e As EventArgs)
        modo = idiomas.DevuelveTexto(5112)
        deshabilitardatos()
        ModoNavegacion()
        PantallaInicial()
    End Sub

    ''' <summary>
    ''' Returns True when input is missing; the name salir means stop. A non-empty name with Nivel 0
    ''' does not need a screen position. Instead it sets Nivel to 1 and ticks Check_mostrarcaja_si.
    ''' Example: name "A" and Nivel 0 return False and leave Nivel at 1. Name "A", Nivel 2 and an
    ''' empty position return True and focus the position box.
    ''' </summary>
    Private Function comprobardatos() As Boolean
        Dim salir As Boolean = False
        If txt_nombrefamilia.Text.Length > 0 Then
            If Nivel > 0 Then
                If txt_posicionpantalla.Text.Length > 0 Then
                Else
                    Dim resultado As MsgBoxResult = MsgBox(idiomas.DevuelveTexto(7211), MsgBoxStyle.Information, idiomas.DevuelveTexto(7284))
                    salir = True
                    txt_posicionpantalla.Focus()
                End If
            Else
                Check_mostrarcaja_si.Checked = True
                Nivel = 1
            End If

        Else
            Dim resultado As MsgBoxResult = MsgBox(idiomas.DevuelveTexto(7343), MsgBoxStyle.Information, idiomas.DevuelveTexto(7284))
            salir = True
            txt_nombrefamilia.Focus()
        End If
        Return salir
    End Function
    ''' <summary>
    ''' In the mode whose text matches fragment 407, an existing numeric code only shows a message.
    ''' guardarCambios still runs afterwards. After a successful save, families are reloaded, the
    ''' selected family is shown again, and the form returns to navigation with its fields disabled.
    ''' </summary>
    Private Sub cmdguardar_Click(sender As Object, e As EventArgs)
        If modo = idiomas.DevuelveTexto(407) Then

            If txt_descripcionnumerica.Text.Length > 0 Then


                If CBool(ExisteCodigo()) = True Then
                    Dim resultado As MsgBoxResult = MsgBox(idiomas.DevuelveTexto(7428), MsgBoxStyle.Information, idiomas.DevuelveTexto(7284))

                End If
            End If
        End If

        If guardarCambios() Then
            CargarFamilias(True)
            MostrarDatosFamilia(CLng(lblCodFamilia.Tag))
            ModoNavegacion()
            deshabilitardatos()
        End If

    End Sub
    ''' <summary>
    ''' No return type is declared, so the result is an Object and the caller wraps it in CBool.
    ''' Single quotes are doubled so the typed text stays inside a quoted SQL literal. Any returned
    ''' row counts as a match.
    ''' </summary>
    Private Function ExisteCodigo()
        Dim valor As Boolean = False
        Dim orden As String = idiomas.DevuelveTexto(7499) & txt_descripcionnumerica.Text.Replace("'", "''")
        Dim rs As DataTableReader = BD.ConsultaBD_DataTableReader(orden)
        If rs.Read Then
            valor = True
        End If
        rs.Close()
        Return (valor)
    End Function

    ''' <summary>
    ''' The next code is the read column plus one. A NULL value becomes 0 + 1 = 1, and no row at all
    ''' leaves the default of 1. Example: a stored 14 gives 15.
    ''' </summary>
    Public Function ObtenerCodigo() As Long
        Dim Orden As String
        Dim codigoObtenido As Long = 1
        Orden = idiomas.DevuelveTexto(7969)

        Dim rs As DataTableReader = BD.ConsultaBD_DataTableReader(Orden)
        If rs.Read Then
            codigoObtenido = IIf(IsDBNull(rs.Item(idiomas.DevuelveTexto(8066))), 0, rs.Item(idiomas.DevuelveTexto(8066))) + 1
        End If
        rs.Close()
        Return codigoObtenido
    End Function

    ''' <summary>
    ''' Swaps the data panel for the product list and hides the navigation buttons while the list is
    ''' open. CargandoDatosFamilia is reset to 0.
    ''' </summary>
    Private Sub btnbuscarproducto_Click(sender As Object, e As EventArgs)

        Panel_datos_generica.Visible = False
        Panel_lista_producto.Visible = True
        grid_productos.Visible = True
        cargarlistaproductos()
        CargandoDatosFamilia = 0
        cmdnuevo.Visible = False
        cmdmodificar.Visible = False
        cmdeliminar.Visible = False
        bt_salir.Visible = False
    End Sub
    ''' <summary>
    ''' Column 0 is hidden but still holds the product code, which the double-click handler reads.
    ''' The visible columns take 50%, 25% and 25% of the grid width. TieneFamilia runs one query per
    ''' row, and rows with a match turn yellow. The same DataTable is bound to query_productos so
    ''' Filtrar_DataGridView can filter it.
    ''' </summary>
    Sub cargarlistaproductos()
        grid_productos.Visible = True
        Dim consulta As String = idiomas.DevuelveTexto(8093)
        Dim dt As DataTable = BD.ConsultaBD_DataTable(consulta)

        With grid_productos
            .DataSource = dt
            .Columns(0).Visible = False
            .Columns(2).Width = .Width * 25 / 100
            .Columns(1).Width = .Width * 50 / 100
            .Columns(3).Width = .Width * 25 / 100
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            For Each row As DataGridViewRow In grid_productos.Rows
                If TieneFamilia(CLng(row.Cells(idiomas.DevuelveTexto(5553)).Value)) Then
                    row.DefaultCellStyle.BackColor = Color.Yellow
                End If
            Next
        End With
        query_productos.DataSource = dt
    End Sub

    ''' <summary>
    ''' Returns the number of rows left after filtering. An empty texto clears the filter and shows
    ''' everything. The result is 0 when nothing is bound, or when an error occurs, in which case
    ''' the error message is shown first. If campo contains fragment 7597, a filter that takes only
    ''' the text is used. Otherwise the column name and the text both go into the format.
    ''' </summary>
    Function Filtrar_DataGridView(ByVal texto As String, ByVal campo As String, ByVal DataGridView As DataGridView) As Integer
        texto = texto.Replace(idiomas.DevuelveTexto(8387), idiomas.DevuelveTexto(8390))
        If query_productos.DataSource Is Nothing Then
            Return 0
        Else
            Try
                Dim TipoDeFiltro As String = String.Empty
                If texto.Length > 0 Then
                    If campo.Contains(idiomas.DevuelveTexto(7597)) Then
                        TipoDeFiltro = String.Format(idiomas.DevuelveTexto(8393), texto)
                    Else
                        TipoDeFiltro = String.Format(idiomas.DevuelveTexto(8430), campo, texto)
                    End If
                End If

                query_productos.Filter = TipoDeFiltro
                DataGridView.DataSource = query_productos.DataSource
                Return query_productos.Count
            Catch ex As Exception
                MsgBox(ex.Message.ToString, MsgBoxStyle.Critical)
                Return 0
            End Try
        End If
    End Function

    ''' <summary>
    ''' True as soon as the query for this product code returns any row.
    ''' </summary>
    Function TieneFamilia(ByVal cod As Long) As Boolean
        Dim result As Boolean = False
        Dim orden As String = idiomas.DevuelveTexto(8461) & cod
        Dim rs As DataTableReader = BD.ConsultaBD_DataTableReader(orden)

        If rs.Read Then
            result = True
        End If
        rs.Close()
        Return result
    End Function
    Private Sub grid_productos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        ' A RowIndex of -1 is a header click and is ignored. The row itself is then taken from
        ' CurrentRow, not from e.RowIndex.
        If e.RowIndex > -1 Then

            Dim rowSelect As Integer = grid_productos.CurrentRow.Index
            Dim codProducto As String = grid_productos.Rows(rowSelect).Cells(0).Value.ToString
            Dim Descproducto As String = grid_productos.Rows(rowSelect).Cells(1).Value.ToString

            ' A link is inserted only if the family/product/level-0 link is not already there.
            ' existeProducto shows its own message when it is found.
            If Not existeProducto(CLng(lblCodFamilia.Tag), CLng(codProducto), 0) Then

                Dim nivelProducto As Integer
                Dim sql As String = ""
                nivelProducto = 0

                ' Builds the value list: family code, product code and level 0, each followed by
                ' fragment 7597.
                sql = idiomas.DevuelveTexto(8550) & lblCodFamilia.Tag & idiomas.DevuelveTexto(7597)
                sql = sql & idiomas.DevuelveTexto(8567) & codProducto & idiomas.DevuelveTexto(7597)
                sql = sql & idiomas.DevuelveTexto(7645) & CStr(nivelProducto) & idiomas.DevuelveTexto(7597)

                BD.Insert_BD_Local(idiomas.DevuelveTexto(8586), sql, "", False, "")
                cargarproductos()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Besides returning True when the family/product/level row exists, this shows a message
    ''' itself. Callers therefore add no warning of their own.
    ''' </summary>
    Public Function existeProducto(ByVal codFamilia As Long, ByVal codProducto As Long, ByVal nivel As Long) As Boolean
        Dim existe As Boolean = False
        Dim orden As String = idiomas.DevuelveTexto(8615) & CStr(codFamilia) & idiomas.DevuelveTexto(9007) & CStr(codProducto) & idiomas.DevuelveTexto(9070) & CStr(nivel)


        Dim rs As DataTableReader = BD.ConsultaBD_DataTableReader(orden)
        If rs.Read Then
            existe = True
            MsgBox(idiomas.DevuelveTexto(9127))
        End If
        rs.Close()


        Return (existe)
    End Function

    Private Sub cmdmodificar_Click(sender As Object, e As EventArgs)
        ModoNavegacion()
        deshabilitardatos()
    End Sub

    ''' <summary>
    ''' Deletion is refused when painelminicategorias is 1. Otherwise, after an OK/Cancel
    ''' confirmation and a notice, the family with the code in lblCodFamilia.Tag is deleted. In
    ''' every case the screen is then reset through PantallaInicial, with codigoactual set back to
    ''' 1.
    ''' </summary>
    Private Sub Button31_Click(sender As Object, e As EventArgs)
        Dim resultado As String
        Dim sql As String = ""
        CodFamiliaEliminar = CStr(-1)

        sql = sql & idiomas.DevuelveTexto(8550) & CodFamiliaEliminar & idiomas.DevuelveTexto(7597)

        If painelminicategorias = 1 Then
            MsgBox(idiomas.DevuelveTexto(9289))
        Else
            resultado = MsgBox(idiomas.DevuelveTexto(9378) & DescripcionFamilia & idiomas.DevuelveTexto(9451), MsgBoxStyle.OkCancel)
            If resultado = vbOK Then
                Dim respuesta As MsgBoxResult = MsgBox(idiomas.DevuelveTexto(9480) & DescripcionFamilia & idiomas.DevuelveTexto(9593))
                BD.Delete_BD_Local(idiomas.DevuelveTexto(7932), "", False, idiomas.DevuelveTexto(9821) & CStr(CLng(lblCodFamilia.Tag)) & "")
            End If
        End If

        lb_sinproductos.Visible = False
        codigoactual = 1
        PantallaInicial()
    End Sub

End Class
