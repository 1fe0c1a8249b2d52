''' <summary>027 Panel1 sobre la base de prueba: la ventana de registro (frm_Registro) como la abre frm_Principal
''' (cmdRegistrar) y las ventanas que abren sus botones.</summary>
Public Class Panel1Pruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly tamaño As Utilidades.Redimensionar

    Public Sub New()
        Ejecutar(conexion, "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('DP', 800, 600)")
        tamaño = New Utilidades.Redimensionar(conexion, "D", "P")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        conexion.Close()
    End Sub

    ' Pulsa el manejador y devuelve las ventanas modales que abre (cada una se cierra al verla).
    Private Shared Function VentanasQueAbre(f As Form, manejador As String) As List(Of Type)
        Dim abiertas As New List(Of Type)
        Dim temporizador As New Timer With {.Interval = 200}
        AddHandler temporizador.Tick,
            Sub()
                For Each ventana In Application.OpenForms.Cast(Of Form).Where(Function(v) v.Modal).ToList()
                    abiertas.Add(ventana.GetType())
                    ventana.Close()
                Next
            End Sub
        temporizador.Start()
        Pulsar(f, manejador)
        temporizador.Stop()
        Return abiertas
    End Function

    <Fact>
    Public Sub BotonesDelRegistro_AbrenCondicionesSolicitarYRecuperar()
        Dim f As New Panel1.frm_Registro(conexion, "D", "P", "", tamaño, "esp")
        Assert.Equal(800, f.Width)
        Assert.Equal(3, Control(Of TextBox)(f, "txt5").MaxLength)
        Assert.Equal({GetType(CondicionesUso.frmPrincipal)}, VentanasQueAbre(f, "cmdCondiciones_Click"))
        Assert.Equal({GetType(Panel1.frmSolicitar)}, VentanasQueAbre(f, "cmdSolicitar_Click"))
        Assert.Equal({GetType(Panel1.frmRecuperar)}, VentanasQueAbre(f, "cmdRecuperacion_Click"))
    End Sub

    ''' <summary>La clave de licencia se escribe en cuatro bloques de cifras y un sufijo en mayúsculas (ENT, COD, TRI).</summary>
    <Fact>
    Public Sub LaClaveSoloAdmiteCifrasYElSufijoVaEnMayusculas()
        Dim f As New Panel1.frm_Registro(conexion, "D", "P", "", tamaño, "esp")
        Dim tecla As New KeyPressEventArgs("a"c)
        Pulsar(f, "soloNumeros", tecla)
        Assert.Equal(ChrW(0), tecla.KeyChar)
        tecla = New KeyPressEventArgs("7"c)
        Pulsar(f, "soloNumeros", tecla)
        Assert.Equal("7"c, tecla.KeyChar)
        Control(Of TextBox)(f, "txt5").Text = "ent"
        Assert.Equal("ENT", Control(Of TextBox)(f, "txt5").Text)
    End Sub

    ''' <summary>El registro (frm_RegistroAZ, al que pasa frm_Registro) y la recuperación preguntan al servidor de
    ''' licencias, que aquí siempre rechaza: la ventana sigue abierta sin resultado; Salir cancela.</summary>
    <Fact>
    Public Sub ElServidorDeLicenciasRechazaRegistroYRecuperacion()
        Dim registro As New msCounter.frm_RegistroAZ(conexion, "D", "P", "", tamaño, "esp", True)
        Dim recuperar As New Panel1.frmRecuperar(conexion, "D", "P", tamaño, "esp")
        Dim modales = CerrarModales()
        For Each f As Form In {registro, recuperar}
            f.Show()
            Control(Of TextBox)(f, "txtLicencia").Text = "123456123456123456123456ENT"
            Pulsar(f, If(f Is registro, "cmdRegistrar_Click", "cmdRecuperar_Click"))
            Assert.False(f.IsDisposed)
            Assert.Equal(DialogResult.None, f.DialogResult)
            Pulsar(f, "cmd_Salir_Click")
            Assert.Equal(DialogResult.Cancel, f.DialogResult)
        Next
        modales.Stop()
    End Sub

End Class
