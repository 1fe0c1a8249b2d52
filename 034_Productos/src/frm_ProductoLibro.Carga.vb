' Loads and sets up the book product form. On Load it builds the database settings and the
' utilities helper, then calls UnirNombres and PantallaInicial. PantallaInicial reads migration
' and initial settings, fills the combos and the product grid, and shows the product. It then sets
' the second-tax controls, the modify restriction and the configuration buttons. SalirFormulario
' clears ProductoActual before closing.
Imports Productos.Constantes

Partial Public Class frm_ProductoLibro
    Inherits System.Windows.Forms.Form

    Private Sub SalirFormulario(sender As Object, e As EventArgs)

        ProductoActual = Nothing
        Me.Close()

    End Sub

    Private Sub frm_ProductoLibro_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' conf must exist before PantallaInicial runs, because PantallaInicial passes it to both
        ' Principal settings loaders.
        conf = New Utilidades.ConexionBD(conexCodigoBarras)
        ourUtilidades = New Utilidades.Utilidades1(conf, Usuario, Empresa, Perfil, Application.StartupPath)
        UnirNombres()
        PantallaInicial()

    End Sub

    Public Sub PantallaInicial()

        Principal.CargarDatosMigracion(conf, GestionarMigracionSA, MigracionActiva)
        ' FactElectronica is passed in here and tested further down to decide whether the
        ' second-tax controls are shown.
        Principal.CargarDatosIniciales(conf, CombinarLibreria, Configuracion_ComboProd, FactElectronica, DesactivarControlDuplicados, PermitirVentasNegativos)

        CargarProveedores()
        CargarEditoriales()

        ''''CARGAMOS PRODUCTOS
        Principal.CargarComboSecciones(conexCodigoBarras, cbSeccion, MostrarDescatalogados)
        Principal.CargarComboProveedores(conexCodigoBarras, cbProveedor, MostrarDescatalogados)
        Principal.cargarGridProductos(conexCodigoBarras, grid_Productos, TextoFiltrar, False, False, False, True, True)
        lblTemporada.Visible = True
        cbTemporada.Visible = True
        Principal.CargarComboTemporadas(conexCodigoBarras, cbTemporada, MostrarDescatalogados)

        ''''CARGAR AUTOR 
        Principal.CargarComboAutores(conexCodigoBarras, cbAutor, MostrarDescatalogados)
        ''''CARGAR GENERO
        Principal.CargarComboGeneros(conexCodigoBarras, cbGenero, MostrarDescatalogados)
        ''''CARGAR LENGUA 
        Principal.CargarComboLenguas(conexCodigoBarras, cbLengua, MostrarDescatalogados)
        ''''CARGAR EDITORIAL 
        Principal.CargarComboEditoriales(conexCodigoBarras, cbEditorial, MostrarDescatalogados)

        MostrarProducto()

        '''' MOSTRAMOS EL SEGUNDO TIPO DE IMPUESTO
        If FactElectronica = True Then
            Me.lblImpuesto2.Visible = True
            Me.txtSegundoImpuesto.Visible = True
            Me.lblPorcentajeImpuesto2.Visible = True
        Else
            Me.lblImpuesto2.Visible = False
            Me.txtSegundoImpuesto.Visible = False
            Me.lblPorcentajeImpuesto2.Visible = False
        End If

        RestriccionModificar = ourColorear.ObtenerRestriccionModificar(Me.Name)

        ' This runs last, after all loading, and depends on Perfil.
        Principal.QuitarBotonesConfiguracion(Perfil, Frame4)

    End Sub

End Class
