' Saves the product form to the local database and handles the colour picker that feeds one of the
' saved columns. guardar_datos validates the form, copies the chosen picture into the photos
' folder and builds a list of "Column=value, " pairs. It then inserts or updates the product
' depending on tipoAccion. A new product with positive stock also gets a stock movement row
' stamped with the current employee's code. When AplicarCRSimpleIB is on, the productos_plus row
' is rewritten, and the grid is then reloaded and the saved product shown again.
Imports System.Data.OleDb
Imports Utilidades
Imports System.IO
Imports System.Drawing.Printing
Imports PanelTactil
Imports CodigoBarras
Imports FacturacionElectronicaPV

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form
#Region "Funciones Privadas"

#Region "Guardar datos"

    ''' <summary>
    ''' Returns True whenever validation passes, even if tipoAccion matches neither branch; on
    ''' failed validation nothing is written and False is returned.
    ''' </summary>
    Public Function guardar_datos() As Boolean
        Dim sqlManual As String = ""
        Dim accion As Boolean = False
        If ValidarDatosRequeridos() Then
            ' Errors while copying the picture (for example, no usable path in the Tag) are
            ' ignored, so saving continues and Imagen gets whatever file name was obtained.
            On Error Resume Next
            Dim rutaImagen As String = (picImagenTPV.Tag)
            Dim nombreFoto As String = Path.GetFileName(rutaImagen)
            FileCopy(rutaImagen, Application.StartupPath & carpetaFotos & nombreFoto)
            On Error GoTo 0

            ' Blank numeric boxes become 0; non-blank text is converted implicitly, so non-numeric
            ' text raises an error here because normal error handling is back on.
            Dim coste As Double = 0
            If Me.txtCoste.Text.Length > 0 Then coste = Me.txtCoste.Text
            Dim ci As Double = 0
            If Me.txtmargen.Text.Length > 0 Then ci = Me.txtmargen.Text
            Dim segundoImp As Double = 0
            If Me.txtSegundoImpuesto.Text.Length > 0 Then segundoImp = Me.txtSegundoImpuesto.Text

            ' Pairs are concatenated into one string that the Insert/Update helpers receive as-is;
            ' text values get single quotes doubled, so O'Neil becomes 'O''Neil'.
            sqlManual = sqlManual & "  Codigo=" & CodigoProd & ", "
            sqlManual = sqlManual & " Cod_inte=" & CLng(Me.txtcodigo.Text) & ", "
            sqlManual = sqlManual & " Nombre='" & Replace(Me.txtnombre.Text, "'", "''") & "', "
            sqlManual = sqlManual & " Cod_seccion=" & Me.cbSeccion.SelectedValue & ", "
            sqlManual = sqlManual & " Proveedor=" & Me.cbProveedor.SelectedValue & ", "
            sqlManual = sqlManual & " Coste=" & coste & ", "
            sqlManual = sqlManual & " Ci=" & ci & ", "
            sqlManual = sqlManual & " Precio=" & IIf(Me.txtPrecio.Text.Length = 0, 0, CDbl(Me.txtPrecio.Text)) & ", "
            sqlManual = sqlManual & " Impuesto=" & IIf(Me.txtImpuesto.Text.Length = 0, 0, CDbl(Me.txtImpuesto.Text)) & ", "
            sqlManual = sqlManual & " SegundoImpuesto=" & segundoImp & ", "
            sqlManual = sqlManual & " StockMinimo=" & Val(Me.txtStockMinimo.Text) & ", "
            sqlManual = sqlManual & " CodigoBarras='" & IIf(Me.txtCodigoBarras.Text.Length = 0, String.Empty, Replace(Me.txtCodigoBarras.Text, "'", "''")) & "', "

            If tbConfiguracion.Tables(0).Rows(0)("AplicarDescuento").Contains("Siempre") = True And tbConfiguracion.Tables(0).Rows(0)("AplicarDescuento") <> "Nunca" Then
                sqlManual = sqlManual & " SinDesc=" & 0 & ", "
            Else
                If optA.Checked = True Then 'mostrar A
                    sqlManual = sqlManual & " SinDesc=" & 2 & ", "
                ElseIf optV.Checked = True Then 'mostrar V
                    sqlManual = sqlManual & " SinDesc=" & 0 & ", "
                ElseIf optI.Checked = True Then 'mostrar I
                    sqlManual = sqlManual & " SinDesc=" & 1 & ", "
                End If
            End If
            ' The checkbox is stored as -1 for checked and 0 for unchecked.
            If chMostrarEnCaja.Checked = True Then
                sqlManual = sqlManual & " MostrarComoRapido=" & -1 & ", "
            Else
                sqlManual = sqlManual & " MostrarComoRapido=" & 0 & ", "
            End If

            sqlManual = sqlManual & " Pos='" & Replace(lblPos.Text, "'", "''") & "', "

            ' The colour text comes from whichever picture box is in use; both Tags are filled by
            ' picColorTPV_Click.
            If frTPV.Visible Then
                sqlManual = sqlManual & " Color='" & (picColorTPV.Tag) & "', "
            Else
                sqlManual = sqlManual & " Color='" & (picImagen.Tag) & "', "
            End If

            sqlManual = sqlManual & " Imagen='" & Replace(nombreFoto, "'", "''") & "', "

            ' Units give 0 and weight gives 1; if neither is checked, TipoUnidad is not written.
            If optUnidades.Checked = True Then
                sqlManual = sqlManual & " TipoUnidad=0, "
            ElseIf optPeso.Checked Then
                sqlManual = sqlManual & " TipoUnidad=1, "
            End If

            Dim unidadPrec As Double
            ' Unit-of-measure columns are only written when the checkbox is ticked, so an update
            ' otherwise leaves them as stored.
            If chUnidadPrecio.Checked Then


                unidadPrec = 0
                If Me.txtPrecioXMedida.Text.Length > 0 Then unidadPrec = CDbl(Me.txtPrecioXMedida.Text)

                sqlManual = sqlManual & " UnidadMedida='" & Replace(cmbUnidad.Text, "'", "''") & "', "
                sqlManual = sqlManual & " PrecioUnidadMedida=" & unidadPrec & ", "
            End If
            ' Only the insert sets Brutos, Stock, IVA_Incluido and the recording date, the last
            ' pair carrying no trailing comma; Val reads leading digits, so "12abc" stores 12.
            If Me.tipoAccion = "InsertRapido" Then


                sqlManual = sqlManual & " Brutos=0, "
                sqlManual = sqlManual & " Stock=" & Val(Me.txtStock.Text) & ", "
                sqlManual = sqlManual & " IVA_Incluido=0, "


                sqlManual = sqlManual & " Fecha_Grabacion='" & Date.Now.ToShortDateString & "'"

                sl_BD.Insert_BD_Local(tablaProductos, sqlManual, ID_Empresa, claveHash, "")
                accion = True
                ' A movement is written only for stock above zero: "5" writes one, while "0" or an
                ' empty box writes none.
                If Me.txtStock.Text.Length > 0 And Val(Me.txtStock.Text) > 0 Then
                    Me.InsertarMovimientoStock()
                End If

            ElseIf Me.tipoAccion = "UpdateRapido" Then
                ' The update targets the row whose Codigo equals CodigoProd, and Stock is not in
                ' the pair list.
                sl_BD.Update_BD_Local(tablaProductos, sqlManual, ID_Empresa, claveHash, (" Codigo=" & Me.CodigoProd))
                accion = True
            End If

            ' Deleting and then inserting leaves the product with one productos_plus row holding
            ' the current values; blank boxes fall back to the fixed defaults below.
            If apli_datos.AplicarCRSimpleIB Then
                sl_BD.GrabacionBD("DELETE * FROM productos_plus WHERE Codigo=" & CodigoProd)
                Dim tipoProdCR As String
                If cmbTipoProdCR.Text.Length > 0 Then
                    tipoProdCR = Replace(cmbTipoProdCR.Text, "'", "''")
                Else
                    tipoProdCR = "02"
                End If
                Dim codImpCR As String
                If cmbCodImpCR.Text.Length > 0 Then
                    codImpCR = Replace(cmbCodImpCR.Text, "'", "''")
                Else
                    codImpCR = "001"
                End If
                Dim codCabys As String
                If txtCodCabys.Text.Length > 0 Then
                    codCabys = Replace(txtCodCabys.Text, "'", "''")
                Else
                    codCabys = ""
                End If
                Dim codTarifa As String
                If cmbCodTarifaImpuesto.Text.Length > 0 Then
                    codTarifa = Replace(cmbCodTarifaImpuesto.Text, "'", "''")
                Else
                    codTarifa = "08"
                End If
                sl_BD.GrabacionBD("INSERT INTO productos_plus (Codigo,TipoProdCR,CodImpCR,CodigoCABYS,CodTarifaImpuesto) VALUES(" & CodigoProd & ",'" & tipoProdCR & "','" & codImpCR & "','" & codCabys & "','" & codTarifa & "')")
            End If

            ' The grid must be reloaded before BuscarEnGrid so the search finds the just-saved row
            ' by Codigo before MostrarProducto shows it.
            CargarGridProductos(c_OleDb, Me.grid_Productos)
            BuscarEnGrid(CodigoProd, "", "Codigo", "", Me.grid_Productos)
            MostrarProducto()

            accion = True
        End If
        Return accion
    End Function

    ''' <summary>
    ''' Writes one movement row for a newly inserted product: Cantidad is always 1, PrecioCoste
    ''' comes from txtCoste and CI from txtCI.
    ''' </summary>
    Private Sub InsertarMovimientoStock()
        Dim coste As Double = 0
        Dim ci As Double = 0
        Dim codigoEmp As Long = ObtenerCodEmpleado()
        Dim sqlManual = ""
        Dim Costee As Double = 0
        If Me.txtCoste.Text.Length > 0 Then Costee = Me.txtCoste.Text
        If Me.txtCI.Text.Length > 0 Then
            coste = Me.txtCI.Text
        End If

        sqlManual = sqlManual & " Codigo=" & CodigoProd & ", "
        sqlManual = sqlManual & " Nombre='" & Replace(Me.txtnombre.Text, "'", "''") & "', "

        sqlManual = sqlManual & " Cantidad=" & 1 & ", "

        sqlManual = sqlManual & " PrecioCoste=" & Costee & ", "
        sqlManual = sqlManual & " Fecha='" & Date.Now.ToShortDateString & "', "
        sqlManual = sqlManual & " Cod_empleado=" & codigoEmp & ", "

        ' For mysql, mssql or names containing "Admin" or "Server" the value is concatenated
        ' directly; other database types pass it through Val first.
        If tipoProBD = "mysql" Or tipoProBD = "mssql" Or tipoProBD.Contains("Admin") = True Or tipoProBD.Contains("Server") = True Then
            sqlManual = sqlManual & " CI=" & coste & ", "
        Else
            sqlManual = sqlManual & " CI=" & Val(coste) & ", "
        End If

        ' Same split for stock: CDbl on server types raises an error on non-numeric text, while
        ' Val turns "7 uds" into 7.
        If tipoProBD = "mysql" Or tipoProBD = "mssql" Or tipoProBD.Contains("Admin") = True Or tipoProBD.Contains("Server") = True Then
            sqlManual = sqlManual & " Stock_disponible=" & CDbl(Me.txtStock.Text) & ", "

        Else
            sqlManual = sqlManual & " Stock_disponible=" & Val(Me.txtStock.Text) & ", "
        End If


        sl_BD.Insert_BD_Local(tablaMovimientosStock, sqlManual, ID_Empresa, claveHash, "")
    End Sub
    ''' <summary>
    ''' Finds the employee whose Usuario equals usuario plus usuarioSufijo and takes the first row's
    ''' Codigo, returning -1 when no row matches or Codigo is null.
    ''' </summary>
    Public Function ObtenerCodEmpleado() As String
        Dim codEmp As Long = -1
        Dim readerx = sl_BD.ConsultaBD_DataTableReader("SELECT * FROM Empleados WHERE Usuario='" & Replace(usuario & usuarioSufijo, "'", "''") & "'")
        If readerx.Read = True Then
            codEmp = IIf(IsDBNull(readerx("Codigo")), -1, readerx("Codigo"))
        End If
        ' The reader is closed before returning so the connection is not left with an open reader.
        readerx.Close()
        Return codEmp
    End Function
