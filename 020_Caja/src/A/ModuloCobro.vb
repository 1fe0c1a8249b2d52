' Holds an invoice-to-collect string and a seller string that outside callers can read but cannot
' set through these properties.
Imports Caja
Namespace Global.A
Partial Module ModuloCobro
    Partial Friend Class DatosCobro
        Private _facturaACobrar As String
        Private _vendedor As String
        ''' <summary>
        ''' Returns the backing field as stored, which is Nothing until something assigns it.
        ''' </summary>
        Public ReadOnly Property FacturaACobrar() As String
            Get
                Return _facturaACobrar
            End Get
        End Property
        Public ReadOnly Property Vendedor() As String
            Get
                Return _vendedor
            End Get
        End Property
    End Class
End Module
End Namespace
