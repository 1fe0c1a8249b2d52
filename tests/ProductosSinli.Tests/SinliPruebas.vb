Imports System.Reflection

''' <summary>Los documentos SINLI de 040_Productos, con las ventanas que abre PrincipalMantenimiento (035).</summary>
Public Class SinliPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly tamaño As New Utilidades.Redimensionar(conexion, "C", "1")
    Private ReadOnly colores As New Utilidades.Colorear(conexion, "C", "1", "Productos")
    Private ventana As Form

    Public Sub Dispose() Implements IDisposable.Dispose
        If ventana IsNot Nothing Then ventana.Close()
        conexion.Close()
    End Sub

    ''' <summary>Un aviso LIBMOD cuyo ISBN tiene un producto es una cancelación con su código; otro, nuevo sin código.</summary>
    <Fact>
    Public Sub J3_LeerLibmodCruzaCadaIsbnConLosProductos()
        Ejecutar(conexion, "INSERT INTO productos (scli, snombr, isbn) VALUES ('L7', 'El Quijote', '9788420412146')")
        Dim fichero = IO.Path.Combine(Carpeta(), "libmod.txt")
        IO.File.WriteAllLines(fichero, {
            "LMP".PadRight(49) & "20180115",
            ("LIH1" & New String(" "c, 8) & "Distribuidora".PadRight(30) & "20180101" & "20180115"),
            ("LMPL" & "20180110" & "9788420412146").PadRight(117),
            ("LMPL" & "20180111" & "9780000000002").PadRight(117)})
        Dim lector As New Productos.frmImportarLibmod(conexion, New Utilidades.ConexionBD(conexion), tamaño, colores, Nothing)
        ventana = lector
        lector.Show()
        Control(Of TextBox)(lector, "txtRuta").Text = fichero
        Pulsar(lector, "ReadButton_Click")
        Dim filas = Control(Of DataGridView)(lector, "dgvAvisos").Rows
        Assert.Equal({"Cancelación", "9788420412146", "10/01/2018", "L7", "El Quijote"}, filas(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray())
        Assert.Equal("Nuevo sin código ni posibles", CStr(filas(1).Cells(0).Value))
    End Sub
End Class
