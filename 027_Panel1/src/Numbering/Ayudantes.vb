''' <summary>Las piezas con que 027 compone sus claves (Colorear), el código de producto y el rótulo de espera,
''' y con que los diseñadores toman sus imágenes: unir cadenas y convertir lo leído de los recursos.</summary>
Namespace Numbering
Friend NotInheritable Class KeyBuilder
    Friend Shared Function Concat(ByVal a As String, ByVal b As String, ByVal c As String) As String
        Return a & b & c
    End Function

    Friend Shared Function Build(ByVal a As String, ByVal b As String, ByVal c As String) As String
        Return Concat(a, b, c)
    End Function
End Class

Friend NotInheritable Class PathHelper
    Friend Shared Function Concat(ByVal a As String, ByVal b As String) As String
        Return a & b
    End Function
End Class

Friend NotInheritable Class ImageConverter
    Friend Shared Function ToImage(ByVal recurso As Object) As Image
        Return CType(recurso, Image)
    End Function
End Class

Friend NotInheritable Class IconConverter
    Friend Shared Function ToIcon(ByVal recurso As Object) As Icon
        Return CType(recurso, Icon)
    End Function
End Class

''' <summary>El tipo cuyos recursos lee el diseñador de frmEspera.</summary>
Friend NotInheritable Class FormResources
    Friend Shared Function GetTypeHandle() As RuntimeTypeHandle
        Return GetType(Panel1.frmEspera).TypeHandle
    End Function
End Class

Friend NotInheritable Class ConstantesCommon
    ''' <summary>Días que se desplaza la fecha guardada del último número (DocumentNumbering.GenerateNumber). Su valor
    ''' no está en el repositorio: con 0 el número se forma siempre con la fecha de hoy.</summary>
    Friend Const Fecha_ultimo_num As Integer = 0
End Class
End Namespace
