' Buscar.Productos y Recuperar.Productos: los diálogos que abren los botones Buscar y Recuperar de la ficha.
' Leen los productos de la rejilla de la ficha (prod) y devuelven "código;nombre" del
' elegido, o "nulo".

Namespace Buscar
    Public Class Productos
        Public Function Buscar(ByVal cn As OleDbConnection) As String
            Return ListaProductos.Elegir(cn, "SELECT codigo, nombre FROM prod ORDER BY nombre", "Buscar producto")
        End Function
    End Class

    ''' <summary>Productos textiles genéricos: devuelve "código|nombre", o "%" si no se elige ninguno.</summary>
    Public Class ProductosTextilGenerico
        Public Function Buscar(ByVal cn As OleDbConnection) As String
            Return ListaProductos.Elegir(cn, "SELECT cod_producto, nombre FROM ProductosGenericos ORDER BY nombre", "Buscar producto", "|", "%")
        End Function
    End Class

    ''' <summary>Productos por talla y color: devuelve "código|nombre", o "%" si no se elige ninguno.</summary>
    Public Class ProductosTextil_TallaColor
        Public Function Buscar(ByVal cn As OleDbConnection) As String
            Return ListaProductos.Elegir(cn, "SELECT codigo, nombre FROM prod WHERE esGenerico = 0 ORDER BY nombre", "Buscar producto", "|", "%")
        End Function
    End Class
End Namespace

Namespace Recuperar
    Public Class Productos
        ''' <summary>Lista los productos borrados; el elegido vuelve a quedar sin borrar.</summary>
        Public Function Recuperar(ByVal cn As OleDbConnection) As String
            Dim datos = ListaProductos.Elegir(cn, "SELECT codigo, nombre FROM prod WHERE Borrado <> 0 ORDER BY nombre", "Recuperar producto")
            If datos <> "nulo" Then
                Using orden As New OleDbCommand("UPDATE prod SET Borrado = 0 WHERE codigo = ?", cn)
                    orden.Parameters.AddWithValue("@id", Split(datos, ";")(0))
                    orden.ExecuteNonQuery()
                End Using
            End If
            Return datos
        End Function
    End Class
End Namespace

Friend Module ListaProductos
    ''' <summary>Muestra las filas de la consulta (id, código) y devuelve "id;código" de la elegida, o "nulo".</summary>
    Function Elegir(ByVal cn As OleDbConnection, ByVal sql As String, ByVal titulo As String, Optional ByVal separador As String = ";", Optional ByVal ninguno As String = "nulo") As String
        Dim tabla As New DataTable
        Using adaptador As New OleDbDataAdapter(sql, cn)
            adaptador.Fill(tabla)
        End Using
        Using f As New Form With {.Text = titulo, .Width = 500, .Height = 400, .StartPosition = FormStartPosition.CenterParent}
            Dim rejilla As New DataGridView With {.Dock = DockStyle.Fill, .DataSource = tabla, .ReadOnly = True, .AllowUserToAddRows = False,
                                                  .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
            Dim aceptar As New Button With {.Text = "Aceptar", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
            f.Controls.Add(rejilla)
            f.Controls.Add(aceptar)
            f.AcceptButton = aceptar
            If f.ShowDialog() = DialogResult.OK AndAlso rejilla.CurrentRow IsNot Nothing Then
                Return rejilla.CurrentRow.Cells(0).Value.ToString & separador & rejilla.CurrentRow.Cells(1).Value.ToString
            End If
        End Using
        Return ninguno
    End Function
End Module
