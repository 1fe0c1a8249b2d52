' Builds the product form's touch-panel button lists and handles their clicks: sections for
' filtering and for picking, the colour and size catalogues, and the colours and sizes assigned to
' the current product. Each Mostrar method reads database rows, makes one ObjetoPanel per row
' through CrearBotonPanelTactil, wires its ClickBoton handler and passes the list to a panel's
' MostrarLista. Clicking a catalogue colour or size adds it to the matching buffer and calls
' AsignarColor or AsignarTalla. Clicking an assigned one removes it and calls the Desasignar
' counterpart, and both paths redraw the panel. Section and provider clicks either refilter
' grid_Productos or store the choice in a label, and the navigation buttons move the grid's
' current row and call MostrarProducto.
Imports Utilidades.BaseDeDatos
Imports Utilidades.Codigo
Imports Utilidades.ConversionesTipos
Imports Utilidades.Varios
Imports Utilidades.Formularios

Imports PanelTactil
Imports Utilidades.ConfRegional
Imports Recuperar
Imports BotonAyuda
Imports Buscar
Imports System.Drawing.Imaging
Imports System.IO
Imports System.IO.Directory
Imports FacturacionElectronicaPV
Imports FacturacionElectronicaPV.FacturacionElectronica


Partial Public Class frm_ProductoTexTallaColor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills two panels from the secciones table. panelSeccionesF holds buttons that filter the
    ''' product grid, and panelSecciones holds buttons that pick a section. Both buttons of a row
    ''' share one Principal.Seccion object as their value.
    ''' </summary>
    Private Sub MostrarSeccionesFamilias(Optional ByVal filtro As String = "")

        ' infPag counts rows from 1 and drives the fallback colour cycle. Rows with no ColorBoton
        ' get Khaki, Coral, Beige and Aquamarine for rows 1 to 4, and the cycle then repeats.
        Dim infPag As Integer = 1
        Dim listaSecF As New List(Of Object)
        Dim listaSec As New List(Of Object)

        Dim query As String = "select * from secciones"
        ' The filter may match anywhere in Nombre. Single quotes are doubled, so a filter like
        ' d'or stays inside the SQL literal.
        If filtro.Length > 0 Then query &= " WHERE Nombre like '%" & filtro.Replace("'", "''") & "%'"
        query &= " " & "ORDER BY Nombre ASC"

        Dim dtr As DataTableReader = ConsultaBD_DataTableReader(query)
        Dim colorCelda As Color

        CrearBotonPanelTactil(objpanel_SeccF, FuncColor(0), "TODOS", "", Nothing) 'Para todos los articulos
        AddHandler objpanel_SeccF.ClickBoton, AddressOf objpanel_XF_ClickBoton
        listaSecF.Add(objpanel_SeccF)

        While dtr.Read

            If dtr.Item("ColorBoton").ToString.Length > 0 Then
                ' The stored integer is read as an ARGB value and its alpha is forced to 255, so a
                ' colour saved without alpha still shows opaque.
                colorCelda = Color.FromArgb(255, Color.FromArgb(dtr.Item("ColorBoton")))
            Else
                colorCelda = FuncColor(infPag Mod 4)
            End If

            Dim obj As New Principal.Seccion(dtr.Item("Codigo").ToString, dtr.Item("Nombre").ToString, dtr.Item("TextoBoton").ToString, dtr.Item("ColorLetra").ToString, dtr.Item("Imagen").ToString)

            ' The ByRef call replaces objpanel_SeccF with a new panel each time. The field
            ' therefore holds only the latest button, and the list is what keeps all of them.
            CrearBotonPanelTactil(objpanel_SeccF, colorCelda, dtr.Item("Nombre"), "", obj)
            AddHandler objpanel_SeccF.ClickBoton, AddressOf objpanel_XF_ClickBoton
            listaSecF.Add(objpanel_SeccF)

            CrearBotonPanelTactil(objpanel_Secc, colorCelda, dtr.Item("Nombre"), "", obj)
            AddHandler objpanel_Secc.ClickBoton, AddressOf objpanel_X_ClickBoton
            listaSec.Add(objpanel_Secc)

            infPag += 1

        End While

        panelSeccionesF.MostrarLista(listaSecF)
        panelSecciones.MostrarLista(listaSec)
    End Sub

    'Crea el boton del panel tactil para las Atribuciones Asignadas
    Private Sub CrearBotonPanelTactil(ByRef objpanel As ObjetoPanel, tipoColor As String, nombre As String, linkImagen As String, ByVal valor As Object)
        ' The caller's variable is overwritten with the new panel. That is why each Mostrar loop
        ' reuses one form field and adds it to a list right after the call.
        objpanel = New ObjetoPanel
        objpanel.VisibleLabel = False
        ' A leading "+" makes the text be read as an ARGB integer. Any other text is converted to
        ' an integer and read as an OLE colour in BGR order, so "255" gives red. Text that is not
        ' a number makes the implicit conversion throw.
        If tipoColor.Length > 0 Then
            If tipoColor.Substring(0, 1) = "+" Then 'Mas el Color
                objpanel.ColorBoton = Color.FromArgb(tipoColor)
            Else
                objpanel.ColorBoton = ColorTranslator.FromOle(tipoColor)
            End If
        Else
            ' An empty string falls back to colorBotonDefecto, which is what every size button
            ' gets.
            objpanel.ColorBoton = colorBotonDefecto
        End If

        objpanel.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        objpanel.ColorLetraLabel = lblTitulo.ForeColor

        objpanel.ColorMarcoBoton = colorBotonDefecto

        objpanel.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        ' Buttons from this overload get 12-point bold text and a frame in the default button
        ' colour. The Color overload below uses 9-point regular text and the frame colour from
        ' FComp.
        objpanel.FuenteTextoBoton = New Font(FComp.ObtenerTipoLetraFamilia, 12, FontStyle.Bold)
        objpanel.TextoBoton = nombre
        objpanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        objpanel.Valor = valor
    End Sub
    ''' <summary>
    ''' Overload used by the section panels when the colour is already a Color. It applies that
    ''' colour as given, with no fallback.
    ''' </summary>
    Private Sub CrearBotonPanelTactil(ByRef objpanel As ObjetoPanel, ByVal tipoColor As Color, nombre As String, linkImagen As String, ByVal valor As Object)
        objpanel = New ObjetoPanel
        objpanel.VisibleLabel = False
        objpanel.ColorBoton = tipoColor
        objpanel.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        objpanel.ColorLetraLabel = lblTitulo.ForeColor
        objpanel.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        objpanel.FuenteTextoBoton = New Font(FComp.ObtenerTipoLetraFamilia, 9, FontStyle.Regular)

        objpanel.TextoBoton = nombre
        objpanel.ColorMarcoBoton = FComp.ObtenerColor_MarcoBoton
        objpanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        objpanel.Valor = valor
    End Sub
    Private Sub MostrarColorAsignados()
        ' The buffer is emptied first so a reload does not keep the previous product's buttons.
        ' The click handlers below edit this same list.
        buffColoresAsignados.Clear()

        ' Rows are this product's colours, where codprod equals the form's valor, in their stored
        ' order. Each button's value is the row's IdCXP, which DesasignarColor receives when the
        ' button is clicked.
        Dim dtr As DataTableReader = ConsultaBD_DataTableReader("select * from coloresxprod where codprod = " & valor & " order by orden asc")
        While dtr.Read
            CrearBotonPanelTactil(objpanel_ColorAsignado, CStr(dtr.Item("ColorLetra")), dtr.Item("Nombre"), "", dtr.Item("IdCXP"))
            AddHandler objpanel_ColorAsignado.ClickBoton, AddressOf objpanel_XColorAsignado_ClickBoton
            buffColoresAsignados.Add(objpanel_ColorAsignado)
        End While
        panelColoresAsignados.MostrarLista(buffColoresAsignados)
    End Sub

    Private Sub MostrarColores()
        Dim objetos As New List(Of Object)
        ' Catalogue buttons carry the colour's Codigo, which objpanel_XColor_ClickBoton passes to
        ' AsignarColor.
        Dim dtr As DataTableReader = ConsultaBD_DataTableReader("select * from colores order by Nombre, idcolor asc")
        While dtr.Read
            CrearBotonPanelTactil(objpanel_Color, CStr(dtr.Item("ColorLetra")), dtr.Item("Nombre"), "", dtr.Item("Codigo"))
            AddHandler objpanel_Color.ClickBoton, AddressOf objpanel_XColor_ClickBoton
            objetos.Add(objpanel_Color)
        End While
        panelColores.MostrarLista(objetos)
    End Sub
    Private Sub MostrarTallasAsignadas()
        ' Cleared for the same reason as the colour buffer, so reloading does not stack sizes from
        ' the previous product.
        buffTallasAsignadas.Clear()

        Dim dtr As DataTableReader = ConsultaBD_DataTableReader("select * from tallasxprod where codprod = " & valor & " order by codigo")
        While dtr.Read
            ' Sizes pass an empty colour string, so they always use the default button colour. The
            ' button value is the size code, as on the catalogue buttons and in the grid columns.
            CrearBotonPanelTactil(objpanel_TallaAsignada, "", dtr.Item("Talla"), "", dtr.Item("codigo"))
            AddHandler objpanel_TallaAsignada.ClickBoton, AddressOf objpanel_XTallaAsignada_ClickBoton
            buffTallasAsignadas.Add(objpanel_TallaAsignada)
        End While
        panelTallasAsignadas.MostrarLista(buffTallasAsignadas)
    End Sub
    Private Sub MostrarTallas()
        Dim objetos As New List(Of Object)
        ' Each catalogue size button carries its Codigo, which objpanel_XTalla_ClickBoton passes
        ' to AsignarTalla.
        Dim dtr As DataTableReader = ConsultaBD_DataTableReader("select * from tallas order by Codigo asc")
        While dtr.Read
            CrearBotonPanelTactil(objpanel_Talla, "", dtr.Item("Talla"), "", dtr.Item("Codigo"))
            AddHandler objpanel_Talla.ClickBoton, AddressOf objpanel_XTalla_ClickBoton
            objetos.Add(objpanel_Talla)
        End While
        panelTallas.MostrarLista(objetos)
    End Sub
    'Funcion que me devuelve un color segun la clave
    Private Function FuncColor(ByVal numColor As Object) As Color
        ' Every call here passes 0 or a value reduced with Mod 4, so only keys 0 to 3 occur. Any
        ' other key leaves the Select without a Return, and the function yields the default Color.
        Select Case numColor
            Case 0
                Return Color.Aquamarine
            Case 1
                Return Color.Khaki
            Case 2
                Return Color.Coral
            Case 3
                Return Color.Beige
        End Select
    End Function

    Private Sub objpanel_XProveedorFiltro_ClickBoton(sender As System.Object, objeto As System.Object)
        Dim objP As New ObjetoPanel
        objP = objeto
        Dim codP As String, nomP As String

        If objP.Valor Is Nothing Then
            codP = "todos"
            lblFiltro.Text = ""
        Else
            Dim obj As Principal.Proveedor = objP.Valor
            codP = obj.codigo
            lblFiltro.Text = obj.nombre
        End If

        Filtrar_DataGridView("todos", codP, filtroBusqueda, grid_Productos)
    End Sub

    Private Sub objpanel_XProveedor_ClickBoton(sender As System.Object, objeto As System.Object)
        Dim objP As New ObjetoPanel
        objP = objeto

        If objP.Valor Is Nothing Then
            lblNomProveedor.Tag = "todos"
            lblNomProveedor.Text = ""
        Else
            Dim obj As Principal.Proveedor = objP.Valor
            lblNomProveedor.Tag = obj.codigo
            lblNomProveedor.Text = obj.nombre
        End If
    End Sub
    Private Sub objpanel_XF_ClickBoton(sender As System.Object, objeto As System.Object)
        Dim objP As New ObjetoPanel
        objP = objeto
        Dim codP As String, nomP As String

        If objP.Valor Is Nothing Then
            codP = "todos"
            lblFiltro.Text = ""
        Else
            Dim obj As Principal.Seccion = objP.Valor
            codP = obj.codigo
            lblFiltro.Text = obj.nombre
        End If

        Filtrar_DataGridView(codP, "todos", filtroBusqueda, grid_Productos)
    End Sub

    Private Sub objpanel_X_ClickBoton(sender As System.Object, objeto As System.Object)
        Dim objP As New ObjetoPanel
        objP = objeto
        If objP.Valor Is Nothing Then
            lblNomSeccion.Tag = "todos"
            lblNomSeccion.Text = ""
        Else
            Dim obj As Principal.Seccion = objP.Valor
            lblNomSeccion.Tag = obj.codigo
            lblNomSeccion.Text = obj.nombre
        End If
    End Sub

    Private Sub objpanel_XColorAsignado_ClickBoton(sender As System.Object, objeto As System.Object)
        Dim objP As New ObjetoPanel
        objP = objeto
        If Not objP.Valor Is Nothing Then
            ' The clicked button is the instance held in buffColoresAsignados, so removing it and
            ' redrawing drops it from the panel.
            buffColoresAsignados.Remove(objP)
            DesasignarColor(objP.Valor)
            panelColoresAsignados.MostrarLista(buffColoresAsignados)

            ' ModoCambios runs only when both flags are true. Otherwise the change stays in the
            ' buffer and in the Desasignar call alone.
            If actualizarAutomatico Then
                If seCargoRegistro Then ModoCambios()
            End If
        End If
    End Sub

    Private Sub objpanel_XColor_ClickBoton(sender As System.Object, objeto As System.Object)
        Dim objP As New ObjetoPanel, encontrado As Boolean = False
        objP = objeto
        If Not objP.Valor Is Nothing Then

            ' Values are compared with = on Object, a late-bound comparison. A colour already
            ' listed is not added again and the click does nothing.
            For Each op As ObjetoPanel In buffColoresAsignados 'Verificamos q no esté lista
                If op.Valor = objP.Valor Then encontrado = True
            Next

            If Not encontrado Then
                ' The button is built with an empty colour, which gives the default. Its colour is
                ' then copied from the clicked catalogue button so the assigned one matches.
                CrearBotonPanelTactil(objpanel_ColorAsignado, "", objP.TextoBoton, "", objP.Valor)
                objpanel_ColorAsignado.ColorBoton = objP.ColorBoton
                AddHandler objpanel_ColorAsignado.ClickBoton, AddressOf objpanel_XColorAsignado_ClickBoton
                buffColoresAsignados.Add(objpanel_ColorAsignado)

                AsignarColor(objP.Valor)
                panelColoresAsignados.MostrarLista(buffColoresAsignados)

                If actualizarAutomatico Then
                    If seCargoRegistro Then ModoCambios()
                End If
            End If
        End If
    End Sub

    Private Sub objpanel_XTallaAsignada_ClickBoton(sender As System.Object, objeto As System.Object)
        Dim objP As New ObjetoPanel
        objP = objeto
        If Not objP.Valor Is Nothing Then
            Dim b As Boolean = buffTallasAsignadas.Remove(objP)
            ' The size code stored as the button's value is what DesasignarTalla receives. The
            ' panel is then redrawn from the shortened buffer.
            DesasignarTalla(objP.Valor)
            panelTallasAsignadas.MostrarLista(buffTallasAsignadas)

            If actualizarAutomatico Then
                If seCargoRegistro Then ModoCambios()
            End If
        End If
    End Sub

    Private Sub objpanel_XTalla_ClickBoton(sender As System.Object, objeto As System.Object)
        Dim objP As New ObjetoPanel, encontrado As Boolean = False
        objP = objeto
        If Not objP.Valor Is Nothing Then
            ' Same duplicate check as for colours, so a size already assigned is ignored.
            For Each op As ObjetoPanel In buffTallasAsignadas 'Verificamos q no esté lista
                If op.Valor = objP.Valor Then
                    encontrado = True
                End If
            Next
            If Not encontrado Then
                ' Unlike colours, the new size button keeps the default colour, matching the
                ' buttons loaded by MostrarTallasAsignadas.
                CrearBotonPanelTactil(objpanel_TallaAsignada, "", objP.TextoBoton, "", objP.Valor)
                AddHandler objpanel_TallaAsignada.ClickBoton, AddressOf objpanel_XTallaAsignada_ClickBoton
                buffTallasAsignadas.Add(objpanel_TallaAsignada)

                AsignarTalla(objP.Valor)
                panelTallasAsignadas.MostrarLista(buffTallasAsignadas)

                If actualizarAutomatico Then
                    If seCargoRegistro Then ModoCambios()
                End If
            End If
        End If
    End Sub

    Private Sub btnBuscPosterior_Click(sender As System.Object, e As System.EventArgs)
        If grid_Productos.RowCount > 0 Then
            Dim fila As Long
            ' With no current row this moves to index 1. Otherwise it moves one past the current
            ' row, clamped to the last: with 5 rows and current index 4, fila becomes 5 and is set
            ' back to 4.
            If grid_Productos.CurrentRow Is Nothing Then
                fila = 1
            Else
                fila = grid_Productos.CurrentRow.Index + 1
            End If

            If fila >= grid_Productos.Rows.Count Then fila = grid_Productos.Rows.Count - 1
            grid_Productos.ClearSelection()
            ' Setting CurrentCell on the CodBarra column moves the grid's current row, and
            ' MostrarProducto then shows that row.
            grid_Productos.CurrentCell = grid_Productos.Rows(fila).Cells("CodBarra")
            grid_Productos.Refresh()
            MostrarProducto()
        End If
    End Sub

    Private Sub btnBuscUltima_Click(sender As System.Object, e As System.EventArgs)
        If grid_Productos.RowCount > 0 Then
            grid_Productos.ClearSelection()
            ' Jumps to the last row, index RowCount - 1.
            grid_Productos.CurrentCell = grid_Productos.Rows(grid_Productos.RowCount - 1).Cells("CodBarra")
            grid_Productos.Refresh()
            MostrarProducto()
        End If
    End Sub

    Private Sub btnBuscAnterior_Click(sender As System.Object, e As System.EventArgs)
        If grid_Productos.RowCount > 0 Then
            Dim fila As Long
            ' With no current row this goes to the first row. Otherwise it moves one row up, and
            ' from index 0 it stays at 0.
            If grid_Productos.CurrentRow Is Nothing Then
                fila = 0
            Else
                fila = grid_Productos.CurrentRow.Index - 1
                If fila < 0 Then fila = 0
            End If

            grid_Productos.ClearSelection()
            grid_Productos.CurrentCell = grid_Productos.Rows(fila).Cells("CodBarra")
            grid_Productos.Refresh()
            MostrarProducto()
        End If
    End Sub

    Private Sub btnBuscPrimera_Click(sender As System.Object, e As System.EventArgs)
        If grid_Productos.RowCount > 0 Then
            grid_Productos.ClearSelection()
            ' Jumps to the first row, index 0, then shows it.
            grid_Productos.CurrentCell = grid_Productos.Rows(0).Cells("CodBarra")
            grid_Productos.Refresh()
            MostrarProducto()
        End If
    End Sub


    ''' <summary>
    ''' Looks for the help PDF in the Manual folder under the start-up path, named after the form
    ''' title lower-cased with spaces removed. A title of "Productos Talla Color" gives
    ''' productostallacolor.pdf, which is opened with Process.Start. If the file is absent, nothing
    ''' happens.
    ''' </summary>
    Private Sub ManualAyudaProd_Click(sender As Object, e As EventArgs)
        'PRIMERO VERIFICAMOS Q SI EXISTA EL DOCUMENTO
        If IO.File.Exists(Application.StartupPath & "\Manual\" & LCase(Replace(lblTitulo.Text, " ", "")) & ".pdf") Then
            Dim f As System.Diagnostics.Process = System.Diagnostics.Process.Start(Application.StartupPath & "\Manual\" & LCase(Replace(lblTitulo.Text, " ", "")) & ".pdf")
        End If
    End Sub

End Class
