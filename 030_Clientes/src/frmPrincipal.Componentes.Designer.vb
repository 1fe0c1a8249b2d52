Namespace Clientes
Partial Class frmPrincipal

    ''' <summary>
    ''' Los controles de la ficha de clientes (su diseño no está en el repositorio): a la izquierda la lista de
    ''' clientes, a la derecha sus datos y los botones; el panel de búsqueda ocupa el sitio de los datos mientras se busca.
    ''' </summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PanelFondo = New Panel With {.Dock = DockStyle.Fill}
        Me.SeparacionSuperior = New Panel With {.Dock = DockStyle.Top, .Height = 50}
        Me.Lb_datoscliente = New Label With {.Text = "Clientes", .Location = New Point(12, 12), .AutoSize = True, .Font = New Font("Arial", 14, FontStyle.Bold)}
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda With {.Location = New Point(960, 10), .Size = New Size(30, 30), .Text = "?"}
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal With {.Dock = DockStyle.Bottom, .Height = 4}
        Me.SeparacionSuperior.Controls.AddRange(New Control() {Lb_datoscliente, BotonAyuda1, LineaHorizontal1})

        Me.Panel1 = New Panel With {.Dock = DockStyle.Left, .Width = 320}
        Me.grid_Clientes = NuevaRejilla()
        Me.nombre = New DataGridViewTextBoxColumn With {.Name = "nombre", .HeaderText = "Nombre"}
        Me.Apellidos = New DataGridViewTextBoxColumn With {.Name = "Apellidos", .HeaderText = "Apellidos"}
        Me.grid_Clientes.Columns.AddRange(New DataGridViewColumn() {nombre, Apellidos})
        Me.Panel1.Controls.Add(grid_Clientes)

        Me.panel_datoscliente = New Panel With {.Dock = DockStyle.Fill}
        Me.lb_codigo = New Label With {.Text = "Código", .Location = New Point(20, 20), .AutoSize = True}
        Me.lblCod = New Label With {.Location = New Point(150, 20), .AutoSize = True}
        Me.panel_datoscliente.Controls.AddRange(New Control() {lb_codigo, lblCod})
        Dim y As Integer = 50
        Me.Lb_nombre = New Label : Me.txt_nombre = New TextBox : ColocarCampo(panel_datoscliente, Lb_nombre, "Nombre", txt_nombre, 20, y)
        Me.lb_apellidos = New Label : Me.txt_apellidos = New TextBox : ColocarCampo(panel_datoscliente, lb_apellidos, "Apellidos", txt_apellidos, 20, y)
        Me.lb_cif = New Label : Me.txt_cif = New TextBox : ColocarCampo(panel_datoscliente, lb_cif, "NIF/CIF", txt_cif, 20, y)
        Me.lb_direccion = New Label : Me.txt_direccion = New TextBox : ColocarCampo(panel_datoscliente, lb_direccion, "Dirección", txt_direccion, 20, y)
        Me.Label4 = New Label : Me.txt_numero = New TextBox : ColocarCampo(panel_datoscliente, Label4, "Número", txt_numero, 20, y)
        Me.lb_piso = New Label : Me.txt_piso = New TextBox : ColocarCampo(panel_datoscliente, lb_piso, "Piso", txt_piso, 20, y)
        Me.lb_puerta = New Label : Me.txt_puerta = New TextBox : ColocarCampo(panel_datoscliente, lb_puerta, "Puerta", txt_puerta, 20, y)
        Me.lb_cp = New Label : Me.txt_cp = New TextBox : ColocarCampo(panel_datoscliente, lb_cp, "C. postal", txt_cp, 20, y)
        y = 50
        Me.lb_poblacion = New Label : Me.txt_poblacion = New TextBox : ColocarCampo(panel_datoscliente, lb_poblacion, "Población", txt_poblacion, 340, y)
        Me.lb_Provincia = New Label : Me.txt_provincia = New TextBox : ColocarCampo(panel_datoscliente, lb_Provincia, "Provincia", txt_provincia, 340, y)
        Me.lb_telefono = New Label : Me.txt_telefono = New TextBox : ColocarCampo(panel_datoscliente, lb_telefono, "Teléfono", txt_telefono, 340, y)
        Me.lb_movil = New Label : Me.txt_movil = New TextBox : ColocarCampo(panel_datoscliente, lb_movil, "Móvil", txt_movil, 340, y)
        Me.lb_mail = New Label : Me.txt_mail = New TextBox : ColocarCampo(panel_datoscliente, lb_mail, "Correo", txt_mail, 340, y)
        Me.lb_descuento = New Label : Me.txt_descuento = New TextBox : ColocarCampo(panel_datoscliente, lb_descuento, "Descuento %", txt_descuento, 340, y)
        Me.lb_observaciones = New Label : Me.txt_observaciones = New TextBox With {.Multiline = True, .Height = 80}
        ColocarCampo(panel_datoscliente, lb_observaciones, "Observaciones", txt_observaciones, 340, y)
        Me.cmdnuevo = New Button : Me.cmdmodificar = New Button : Me.cmdeliminar = New Button
        Me.bt_aceptar = New Button : Me.bt_cancelar = New Button : Me.bt_busquedacliente = New Button : Me.bt_salir = New Button
        Botones(panel_datoscliente, 380, {cmdnuevo, cmdmodificar, cmdeliminar, bt_aceptar, bt_cancelar, bt_busquedacliente, bt_salir},
                {"Nuevo", "Modificar", "Eliminar", "Aceptar", "Cancelar", "Buscar", "Salir"})

        Me.Panel_datosbusqueda = New Panel With {.Dock = DockStyle.Fill, .Visible = False}
        Me.sto_buscar = New Label With {.Text = "Buscar clientes", .Location = New Point(20, 15), .AutoSize = True}
        Me.Panel_datosbusqueda.Controls.Add(sto_buscar)
        y = 45
        Me.Label26 = New Label : Me.txt_nombre1 = New TextBox : ColocarCampo(Panel_datosbusqueda, Label26, "Nombre", txt_nombre1, 20, y)
        Me.Label25 = New Label : Me.txt_apellidos1 = New TextBox : ColocarCampo(Panel_datosbusqueda, Label25, "Apellidos", txt_apellidos1, 20, y)
        Me.Label3 = New Label : Me.txt_cif1 = New TextBox : ColocarCampo(Panel_datosbusqueda, Label3, "NIF/CIF", txt_cif1, 20, y)
        Me.Label13 = New Label : Me.txt_telefono1 = New TextBox : ColocarCampo(Panel_datosbusqueda, Label13, "Teléfono", txt_telefono1, 20, y)
        y = 45
        Me.Label12 = New Label : Me.txt_movil1 = New TextBox : ColocarCampo(Panel_datosbusqueda, Label12, "Móvil", txt_movil1, 340, y)
        Me.Label15 = New Label : Me.txt_mail1 = New TextBox : ColocarCampo(Panel_datosbusqueda, Label15, "Correo", txt_mail1, 340, y)
        Me.Label6 = New Label : Me.txt_poblacion1 = New TextBox : ColocarCampo(Panel_datosbusqueda, Label6, "Población", txt_poblacion1, 340, y)
        Me.Label18 = New Label : Me.txt_provincia1 = New TextBox : ColocarCampo(Panel_datosbusqueda, Label18, "Provincia", txt_provincia1, 340, y)
        Me.bt_buscar = New Button : Me.bt_cancelarbusqueda = New Button : Me.bt_salirbusqueda = New Button
        Botones(Panel_datosbusqueda, 170, {bt_buscar, bt_cancelarbusqueda, bt_salirbusqueda}, {"Buscar", "Limpiar", "Volver"})
        Me.grid_resultado = NuevaRejilla()
        Me.grid_resultado.Dock = DockStyle.None
        Me.grid_resultado.SetBounds(20, 220, 640, 300)
        Me.Panel_datosbusqueda.Controls.Add(grid_resultado)

        Me.PanelFondo.Controls.AddRange(New Control() {Panel_datosbusqueda, panel_datoscliente, Panel1, SeparacionSuperior})
        Me.Controls.Add(PanelFondo)
        ' Cada control lleva el nombre de su campo, como los que pone el diseñador.
        For Each campo In GetType(frmPrincipal).GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            If GetType(Control).IsAssignableFrom(campo.PropertyType) AndAlso campo.GetValue(Me) IsNot Nothing Then CType(campo.GetValue(Me), Control).Name = campo.Name
        Next
        Me.Name = "frmPrincipal"
        Me.Text = "Clientes"
        Me.ClientSize = New Size(1000, 600)
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Shared Function NuevaRejilla() As DataGridView
        Return New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
            .RowHeadersVisible = False, .MultiSelect = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    End Function

    ''' <summary>Coloca una etiqueta y su caja en la fila y y baja y a la fila siguiente.</summary>
    Private Shared Sub ColocarCampo(contenedor As Control, etiqueta As Label, texto As String, caja As TextBox, x As Integer, ByRef y As Integer)
        etiqueta.Text = texto
        etiqueta.AutoSize = True
        etiqueta.Location = New Point(x, y + 3)
        caja.Location = New Point(x + 110, y)
        caja.Width = 180
        contenedor.Controls.Add(etiqueta)
        contenedor.Controls.Add(caja)
        y += caja.Height + 8
    End Sub

    Private Shared Sub Botones(contenedor As Control, y As Integer, botones As Button(), textos As String())
        For i As Integer = 0 To botones.Length - 1
            botones(i).Text = textos(i)
            botones(i).SetBounds(20 + i * 92, y, 86, 36)
            contenedor.Controls.Add(botones(i))
        Next
    End Sub

End Class
End Namespace
