''' <summary>Los trabajos de 012_Utilidades sobre la base de prueba, por sus propias clases.</summary>
Public Class UtilidadesPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly bd As New Global.Utilidades.ConexionBD(conexion)

    Public Sub Dispose() Implements IDisposable.Dispose
        conexion.Close()
    End Sub

    <Fact>
    Public Sub GrabaYConsultaPorConexionBD()
        ' GrabacionBD returns the number of rows affected, here 2 for a two-row VALUES insert.
        Assert.Equal(2, bd.GrabacionBD("INSERT INTO Idiomas (Español, Valor) VALUES ('Sí', 'Yes'), ('No', 'No')"))
        Dim lector = bd.ConsultaBD_DataTableReader("SELECT Valor FROM Idiomas WHERE Español='Sí'")
        Assert.True(lector.Read())
        Assert.Equal("Yes", lector("Valor"))
        Assert.Equal(2, bd.ConsultaBD_DataTable("SELECT * FROM Idiomas").Rows.Count)
        ' Los errores se tragan: el llamador recibe Nothing o 0.
        Assert.Null(bd.ConsultaBD_DataTableReader("SELECT * FROM NoExiste"))
        Assert.Equal(0, bd.GrabacionBD("DELETE FROM NoExiste"))
    End Sub

    <Fact>
    Public Sub InsertaActualizaYBorraConLasFormasDeLosLlamadores()
        ' Insert_BD_Local accepts two value formats: field='value pairs each ended by @#, and
        ' plain comma-separated assignments. The quote inside d'Annunzio comes through intact, as
        ' checked below. A non-empty third argument is written to the tienda column.
        bd.Insert_BD_Local("generos", "Codigo='1@#Nombre='Poesía d'Annunzio@#datadeleted='0@#", "", False)
        bd.Insert_BD_Local("generos", "Codigo=2, Nombre='Ensayo', datadeleted=False", "T1", False)
        Assert.Equal("Poesía d'Annunzio", Valor(conexion, "SELECT Nombre FROM generos WHERE Codigo=1"))
        Assert.Equal("T1", Valor(conexion, "SELECT tienda FROM generos WHERE Codigo=2"))

        ' With an empty store and the condition in the fifth argument, Update_BD_Local returns the
        ' rows changed (1) and also fills TIMESTAMP. The two-argument call below takes a whole
        ' UPDATE statement instead.
        Assert.Equal(1, bd.Update_BD_Local("generos", "Nombre='Novela', datadeleted=-1", "", False, "Codigo=2"))
        Assert.Equal("Novela", Valor(conexion, "SELECT Nombre FROM generos WHERE Codigo=2"))
        Assert.NotEqual(0L, Valor(conexion, "SELECT datadeleted FROM generos WHERE Codigo=2"))
        Assert.NotNull(Valor(conexion, "SELECT TIMESTAMP FROM generos WHERE Codigo=2"))
        Assert.Equal(2, bd.Update_BD_Local("generos", "UPDATE generos SET datadeleted=0"))

        ' Delete_BD_Local takes the condition either as its second argument or, when the second is
        ' empty, as its fourth.
        bd.Delete_BD_Local("generos", "Codigo=1")
        bd.Delete_BD_Local("generos", "", False, "Codigo=2")
        Assert.Equal(0L, Valor(conexion, "SELECT COUNT(*) FROM generos"))
    End Sub

    ' con tienda, la actualización graba el valor en las filas de esa tienda y deja las de las otras.
    <Fact>
    Public Sub ActualizaSoloLasFilasDeLaTienda()
        ' Both rows share Codigo 2 and differ only in tienda. Updating with T1 changes one row, so
        ' ordered by tienda the names read Novela, then Ensayo.
        bd.Insert_BD_Local("generos", "Codigo=2, Nombre='Ensayo', datadeleted=False", "T1", False)
        bd.Insert_BD_Local("generos", "Codigo=2, Nombre='Ensayo', datadeleted=False", "T2", False)
        Assert.Equal(1, bd.Update_BD_Local("generos", "Nombre='Novela'", "T1", False, "Codigo=2"))
        Assert.Equal("Novela|Ensayo", Valor(conexion, "SELECT group_concat(Nombre, '|') FROM (SELECT Nombre FROM generos ORDER BY tienda)"))
    End Sub

    <Fact>
    Public Sub GuardaLaIncidencia()
        ' The incidence is stored in ADN_incidencias_sin_tratar with the type, employee code and
        ' free text given.
        bd.GenerarIncidencia("generos", "Codigo=1", "", "", "123", 7, "copia")
        Assert.Equal("copia", Valor(conexion, "SELECT TEXTO_LIBRE FROM ADN_incidencias_sin_tratar WHERE TIPO_INCIDENCIA='123' AND COD_EMPLEADO=7"))
    End Sub

    ''' <summary>
    ''' The form is named frmPrueba because Colorear is built with that name and the table checks
    ''' look it up. The controls sit in Panel1, which is f.Controls(0).
    ''' </summary>
    Private Shared Function Formulario(ParamArray controles As Control()) As Form
        Dim f As New Form With {.Name = "frmPrueba", .Width = 800, .Height = 600}
        Dim panel As New Panel With {.Name = "Panel1", .Width = 400, .Height = 300}
        panel.Controls.AddRange(controles)
        f.Controls.Add(panel)
        Return f
    End Function

    <Fact>
    Public Sub ColoreaElFormularioYAnotaSusTextos()
        ' Colours are stored as R_G_B text, so 10_20_30 becomes Color.FromArgb(10, 20, 30). The
        ' test expects Color_Padre on the panel, Color_Textbox on the text box, the two button
        ' colours on the button, and Color_Letra from Obtenercolorletra.
        Valor(conexion, "INSERT INTO Tconfig (id_config, Color_Padre, Color_Hijo, Color_Textbox, Color_Letra, Color_FondoBoton, Color_Letra_Boton) VALUES (1, '10_20_30', '40_50_60', '70_80_90', '1_2_3', '4_5_6', '7_8_9')")
        Dim texto As New TextBox With {.Name = "txtNombre"}
        Dim boton As New Button With {.Name = "cmdAceptar", .Text = "Aceptar"}
        Dim f = Formulario(texto, boton)
        Dim colores As New Global.Utilidades.Colorear(conexion, "", "", "frmPrueba")
        colores.ColorearFormulario(f)
        Assert.Equal(Color.FromArgb(10, 20, 30), f.Controls(0).BackColor)
        Assert.Equal(Color.FromArgb(70, 80, 90), texto.BackColor)
        Assert.Equal(Color.FromArgb(4, 5, 6), boton.BackColor)
        Assert.Equal(Color.FromArgb(7, 8, 9), boton.ForeColor)
        Assert.Equal(Color.FromArgb(1, 2, 3), colores.Obtenercolorletra)
        ' Colouring also records the button text in TMCarpetas and the form in TEstadoMCarpetas,
        ' one row each.
        Assert.Equal(1L, Valor(conexion, "SELECT COUNT(*) FROM TMCarpetas WHERE NombreCarpeta='Aceptar'"))
        Assert.Equal(1L, Valor(conexion, "SELECT COUNT(*) FROM TEstadoMCarpetas WHERE idform='frmPrueba'"))
    End Sub

    <Fact>
    Public Sub ElBotonNoEditableQuedaDesactivado()
        ' The row names frmPrueba as both form and component, matching the button's name, under
        ' program 'C1' for the 'C' and '1' given to Colorear. That combination disables the button
        ' and makes ObtenerRestriccionModificar return False.
        Valor(conexion, "INSERT INTO TConfig_colores (Formulario, Componente, Programa) VALUES ('frmPrueba', 'frmPrueba', 'C1')")
        Dim boton As New Button With {.Name = "frmPrueba"}
        Dim colores As New Global.Utilidades.Colorear(conexion, "C", "1", "frmPrueba")
        colores.ColorearFormulario(Formulario(boton))
        Assert.False(boton.Enabled)
        Assert.False(colores.ObtenerRestriccionModificar("frmPrueba"))
    End Sub

    <Fact>
    Public Sub RedimensionaYRecuerdaElTamaño()
        Valor(conexion, "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('C1', 800, 600)")
        Dim texto As New TextBox With {.Left = 100, .Width = 200}
        Dim f = Formulario(texto)
        Dim tamaño As New Global.Utilidades.Redimensionar(conexion, "C", "1")
        ' Going from 800x600 to 1000x750 is a factor of 1.25, so Left 100 becomes 125 and Width
        ' 200 becomes 250. ObtenerDimensiones then returns the new size through its ByRef
        ' arguments.
        tamaño.CambiarTamaño(f, 800, 600, 1000, 750)
        Assert.Equal(1000, f.Width)
        Assert.Equal(125, texto.Left)
        Assert.Equal(250, texto.Width)
        Dim ancho, alto As Integer
        tamaño.ObtenerDimensiones(ancho, alto)
        Assert.Equal(1000, ancho)
        Assert.Equal(750, alto)
    End Sub

    <Fact>
    Public Sub TraduceElFormularioDesdeIdiomas()
        ' Only cmdAceptar changes. Label8 keeps Nombre although Idiomas has a translation for it,
        ' and a text with no row stays as it is.
        Valor(conexion, "INSERT INTO Idiomas (Español, Valor) VALUES ('Aceptar', 'Accept'), ('Nombre', 'Name')")
        Dim boton As New Button With {.Name = "cmdAceptar", .Text = "Aceptar"}
        Dim fijo As New Label With {.Name = "Label8", .Text = "Nombre"}
        Dim otro As New Label With {.Name = "lblOtro", .Text = "Sin traducción"}
        Dim f = Formulario(boton, fijo, otro)
        Dim idioma As New Global.Utilidades.Idiomas
        idioma.TraducirFormulario(conexion, f)
        Assert.Equal("Accept", boton.Text)
        Assert.Equal("Nombre", fijo.Text)
        Assert.Equal("Sin traducción", otro.Text)
    End Sub

    <Fact>
    Public Sub FiltraLasTeclas()
        ' The es-ES culture sets the decimal separator to a comma, which textoNumerico returns for
        ' a typed period.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Dim c As New Global.Utilidades.Comprobaciones
        Assert.Equal("5"c, c.textoSoloNumeros("5"c))
        Assert.Equal(ChrW(0), c.textoSoloNumeros("a"c))
        Dim caja As New TextBox With {.Text = ""}
        ' Un separador en la caja vacía la deja en "0" y devuelve el de la cultura.
        Assert.Equal(","c, c.textoNumerico("."c, caja, 2))
        Assert.Equal("0", caja.Text)
        ' With 3,45 and the caret at the end, both decimals are used up, so another digit and a
        ' second separator both return ChrW(0). At position 0 a digit still goes in.
        caja.Text = "3,45" : caja.SelectionStart = 4
        Assert.Equal(ChrW(0), c.textoNumericoDosDecimales("6"c, caja))
        Assert.Equal(ChrW(0), c.textoNumerico(","c, caja, 2))
        caja.SelectionStart = 0
        Assert.Equal("7"c, c.textoNumerico("7"c, caja, 2))
    End Sub
End Class
