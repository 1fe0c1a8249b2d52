''' <summary>Consultas de la tabla de mascotas (Mascotas, columnas obnenor_*) que usa la ficha.</summary>
Public Module PetQueries

    ''' <summary>El código (obnenor_animal_id) si otra mascota, distinta de idActual, ya lo tiene; -1 si está libre.</summary>
    Public Function BuscarAnimal(ByVal conexion As Utilidades.ConexionBD, ByVal codigo As String, ByVal idActual As Long) As Long
        Dim lector = conexion.ConsultaBD_DataTableReader("SELECT obnenor_animal_id FROM Mascotas WHERE obnenor_animal_id = ? AND obnenor_animal_id <> ?", codigo, idActual)
        BuscarAnimal = If(lector IsNot Nothing AndAlso lector.Read(), CLng(lector(0)), -1)
        If lector IsNot Nothing Then lector.Close()
    End Function

    ''' <summary>Cómo se nombra la mascota en los avisos: su código y su nombre.</summary>
    Public Function EtiquetaAnimal(ByVal conexion As Utilidades.ConexionBD, ByVal id As Long) As String
        Dim lector = conexion.ConsultaBD_DataTableReader("SELECT obnenor_animal_id, obnenor_nombreAnimal FROM Mascotas WHERE obnenor_animal_id = ?", id)
        EtiquetaAnimal = If(lector IsNot Nothing AndAlso lector.Read(), lector(0) & " " & lector(1), "")
        If lector IsNot Nothing Then lector.Close()
    End Function

End Module
