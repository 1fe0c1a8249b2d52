' Saves a menu product from the form when Accept is clicked: it requires a non-empty ingredient
' grid, copies the chosen picture into the Imagenes folder under the application, then inserts a
' new ARTICULOS row or updates the existing one, depending on ModoEdicion. On insertion,
' ObtenerCodigoProducto supplies the new code as the highest stored code plus one. The grid rows
' then go to PRO_ELA_DEFAULT_INGREDIENTES_ARTICULO and the family link goes to FAMILIAS_ARTICULO.
' On edit, the article and family rows are updated by the code shown in lb_codigoproducto. Every
' write is a string of [column]='value' pairs handed to DatosConn, with text passed through
' TextoSql, and each save ends by returning the form to its browse state.
Imports UtilidadesVB.mTEXTBOX
Imports System.Data.SqlClient
Imports System.Security.Permissions
Imports System.IO
Imports UtilidadesVB

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private Sub cmdguardar_Click(sender As Object, e As EventArgs) Handles bt_aceptar.Click
        Dim NombreImagen As String = ""
        Dim controlstockdisponible As Integer
        Dim CodZona As Integer
        Dim sql As String = ""
        Dim CodigoFamilia As Integer
        ' An empty grid stops the whole save, so neither the image copy nor any database write
        ' happens.
        If Me.grid_ingredientes_incluidos.RowCount < 1 Then
            MsgBox("El producto debe contener al menos un ingrediente.")
        Else
            If ModoEdicion = "INSERCION" Then
                'Comprobamos que no hay codigo producto repetido, por si damos a aceptar dos veces seguidas
                If ExisteCodigo() = False Then
                    If pic_imagen.Tag <> "" Then
                        If pic_imagen.Tag <> "" Then
                            ' A failed copy stops the save with a message, before anything is
                            ' written, unless the image is already in Imagenes (chosen from there).
                            On Error Resume Next
                            rutaimagen = pic_imagen.Tag
                            NombreImagen = Path.GetFileName(rutaimagen)
                            ' Only the file name is kept and stored in [15], not the source path,
                            ' so the picture must be found in Imagenes later.
                            FileCopy(rutaimagen, Application.StartupPath + "\Imagenes\" + NombreImagen)
                            If Err.Number <> 0 AndAlso Not File.Exists(Application.StartupPath + "\Imagenes\" + NombreImagen) Then
                                MsgBox("No se pudo copiar la imagen: " & Err.Description)
                                On Error GoTo 0
                                Exit Sub
                            End If
                            On Error GoTo 0
                        End If
                    Else
                        On Error Resume Next
                        ' With no picture chosen, the placeholder is shown, and Resume Next lets a
                        ' missing sinimagen.jpg pass without a message. The stored name ends up as
                        ' sinimagen.jpg whatever the two lines before computed.
                        pic_imagen.Image = Image.FromFile(Application.StartupPath + "\Imagenes\sinimagen.jpg")
                        rutaimagen = pic_imagen.Tag
                        NombreImagen = Path.GetFileName(rutaimagen)
                        NombreImagen = "sinimagen.jpg"
                        On Error GoTo 0
                    End If
                    ColorFondoBoton = Bt_color.Tag
                    ' -1 is the integer value of True in VB, so column [47] holds -1 when
                    ' Check_mostrarcaja is ticked and 0 otherwise.
                    If Check_mostrarcaja.Checked = True Then normal = -1 Else normal = 0
                    CodZona = List_zonas.SelectedValue
                    ' Price and cost are read with the current culture's decimal separator: "12,50" and "8"
                    ' give 4.5; a box that is not a number counts as 0.
                    Beneficio = If(IsNumeric(txt_precioventa.Text), CDbl(txt_precioventa.Text), 0) - If(IsNumeric(txt_coste.Text), CDbl(txt_coste.Text), 0)
                    ' Both insert and edit set this to 1, so column [32] gets no other value from
                    ' this form.
                    controlstockdisponible = 1
                    ' The code is computed just before the insert; see ObtenerCodigoProducto for
                    ' how it is derived.
                    Dim CodigoArticulo2 As Long = ObtenerCodigoProducto()
                    Dim comentario As String = ""
                    ' Each pair has the form [column]='value', and pairs are separated by commas
                    ' with none after the last; numeric values are quoted too.
                    sql = "[pero_elab_auto]='" & CodigoArticulo2 & "',"
                    sql = sql & "[6]='" & TextoSql(Me.txt_nombre.Text) & "',"
                    sql = sql & "[37]='" & comentario & "',"
                    ' An empty box is stored as 0, so a blank cost gives [9]='0'. Non-empty text
                    ' is stored as typed, only quote-escaped.
                    sql = sql & "[9]='" & TextoSql(IIf(Me.txt_coste.Text = "", 0, Me.txt_coste.Text)) & "',"
                    ' Beneficio is concatenated in the current culture's number format, so 4.5
                    ' goes out as 4,5 under a comma-decimal culture.
                    sql = sql & "[12]='" & Beneficio & "',"
                    sql = sql & "[13]='" & TextoSql(IIf(Me.txt_precioventa.Text = "", 0, Me.txt_precioventa.Text)) & "',"
                    sql = sql & "[14]='" & TextoSql(IIf(Me.txt_impuesto.Text = "", 0, Me.txt_impuesto.Text)) & "',"
                    sql = sql & "[15]='" & TextoSql(NombreImagen) & "',"
                    sql = sql & "[16]='0',"
                    sql = sql & "[32]='" & controlstockdisponible & "',"
                    sql = sql & "[36]='" & TextoSql(IIf(Me.txt_posicionpantalla.Text = "", 0, Me.txt_posicionpantalla.Text)) & "',"
                    sql = sql & "[38]='0',"
                    sql = sql & "[41]='" & comentario & "',"
                    sql = sql & "[47]='" & normal & "',"
                    sql = sql & "[48]='" & ColorFondoBoton & "',"
                    ' A blank description falls back to the product code, so a new article with
                    ' code 58 and no description stores '58' in [65].
                    sql = sql & "[65]='" & TextoSql(IIf(Me.txt_descripcion.Text = "", CodigoArticulo2, Me.txt_descripcion.Text)) & "',"
                    sql = sql & "[66]='0',"
                    sql = sql & "[69]='0',"
                    sql = sql & "[73]='0',"
                    sql = sql & "[74]='" & CampoTeclas & "',"
                    sql = sql & "[75]='" & CodZona & "',"
                    sql = sql & "[306]='1'"
                    ' The article row is written first, because the ingredient and family rows
                    ' below refer to it by CodigoArticulo2.
                    DatosConn.Insert_BD_Local("ARTICULOS", sql, "", False, "")
                    'Una vez grabado el articulo grabamos los ingredientes por defecto que piden
                    codigoarticuloguardado = CodigoArticulo2
                    cantidadparsear = Me.grid_ingredientes_incluidos.RowCount
                    Dim xcantidad As Double
                    Dim cantidad As Object
                    ' Each grid row becomes one ingredient row, with column 0 as the ingredient
                    ' code and column 2 as the quantity, converted by CDbl under the current
                    ' culture. The loop counts with the form-level contador2 against
                    ' cantidadparsear.
                    Do While contador2 < cantidadparsear
                        Codingrediente = grid_ingredientes_incluidos.Item(0, contador2).Value
                        cantidad = grid_ingredientes_incluidos.Item(2, contador2).Value
                        xcantidad = CDbl(cantidad)
                        sql2 = "[pero_elab_auto]='" & codigoarticuloguardado & "',"
                        sql2 = sql2 & "[CodigoIngrediente]='" & Codingrediente & "',"
                        sql2 = sql2 & "[Cantidad]='" & xcantidad & "',"
                        contador2 = contador2 + 1
                        DatosConn.Insert_BD_Local("PRO_ELA_DEFAULT_INGREDIENTES_ARTICULO", sql2, "", False, "")
                        sql2 = ""
                    Loop
                    'Grabo la relacion con la familia
                    sql = ""
                    ' lblCodFamilia.Tag holds the family code; a value of 0 or less writes no link
                    ' row.
                    CodigoFamilia = lblCodFamilia.Tag
                    If CodigoFamilia > 0 Then
                        sql = "F7='" & CodigoFamilia & "',"
                        sql = sql & "F1='" & CodigoArticulo2 & "',"
                        sql = sql & "F2='0'"
                        DatosConn.Insert_BD_Local("FAMILIAS_ARTICULO", sql, "", False, "")
                    End If
                    ' PantallaInicial runs first, then the toolbar switches from Accept and Cancel
                    ' back to New, Delete, Modify, Exit and Search.
                    PantallaInicial()
                    bt_aceptar.Visible = False
                    bt_cancelar.Visible = False
                    cmdnuevo.Visible = True
                    cmdeliminar.Visible = True
                    cmdmodificar.Visible = True
                    bt_salir.Visible = True
                    cmdBuscar.Visible = True
                End If
            End If
            If ModoEdicion = "EDICION" Then
                ' In edit mode the key is the code already shown on the label, and it is
                ' quote-escaped wherever it goes into the WHERE text.
                codigoarticuloguardado = Me.lb_codigoproducto.Text
                If pic_imagen.Tag <> "" Then
                    If pic_imagen.Tag <> "" Then
                        On Error Resume Next
                        rutaimagen = pic_imagen.Tag
                        NombreImagen = Path.GetFileName(rutaimagen)
                        FileCopy(rutaimagen, Application.StartupPath + "\Imagenes\" + NombreImagen)
                        If Err.Number <> 0 AndAlso Not File.Exists(Application.StartupPath + "\Imagenes\" + NombreImagen) Then
                            MsgBox("No se pudo copiar la imagen: " & Err.Description)
                            On Error GoTo 0
                            Exit Sub
                        End If
                        On Error GoTo 0
                    End If
                Else
                    On Error Resume Next
                    pic_imagen.Image = Image.FromFile(Application.StartupPath + "\Imagenes\sinimagen.jpg")
                    rutaimagen = pic_imagen.Tag
                    NombreImagen = Path.GetFileName(rutaimagen)
                    NombreImagen = "sinimagen.jpg"
                    On Error GoTo 0
                End If
                ColorFondoBoton = Bt_color.Tag
                If Check_mostrarcaja.Checked = True Then normal = -1 Else normal = 0
                CodZona = List_zonas.SelectedValue
                Beneficio = If(IsNumeric(txt_precioventa.Text), CDbl(txt_precioventa.Text), 0) - If(IsNumeric(txt_coste.Text), CDbl(txt_coste.Text), 0)
                controlstockdisponible = 1
                txt_nombre.Text = IIf(IsDBNull(txt_nombre.Text), "'", txt_nombre.Text)
                txt_coste.Text = IIf(IsDBNull(txt_coste.Text), "'", txt_coste.Text)
                txt_impuesto.Text = IIf(IsDBNull(txt_impuesto.Text), "'", txt_impuesto.Text)
                txt_precioventa.Text = IIf(IsDBNull(txt_precioventa.Text), "'", txt_precioventa.Text)
                txt_descripcion.Text = IIf(IsDBNull(txt_descripcion.Text), "'", txt_descripcion.Text)
                txt_posicionpantalla.Text = IIf(IsDBNull(txt_posicionpantalla.Text), "'", txt_posicionpantalla.Text)
                ' Unlike insertion, empty boxes are not replaced by 0 and the description gets no
                ' fallback, so a blank field is written as ''. Columns set only at insertion, such
                ' as [37], [38], [41], [66], [69], [73] and [306], keep their stored values.
                sql = "[6]='" & TextoSql(Me.txt_nombre.Text) & "',"
                sql = sql & "[9]='" & TextoSql(Me.txt_coste.Text) & "',"
                sql = sql & "[12]='" & Beneficio & "',"
                sql = sql & "[13]='" & TextoSql(Me.txt_precioventa.Text) & "',"
                sql = sql & "[14]='" & TextoSql(Me.txt_impuesto.Text) & "',"
                sql = sql & "[15]='" & TextoSql(NombreImagen) & "',"
                ' False is concatenated in its string form, so [16] receives the text False here,
                ' whereas insertion writes 0.
                sql = sql & "[16]='" & False & "',"
                sql = sql & "[32]='" & controlstockdisponible & "',"
                sql = sql & "[36]='" & TextoSql(Me.txt_posicionpantalla.Text) & "',"
                sql = sql & "[47]='" & normal & "',"
                sql = sql & "[48]='" & ColorFondoBoton & "',"
                sql = sql & "[65]='" & TextoSql(Me.txt_descripcion.Text) & "',"
                sql = sql & "[74]='" & CampoTeclas & "',"
                sql = sql & "[75]='" & CodZona & "',"
                ' Only the ARTICULOS row whose [pero_elab_auto] matches the label is rewritten.
                ' The ingredient rows written at insertion are not touched in this mode, so grid
                ' changes are not saved here.
                DatosConn.Update_BD_Local("ARTICULOS", sql, "", False, "[pero_elab_auto]='" & TextoSql(codigoarticuloguardado) & "'", False, "", "", "", -1)
                sql = ""
                CodigoFamilia = lblCodFamilia.Tag
                If CodigoFamilia > 0 Then
                    sql = "F7='" & CodigoFamilia & "',"
                    sql = sql & "F1='" & TextoSql(codigoarticuloguardado) & "',"
                    sql = sql & "F2='0'"
                    ' The family link is matched on F1 and updated in place; F1 is rewritten with
                    ' the same code, so only F7 and F2 can change.
                    DatosConn.Update_BD_Local("FAMILIAS_ARTICULO", sql, "", False, "F1='" & TextoSql(codigoarticuloguardado) & "'", False, "", "", "", -1)
                End If
                PantallaInicial()
                bt_aceptar.Visible = False
                bt_cancelar.Visible = False
                cmdnuevo.Visible = True
                cmdeliminar.Visible = True
                cmdmodificar.Visible = True
                bt_salir.Visible = True
                cmdBuscar.Visible = True
            End If
        End If
        ' This runs on every path except a failed image copy, including the
        ' missing-ingredient message and a repeated code.
        grid_ingredientes_incluidos.Enabled = False
    End Sub

    ''' <summary>
    ''' Doubling each apostrophe lets the value sit inside a '...' literal, so D'Oro becomes D''Oro.
    ''' Convert.ToString turns Nothing into an empty string and numbers into their current-culture
    ''' text.
    ''' </summary>
    Private Shared Function TextoSql(valor As Object) As String
        Return Convert.ToString(valor).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Takes the highest stored [pero_elab_auto] and adds one, so a maximum of 57 gives 58. An
    ''' empty table or a NULL maximum leaves the default of 1, and so does any maximum of zero or
    ''' less.
    ''' </summary>
    Public Function ObtenerCodigoProducto() As Long
        Dim codNuevo As Long = 1
        Dim ultimoCod As Long
        Dim sql As String
        sql = "select MAX([pero_elab_auto]) As Maximo from ARTICULOS"
        Dim DR As DataTableReader = DatosConn.ConsultaBD_DataTableReader(sql)
        If DR.Read Then
            ultimoCod = IIf(IsDBNull(DR("Maximo")), 0, DR("Maximo"))
            If ultimoCod > 0 Then codNuevo = IIf(IsDBNull(DR("Maximo")), 1, DR("Maximo") + 1)
        End If
        ' The reader is closed before the code is returned, so the caller's following insert does
        ' not run with it still open.
        DR.Close()
        Return codNuevo
    End Function
End Class
