''' <summary>
''' Nombres de las ediciones del programa con los que ComprobacionesCaja compara tipo_programa
''' (el nombre de la base de datos en mayúsculas). El repositorio no trae su definición: cada
''' valor es el propio nombre de la edición en mayúsculas.
''' </summary>
Public Module c
    Public Const prinofen As String = "PRINOFEN"
    Public Const modulo_bares As String = "MODULO_BARES"
    Public Const sotos As String = "SOTOS"
    Public Const sotos11 As String = "SOTOS11"
    Public Const FdV_modulo_playas As String = "FDV_MODULO_PLAYAS"
    Public Const discjokey As String = "DISCJOKEY"
    Public Const talvador As String = "TALVADOR"
    Public Const del_sol_11 As String = "DEL_SOL_11"
    Public Const pelnorix As String = "PELNORIX"
    Public Const tpAcademias As String = "ACADEMIAS"
    Public Const tpTaltevik As String = "TALTEVIK"
End Module

''' <summary>
''' Valor de la columna TABLA de Fichas: a qué pantalla pertenece la ficha.
''' </summary>
Public Enum Eleccion
    CAJA
End Enum
