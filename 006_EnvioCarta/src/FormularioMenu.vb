''' <summary>
''' Lo común de las ventanas que abre el menú de frmPrincipal: reciben la conexión, el tamaño del menú, el disco y el
''' procesador, y se colorean y se ajustan a ese tamaño como frmPlantillas. Los campos van uno debajo de otro, con su
''' título delante, y los botones abajo.
''' </summary>
Public Class FormularioMenu
    Inherits Form

    Protected Cn As OleDbConnection
    Protected Conex As UtilidadesNet.ConexionNet
    Protected ancho As Double, alto As Double
    Protected disco_num As String, procesador As String
    Private ReadOnly campos As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoScroll = True, .Tag = "UserControl"}
    Private ReadOnly botones As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True, .FlowDirection = FlowDirection.RightToLeft, .Tag = "UserControl"}

    Protected Sub New(conexion As OleDbConnection, ancho As Double, alto As Double, disco As String, proc As String)
        Cn = conexion
        Conex = New UtilidadesNet.ConexionNet(conexion)
        Me.ancho = ancho
        Me.alto = alto
        disco_num = disco
        procesador = proc
        StartPosition = FormStartPosition.CenterScreen
        campos.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        campos.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        Controls.Add(campos)
        Controls.Add(botones)
    End Sub

    ''' <summary>Al final del constructor de cada ventana, con sus controles ya puestos.</summary>
    Protected Sub Preparar()
        Dim colorear As New UtilidadesNet.ColorearNet(Cn, disco_num, procesador, Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString)
        colorear.ColorearFormulario(Me)
        Dim tamaño As New UtilidadesNet.RedimensionarNet(Cn, disco_num, procesador)
        tamaño.CambiarTamaño(Me, Width, Height, ancho, alto, False)
    End Sub

    Protected Function Campo(Of T As Control)(titulo As String, control As T) As T
        campos.Controls.Add(New Label With {.Text = titulo, .AutoSize = True, .Anchor = AnchorStyles.Left Or AnchorStyles.Top})
        control.Dock = DockStyle.Fill
        campos.Controls.Add(control)
        Return control
    End Function

    Protected Function Boton(texto As String, pulsar As EventHandler) As Button
        Dim nuevo As New Button With {.Text = texto, .AutoSize = True}
        AddHandler nuevo.Click, pulsar
        botones.Controls.Add(nuevo)
        Return nuevo
    End Function

    ''' <summary>Las plantillas guardadas por frmPlantillas, por nombre.</summary>
    Protected Sub CargarPlantillas(lista As ListBox)
        lista.Items.Clear()
        Dim lector As DataTableReader = Conex.ConsultaBD_DataTableReader("SELECT NOMBRE_PLANTILLA FROM PLANTILLAS_CONFIGURACION ORDER BY NOMBRE_PLANTILLA")
        While lector.Read
            lista.Items.Add(lector("NOMBRE_PLANTILLA"))
        End While
        lector.Close()
    End Sub
End Class