#End Region 'Datos a guardar
    ''' <summary>
    ''' Shared by both picture boxes; the colour is kept as ARGB integer text in picImagen.Tag and
    ''' the clicked box's Tag, which guardar_datos writes to Color.
    ''' </summary>
    Private Sub picColorTPV_Click(sender As Object, e As EventArgs) Handles picImagen.Click, picColorTPV.Click
        Dim x As New ColorDialog
        If x.ShowDialog = DialogResult.OK Then
            Dim colloor As String = x.Color.ToArgb

            If colloor.Length > 0 Then
                ' The colour is applied only if SeleccionarColorPantallaTPV accepts it; otherwise
                ' a message is shown and nothing changes.
                If SeleccionarColorPantallaTPV(colloor) Then
                    Me.picImagen.Tag = colloor
                    sender.Tag = colloor
                    sender.BackColor = x.Color
                    Me.lblEjemploColor.BackColor = x.Color
                    ' Edit mode is flagged through ModoCambios only when tratarImagenProducto and
                    ' modoEdicion are both True.
                    If tratarImagenProducto = True Then
                        If modoEdicion Then
                            Me.ModoCambios()
                        End If
                    End If
                Else
                    MsgBox("Debe seleccionar un color donde haya una opción, de lo contrario saldrá Color por defecto en la pantalla del TPV.", MsgBoxStyle.Information, "Info.")
                End If
            End If
        End If
    End Sub

#End Region
End Class
