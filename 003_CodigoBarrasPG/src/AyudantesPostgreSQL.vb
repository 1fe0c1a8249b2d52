Imports Npgsql

''' <summary>
''' Lo que 003 (y 004, que la usa) pide a la ConexionBD de PostgreSQL: el constructor de tres argumentos y
''' Update_BD_Local de tres, que devuelve los registros cambiados. Campos_Valores es ya la lista SET (004 la empieza a
''' veces con una coma).
''' </summary>
Partial Public Class ConexionBD
    Public Sub New(ByVal Conexion As NpgsqlConnection, ByVal idCliente As Long, ByVal tienda As Integer)
        Me.New(Conexion)
    End Sub

    Public Function Update_BD_Local(ByVal Tabla As String, ByVal Campos_Valores As String, ByVal tienda As String) As Integer
        Campos_Valores = Campos_Valores.TrimStart(" "c, ","c)
        If tienda.Length = 0 Then Return GrabacionBD("update " & Tabla & " set " & Campos_Valores)
        Using orden As New NpgsqlCommand("update " & Tabla & " set " & Campos_Valores & ", tienda = @tienda", _conexion)
            orden.Parameters.AddWithValue("tienda", tienda)
            Return orden.ExecuteNonQuery()
        End Using
    End Function
End Class

''' <summary>La traducción de los textos de un formulario (tabla Idiomas: Español -> Valor) sobre PostgreSQL.</summary>
Public Class Idiomas
    Private cbd As ConexionBD

    Sub TraducirFormulario(Conexion As NpgsqlConnection, ByRef form As Form)
        cbd = New ConexionBD(Conexion)
        TraducirHijos(form)
    End Sub

    Private Sub TraducirHijos(c As Control)
        For Each hijo As Control In c.Controls
            If hijo.HasChildren Then TraducirHijos(hijo)
            If hijo.Text.Length > 0 Then
                Using orden As New NpgsqlCommand("select valor from idiomas where español = @texto", cbd._conexion)
                    orden.Parameters.AddWithValue("texto", hijo.Text)
                    Dim valor As Object = orden.ExecuteScalar()
                    If valor IsNot Nothing AndAlso Not IsDBNull(valor) Then hijo.Text = valor
                End Using
            End If
        Next
    End Sub
End Class

''' <summary>
''' El redimensionado de 012 con la conexión de PostgreSQL: escala la ventana y sus controles; el tamaño no se guarda
''' (la tabla Pantallas de 012 es de la base OleDb).
''' </summary>
Public Class Redimensionar
    Inherits Utilidades.Redimensionar

    Sub New(Conexion As NpgsqlConnection, disco As String, proc As String)
        MyBase.New(Nothing, disco, proc)
    End Sub

    ''' <summary>Sin la tabla Pantallas, el tamaño es el área de trabajo de la pantalla (como con ancho y alto nulos en 012).</summary>
    Shadows Sub ObtenerDimensiones(ByRef ancho As Integer, ByRef alto As Integer)
        ancho = Screen.PrimaryScreen.WorkingArea.Width
        alto = Screen.PrimaryScreen.WorkingArea.Height
    End Sub
End Class

''' <summary>
''' Textos ocultos de 003 (Cadenas.Obtener(n), LETRERO_MENU(n)): sus datos no están en el repositorio ni se entregan;
''' devuelven "" para que el código compile. Nada se descifra.
''' </summary>
Friend Class Cadenas
    Friend Shared Function Obtener(n As Integer) As String
        Return ""
    End Function
End Class

Friend Module TextosOcultos
    Friend Function LETRERO_MENU(n As Integer) As String
        Return ""
    End Function
End Module
