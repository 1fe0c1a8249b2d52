''' <summary>
''' 018_Permisos.frmPermisosAdministracion abierto como lo abre el menú de ajustes de 058 (botón Permisos del programa),
''' sobre la base de prueba. Sus interruptores no se cargan ni se graban: el primer commit no trae ese código ni su tabla.
''' </summary>
Public Class PermisosPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()

    Public Sub New()
        Ejecutar(conexion, "CREATE TABLE CP (IdProyParametros INTEGER PRIMARY KEY, NomParametro TEXT, ValParametro TEXT)")
        Ejecutar(conexion, "INSERT INTO CP (NomParametro, ValParametro) VALUES ('ValorLetraCocina', '95')")
        Ejecutar(conexion, "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('CP', 900, 700)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each ventana In Application.OpenForms.Cast(Of Form).ToList() : ventana.Close() : Next
        conexion.Close()
    End Sub

    <Fact>
    Public Sub ElMenuAbreLosPermisosConSusInterruptores()
        Dim menu As New Configuracion.frmPrincipal(conexion, "C", "P", "Español")
        menu.Show()
        Control(Of Button)(menu, "btnPermisosPrograma").PerformClick()
        Dim permisos = Application.OpenForms.OfType(Of frmPermisosAdministracion).Single()
        Assert.Equal(New Size(900, 700), permisos.Size)
        Dim reservas = Control(Of VisorCocina.btnOnOff)(permisos, "btnActivarReservas")
        Control(Of Button)(reservas, "cmdOn").PerformClick()
        Assert.True(reservas.Valor)
        Control(Of TrackBar)(permisos, "TrackBarMinutos").Value = 12
        Assert.Equal("12", Control(Of Label)(permisos, "lblMinutos").Text)
        Control(Of Button)(permisos, "bt_saliropciones").PerformClick()
        Assert.Empty(Application.OpenForms.OfType(Of frmPermisosAdministracion))
        Control(Of Button)(menu, "btnPermisosPrograma").PerformClick()
        Assert.NotSame(permisos, Application.OpenForms.OfType(Of frmPermisosAdministracion).Single())
    End Sub

End Class
