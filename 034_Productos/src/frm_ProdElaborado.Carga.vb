' Sets up and clears the elaborated-product form. Loading binds the shared connection and builds a
' database wrapper and a utility object from it. PantallaInicial then uses them for the loaders in
' frm_principal, fills the ingredients and shows a product. BorrarCampos returns the inputs to
' blank or default values and hides the price, characteristics and grids panels.
Imports System.Data.OleDb
Imports Utilidades
Imports PanelTactil
Imports ConfRegional
Imports Recuperar
Imports FacturacionElectronicaPV

Partial Public Class frm_ProdElaborado
    Inherits System.Windows.Forms.Form

    Private Sub bt_cerrar_etiqueta_Click(sender As Object, e As EventArgs)
        ' The shared reference is cleared before closing so it no longer points at this form.
        frm_elaborado_abierto = Nothing
        Me.Close()
    End Sub

    Private Sub frm_ProdElaborado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' conect must exist before PantallaInicial runs, because its first two loaders take it.
        conexion = conn
        conect = New Utilidades.ConexionBD(conexion)
        util = New Utilidades1(conect, nombre_tabla_usuarios, nombre_tabla_facturaVta, usuario_actual_en_uso, Application.StartupPath)
        UnirNombres()
        PantallaInicial()
    End Sub

    Public Sub PantallaInicial()
        ' Migration data and initial settings load before the section combo and product grid, and
        ' all four run before the ingredients and current product are shown.
        Call frm_principal.CargarDatosMigracion(conect, capa_intermedia, esta_migrado)
        Call frm_principal.CargarDatosIniciales(conect, cadena_conexion, total_decimales_dinero, hay_segundo_impuesto, nombre_etiqueta_impuesto_simple, nombre_etiqueta_impuesto_doble)
        Call frm_principal.CargarComboSecciones(conexion, cbSeccion, seccion_defecto)
        Call frm_principal.cargarGridProductosElaboradosPanaderia(conexion, grid_Productos, seccion_elaborados)

        Call CargarIngredientesDisponibles()
        Call MostrarProducto()

        'los impuestos siguientes al cargar--------------------
        If hay_segundo_impuesto Then
            Me.Label8.Visible = True
            Me.txtSegundoImpuesto.Visible = True
            Me.Label7.Visible = True
        Else
            Me.Label8.Visible = False
            Me.txtSegundoImpuesto.Visible = False
            Me.Label7.Visible = False
        End If

        ' The modify restriction is looked up by the form's Name.
        Me.modificar_permitido = colores1.ObtenerRestriccionModificar(Me.Name)
        'QUITAMOS LOS BOTONES DE CONFIGURACION
        frm_principal.QuitarBotonesConfiguracion(usuario_actual_en_uso, Me.Frame4)
    End Sub

    Private Sub BorrarCampos()
        Me.txtnombre.Text = ""
        ' An index of -1 leaves the combo with no section selected.
        Me.cbSeccion.SelectedIndex = -1
        Me.txtCodigoBarras.Text = ""
        Me.txtcodigo.Text = valor_defecto_autonumerico
        Me.txtmargen.Text = ""
        Me.txtPrecio.Text = ""
        Me.txtCoste.Text = ""
        Me.txtEntrada.Text = valor_defecto_autonumerico
        Me.txtSalida.Text = valor_defecto_autonumerico
        Me.txtStockMinimo.Text = valor_defecto_autonumerico
        Me.txtStock.Text = valor_defecto_autonumerico
        Me.txtImpuesto.Text = ""
        Me.txtSegundoImpuesto.Text = ""
        Me.picImagen.BackColor = Color.Transparent
        Me.picImagen.Tag = ""
        Me.chMostrarEnCaja.Checked = True
        Me.optUnidades.Checked = True
        ' The position label returns to the same default as the code and stock fields, with
        ' bt_botonAnt hidden and bt_botonSig shown.
        Me.lblPos.Text = valor_defecto_autonumerico
        Me.bt_botonAnt.Visible = False
        Me.bt_botonSig.Visible = True
        Me.cmbUnidad.SelectedIndex = -1  'Reseteo el valor al inicial

        gridIngredientes.Rows.Clear()
        frPrecio.Visible = False
        frCaracteristicas.Visible = False
        frGrids.Visible = False
    End Sub

End Class
