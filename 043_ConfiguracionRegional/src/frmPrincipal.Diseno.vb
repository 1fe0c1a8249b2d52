' Distribución de los controles que declaran frmPrincipal.vb y frmPrincipal.Designer.vb (la primera versión
' No traía InitializeComponent): solo los que usan los trabajos de la ventana.
Partial Public Class frmPrincipal

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Text = "Configuración regional" : ClientSize = New Size(1000, 660) : StartPosition = FormStartPosition.CenterScreen
        PanelFondo = Poner(New Panel, Me, "", 0, 0, 1000, 660)
        Label1 = Poner(New Label, PanelFondo, "Configuración regional", 20, 10, 400, 30)
        Label1.Font = New Font(Label1.Font.FontFamily, 16, FontStyle.Bold)

        ' País: el panel táctil de países y lo que rellena al elegir uno.
        Panel_Tactil_pais = Poner(New PanelTactil2017.PanelTactil, PanelFondo, "", 20, 50, 400, 300)
        lb_nombrepais = Poner(New Label, PanelFondo, "", 20, 355, 400, 25)
        Lb_moneda = Poner(New Label, PanelFondo, "Moneda", 440, 50, 130, 22)
        cb_moneda = Poner(New ComboBox, PanelFondo, "", 580, 50, 130, 22)
        Lb_simbolo = Poner(New Label, PanelFondo, "Símbolo", 440, 80, 130, 22)
        txt_simbolo = Poner(New TextBox, PanelFondo, "", 580, 80, 130, 22)
        lb_decimales = Poner(New Label, PanelFondo, "Decimales", 440, 110, 130, 22)
        txt_decimales = Poner(New TextBox, PanelFondo, "", 580, 110, 130, 22)
        lb_formatohora = Poner(New Label, PanelFondo, "Formato de hora", 440, 140, 130, 22)
        rd_12 = Poner(New RadioButton, PanelFondo, "12 h", 580, 140, 60, 22)
        rd_24 = Poner(New RadioButton, PanelFondo, "24 h", 650, 140, 60, 22)
        lb_ident = Poner(New Label, PanelFondo, "Identificación fiscal", 440, 170, 130, 22)
        Txt_identificacionfiscal = Poner(New TextBox, PanelFondo, "", 580, 170, 130, 22)
        lb_impu = Poner(New Label, PanelFondo, "Impuesto (%)", 440, 200, 130, 22)
        txt_impuesto = Poner(New TextBox, PanelFondo, "", 580, 200, 130, 22)

        ' Cotizaciones.
        Panel1 = Poner(New Panel, PanelFondo, "", 440, 235, 280, 180)
        Label3 = Poner(New Label, Panel1, "Cotizaciones", 0, 0, 270, 22)
        Label5 = Poner(New Label, Panel1, "Dólar", 0, 25, 130, 22)
        txtCotDolar = Poner(New TextBox, Panel1, "", 140, 25, 130, 22)
        Label7 = Poner(New Label, Panel1, "Euro", 0, 50, 130, 22)
        txtCotEuro = Poner(New TextBox, Panel1, "", 140, 50, 130, 22)
        Label8 = Poner(New Label, Panel1, "Bitcoin", 0, 75, 130, 22)
        txtCotBitcoin = Poner(New TextBox, Panel1, "", 140, 75, 130, 22)
        Label9 = Poner(New Label, Panel1, "Otra moneda", 0, 100, 130, 22)
        txtNomMoneda = Poner(New TextBox, Panel1, "", 140, 100, 130, 22)
        Label10 = Poner(New Label, Panel1, "Símbolo", 0, 125, 130, 22)
        txtSimboloOtro = Poner(New TextBox, Panel1, "", 140, 125, 130, 22)
        Label11 = Poner(New Label, Panel1, "Cotización", 0, 150, 130, 22)
        txtCotOtro = Poner(New TextBox, Panel1, "", 140, 150, 130, 22)

        ' Línea de propina.
        frConcepto = Poner(New Panel, PanelFondo, "", 740, 50, 240, 190)
        Label15 = Poner(New Label, frConcepto, "Propina", 0, 0, 230, 22)
        chkConceptoPropina = Poner(New CheckBox, frConcepto, "Concepto de propina", 0, 25, 230, 22)
        Label14 = Poner(New Label, frConcepto, "Concepto", 0, 50, 90, 22)
        txtConcepto = Poner(New TextBox, frConcepto, "", 95, 50, 135, 22)
        Label6 = Poner(New Label, frConcepto, "% recargo", 0, 75, 90, 22)
        txtPorcentajeRecargo = Poner(New TextBox, frConcepto, "", 95, 75, 135, 22)
        chkActivarLineaPropina = Poner(New CheckBox, frConcepto, "Activar línea de propina", 0, 100, 230, 22)
        cmdGuardarConcepto = Poner(New Button, frConcepto, "Guardar concepto", 0, 130, 230, 40)

        ' Parámetros de la República Dominicana y formato del número de factura.
        cmdParametrosRepDom = Poner(New Button, PanelFondo, "Parámetros Rep. Dominicana", 740, 250, 240, 40)
        Panel_activacionfactura = Poner(New Panel, PanelFondo, "", 740, 300, 240, 130)
        Panel_activacionfactura.Visible = False
        Label4 = Poner(New Label, Panel_activacionfactura, "República Dominicana", 0, 0, 230, 22)
        Label25 = Poner(New Label, Panel_activacionfactura, "Formato nº factura", 0, 25, 110, 22)
        txtFormatoNumFactura = Poner(New TextBox, Panel_activacionfactura, "", 115, 25, 115, 22)
        chkActivarFormatFactura = Poner(New CheckBox, Panel_activacionfactura, "Activar formato de factura", 0, 50, 230, 22)
        Button1 = Poner(New Button, Panel_activacionfactura, "Cerrar", 0, 80, 230, 40)

        ' Teclado táctil: cada tecla escribe su Tag en la última caja de texto que tuvo el foco.
        PanelTeclado = Poner(New Panel, PanelFondo, "", 20, 440, 580, 190)
        bt_1 = New Button : bt_2 = New Button : bt_3 = New Button : bt_4 = New Button : bt_5 = New Button : bt_6 = New Button
        bt_7 = New Button : bt_8 = New Button : bt_9 = New Button : bt_0 = New Button : bt_ce = New Button : Button2 = New Button
        Button5 = New Button : Button6 = New Button : Button7 = New Button : Button8 = New Button : Button9 = New Button : Button10 = New Button
        Button11 = New Button : Button12 = New Button : Button13 = New Button : Button14 = New Button : Button15 = New Button : Button16 = New Button
        Button17 = New Button : Button18 = New Button : Button19 = New Button : Button20 = New Button : Button21 = New Button : Button22 = New Button
        Button23 = New Button : Button24 = New Button : Button25 = New Button : Button26 = New Button : Button27 = New Button : Button28 = New Button
        Button29 = New Button : Button30 = New Button : Button31 = New Button : Button32 = New Button : Button33 = New Button : Button34 = New Button
        Button35 = New Button : Button36 = New Button
        Dim teclas() As Button = {bt_1, bt_2, bt_3, bt_4, bt_5, bt_6, bt_7, bt_8, bt_9, bt_0, bt_ce, Button2, Button5, Button6, Button7,
            Button8, Button9, Button10, Button11, Button12, Button13, Button14, Button15, Button16, Button17, Button18, Button19, Button20,
            Button21, Button22, Button23, Button24, Button25, Button26, Button27, Button28, Button29, Button30, Button31, Button32,
            Button33, Button34, Button35, Button36}
        Const rotulos As String = "1234567890" & ChrW(8592) & "QWERTYUIOPASDFGHJKLÑZXCVBNM.,-/% "
        For i As Integer = 0 To teclas.Length - 1
            Poner(teclas(i), PanelTeclado, rotulos(i), (i Mod 11) * 52, (i \ 11) * 46, 50, 44)
            teclas(i).Tag = If(teclas(i) Is bt_ce, "BORRAR", CStr(rotulos(i)))
            AddHandler teclas(i).Click, AddressOf PulsarTecla
        Next
        Button36.Text = "Espacio"

        bt_aceptar = Poner(New Button, PanelFondo, "Aceptar", 740, 580, 115, 50)
        bt_salir = Poner(New Button, PanelFondo, "Salir", 865, 580, 115, 50)

        ' Cada control lleva el nombre de su campo (Colorear, Idiomas y las pruebas lo buscan por él).
        For Each campo In GetType(frmPrincipal).GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.DeclaredOnly)
            Dim control = TryCast(campo.GetValue(Me), Control)
            If control IsNot Nothing Then control.Name = campo.Name
        Next
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Returns the same control typed as T, so each field is assigned in one line without a cast.
    ''' </summary>
    Private Function Poner(Of T As Control)(control As T, padre As Control, texto As String, x As Integer, y As Integer, ancho As Integer, alto As Integer) As T
        control.Text = texto
        ' Coordinates are relative to padre, since the control is then added to padre's Controls.
        control.SetBounds(x, y, ancho, alto)
        padre.Controls.Add(control)
        Return control
    End Function

End Class
