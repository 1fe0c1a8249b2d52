Imports System.Reflection

''' <summary>
''' Los trabajos de la ventana de servicios, abierta como la abre Mantenimiento (frmPrincipal.Instance)
''' sobre una base nueva con dos secciones, dos subsecciones de la primera y dos servicios.
''' </summary>
Public Class ServiciosPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly bd As New ConexionBD.ConexionBD(conexion)
    Private ReadOnly ut As New Utilidades.Utilidades1(conexion, "DISCO", "PROC", "", Application.StartupPath)
    Private frm As Servicios.frmPrincipal

    Public Sub New()
        Ejecutar(conexion, "INSERT INTO seccion_servicios (CODIGO, SECCION) VALUES (1, 'Peluquería'); INSERT INTO seccion_servicios (CODIGO, SECCION) VALUES (2, 'Estética');
            INSERT INTO subseccion_servicios (CODIGO, SUBSECCION, SECCION) VALUES (1, 'Corte', 1); INSERT INTO subseccion_servicios (CODIGO, SUBSECCION, SECCION) VALUES (2, 'Tinte', 1);
            INSERT INTO servicios (idServicio, codigoPersonalizado, descripcion, precio, coste, impuesto, idSeccion, idSubSeccion, activo, backColor) VALUES (1, 'C1', 'Corte caballero', 12, 3, 21, 1, 2, 1, -65536);
            INSERT INTO servicios (idServicio, codigoPersonalizado, descripcion, precio, coste, impuesto, idSeccion, activo) VALUES (2, 'M1', 'Manicura', 15, 4, 21, 2, 1);
            INSERT INTO datosconfiguracion (tienda, numerodedecimales) VALUES (0, 2); INSERT INTO empleados (codigo, disco_duró) VALUES (7, 'DISCOPROC')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If frm IsNot Nothing Then frm.Close()
        conexion.Close()
    End Sub

    Private Function Abrir() As Servicios.frmPrincipal
        frm = Servicios.frmPrincipal.Instance(bd, ut, False)
        frm.Show()
        Return frm
    End Function

    Private Sub Llamar(metodo As String, ParamArray argumentos() As Object)
        GetType(Servicios.frmPrincipal).GetMethod(metodo, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, argumentos)
    End Sub

    Private Sub Anadir(ventana As Servicios.frmMantenimientoNombres)
        GetType(Servicios.frmMantenimientoNombres).GetMethod("cmdAnadir_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ventana, {ventana, EventArgs.Empty})
    End Sub

    Private Sub PulsarFila(fila As Integer)
        Pulsar(frm, "gridServicios_CellClick", New DataGridViewCellEventArgs(0, fila))
    End Sub

    Private Function Descripciones() As String()
        Return Control(Of DataGridView)(frm, "gridServicios").Rows.Cast(Of DataGridViewRow).Select(Function(f) CStr(f.Cells("descripcion").Value)).ToArray()
    End Function

    <Fact>
    Public Sub AbreUnaSolaVentanaYOtraNuevaTrasCerrarla()
        Abrir()
        Assert.Same(frm, Servicios.frmPrincipal.Instance(bd, ut, False))
        Dim primera = frm
        frm.Close()
        Abrir()
        Assert.NotSame(primera, frm)
        Assert.False(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub SolaPideLaBaseYLaAbre()
        IO.File.Copy(IO.Path.Combine(Carpeta(), "suite.mdb"), IO.Path.Combine(Carpeta(), "Tpv Windows.mde"))
        Dim respuesta As New Timer With {.Interval = 300}
        AddHandler respuesta.Tick,
            Sub()
                For Each ventana In Application.OpenForms.Cast(Of Form).Where(Function(v) v.Modal).ToList()
                    ventana.Controls.OfType(Of TextBox).First().Text = "TPV"
                    ventana.AcceptButton.PerformClick()
                Next
            End Sub
        respuesta.Start()
        Dim sola As New Servicios.frmPrincipal()
        respuesta.Dispose()
        sola.Show()
        Assert.Equal(2, CType(sola.Controls.Find("gridServicios", True)(0), DataGridView).Rows.Count)
        sola.Close()
    End Sub

    <Fact>
    Public Sub ListaLosServiciosConSuCodigo()
        Abrir()
        Assert.Equal({"Corte caballero", "Manicura"}, Descripciones())
        Assert.Equal("C1", CStr(Control(Of DataGridView)(frm, "gridServicios").Rows(0).Cells("codigo_cli").Value))
    End Sub

    <Fact>
    Public Sub CargaSeccionesConTodosDelanteYLasSubseccionesDeCadaSeccion()
        Abrir()
        Dim busca = Control(Of ComboBox)(frm, "cbSeccionBusca")
        Assert.Equal(2, Control(Of ComboBox)(frm, "cbSeccion").Items.Count)
        Assert.Equal(3, busca.Items.Count)
        Assert.Equal(100, CInt(busca.SelectedValue))
        PulsarFila(0)
        Assert.Equal(2, Control(Of ComboBox)(frm, "cbSubSeccion").Items.Count)
        Assert.Equal("Tinte", Control(Of ComboBox)(frm, "cbSubSeccion").Text)
        PulsarFila(1)
        Assert.Equal(0, Control(Of ComboBox)(frm, "cbSubSeccion").Items.Count)
    End Sub

    <Fact>
    Public Sub FiltraPorNombreCodigoYSeccion()
        Abrir()
        Control(Of TextBox)(frm, "txtBuscaNombre").Text = "mani"
        Assert.Equal({"Manicura"}, Descripciones())
        Control(Of TextBox)(frm, "txtBuscaNombre").Text = ""
        Control(Of TextBox)(frm, "txtBuscaCodigo").Text = "C"
        Assert.Equal({"Corte caballero"}, Descripciones())
        Control(Of TextBox)(frm, "txtBuscaCodigo").Text = ""
        Control(Of ComboBox)(frm, "cbSeccionBusca").SelectedValue = 2L
        Assert.Equal({"Manicura"}, Descripciones())
        Control(Of ComboBox)(frm, "cbSeccionBusca").SelectedValue = 100L
        Assert.Equal(2, Descripciones().Length)
    End Sub

    <Fact>
    Public Sub MuestraEnElPanelElServicioPulsadoTambienElPrimero()
        Abrir()
        PulsarFila(1)
        Assert.Equal("Manicura", Control(Of TextBox)(frm, "txtDescripcion").Text)
        PulsarFila(0)
        Assert.Equal("Corte caballero", Control(Of TextBox)(frm, "txtDescripcion").Text)
        Assert.Equal("C1", Control(Of TextBox)(frm, "txtCodigo").Text)
        Assert.Equal(12, CDbl(Control(Of TextBox)(frm, "txtPrecio").Text))
        Assert.Equal(1, CInt(Control(Of ComboBox)(frm, "cbSeccion").SelectedValue))
        Assert.Equal(-65536, Control(Of Button)(frm, "picColorTPV").BackColor.ToArgb())
    End Sub

    <Fact>
    Public Sub GrabaElServicioNuevoConElCodigoSiguiente()
        Abrir()
        ' cmdNuevo pasa antes por ComprobarLimiteItems, que descansa en textos de licencia ocultos: la prueba
        ' empieza detrás, en lo que hace después (resetearItem).
        Llamar("resetearItem")
        Assert.True(Control(Of Panel)(frm, "frOkCancel").Visible)
        Control(Of TextBox)(frm, "txtDescripcion").Text = "Masaje"
        Control(Of TextBox)(frm, "txtPrecio").Text = "30"
        Control(Of TextBox)(frm, "txtImpuesto").Text = "21"
        Control(Of ComboBox)(frm, "cbSeccion").SelectedValue = 2L
        Pulsar(frm, "cmdGuardar_Click")
        Assert.Equal("Masaje", CStr(Valor(conexion, "SELECT descripcion FROM servicios WHERE idServicio = 3 AND precio = 30 AND idSeccion = 2")))
        Assert.Contains("Masaje", Descripciones())
        Assert.False(Control(Of Panel)(frm, "frOkCancel").Visible)
    End Sub

    <Fact>
    Public Sub UnCambioEnElServicioCargadoSeGrabaSalvoRestriccionDelEmpleado()
        Abrir()
        PulsarFila(0)
        Control(Of TextBox)(frm, "txtPrecio").Text = "14"
        Assert.Equal(14.0, CDbl(Valor(conexion, "SELECT precio FROM servicios WHERE idServicio = 1")))
        frm.Close()
        Ejecutar(conexion, "INSERT INTO permisos_empleados (codigo_empleado, formulario, permiso) VALUES ('7', 'frmPrincipal', 'Modificar')")
        Abrir()
        PulsarFila(0)
        Control(Of TextBox)(frm, "txtPrecio").Text = "16"
        Assert.Equal(14.0, CDbl(Valor(conexion, "SELECT precio FROM servicios WHERE idServicio = 1")))
    End Sub

    <Fact>
    Public Sub EliminaElServicioConfirmado()
        Abrir()
        PulsarFila(0)
        Pulsar(frm, "cmdEliminarServicio_Click")
        Assert.Equal(0, CInt(Valor(conexion, "SELECT COUNT(*) FROM servicios WHERE idServicio = 1")))
        Assert.Equal({"Manicura"}, Descripciones())
        Assert.Equal("Se ha eliminado el servicio Corte caballero", CStr(Valor(conexion, "SELECT TEXTO_LIBRE FROM ADN_incidencias_sin_tratar WHERE TIPO_INCIDENCIA = 'Eliminación de Servicio'")))
    End Sub

    <Fact>
    Public Sub QuitarElColorTPVLoBorraDelServicio()
        Abrir()
        PulsarFila(0)
        Pulsar(frm, "cmdColor_Click")
        Assert.IsType(Of DBNull)(Valor(conexion, "SELECT backColor FROM servicios WHERE idServicio = 1"))
    End Sub

    <Fact>
    Public Sub LasSeccionesSeAnadenDesdeSuVentanaYElServicioLasRecarga()
        Abrir()
        Dim ventana = Global.Secciones.frmPrincipal.Instance(bd, ut)
        ventana.Controls.OfType(Of TextBox).First().Text = "Masajes"
        Anadir(ventana)
        Assert.Equal("Masajes", CStr(Valor(conexion, "SELECT SECCION FROM seccion_servicios WHERE CODIGO = 3")))
        Using CerrarModales()
            Pulsar(frm, "PictureBox3_Click")
        End Using
        Assert.Equal(3, Control(Of ComboBox)(frm, "cbSeccion").Items.Count)
        Dim subventana = Global.SubSecciones.frmPrincipal.Instance(bd, ut)
        subventana.Controls.OfType(Of ComboBox).First().SelectedValue = 2L
        subventana.Controls.OfType(Of TextBox).First().Text = "Uñas"
        Anadir(subventana)
        Assert.Equal(2, CInt(Valor(conexion, "SELECT SECCION FROM subseccion_servicios WHERE SUBSECCION = 'Uñas'")))
        Assert.Equal(1, subventana.Controls.OfType(Of DataGridView).First().Rows.Count)
        ventana.Dispose()
        subventana.Dispose()
    End Sub

    <Fact>
    Public Sub LasTeclasDePrecioAdmitenNumerosYLosDecimalesConfigurados()
        Abrir()
        Dim precio = Control(Of TextBox)(frm, "txtPrecio")
        precio.Text = "12"
        precio.SelectionStart = 2
        Dim tecla As New KeyPressEventArgs("a"c)
        Llamar("txtImpuesto_KeyPress", precio, tecla)
        Assert.Equal(ChrW(0), tecla.KeyChar)
        tecla = New KeyPressEventArgs("."c)
        Llamar("txtImpuesto_KeyPress", precio, tecla)
        Assert.NotEqual(ChrW(0), tecla.KeyChar)
    End Sub
End Class
