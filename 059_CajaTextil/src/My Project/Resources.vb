' Los recursos de la caja textil. El sonido de código no encontrado (Alarm10.wav) no está en el repositorio: es un
' WAV de silencio de un cuarto de segundo, para que el aviso se pueda reproducir.
Namespace My.Resources
    Friend Module Resources
        Friend ReadOnly Property Alarm10 As IO.Stream
            Get
                Dim muestras As Integer = 2000
                Dim flujo As New IO.MemoryStream
                Dim w As New IO.BinaryWriter(flujo)
                w.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + muestras)
                w.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt ")) : w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1))
                w.Write(8000) : w.Write(8000) : w.Write(CShort(1)) : w.Write(CShort(8))
                w.Write(Text.Encoding.ASCII.GetBytes("data")) : w.Write(muestras)
                w.Write(Enumerable.Repeat(CByte(128), muestras).ToArray())
                flujo.Position = 0
                Return flujo
            End Get
        End Property
    End Module
End Namespace
