''' <summary>
''' Nested data classes: DocumentoElectronico holds one Cabecera, whose five string properties carry
''' the fields of a baja.
''' </summary>
Public Class BajaPeru

    Public Class DocumentoElectronico
        Public Property cabecera As Cabecera
    End Class

    Public Class Cabecera
        Public Property fecGeneracion As String
        Public Property fecComunicacion As String
        Public Property tipDocBaja As String
        Public Property numDocBaja As String
        Public Property desMotivoBaja As String
    End Class
End Class
