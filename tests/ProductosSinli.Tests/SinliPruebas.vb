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

    ''' <summary>Un albarán ENVIO v08 se lee (su línea con un libro de Articulos queda pendiente) y se registra en Envios.</summary>
    <Fact>
    Public Sub J5_LeerYRegistrarUnEnvioDeUnLibroConocido()
        Ejecutar(conexion, "INSERT INTO Articulos (Codigo, Isbn, Tipo, Stock, Pres_siva) VALUES ('7', '9788420412146', 1, 2, 10)")
        Dim linea = ("LI" & New String(" "c, 8) & "9788420412146".PadRight(15) & New String(" "c, 13 + 15) & "El Quijote".PadRight(35) &
                     "00003" & "00000001000" & "00000001040" & "0000" & "0400" & "V" & "NET").PadRight(325)
        Dim fichero = IO.Path.Combine(Carpeta(), "envio.snl")
        IO.File.WriteAllLines(fichero, {
            New String(" "c, 10) & "EDICONDIST".PadRight(35) & "SINL" & "8",
            New String(" "c, 10) & "Distribuidora".PadRight(24) & "Libreria".PadRight(14) & "A-1".PadRight(14) & "20180110" &
                "30".PadRight(6) & "CARG".PadRight(8) & "NA".PadRight(4) & New String("0"c, 19) & "EUR" & "".PadRight(10),
            linea, "", "", ""})
        Dim lector As New Productos.frmImportarEnvio(conexion, New Utilidades.ConexionBD(conexion), "", False, tamaño, colores, Nothing)
        ventana = lector
        lector.Show()
        Dim leer = Control(Of Button)(lector, "btnLeer")
        Assert.True(leer.Right <= leer.Parent.ClientSize.Width, "Leer fuera de su panel")
        Control(Of TextBox)(lector, "txtRuta").Text = fichero
        Pulsar(lector, "ReadButton_Click")
        Dim filas = Control(Of DataGridView)(lector, "dgvEnvio").Rows
        Assert.True(1 = filas.Count, Control(Of Label)(lector, "lblResumen").Text)
        Assert.Equal({"No registrado", "9788420412146", "7"}, filas(0).Cells.Cast(Of DataGridViewCell).Take(3).Select(Function(c) CStr(c.Value)).ToArray())
        Assert.True(Control(Of Button)(lector, "btnImportar").Enabled)
        Pulsar(lector, "ImportButton_Click")
        Assert.Equal("Registrado", CStr(filas(0).Cells(0).Value))
        Assert.Equal("Distribuidora#A-1#20180110#3#CARG#V", CStr(Valor(conexion, "SELECT Observaciones FROM Envios WHERE [Envio#] = '7'")).Replace("[NUM ALB PROV]", ""))
    End Sub
End Class
