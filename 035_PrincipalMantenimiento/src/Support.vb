' Support: los accesores con que este menú lee sus textos y números. Sus datos (un bloque cifrado) no están en el
' repositorio: están ocultos y no se dan, así que ReadString devuelve "" y ReadInt32 0, sin descifrar nada.
' KeyGenerator, ConnectionConfig y SessionState son las piezas sencillas que sus llamadas piden.
Namespace Global.Support
    Public NotInheritable Class StringBlobReader
        Public Shared Function ReadString(ByVal posicion As Integer) As String
            Return ""
        End Function
    End Class

    Public NotInheritable Class ByteBlobReader
        Public Shared Function ReadInt32(ByVal posicion As Integer) As Integer
            Return 0
        End Function
    End Class

    ''' <summary>Une dos textos (clave de disco y procesador, proveedor y fichero, carpeta y fichero de ayuda).</summary>
    Public NotInheritable Class KeyGenerator
        Public Shared Function Combine(ByVal primero As String, ByVal segundo As String) As String
            Return primero & segundo
        End Function
    End Class

    Public NotInheritable Class ConnectionConfig
        ''' <summary>La clave de colores del llamador: ensamblado, separador y tipo.</summary>
        Public Shared Function Combine(ByVal ensamblado As String, ByVal separador As String, ByVal tipo As String) As String
            Return ensamblado & separador & tipo
        End Function

        Public Shared Function BuildContext(ByVal ensamblado As String, ByVal separador As String, ByVal tipo As String) As String
            Return Combine(ensamblado, separador, tipo)
        End Function

        ''' <summary>Cadena de conexión: el proveedor seguido de la ruta del fichero en la carpeta dada.</summary>
        Public Shared Function GetConnectionString(ByVal proveedor As String, ByVal carpeta As String, ByVal fichero As String) As String
            Return proveedor & carpeta & fichero
        End Function
    End Class

    Public NotInheritable Class SessionState
        ''' <summary>Sin ventana abierta: al cerrarse el menú, Instance vuelve a crearlo.</summary>
        Public Shared ReadOnly Property DefaultInstance As Object
            Get
                Return Nothing
            End Get
        End Property
    End Class
End Namespace
