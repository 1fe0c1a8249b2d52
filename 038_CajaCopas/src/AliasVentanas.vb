' Nombres que las ventanas y la clase Venta de la caja leen: el idioma y el traductor
' de cada ventana, los colores de foco, las columnas de la rejilla de cobro parcial, las tablas y columnas de las
' ventas (sus nombres en claro, los de las tablas que usa la caja) y los ayudantes pequeños que sus llamadores piden.
Imports App.CashDeskHelpers
Imports UtilidadesNet

Partial Class frmActivarComandero
    Private Idioma_Defecto As String = If(CurrentLanguage, "Castellano")
    Private Traduccion As IdiomasNet
End Class

Partial Class frmCombinarMesa
    Private idioma_app As String = If(CurrentLanguage, "Español")
    Private traducir As IdiomasNet
    Private color_foco As Color
    Private Const c_Destino As String = "Destino: "
    Private Const c_Mesa As String = " - Mesa "
    Private Const c_Unir As String = "Unir "
    Private Const c_Combinar_msg As String = "Elija una mesa de destino distinta de la de origen."
    Private Const c_errores As String = "Combinar mesas"
    Private Const c_Verde As Integer = -16744448
End Class

Partial Class frmNombreMesa
    Private angulo As Color
    Private cfgIdiomaPrograma As String = If(CurrentLanguage, "es-ES")
    Private traducirIdioma As IdiomasNet
End Class

Partial Class frmPropina
    Private _codIdioma As String = If(CurrentLanguage, "ESP")
    Private _objIdiomasNet As IdiomasNet
End Class

Partial Class frmCobrar
    Private ReadOnly Property LanguageCode As String
        Get
            Return If(CurrentLanguage, "")
        End Get
    End Property
    Private ReadOnly Property PricesIncludeTax As Boolean
        Get
            Return Precios_Con_Iva
        End Get
    End Property
    Private Const Tabla_NumFacAbonoTemp As String = "NumFacAbonoTemp"
    Private Const Tabla_Propinas_Pendientes_Fac As String = "Propinas_Pendientes_Fac"
    ' Cabeceras de factura y de boleta que se marcan con la copia que las produjo.
    Private Const UPDATE_LOCAL_FAC_V As String = "facturas_cabecera"
    Private Const UPDATE_LOCAL_FAC_N As String = "boletas_cabecera"
End Class

Partial Class frmBuscarCliente
    Private idCliente As Object = -1
    Private nombreCliente As String = ""
    Private apellidos As String = ""
    Private ReadOnly Property ColorSettings As ColorearNet
        Get
            Return _colorizer
        End Get
    End Property
    Private ReadOnly Property NumericTextHelper As ComprobacionesNet
        Get
            Return _validator
        End Get
    End Property
    Private ReadOnly Property UsuarioPassword As String
        Get
            Return UserName
        End Get
    End Property
End Class

