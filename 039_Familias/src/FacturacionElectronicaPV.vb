' FacturacionElectronicaPV.ConexionNet y FuncionesComunes.ComprobarImpuesto, que 039 llama y no están en 065:
' comprueban que el porcentaje de impuesto existe en la tabla Impuestos.
Namespace Global.FacturacionElectronicaPV
    Public Class ConexionNet
        Inherits Global.UtilidadesNet.ConexionNet
        Public Sub New(ByVal conexion As OleDbConnection)
            MyBase.New(conexion)
        End Sub
    End Class

    Public Module FuncionesComunes
        ''' <summary>True si el impuesto existe; con avisar, además lo dice cuando no está.</summary>
        Public Function ComprobarImpuesto(ByVal conex As Global.UtilidadesNet.ConexionNet, ByVal impuesto As Double, ByVal avisar As Boolean) As Boolean
            Dim dr As DataTableReader = conex.ConsultaBD_DataTableReader("SELECT Impuesto FROM Impuestos WHERE Impuesto = ?", impuesto)
            Dim existe As Boolean = dr.Read
            dr.Close()
            If Not existe AndAlso avisar Then MsgBox("No se ha encontrado el valor de impuesto " & impuesto & ".", MsgBoxStyle.Information)
            Return existe
        End Function
    End Module
End Namespace
