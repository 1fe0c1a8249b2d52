''' <summary>Los trabajos de 053_Impresoras.CajonMonedas: los códigos llegan al sustituto de la impresora.</summary>
Public Class CajonMonedasPruebas
    Implements IDisposable

    ''' <summary>
    ''' A temporary file stands in for the printer. Its path is published in ARCHIVO_IMPRESORA for
    ''' each test and removed, with the file, in Dispose.
    ''' </summary>
    Private ReadOnly archivo As String = Path.GetTempFileName()

    Public Sub New()
        Environment.SetEnvironmentVariable("ARCHIVO_IMPRESORA", archivo)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("ARCHIVO_IMPRESORA", Nothing)
        File.Delete(archivo)
    End Sub

    Private Function Enviado() As Integer()
        Return File.ReadAllBytes(archivo).Select(Function(b) CInt(b)).ToArray()
    End Function

    <Fact>
    Public Sub SecuenciaPorUsbRellenaConCeros()
        ' The single argument "27|112|0" is split at "|" into three codes, and the bytes sent are
        ' padded with zeros to five: 27, 112, 0, 0, 0.
        Call New Impresoras.CajonMonedas().Abrir("Caja", "27|112|0", "usb001")
        Assert.Equal({27, 112, 0, 0, 0}, Enviado())
    End Sub

    <Fact>
    Public Sub CincoCodigosRedondeados()
        ' Five separate codes are sent as given, and 55.6 is rounded to 56.
        Call New Impresoras.CajonMonedas().Abrir("Caja", "LPT1", "27", "112", "48", "55.6", "121")
        Assert.Equal({27, 112, 48, 56, 121}, Enviado())
    End Sub
End Class