Partial Class frmCobroParcial
    ' Columnas de la rejilla de líneas con que pasarFila nombra sus celdas: las de esta rejilla donde las hay.
    Private ReadOnly clmLinCantidad As New DataGridViewTextBoxColumn With {.Name = "unidades_item"}
    Private ReadOnly clmLinCantidad_grid As New DataGridViewTextBoxColumn With {.Name = "unidades_item"}
    Private ReadOnly clmLinCantidadProducto As New DataGridViewTextBoxColumn With {.Name = "unidades_item"}
    Private ReadOnly clmLinPrecio As New DataGridViewTextBoxColumn With {.Name = "precio_unit_item"}
    Private ReadOnly clmLinTotal As New DataGridViewTextBoxColumn With {.Name = "TotalConDescuento"}
    Private ReadOnly clmLinNombreBd As New DataGridViewTextBoxColumn With {.Name = "nombre_item"}
    Private ReadOnly clmLinIdProducto As New DataGridViewTextBoxColumn With {.Name = "codigo_item"}
    Private ReadOnly clmLinIdFamilia As New DataGridViewTextBoxColumn With {.Name = "codfamilia_item"}
    Private ReadOnly clmLinIdLinea As New DataGridViewTextBoxColumn With {.Name = "indice_item"}
    Private ReadOnly clmLinIva As New DataGridViewTextBoxColumn With {.Name = "impuesto_item"}
    Private ReadOnly clmLinPorcentajeImpuesto As New DataGridViewTextBoxColumn With {.Name = "tipoimpuesto_item"}
    Private ReadOnly clmLinCantidadServido As New DataGridViewTextBoxColumn With {.Name = "servido"}
    Private ReadOnly clmLinEsPack As New DataGridViewTextBoxColumn With {.Name = "Menu_item"}
    Private ReadOnly clmLinIdRef As New DataGridViewTextBoxColumn With {.Name = "CodMenu_item"}
    Private ReadOnly clmLinIdUnicoTactil As New DataGridViewTextBoxColumn With {.Name = "IndiceMenu"}
    Private ReadOnly clmLinNota As New DataGridViewTextBoxColumn With {.Name = "nomempleado_item"}
    Private ReadOnly clmLinOtrosImpuestos As New DataGridViewTextBoxColumn With {.Name = "recargo_item"}
    Private ReadOnly clmLinPendiente As New DataGridViewTextBoxColumn With {.Name = "descuento_item"}
    Private ReadOnly clmLinPendienteFin As New DataGridViewTextBoxColumn With {.Name = "descuento_item"}
    Private ReadOnly clmLinPendienteSinCalculo As New DataGridViewTextBoxColumn With {.Name = "descuento_item"}
    Private ReadOnly clmLinCantidadAsignada As New DataGridViewTextBoxColumn With {.Name = "unidades_item"}
    Private ReadOnly clmLinCantidadPorAsignar As New DataGridViewTextBoxColumn With {.Name = "unidades_item"}
End Class

Partial Class frmLupa
    ''' <summary>La impresora de cocina: la de la caja por defecto.</summary>
    Private ReadOnly Property KitchenPrinter As String
        Get
            Return ImpLocalPorDefecto
        End Get
    End Property

    ''' <summary>Toma de la línea elegida lo que la ventana muestra y cambia.</summary>
    Private Sub obtenerDatos(ByVal filaGrid As DataGridViewRow)
        SelectedRow = filaGrid
        lblNomProducto.Text = CStr(filaGrid.Cells("nombre_item").Value)
        txtCantidad.Text = CStr(filaGrid.Cells("unidades_item").Value)
        txtTotal.Text = CStr(filaGrid.Cells("precio_unit_item").Value)
        lblPrecioUnit.Text = CStr(filaGrid.Cells("precio_unit_item").Value)
        _discountTotal = CDbl(filaGrid.Cells("unidades_item").Value)
    End Sub

    ''' <summary>Borrar una línea pide la clave del encargado (frmDirector).</summary>
    Private Function PedirClave_Permiso() As Boolean
        Dim director As New frmDirector(New Point(Me.Left, Me.Top), New Size(Me.Width, Me.Height), "", Me.Left, Me.Top)
        Return director.ShowDialog() = DialogResult.OK
    End Function

    ''' <summary>Solo se cambian líneas con una venta en curso.</summary>
    Private Function Caja_Abierta() As Boolean
        Return CurrentSaleNumber > 0
    End Function

    ''' <summary>Vuelve a sumar el total de la venta en la caja de totales.</summary>
    Private Sub Calcular_Totales_Que_Falten()
        Dim total As Double = 0
        For Each fila As DataGridViewRow In SelectedRow.DataGridView.Rows
            total += CDbl(fila.Cells("unidades_item").Value) * CDbl(fila.Cells("precio_unit_item").Value)
        Next
        If SearchTextBox IsNot Nothing Then SearchTextBox.Text = FormatNumber(total, RoundingDigits)
    End Sub

    ''' <summary>Tras anular en cocina, las líneas de la venta quedan sin envío pendiente.</summary>
    Private Sub UpdateKitchenOrder(ByVal numVenta As String)
        ActualizamosCantPendiente(numVenta)
    End Sub
End Class
