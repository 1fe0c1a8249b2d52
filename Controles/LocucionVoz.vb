Namespace LocucionVoz
    ''' <summary>
    ''' Voz de los controles de locución: entrega el texto a espeak-ng (Debian), en español. Si la variable de
    ''' entorno LOCUCION_WAV nombra un fichero, espeak-ng escribe allí el audio en vez de hablar por el altavoz.
    ''' </summary>
    Public Class clsLocucion
        Public Shared Function Hablar(texto As String) As Process
            If String.IsNullOrWhiteSpace(texto) Then Return Nothing
            Dim wav As String = Environment.GetEnvironmentVariable("LOCUCION_WAV")
            Dim inicio As New ProcessStartInfo("espeak-ng", "-v es --stdin" & If(String.IsNullOrEmpty(wav), "", " -w """ & wav & """")) With {
                .UseShellExecute = False, .RedirectStandardInput = True, .CreateNoWindow = True}
            Dim proceso As Process = Process.Start(inicio)
            proceso.StandardInput.WriteLine(texto)
            proceso.StandardInput.Close()
            Return proceso
        End Function
    End Class

    ''' <summary>
    ''' Botón de locución: al pulsarlo dice en voz alta el texto de ayuda AudiosBotonAyuda. IdAudio, AudiosNomPrograma
    ''' y AudiosTipoProgramaAyuda nombran la grabación del programa, que no se entrega con el código.
    ''' </summary>
    Public Class LocucionVoz
        Inherits UserControl

        Protected WithEvents Boton As New Button With {.Dock = DockStyle.Fill, .Text = "♪", .FlatStyle = FlatStyle.Flat}

        Public Property AudiosBotonAyuda As String = ""
        Public Property AudiosNomPrograma As String = ""
        Public Property AudiosTipoProgramaAyuda As String = ""
        Public Property IdAudio As String = ""
        Public Property CambiarTextoBoton As String = ""

        Public Sub New()
            Boton.FlatAppearance.BorderSize = 0
            Controls.Add(Boton)
            Size = New Size(30, 30)
        End Sub

        Public Property ColorFondoBoton As Color
            Get
                Return Boton.BackColor
            End Get
            Set(value As Color)
                Boton.BackColor = value
            End Set
        End Property

        ''' <summary>Lo que el botón dice al pulsarlo.</summary>
        Protected Overridable ReadOnly Property TextoLocucion As String
            Get
                Return AudiosBotonAyuda
            End Get
        End Property

        Private Sub Boton_Click(sender As Object, e As EventArgs) Handles Boton.Click
            clsLocucion.Hablar(TextoLocucion)
        End Sub
    End Class

    ''' <summary>El botón de locución en pequeño.</summary>
    Public Class LocucionVozMini
        Inherits LocucionVoz
        Public Sub New()
            Size = New Size(20, 20)
        End Sub
    End Class

    ''' <summary>Botón de locución que lee en voz alta su Text (el texto que el formulario le da a leer).</summary>
    Public Class LocucionVozTexto
        Inherits LocucionVoz
        Protected Overrides ReadOnly Property TextoLocucion As String
            Get
                Return Text
            End Get
        End Property
    End Class

    ''' <summary>LocucionVozTexto en pequeño.</summary>
    Public Class LocucionVozMiniTexto
        Inherits LocucionVozTexto
        Public Sub New()
            Size = New Size(20, 20)
        End Sub
    End Class
End Namespace
