' Miembros de FuncionesComunes (007) que llaman los mantenimientos y las cajas y no estaban en su fichero.
Partial Public Module FuncionesComunes
    ''' <summary>VeriFactu: un impuesto vale si está en la tabla Impuestos; con avisar, además lo dice cuando no está.</summary>
    Public Function ComprobarImpuesto(ByVal conex As Global.Utilidades.ConexionBD, ByVal impuesto As Double, ByVal avisar As Boolean) As Boolean
        Dim dr As DataTableReader = conex.ConsultaBD_DataTableReader("SELECT Impuesto FROM Impuestos WHERE Impuesto = ?", impuesto)
        Dim existe As Boolean = dr.Read
        dr.Close()
        If Not existe AndAlso avisar Then MsgBox("No se ha encontrado el valor de impuesto " & impuesto & ".", MsgBoxStyle.Information)
        Return existe
    End Function
End Module
