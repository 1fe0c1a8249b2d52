' Los números de esta ventana (visibilidad de las ayudas al pasar el ratón, estado de ventana y grabar el tamaño) se
' leen de un bloque incrustado que no está en el repositorio: los datos están ocultos y no se dan. Este accesor sólo
' existe para que el código compile y devuelve siempre 0; no descifra nada.
Namespace Global.EmbeddedResources
    Public NotInheritable Class EmbeddedData
        Public Shared Function ReadInt32At(ByVal offset As Integer) As Integer
            Return 0
        End Function
    End Class
End Namespace
