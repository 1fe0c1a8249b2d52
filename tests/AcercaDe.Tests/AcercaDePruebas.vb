''' <summary>Los trabajos de 064_AcercaDe.frm_Principal sobre la base de prueba, como la abre el arranque.</summary>
Public Class AcercaDePruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly formulario As AcercaDe.frm_Principal

    Public Sub New()
        Ejecutar(conexion, "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('C1', 800, 500)")
        Ejecutar(conexion, "INSERT INTO Tconfig (id_config, Num_Max, Programa) VALUES (1, 3, 'C1')")
        formulario = AcercaDe.frm_Principal.Instance(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "ENG")
        formulario.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        formulario.Close()
        conexion.Close()
    End Sub

    Private Sub Evento(nombre As String, argumentos As EventArgs)
        GetType(Form).GetMethod(nombre, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(formulario, {argumentos})
    End Sub

    <Fact>
    Public Sub ReducirEncogeLaVentanaUnoPorCiento()
        Assert.Equal(New Size(800, 500), formulario.Size)
        Control(Of Button)(formulario, "fr_Zoom1").PerformClick()
        Assert.Equal(New Size(792, 495), formulario.Size)
    End Sub

    <Fact>
    Public Sub ColorSiguienteGuardaElEsquemaSiguiente()
        Control(Of Button)(formulario, "fr_Zoom2").PerformClick()
        Assert.Equal(2L, CLng(Valor(conexion, "SELECT id_config FROM Tconfig WHERE Programa = 'C1'")))
    End Sub

    <Fact>
    Public Sub AlTerminarDeArrastrarEscalaLosControlesAlTamañoNuevo()
        Dim salir = Control(Of Button)(formulario, "cmd_Salir")
        Dim izquierda = salir.Left
        Evento("OnResizeBegin", EventArgs.Empty)
        formulario.Width = 1000
        Evento("OnResizeEnd", EventArgs.Empty)
        Assert.Equal(1000, formulario.Width)
        Assert.Equal(CInt(izquierda * 1.25), salir.Left)
    End Sub

    ''' <summary>
    ''' Registro abre el registro de 027 (frm_Registro), cuya carga se detiene en el número de instalación (SQL oculto de 012;
    ''' el error va al manejador, como en el arranque): la ventana se cierra y no queda registrado.
    ''' </summary>
    <Fact>
    Public Sub RegistroAbreElRegistroDeLaLicencia()
        Dim errorDeCarga As Exception = Nothing
        Dim manejador As Threading.ThreadExceptionEventHandler = Sub(s, e) errorDeCarga = e.Exception
        AddHandler Application.ThreadException, manejador
        Dim modales = CerrarModales()
        Control(Of Button)(formulario, "cmdRegistro").PerformClick()
        modales.Stop()
        RemoveHandler Application.ThreadException, manejador
        Assert.Contains("Panel1.frm_Registro", errorDeCarga.StackTrace)
        Assert.False(formulario.HaRegistrado)
    End Sub

End Class
