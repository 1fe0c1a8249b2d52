' Runs the regional settings window: it loads the country list and the saved settings, lets the
' user edit them, and writes them back through OleDb. The constructor prepares the helper objects
' and calls lanzarPrincipal, so layout, colours and translation are in place before Load fills the
' controls. Clicking a country copies that country's row into the edit boxes. Guardar is the
' single write path: it updates ConfiguracionRegional and inserts the row when the table is empty.
' The shared _defaultInstance holds the open window; both exit paths clear it so the next request
' builds a fresh one.
Imports UtilidadesNet
Imports PanelTactil2017

' Los trabajos de la ventana, que la primera versión solo declaraba en sus campos. Los países salen de la
' Tabla Paises; lo elegido se guarda en la fila única de ConfiguracionRegional, y los decimales también en
' Datosconfiguracion.numerodedecimales, que leen 034 y 066.
Partial Public Class frmPrincipal

    ' Como la abren 011 y 058.
    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)
        ' Every field is set before lanzarPrincipal runs, because that method uses _colorizer,
        ' _resizer, _selectedLanguage and _databaseConnection.
        MyBase.New()
        _databaseConnection = conexion
        _conexionNet = New ConexionNet(conexion)
        _comprobacionesNet = New ComprobacionesNet
        _resizer = New RedimensionarNet(conexion, disco, proc)
        ' Me.GetType returns the runtime type, so when the window is opened as frm_Principal the
        ' key carries the derived type's name, not frmPrincipal.
        _colorizer = New ColorearNet(conexion, disco, proc, System.Reflection.Assembly.GetExecutingAssembly.GetName().Name & ">" & Me.GetType.ToString)
        _selectedLanguage = idiomaTrad
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' The arguments are used only when a new window is built; if one already exists it is brought
    ''' to the front and returned with its original connection and language.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String) As frmPrincipal
        Get
            If _defaultInstance Is Nothing Then
                _defaultInstance = New frmPrincipal(conexion, disco, proc, idiomaTrad)
            Else
                _defaultInstance.Activate()
            End If
            Return _defaultInstance
        End Get
    End Property

    ''' <summary>
    ''' InitializeComponent must come first so the controls exist before they are coloured, resized
    ''' and translated. The three colours read at the end are ready before Load, where CargarPaises
    ''' uses color_marcoboton.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()
        _colorizer.ColorearFormulario(Me)
        Dim ancho As Integer = Width, alto As Integer = Height
        _resizer.ObtenerDimensiones(ancho, alto)
        _resizer.CambiarTamaño(Me, Width, Height, ancho, alto, True)
        ' Only a language code other than "CAS" triggers translation; with "CAS" the designer
        ' texts are kept.
        If _selectedLanguage <> "CAS" Then
            _languageManager = New IdiomasNet
            _languageManager.TraducirFormulario(_databaseConnection, Me)
        End If
        color_marcoboton = _colorizer.ObtenerColor_MarcoBoton
        color_cajatexto = _colorizer.ObtenercolorTextBox
        color_foco = _colorizer.ObtenerColor_Foco
    End Sub

    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles Me.Load
        CargarPaises()
        CargarConfiguracion()
        ' Enter records the box in _inputTextBox and highlights it. Leave restores the normal
        ' colour but keeps the box recorded, so on-screen keys still write to the last box that
        ' had focus.
        For Each caja In {txt_simbolo, txt_decimales, Txt_identificacionfiscal, txt_impuesto, txtCotDolar, txtCotEuro, txtCotBitcoin,
                          txtCotOtro, txtNomMoneda, txtSimboloOtro, txtConcepto, txtPorcentajeRecargo, txtFormatoNumFactura}
            AddHandler caja.Enter, AddressOf CajaConFoco
            AddHandler caja.Leave, Sub(c, a) CType(c, TextBox).BackColor = color_cajatexto
        Next
    End Sub

    ' Un botón por país en el panel táctil; la moneda de cada país también queda en la lista de monedas.
    Private Sub CargarPaises()
        Dim lista As New List(Of Object)
        For Each fila As DataRow In _conexionNet.ConsultaBD_DataTable("SELECT * FROM Paises ORDER BY Pais").Rows
            Dim objeto As New ObjetoPanel With {.Valor = fila, .TextoBoton = fila("Pais").ToString, .ColorMarcoBoton = color_marcoboton}
            AddHandler objeto.ClickBoton, AddressOf objPanel_pais_Click
            lista.Add(objeto)
            ' Countries that share a currency add it once; the check compares the currency text
            ' exactly.
            If Not cb_moneda.Items.Contains(fila("Moneda").ToString) Then cb_moneda.Items.Add(fila("Moneda").ToString)
        Next
        Panel_Tactil_pais.MostrarLista(lista)
    End Sub

    Public Sub objPanel_pais_Click(sender As Object, contenedor As ObjetoPanel)
        ' Valor is the DataRow stored for this button in CargarPaises, so each column name read
        ' here must exist in Paises.
        Dim fila As DataRow = contenedor.Valor
        _selectedCountry = fila("Pais").ToString
        lb_nombrepais.Text = _selectedCountry
        cb_moneda.Text = fila("Moneda").ToString
        txt_simbolo.Text = fila("Simbolo").ToString
        txt_decimales.Text = fila("Decimales").ToString
        Txt_identificacionfiscal.Text = fila("IdentificacionFiscal").ToString
        txt_impuesto.Text = fila("Impuesto").ToString
    End Sub

    Private Sub CargarConfiguracion()
        ' If ConfiguracionRegional has no row, the window starts with empty boxes and the 24-hour
        ' format.
        rd_24.Checked = True
        Dim datos As DataTableReader = _conexionNet.ConsultaBD_DataTableReader("SELECT * FROM ConfiguracionRegional")
        If datos.Read Then
            _selectedCountry = datos("Pais").ToString : lb_nombrepais.Text = _selectedCountry
            cb_moneda.Text = datos("Moneda").ToString : txt_simbolo.Text = datos("Simbolo").ToString
            txt_decimales.Text = datos("Decimales").ToString
            ' Any stored value other than the text "12", including null, selects the 24-hour
            ' format.
            rd_12.Checked = datos("FormatoHora").ToString = "12" : rd_24.Checked = Not rd_12.Checked
            Txt_identificacionfiscal.Text = datos("IdentificacionFiscal").ToString : txt_impuesto.Text = datos("Impuesto").ToString
            txtCotDolar.Text = datos("CotDolar").ToString : txtCotEuro.Text = datos("CotEuro").ToString
            txtCotBitcoin.Text = datos("CotBitcoin").ToString : txtCotOtro.Text = datos("CotOtro").ToString
            txtNomMoneda.Text = datos("NomMonedaOtro").ToString : txtSimboloOtro.Text = datos("SimboloOtro").ToString
            txtConcepto.Text = datos("ConceptoPropina").ToString : txtPorcentajeRecargo.Text = datos("PorcentajePropina").ToString
            ' A null flag column reads as unchecked through Marcado.
            chkConceptoPropina.Checked = Marcado(datos("ConceptoPropinaActivo")) : chkActivarLineaPropina.Checked = Marcado(datos("LineaPropina"))
            txtFormatoNumFactura.Text = datos("FormatoNumFactura").ToString : chkActivarFormatFactura.Checked = Marcado(datos("ActivarFormatoFactura"))
        End If
        datos.Close()
    End Sub

    ' Guarda la configuración y cierra.
    Private Sub bt_aceptar_Click(sender As Object, e As EventArgs) Handles bt_aceptar.Click
        ' Parameters are positional, so both arrays must list the same columns in the same order.
        ' The tip fields are not included; only cmdGuardarConcepto saves them. For example, an
        ' empty decimals box becomes CInt(0) = 0, and the 12-hour option stores 12.
        Guardar({"Pais", "Moneda", "Simbolo", "Decimales", "FormatoHora", "IdentificacionFiscal", "Impuesto", "CotDolar", "CotEuro",
                 "CotBitcoin", "CotOtro", "NomMonedaOtro", "SimboloOtro", "FormatoNumFactura", "ActivarFormatoFactura"},
                {_selectedCountry, cb_moneda.Text, txt_simbolo.Text, CInt(Numero(txt_decimales)), If(rd_12.Checked, 12, 24),
                 Txt_identificacionfiscal.Text, Numero(txt_impuesto), Numero(txtCotDolar), Numero(txtCotEuro), Numero(txtCotBitcoin),
                 Numero(txtCotOtro), txtNomMoneda.Text, txtSimboloOtro.Text, txtFormatoNumFactura.Text, chkActivarFormatFactura.Checked})
        ' No WHERE clause, so every row of datosconfiguracion receives the same decimal count.
        Using orden As New OleDbCommand("UPDATE datosconfiguracion SET numerodedecimales = ?", _databaseConnection)
            orden.Parameters.AddWithValue("?", CInt(Numero(txt_decimales)))
            orden.ExecuteNonQuery()
        End Using
        ' Calls the exit handler, so accepting also clears _defaultInstance and closes the window.
        bt_salir_Click(sender, e)
    End Sub

    ' El concepto y el porcentaje de la propina se guardan aparte.
    Private Sub cmdGuardarConcepto_Click(sender As Object, e As EventArgs) Handles cmdGuardarConcepto.Click
        ' If this runs while the table is still empty, Guardar inserts a row holding only these
        ' four columns.
        Guardar({"ConceptoPropina", "PorcentajePropina", "ConceptoPropinaActivo", "LineaPropina"},
                {txtConcepto.Text, Numero(txtPorcentajeRecargo), chkConceptoPropina.Checked, chkActivarLineaPropina.Checked})
    End Sub

    ' Escribe los campos en la fila de ConfiguracionRegional; la crea si aún no hay ninguna.
    Private Sub Guardar(campos As String(), valores As Object())
        ' For campos {"Pais", "Moneda"} the text is "UPDATE ConfiguracionRegional SET Pais = ?,
        ' Moneda = ?". There is no WHERE clause, so every existing row is overwritten.
        Using orden As New OleDbCommand("UPDATE ConfiguracionRegional SET " & String.Join(" = ?, ", campos) & " = ?", _databaseConnection)
            For Each valor In valores
                orden.Parameters.AddWithValue("?", valor)
            Next
            ' Zero affected rows means the table is empty. The INSERT reuses the parameters
            ' already added, which works because its column list follows the same order as campos.
            If orden.ExecuteNonQuery() = 0 Then
                ' For two fields this builds "INSERT INTO ConfiguracionRegional (Pais, Moneda)
                ' VALUES (?, ?)".
                orden.CommandText = "INSERT INTO ConfiguracionRegional (" & String.Join(", ", campos) & ") VALUES (" & String.Join(", ", Enumerable.Repeat("?", campos.Length)) & ")"
                orden.ExecuteNonQuery()
            End If
        End Using
    End Sub

    ' Los parámetros de la República Dominicana (el formato del número de factura).
    Private Sub cmdParametrosRepDom_Click(sender As Object, e As EventArgs) Handles cmdParametrosRepDom.Click
        Panel_activacionfactura.Visible = True
        Panel_activacionfactura.BringToFront()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Panel_activacionfactura.Visible = False
    End Sub

    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        ' Clearing the shared reference lets the next Instance call build a new window instead of
        ' activating a closed one.
        _defaultInstance = Nothing
        Me.Close()
    End Sub

    Private Sub frmPrincipal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Also covers closing with the window's close box, which skips bt_salir_Click.
        _defaultInstance = Nothing
    End Sub

    Private Sub CajaConFoco(sender As Object, e As EventArgs)
        _inputTextBox = CType(sender, TextBox)
        _inputTextBox.BackColor = color_foco
    End Sub

    ' Las cajas de números solo admiten cifras (y separador decimal salvo los decimales).
    Private Sub CajaNumerica_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_decimales.KeyPress, txt_impuesto.KeyPress,
            txtCotDolar.KeyPress, txtCotEuro.KeyPress, txtCotBitcoin.KeyPress, txtCotOtro.KeyPress, txtPorcentajeRecargo.KeyPress
        ' The decimals box passes 0 and every other numeric box passes 8. The character returned
        ' by textoNumerico replaces the key pressed.
        e.KeyChar = _comprobacionesNet.textoNumerico(e.KeyChar, sender, If(sender Is txt_decimales, 0, 8))
    End Sub

    ''' <summary>
    ''' Does nothing until a box has had focus. Each button's Tag is appended to that box, except
    ''' "BORRAR", which removes the last character and is ignored when the box is empty.
    ''' </summary>
    Private Sub PulsarTecla(sender As Object, e As EventArgs)
        If _inputTextBox Is Nothing Then Exit Sub
        Dim tecla As String = CType(sender, Button).Tag
        If tecla <> "BORRAR" Then
            _inputTextBox.Text &= tecla
        ElseIf _inputTextBox.Text.Length > 0 Then
            _inputTextBox.Text = _inputTextBox.Text.Substring(0, _inputTextBox.Text.Length - 1)
        End If
    End Sub

    ''' <summary>
    ''' IsNumeric follows the current culture, and text that is not a number, including an empty
    ''' box, is saved as 0.
    ''' </summary>
    Private Function Numero(caja As TextBox) As Double
        Return If(IsNumeric(caja.Text), CDbl(caja.Text), 0)
    End Function

    ''' <summary>
    ''' Null and False both give False, so an unset flag column reads as unchecked.
    ''' </summary>
    Private Function Marcado(valor As Object) As Boolean
        Return Not IsDBNull(valor) AndAlso CBool(valor)
    End Function

End Class
