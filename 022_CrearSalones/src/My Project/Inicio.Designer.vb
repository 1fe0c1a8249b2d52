' Cadenas ocultas: el fichero de recursos Inicio (My.Resources.Inicio.CadenaNN) no está en el repositorio. Estos
' accesores están escritos para que el código compile y devuelven ""; sus valores no se suministran ni se descifran.
' Sin ellos no funcionan el arranque propio sin conexión (New(): base de configuración e idioma) ni la elección de
' otra base (seleccionarBD); con la conexión que recibe, la ventana no traduce cuando el idioma es "".
Namespace My.Resources
    Friend Module Inicio
        Friend ReadOnly Property Cadena1 As String = ""
        Friend ReadOnly Property Cadena55 As String = ""
        Friend ReadOnly Property Cadena56 As String = ""
        Friend ReadOnly Property Cadena62 As String = ""
        Friend ReadOnly Property Cadena64 As String = ""
        Friend ReadOnly Property Cadena68 As String = ""
        Friend ReadOnly Property Cadena69 As String = ""
        Friend ReadOnly Property Cadena75 As String = ""
        Friend ReadOnly Property Cadena76 As String = ""
        Friend ReadOnly Property Cadena77 As String = ""
        Friend ReadOnly Property Cadena78 As String = ""
        Friend ReadOnly Property Cadena97 As String = ""
        Friend ReadOnly Property Cadena100 As String = ""
        Friend ReadOnly Property Cadena155 As String = ""
    End Module
End Namespace
