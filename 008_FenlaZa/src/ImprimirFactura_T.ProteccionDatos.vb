' Reads data-protection settings from the empresa table: one method reports whether the notice
' should be shown and the other returns its text, each running its own query through the shared
' connection and closing its reader.
Partial Public Class ImprimirFactura_T

    ''' <summary>
    ''' Both query methods use this connection without checking it, so it must be set before either
    ''' is called.
    ''' </summary>
    Private conexionBD As ConexionNet

    ' 03/09

    Public Function MostarTextoProteccionDatos() As Boolean
        Dim retorno As Boolean = False

        ' 20008
        ' sentencia
        Dim Sentencia As String = "SELECT mostrar_texto_proteccion_datos FROM empresa "

        ' consulta
        Dim DRDatos As DataTableReader
        DRDatos = conexionBD.ConsultaBD_DataTableReader(Sentencia)

        ' Only the first row is read; with no rows the default False is returned.
        If DRDatos.Read = True Then
            ' AndAlso skips CBool when the column is DBNull, so a null value yields False instead
            ' of throwing.
            retorno = Not IsDBNull(DRDatos("mostrar_texto_proteccion_datos")) AndAlso CBool(DRDatos("mostrar_texto_proteccion_datos"))
        End If

        ' devolver valores
        DRDatos.Close()

        Return retorno
    End Function

    ' 03/09

    Public Function ObtenerTextoProteccionDatos() As String
        Dim retorno As String = ""

        ' 20008
        ' sentencia
        Dim Sentencia As String = "SELECT texto_proteccion_datos FROM empresa "

        ' consulta
        Dim DRDatos As DataTableReader
        DRDatos = conexionBD.ConsultaBD_DataTableReader(Sentencia)

        If DRDatos.Read = True Then
            ' A null column or an empty table both give an empty string.
            retorno = IIf(IsDBNull(DRDatos("texto_proteccion_datos")), "", DRDatos("texto_proteccion_datos"))
        End If

        ' devolver valores
        DRDatos.Close()

        Return retorno
    End Function

End Class
