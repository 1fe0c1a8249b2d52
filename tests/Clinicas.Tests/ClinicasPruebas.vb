''' <summary>
''' Los trabajos de 045_Clinicas sobre la base de prueba, con el menú construido como lo abre el arranque. Cada opción
''' del menú pasa antes por la comprobación de licencia de 012, que aquí no pasa nunca: las ventanas que hay detrás se
''' prueban abriéndolas como lo hace el menú tras la comprobación.
''' </summary>
Public Class ClinicasPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly menu As frm_PrincipalTPV

    Public Sub New()
        Ejecutar(conexion, "INSERT INTO Config (Empresa) VALUES ('Clínica Sol')")
        menu = frm_PrincipalTPV.Instance(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "es-ES")
        menu.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each ventana In Application.OpenForms.Cast(Of Form).ToList()
            ventana.Close()
        Next
        conexion.Close()
    End Sub

    <Fact>
    Public Sub J13_AlCargarLeeLaEmpresaYMuestraElRotuloSegunElUsuario()
        Assert.Equal("Clínica Sol", A.empresa)
        Assert.Equal(Environment.UserName.Contains("a"), Control(Of Panel)(menu, "PanelPellarix").Visible)
        Pulsar(menu, "ConfiguracionLocal_Click")
        Assert.Equal("Clinicas", Control(Of Label)(menu, "lblDll").Text)
    End Sub

    <Fact>
    Public Sub LaLicenciaNoPasa_NingunaOpcionAbreSuVentana()
        ' La comprobación de 012 lee su licencia con SQL oculto y falla antes de abrir nada.
        Dim antes = Application.OpenForms.Count
        For Each opcion In {"cmdCiclos_Click", "cmdAECorporal_Click", "cmdHistClinica_Click", "Button3_Click"}
            Assert.ThrowsAny(Of Exception)(Sub() Pulsar(menu, opcion))
        Next
        Assert.Equal(antes, Application.OpenForms.Count)
    End Sub

    <Fact>
    Public Sub J12_LaBanderaAbreLaConfiguracionRegional()
        Pulsar(menu, "Bandera_Click")
        Assert.Single(Application.OpenForms.OfType(Of ConfiguracionRegional.frmPrincipal)())
    End Sub

    <Fact>
    Public Sub J10_LasPlantillasSeAbrenConElContextoDelMenu()
        Dim plantillas = CType(Activator.CreateInstance(GetType(frmPlantillasTPV), True), Form)
        plantillas.Show()
        Assert.True(plantillas.Visible)
        Assert.Equal(A.Conexion, conexion)
    End Sub

    <Fact>
    Public Sub J1_LaFichaDeEmpleadosEsLaVentanaDeEmpleados()
        Using ficha As New frmEmpleados(True)
            ficha.Show()
            Assert.IsAssignableFrom(Of Empleados.frmPrincipal)(ficha)
        End Using
    End Sub
End Class
