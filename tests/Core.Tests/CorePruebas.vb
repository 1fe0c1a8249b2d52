''' <summary>
''' Sin pruebas: Core (033) sólo trae los globales de un programa que no está (nada los usa) y tres funciones cuyos textos
''' y números están ocultos (StringTable, ConstantTable): ningún trabajo se puede comprobar más allá de su "" y su 0.
''' </summary>
Public Class CorePruebas
End Class
