''' <summary>
''' Lo que llaman además en esta ventana de espera las partes que colorean y miden con otras clases: 023, 041 y 047 con
''' Utilidades.Colorear y Utilidades.Redimensionar, 008 con el Colorear y el Redimensionar de PostgreSQL (003); 023 y
''' 047 con un séptimo argumento. Y el cierre con el nombre de cada una (CerrarVentana de 023, Cerrar de 008, CerrarEspera
''' de 047).
''' </summary>
Partial Public Class frmEspera
    Public Sub New(ByVal con As Object, ByVal posicion As Point, ByVal tamaño As Size, ByVal _col As Object, ByVal _tam As Object,
                   ByVal _idioma As String, Optional ByVal migracion As Boolean = False)
        _colorear = _col
        _redim = _tam
        Me._idioma = _idioma
        lanzarPrincipal(tamaño, posicion)
        ' La traducción de UtilidadesNet va sobre OleDb: con la conexión de PostgreSQL (008) quedan los textos del diseño.
        If TypeOf con Is OleDb.OleDbConnection Then traducir(con)
    End Sub

    ''' <summary>Cierra la espera (el nombre es el del código que la llama).</summary>
    Public Sub CerrarVentana()
        Me.Close()
    End Sub

    Public Sub Cerrar()
        Me.Close()
    End Sub

    Public Sub CerrarEspera()
        Me.Close()
    End Sub
End Class
