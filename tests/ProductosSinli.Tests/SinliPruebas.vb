' Drives four SINLI import windows of Productos (LIBMOD notices, ENVIO delivery notes, LIBROS
' catalogues and CAMPRE price changes) from file to database. Each test writes a fixed-width file,
' opens the window on a fresh database, types the path into txtRuta and raises the read handler.
' It then checks the statuses in the grid and, where the window has one, what the import or apply
' handler wrote to the tables. Every field is padded to a fixed width, so a field's position
' depends on the widths of all fields before it. The resize and colour helpers are shared by the
' window of each test, and that window is kept in ventana so Dispose closes it before the
' connection.
Imports System.Reflection

''' <summary>Los documentos SINLI de 040_Productos, con las ventanas que abre PrincipalMantenimiento (035).</summary>
Public Class SinliPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    ''' <summary>
    ''' Field initializers run in declaration order after conexion, so both helpers receive this
    ''' test's open database.
    ''' </summary>
    Private ReadOnly tamaño As New Utilidades.Redimensionar(conexion, "C", "1")
    Private ReadOnly colores As New Utilidades.Colorear(conexion, "C", "1", "Productos")
    ''' <summary>
    ''' Stays Nothing when a test fails before opening its window, which is why Dispose checks it.
    ''' </summary>
    Private ventana As Form

    Public Sub Dispose() Implements IDisposable.Dispose
        If ventana IsNot Nothing Then ventana.Close()
        conexion.Close()
    End Sub

    ''' <summary>Un aviso LIBMOD cuyo ISBN tiene un producto es una cancelación con su código; otro, nuevo sin código.</summary>
    <Fact>
    Public Sub LeerLibmodCruzaCadaIsbnConLosProductos()
        ' Only the first ISBN of the LIBMOD file is in productos, so the file gives one known
        ' notice and one unknown notice.
        Ejecutar(conexion, "INSERT INTO productos (scli, snombr, isbn) VALUES ('L7', 'El Quijote', '9788420412146')")
        Dim fichero = IO.Path.Combine(Carpeta(), "libmod.txt")
        ' The file has a header, a distributor line and two LMPL detail lines, each holding a
        ' yyyyMMdd date followed by the ISBN.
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
        ' The first row holds the status, the ISBN, the date as dd/MM/yyyy, and the product's scli
        ' and snombr.
        Assert.Equal({"Cancelación", "9788420412146", "10/01/2018", "L7", "El Quijote"}, filas(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray())
        Assert.Equal("Nuevo sin código ni posibles", CStr(filas(1).Cells(0).Value))

        ' Un aviso con fecha de 2020 en adelante en la cabecera también se lee.
        IO.File.WriteAllLines(fichero, {
            "LMP".PadRight(49) & "20240115",
            ("LIH1" & New String(" "c, 8) & "Distribuidora".PadRight(30) & "20240101" & "20240115"),
            ("LMPL" & "20240110" & "9788420412146").PadRight(117)})
        Using CerrarModales()
            Pulsar(lector, "ReadButton_Click")
        End Using
        ' filas still refers to the grid's row collection, so it now holds the rows from the
        ' second read.
        Assert.Equal({"Cancelación", "9788420412146", "10/01/2024"}, filas(0).Cells.Cast(Of DataGridViewCell).Take(3).Select(Function(c) CStr(c.Value)).ToArray())
    End Sub

    ''' <summary>Un albarán ENVIO v08 se lee (su línea con un libro de Articulos queda pendiente) y se registra en Envios:
    ''' el Stock suma las unidades y el precio con su descuento (8 - 10 %) queda como número en Envios y en Articulos, y con
    ''' su IVA (4 %) en Pres_civa.</summary>
    <Fact>
    Public Sub LeerYRegistrarUnEnvioDeUnLibroConocido()
        Ejecutar(conexion, "INSERT INTO Articulos (Codigo, Isbn, Tipo, Stock, Pres_siva) VALUES ('7', '9788420412146', 1, 2, 10)")
        ' The quantity 00003, the price 00000000800 read as 8.00, the discount 1000 read as 10 %
        ' and the VAT 0400 read as 4 % give Stock 2 + 3 = 5 and the net price 8 × 0.9 = 7.2
        ' asserted below.
        Dim linea = ("LI" & New String(" "c, 8) & "9788420412146".PadRight(15) & New String(" "c, 13 + 15) & "El Quijote".PadRight(35) &
                     "00003" & "00000000800" & "00000000832" & "1000" & "0400" & "V" & "NET").PadRight(325)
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
        ' The Leer button must fit within the client width of its parent panel.
        Assert.True(leer.Right <= leer.Parent.ClientSize.Width, "Leer fuera de su panel")
        Control(Of TextBox)(lector, "txtRuta").Text = fichero
        Pulsar(lector, "ReadButton_Click")
        Dim filas = Control(Of DataGridView)(lector, "dgvEnvio").Rows
        ' The summary label's text serves as the failure message, so a bad parse shows what the
        ' window reported.
        Assert.True(1 = filas.Count, Control(Of Label)(lector, "lblResumen").Text)
        ' The book is already in Articulos with code '7', so the row shows that code but is not
        ' registered yet.
        Assert.Equal({"No registrado", "9788420412146", "7"}, filas(0).Cells.Cast(Of DataGridViewCell).Take(3).Select(Function(c) CStr(c.Value)).ToArray())
        Assert.True(Control(Of Button)(lector, "btnImportar").Enabled)
        Pulsar(lector, "ImportButton_Click")
        Assert.Equal("Registrado", CStr(filas(0).Cells(0).Value))
        ' Observaciones joins fields of the header and the line with '#'; the provider note marker
        ' is stripped before comparing.
        Assert.Equal("Distribuidora#A-1#20180110#3#CARG#V", CStr(Valor(conexion, "SELECT Observaciones FROM Envios WHERE [Envio#] = '7'")).Replace("[NUM ALB PROV]", ""))
        Assert.Equal(5.0, CDbl(Valor(conexion, "SELECT Stock FROM Articulos WHERE Codigo = '7'")))
        ' Both tables hold the discounted price 7.2, and Envios has one row, so the sum is 14.4.
        Assert.Equal(14.4, CDbl(Valor(conexion, "SELECT a.Pres_siva + e.Pres_siva FROM Articulos a, Envios e")))
        ' 7.2 plus 4 % VAT is 7.488, which is stored rounded to 7.49.
        Assert.Equal(7.49, CDbl(Valor(conexion, "SELECT Pres_civa FROM Articulos WHERE Codigo = '7'")))
    End Sub

    ''' <summary>Un catálogo LIBROS v10 con un libro que ya está en Libros y otro nuevo: el primero se actualiza y el
    ''' segundo se da de alta con el código siguiente, su autor y su editorial.</summary>
    <Fact>
    Public Sub ImportarUnCatalogoLibrosActualizaYAñade()
        Ejecutar(conexion, "INSERT INTO Proveedores (codigo, NombreComercial, ComboBox) VALUES (3, 'Distribuidora', 'Distribuidora');
            INSERT INTO Secciones (codigo, Seccion, ComboBox) VALUES (2, 'Narrativa', 'Narrativa');
            INSERT INTO Libros (Codigo, Isbn13, Titulo, Pvp, Eliminado) VALUES (4, '9788420412146', 'El Quijote', 10, 0);
            INSERT INTO Pantallas (disco) VALUES ('C1')")
        ' libro lays each field over a 3718-character blank record at its offset with CopyTo. The
        ' ISBN goes in twice (offsets 2 and 18), and the date, price and VAT fields sit at fixed
        ' places.
        Dim libro = Function(isbn As String, titulo As String, autores As String, editorial As String, pvp As String)
                        Dim l = New String(" "c, 3718).ToCharArray()
                        For Each campo In {(2, isbn), (18, isbn), (48, titulo), (348, autores), (518, editorial), (611, "20180315"), (1144, pvp), (1158, "000400")}
                            campo.Item2.CopyTo(0, l, campo.Item1, campo.Item2.Length)
                        Next
                        Return New String(l)
                    End Function
        Dim fichero = IO.Path.Combine(Carpeta(), "libros.txt")
        ' Two header lines come before the book records, and the file ends with blank lines.
        IO.File.WriteAllLines(fichero, {New String(" "c, 16) & "1100", (New String(" "c, 16) & "3000 DIST").PadRight(180),
            libro("9788420412146", "El Quijote", "", "", "00002080"), libro("9780306406157", "Nuevo libro", "Cervantes Miguel", "Alfaguara", "00001995"), "", ""})
        Dim lector As New Productos.frmImportarSinli(conexion, New Utilidades.ConexionBD(conexion), "", True, tamaño, colores, Nothing)
        ventana = lector
        lector.Show()
        ' pnlFondo must fill the window's client area exactly.
        Assert.Equal(lector.ClientRectangle, Control(Of Panel)(lector, "pnlFondo").Bounds)
        Assert.True(Control(Of Label)(lector, "lblRuta").Left >= 0 AndAlso Control(Of Label)(lector, "lblTitulo").Left >= Control(Of Button)(lector, "btnMarca").Right, "Etiquetas fuera de su sitio")
        Control(Of TextBox)(lector, "txtRuta").Text = fichero
        Pulsar(lector, "LeerButton_Click")
        Dim filas = Control(Of DataGridView)(lector, "dgvLibros").Rows
        ' Statuses follow file order: the known ISBN will be updated and the new one is prepared.
        Assert.Equal({"Encontrado: será actualizado", "Preparado para Cysafen"}, filas.Cast(Of DataGridViewRow).Select(Function(f) CStr(f.Cells(0).Value)))
        Using CerrarModales()
            Pulsar(lector, "ImportarButton_Click")
        End Using
        ' 00002080 has two implicit decimals, so the updated Pvp is 20.80.
        Assert.Equal(20.8, CDbl(Valor(conexion, "SELECT Pvp FROM Libros WHERE Codigo = 4")))
        ' The new book takes code 5, the next after 4. Its Isbn10 is the ten-digit form of the 978
        ' EAN, 00001995 gives 19.95, and 000400 gives IVA 4.
        Assert.Equal("Nuevo libro", Valor(conexion, "SELECT Titulo FROM Libros WHERE Codigo = 5 AND Isbn10 = '0306406157' AND Pvp = 19.95 AND Iva = 4 AND Seccion = 2 AND Proveedor = 3"))
        ' The author field "Cervantes Miguel" yields surname Cervantes in Autores, and the
        ' publisher goes to Editoriales, both linked from the new book.
        Assert.Equal("Cervantes/Alfaguara", Valor(conexion, "SELECT a.Apellidos & '/' & e.Nombre FROM (Libros l INNER JOIN Autores a ON a.Codigo = l.Autor) INNER JOIN Editoriales e ON e.Codigo = l.Editorial WHERE l.Codigo = 5"))

        ' Un libro con ISBN y sin EAN, con eñe y tilde en el título (el catálogo va en ISO-8859-1), también se da de alta.
        Dim sinEan = libro("9788437604947", "Año de España", "", "", "00001000").Remove(2, 13).Insert(2, New String(" "c, 13))
        IO.File.WriteAllLines(fichero, {New String(" "c, 16) & "1100", (New String(" "c, 16) & "3000 DIST").PadRight(180), sinEan, "", ""}, Text.Encoding.GetEncoding(28591))
        Using CerrarModales()
            Pulsar(lector, "LeerButton_Click")
            Pulsar(lector, "ImportarButton_Click")
        End Using
        ' Code 6 follows the 5 given in the first import, and Isbn10 is derived from the remaining
        ' ISBN field.
        Assert.Equal("Año de España", Valor(conexion, "SELECT Titulo FROM Libros WHERE Codigo = 6 AND Isbn10 = '8437604947'"))
    End Sub

    ''' <summary>Un fichero CAMPRE v03 con el cambio de precio de un producto (por su ISBN) y de otro que no está: solo el
    ''' primero se ajusta, y al aplicar su precio sin IVA y su IVA quedan en Productos.</summary>
    <Fact>
    Public Sub AplicarUnCambioDePrecioCampre()
        ' Product 7 is stored with the ten-digit ISBN that the first detail line carries.
        Ejecutar(conexion, "INSERT INTO productos (codigo, nombre, isbn, [Precio sin Iva]) VALUES (7, 'El Quijote', '8420412147', 10); INSERT INTO Pantallas (disco) VALUES ('C1')")
        ' detalle builds a 127-character line: "d", the ISBN padded to 13, the price zero-padded
        ' to 15 digits with two implicit decimals, and the VAT 0000400, stored as 4.
        Dim detalle = Function(isbn As String, precio As String) ("d" & isbn.PadRight(13) & New String(" "c, 13 + 25) & precio.PadLeft(15, "0"c) &
                          New String("0"c, 15) & "0000400" & "Libro".PadRight(25) & "FCE").PadRight(127)
        Dim fichero = IO.Path.Combine(Carpeta(), "campre.txt")
        ' The ip line carries the currency after the date; it is EUR here and CLP in the last
        ' case.
        IO.File.WriteAllLines(fichero, {"coCAMPRE03".PadRight(50), "ipDIS20180110EUR".PadRight(50), detalle("8420412147", "1250"), detalle("8400000000", "900")})
        Dim lector As New Productos.frmImportarCampre(conexion, New Utilidades.ConexionBD(conexion), "", True, tamaño, colores, Nothing)
        ventana = lector
        lector.Show()
        Control(Of TextBox)(lector, "txtRuta").Text = fichero
        Pulsar(lector, "btnLeer_Click")
        Dim filas = Control(Of DataGridView)(lector, "dgvCambios").Rows
        ' 8420412147 matches product 7, and 8400000000 matches no product.
        Assert.Equal({"PRECIO AJUSTADO", "NO ENCONTRADO"}, filas.Cast(Of DataGridViewRow).Select(Function(f) CStr(f.Cells(0).Value)))
        Assert.Equal("7", CStr(filas(0).Cells("colCodigo").Value))
        Dim resumen = Control(Of Label)(lector, "lblResumen")
        Dim cerrar = Control(Of Button)(lector, "btnCerrar")
        ' The summary label must be tall enough for its wrapped text and must not overlap the
        ' close button.
        Assert.True(resumen.GetPreferredSize(New Drawing.Size(resumen.Width, 0)).Height <= resumen.Height AndAlso Not resumen.Bounds.IntersectsWith(cerrar.Bounds), resumen.Text)
        ' Aplicar's preferred width must fit within Cerrar's width.
        Assert.True(Control(Of Button)(lector, "btnAplicar").GetPreferredSize(Drawing.Size.Empty).Width <= cerrar.Width, "Aplicar encogido")
        Pulsar(lector, "btnAplicar_Click")
        Assert.Equal("AJUSTE APLICADO", CStr(filas(0).Cells(0).Value))
        ' 1250 with two implicit decimals is 12.50; applying also stores IVA 4 and sets
        ' modificado.
        Assert.Equal(12.5, CDbl(Valor(conexion, "SELECT [Precio sin Iva] FROM productos WHERE codigo = 7 AND iva = 4 AND modificado <> 0")))

        ' Un ISBN de 13 cifras encuentra su producto, y no el del ISBN siguiente de la misma editorial.
        Ejecutar(conexion, "INSERT INTO productos (codigo, nombre, isbn, [Precio sin Iva]) VALUES (8, 'Novela', '9788420412146', 10), (9, 'Otra', '9788420412153', 10)")
        IO.File.WriteAllLines(fichero, {"coCAMPRE03".PadRight(50), "ipDIS20180110EUR".PadRight(50), detalle("9788420412146", "1575")})
        Pulsar(lector, "btnLeer_Click")
        ' Reading again refills the same grid, so row 0 is now the single new line.
        Assert.Equal({"PRECIO AJUSTADO", "8"}, {CStr(filas(0).Cells(0).Value), CStr(filas(0).Cells("colCodigo").Value)})
        Pulsar(lector, "btnAplicar_Click")
        ' 1575 gives 15.75.
        Assert.Equal(15.75, CDbl(Valor(conexion, "SELECT [Precio sin Iva] FROM productos WHERE codigo = 8")))

        ' En pesos chilenos el importe, con sus dos decimales implícitos, se redondea al peso: 1234,56 da 1235.
        IO.File.WriteAllLines(fichero, {"coCAMPRE03".PadRight(50), "ipDIS20180110CLP".PadRight(50), detalle("8420412147", "123456")})
        Pulsar(lector, "btnLeer_Click")
        Pulsar(lector, "btnAplicar_Click")
        Assert.Equal(1235.0, CDbl(Valor(conexion, "SELECT [Precio sin Iva] FROM productos WHERE codigo = 7")))
    End Sub
End Class
