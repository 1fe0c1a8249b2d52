''' <summary>Las ventanas de condiciones de 021 sobre la base de prueba, como las abre 027 (frm_Registro.cmdCondiciones_Click)
''' o como arrancan solas.</summary>
Public Class CondicionesUsoPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()

    ' Con la fila de Pantallas del equipo las ventanas toman ese tamaño (sin ella quedarían en 0×0).
    Public Sub New()
        Ejecutar(conexion, "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('DP', 640, 480)")
        Ejecutar(conexion, "INSERT INTO Idiomas (Español, Valor) VALUES ('CONDICIONES DE MANTENIMIENTO', 'MAINTENANCE TERMS'), ('CONDICIONES DE USO', 'TERMS OF USE')")
    End Sub

    ' Pulsa Salir (el manejador de cmd_Salir) y comprueba que la ventana se cierra.
    Private Shared Sub SalirCierra(f As Form, Optional manejador As String = "cmd_Salir_Click")
        Pulsar(f, manejador)
        Assert.True(f.IsDisposed)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        conexion.Close()
    End Sub

    <Fact>
    Public Sub CondicionesTpvComoLasAbre027()
        Dim f As New frmPrincipalTPV(conexion, "D", "P", New Utilidades.Redimensionar(conexion, "D", "P"), "ES")
        f.Show()
        Assert.Equal(640, f.Width)
        Assert.NotNull(Control(Of Control)(f, "SeparacionH1"))
        Pulsar(f, "Label1_Click")
        Assert.Equal("CondicionesUso", Control(Of Control)(f, "lblDll").Text)
        SalirCierra(f)
    End Sub

    <Fact>
    Public Sub CondicionesGenericasComoLasAbre027()
        Dim f As New frmPrincipal(conexion, "D", "P", New Utilidades.Redimensionar(conexion, "D", "P"), "ES")
        f.Show()
        Assert.Equal(480, f.Height)
        SalirCierra(f, "Salir")
    End Sub

    <Fact>
    Public Sub CondicionesTpvNet_TraduceYEsUnaSola()
        Dim f = FrmPrincipalTpv.Instance(conexion, "D", "P", "ENG")
        f.Show()
        Assert.Equal("MAINTENANCE TERMS", Control(Of Control)(f, "Label32").Text)
        Assert.StartsWith("EN EL PRECIO", Control(Of Control)(f, "Label28").Text)
        Assert.Same(f, FrmPrincipalTpv.Instance(conexion, "D", "P", "ES"))
        SalirCierra(f)
    End Sub

    <Fact>
    Public Sub CondicionesClub_EnEspañolNoSeTraducen()
        Dim f As New frmPrincipalPellarix(conexion, "D", "P", "ES")
        f.Show()
        Assert.Equal("CONDICIONES DE USO", Control(Of Control)(f, "Label32").Text)
        SalirCierra(f)
    End Sub

    ''' <summary>Sin argumentos: el equipo sale de TBLEQUIPO en datosApp\INFORMES.MDB, la base se elige en el diálogo de
    ''' ficheros, y de esa base se leen el idioma (CFGDatosGestion) y el tamaño del equipo (Pantallas).</summary>
    <Fact>
    Public Sub ArranqueSolo_TomaElEquipoYLaBaseElegida()
        Using informes As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\Programa\datosApp\INFORMES.MDB")
            informes.Open()
            Ejecutar(informes, "CREATE TABLE TBLEQUIPO (DISCO TEXT, PROCESADOR TEXT); INSERT INTO TBLEQUIPO VALUES ('D2', 'P2')")
        End Using
        Ejecutar(conexion, "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('D2P2', 600, 400)")
        Ejecutar(conexion, "INSERT INTO CFGDatosGestion (Idioma) VALUES ('ENG')")
        Dim elegir = ElegirFichero(conexion.DataSource)
        Dim f As New frmPrincipal()
        elegir.Stop()
        f.Show()
        Assert.Equal(600, f.Width)
        Assert.Equal(400, f.Height)
        SalirCierra(f, "Salir")
        ' Con el diálogo cancelado no hay base que leer: la ventana se cierra al abrirse.
        elegir = ElegirFichero(Nothing)
        Dim sinBase As New frmPrincipal()
        elegir.Stop()
        sinBase.Show()
        Assert.True(sinBase.IsDisposed)
    End Sub

    ' Escribe la ruta en el diálogo de ficheros modal y pulsa Abrir (sin ruta, pulsa Cancelar).
    Private Shared Function ElegirFichero(ruta As String) As Timer
        Dim temporizador As New Timer With {.Interval = 300}
        AddHandler temporizador.Tick,
            Sub()
                For Each dialogo In Application.OpenForms.Cast(Of Form)().Where(Function(v) v.Modal).ToList()
                    temporizador.Stop()
                    If ruta Is Nothing Then CType(dialogo.CancelButton, Button).PerformClick() : Continue For
                    Dim combo = Todos(dialogo).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                    combo.Text = ruta
                    CType(dialogo.AcceptButton, Button).PerformClick()
                Next
            End Sub
        temporizador.Start()
        Return temporizador
    End Function

    Private Shared Function Todos(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(h) {h}.Concat(Todos(h)))
    End Function
End Class
