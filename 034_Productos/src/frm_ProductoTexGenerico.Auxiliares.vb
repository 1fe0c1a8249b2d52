' Event handlers and helpers for the product form. Price and margin edits keep the margin field in
' step and flag unsaved changes. The product's database row is loaded into a list of plain
' records, and the license date is checked when the form is first shown. Barcode rows are deleted
' on double click after a confirmation dialog, the picture can be cleared, and labels for the
' current product are printed through a separate dialog. Idarticulo, cn and DatosProductos1 are
' read by the loading, barcode and printing code and must be set before those run.
Imports System.Data.OleDb
Imports Utilidades


Partial Public Class frm_ProductoTexGenerico
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Plain record for one articulo row as filled by Carga_DatosComboBox.
    ''' </summary>
    Private Class Datos_Productos

        Public idArticulo As Long
        Public REFERENCIA As String
        Public DESCRIPCION As String
        Public COSTE As Double
        Public PRECIO As Double
        Public PVP1 As Double
        Public PVP2 As Double
        Public codmarca As String
        Public CODCAT_ECO As String
        Public UNIDADES_POR_PACK As Integer
        Public Observac As String
    End Class

    Dim cn As OleDbConnection ' ADO NET para conexion a la base de datos de los productos
    Dim Redimensionar As Redimensionar
    Dim Colores As Colorear
    Dim ListadoConfiguracion As String
    Dim Vista As String
    Dim CadenaConfRegional As String

    Dim Utiles As Utilidades1
    ''' <summary>
    ''' Editar_Activo and Modo_Modificacion must both be True for an edit to call ModoCambios.
    ''' </summary>
    Dim Editar_Activo As Boolean
    Dim Modo_Modificacion As Boolean
    Dim Modo_LibroModulos As Boolean

    Dim LibroModulos_Codigo As String
    Private DatosProductos1 As Utilidades.ConexionBD

    ''' <summary>
    ''' Key of the product shown; used in the articulo query, barcode deletion and label printing.
    ''' </summary>
    Dim Idarticulo As Long

    Dim Lista_Datos_Productos As List(Of Datos_Productos)

    ' Al cambiar el precio del producto, modifica el margen, pero sin tener en cuenta los impuestos
    Private Sub At_txtPrecio(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The margin is recomputed only when both fields hold numbers; for example cost 10 and
        ' price 15.5 give 5.50, formatted to two decimals.
        If txtCoste.Text <> "" And txtPrecio.Text <> "" And IsNumeric(txtCoste.Text) And IsNumeric(txtPrecio.Text) Then
            txtmargen.Text = FormatNumber(CDbl(txtPrecio.Text) - CDbl(txtCoste.Text), 2)

        End If

        If Modo_Modificacion = True Then
            If Editar_Activo = True Then
                ModoCambios()
            End If

        End If
    End Sub

    ' Al cambiar el margen, marca el formulario como modificado
    Private Sub At_txtMargen(ByVal sender As Object, ByVal e As System.EventArgs)
        If Modo_Modificacion = True Then
            If Editar_Activo = True Then
                ModoCambios()
            End If
        End If
    End Sub

    ' Carga los datos del producto actual en la lista de productos

    Private Sub Carga_DatosComboBox()

        ' The list is cleared first, so after each call it holds only rows for the current
        ' Idarticulo.
        Lista_Datos_Productos.Clear()
        Dim Lector As DataTableReader
        Dim mSql As String

        ' Idarticulo is a Long, so the key part of the concatenated query is always a number.
        mSql = "select * from articulo  WHERE   idArticulo=" & Idarticulo & " ;"
        Lector = DatosProductos1.ConsultaBD_DataTableReader(mSql)
        Dim Actual As Datos_Productos
        Do While Lector.Read = True

            Actual = New Datos_Productos

            ' Null columns become an empty string or 0 through IIf, which evaluates both branches
            ' before choosing.
            Actual.CODCAT_ECO = IIf(IsDBNull(Lector.Item("CODCAT_ECO")) = True, "", Lector.Item("CODCAT_ECO"))


            Actual.DESCRIPCION = IIf(IsDBNull(Lector.Item("DESCRIPCION")) = True, "", Lector.Item("DESCRIPCION"))
            Actual.idArticulo = Idarticulo
            Actual.REFERENCIA = Lector.Item("REFERENCIA")
            Actual.COSTE = IIf(IsDBNull(Lector.Item("COSTE")) = True, 0, Lector.Item("COSTE"))
            ' PRECIO is filled from the PVP2 column, the same source as PVP2 below.
            Actual.PRECIO = IIf(IsDBNull(Lector.Item("PVP2")) = True, 0, Lector.Item("PVP2"))
            ' The brand comes from the combo's current selection, not from the row.
            Actual.codmarca = CStr(cbMarca.SelectedValue)

            Actual.PVP2 = IIf(IsDBNull(Lector.Item("PVP2")) = True, 0, Lector.Item("PVP2"))
            Actual.PVP1 = IIf(IsDBNull(Lector.Item("PVP1")) = True, 0, Lector.Item("PVP1"))
            Actual.UNIDADES_POR_PACK = IIf(IsDBNull(Lector.Item("UNIDADES_POR_PACK")) = True, 0, Lector.Item("UNIDADES_POR_PACK"))
            Actual.Observac = IIf(IsDBNull(Lector.Item("Observac")) = True, "", Lector.Item("Observac"))
            Lista_Datos_Productos.Add(Actual)
        Loop

    End Sub

    Private Sub At_FamiliaMaestroFam(sender As Object, e As ControlEventArgs)
    End Sub

    ' Muestra el formulario de configuracion regional
    Private Sub ConfiguracionRegionalFA(sender As Object, e As EventArgs)

        ' Opens the regional settings form without blocking, passing this form's connection and
        ' layout settings.
        Dim f As New ConfRegional.frm_Principal(cn, ListadoConfiguracion, Vista, Redimensionar, CadenaConfRegional)
        f.Show()

    End Sub

    ' Al mostrar el formulario, comprueba la licencia del modulo; si ha caducado, avisa y cierra el formulario.
    Private Sub Cargar(sender As Object, e As EventArgs) Handles Me.Shown

        Dim ff As Avisos.frmModCaducado
        Dim resultado As DialogResult
        ' On a failed check the expiry dialog is shown modally, then instancia is cleared and the
        ' form closes.
        If ComprobarFechaLicenciaInstalacion() = False Then
            ff = New Avisos.frmModCaducado(cn, ListadoConfiguracion, Vista, Redimensionar, CadenaConfRegional)
            resultado = ff.ShowDialog()
            instancia = Nothing
            Me.Close()
        End If

    End Sub


    ' Comprueba si la licencia del modulo instalado sigue vigente.

    Private Function ComprobarFechaLicenciaInstalacion() As Boolean
        Dim mTipo As String = Utiles.ObtenerTipoLic()
        Dim mb2 As Boolean = True
        ' License type 3 skips the date check and counts as valid; other types take the result of
        ' ComprobarFechas.
        If mTipo <> 3 Then
            mb2 = Utiles.ComprobarFechas(mTipo)
        End If
        ComprobarFechaLicenciaInstalacion = mb2
    End Function

#Region "GRID codigos de barras"

    ' ante el doble click sobre un codigo de barras del GRID, se ha de hacer el borrado, si asi lo confirma el usuario.
    Private Sub DoubleClickCBARRA(sender As Object, e As DataGridViewCellEventArgs)

        If grid_Codigos.RowCount > 0 Then

            Dim Posicion As Point
            ' Places the confirmation dialog over fr_NuevoCodigo_2, 23 pixels below its top, at
            ' the same size.
            Posicion.Y = Me.Top + fr_NuevoCodigo.Top + fr_NuevoCodigo_2.Top + 23
            Posicion.X = Me.Left + fr_NuevoCodigo.Left + fr_NuevoCodigo_2.Left
            Dim Tamano As System.Drawing.Size = fr_NuevoCodigo_2.Size

            ' Mostramos el formulario de confirmacion del borrado del codigo de barras
            Dim FTallas As New frmEliminarCBarras(cn, Posicion, Tamano, Redimensionar, Colores, grid_Codigos.CurrentRow.Cells("Código de barras").Value)
            ' Deletion runs only on OK, for the barcode in the current row, passed along with the
            ' book-module code and mode.
            If FTallas.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Eliminamos el codigo de barras existente.
                objPrincipal.EliminarCodigoBarras(DatosProductos1, cn, grid_Codigos.CurrentRow.Cells("Código de barras").Value, Idarticulo, grid_Codigos, LibroModulos_Codigo, Modo_LibroModulos)
            End If

        End If
    End Sub

    Private Sub ClickCBARRA(sender As Object, e As EventArgs)

    End Sub


#End Region

    Private Sub frm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing instancia here as well as in Cargar drops the reference however the form is
        ' closed.
        instancia = Nothing
    End Sub

#Region "Funciones Foto"


    ' Quitamos la imagen actual
    Private Sub cmdQuitarImagen_Click(sender As Object, e As EventArgs) Handles cmdQuitarImagen.Click

        ' The image is removed only while editing is active, and Tag is reset to an empty string
        ' along with it.
        If Modo_Modificacion = True Then
            If Editar_Activo = True Then
                picImagen.Image = Nothing
                picImagen.Tag = ""
                ModoCambios()
            End If
        End If

    End Sub

#End Region


    Private Sub ImprimirEtiqueta(sender As Object, e As EventArgs) Handles cmdImprimirEtiqueta.Click
        Dim Rdimensionar_Codigos As New CodigoBarras.Redimensionar(cn, ListadoConfiguracion, Vista)

        ' The dialog sits 10 pixels right of the print button, with its 330-pixel height ending 24
        ' pixels above the form's height.
        Dim Posicion As New Point(Me.cmdImprimirEtiqueta.Left + Me.cmdImprimirEtiqueta.Width + 10, Me.Height - 24 - 330)

        Dim Tamano As New System.Drawing.Size(350, 330)


        ' Idarticulo is narrowed to Integer for the print dialog.
        Dim Imprimir_Codigos As New CodigoBarras.frmImprimirProductos(cn, ListadoConfiguracion, Vista, Rdimensionar_Codigos, CadenaConfRegional, Posicion, Tamano, CInt(Idarticulo))

        Dim mResult As DialogResult = Imprimir_Codigos.ShowDialog

    End Sub
End Class
