''' <summary>
''' 002_ArbolAyuda.frmMenuInicio sobre bases de prueba: el árbol sale de parametros.mdb (en la carpeta de datos) y
''' la tabla la elige el nombre de la base principal.
''' </summary>
Public Class ArbolAyudaPruebas
    Implements IDisposable

    Private ReadOnly prueba As OleDbConnection = NuevaBase()
    Private ReadOnly abiertas As New List(Of OleDbConnection)
    Private formulario As frmMenuInicio

    ''' <summary>Una base de Access con la ruta de Windows dada (va a la carpeta de datos), creada desde el esquema.</summary>
    Private Function Base(ruta As String, ParamArray sql As String()) As OleDbConnection
        Dim conexion As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ruta)
        conexion.Open()
        abiertas.Add(conexion)
        For Each orden In {Esquema()}.Concat(sql)
            Ejecutar(conexion, orden)
        Next
        Return conexion
    End Function

    Public Sub New()
        Base("..\parametros.mdb",
             "INSERT INTO ArbolInventarios (IdCategoria, IdCategoriaPadre, Descripcion, Posicion, idRespuesta) VALUES (1, 0, 'Inventario', 1, 0)",
             "INSERT INTO ArbolClasesBalances (IdCategoria, IdCategoria1, IdCategoriaPadre, Descripcion, Posicion, idRespuesta) VALUES (1, 1, 0, 'Balances', 1, 0), (2, 2, 1, 'Activo', 1, 5), (3, 3, 1, 'Pasivo', 2, 6)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If formulario IsNot Nothing Then formulario.Dispose()
        For Each c In abiertas
            c.Close()
        Next
        prueba.Close()
    End Sub

    Private Function Mostrar(conexion As OleDbConnection) As frmMenuInicio
        formulario = New frmMenuInicio(conexion, "C", "1", New UtilidadesNet.RedimensionarNet(conexion, "C", "1"), "EspañolEspaña")
        formulario.Show()
        Return formulario
    End Function

    Private Function Arbol() As TreeView
        Return Control(Of TreeView)(formulario, "trvEnlaces")
    End Function

    <Fact>
    Public Sub ElNombreDeLaBaseEligeElArbolDeParametros()
        Mostrar(Base("C:\Contabilidad\ADDUCAN.mdb"))
        Dim raiz = Arbol().Nodes.Cast(Of TreeNode).Single()
        Assert.Equal("Balances", raiz.Text)
        Assert.Equal({"Activo", "Pasivo"}, raiz.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
        Assert.Equal(6, CType(raiz.Nodes(1).Tag, frmMenuInicio.Categoria).idRespuesta)
    End Sub

    <Fact>
    Public Sub OtroNombreMuestraElArbolDeInventarios()
        Mostrar(prueba)
        Assert.Equal("Inventario", Arbol().Nodes.Cast(Of TreeNode).Single().Text)
    End Sub

    <Fact>
    Public Sub UnaCategoriaSinRespuestaTambienSeMuestra()
        Ejecutar(abiertas(0), "INSERT INTO ArbolInventarios (IdCategoria, IdCategoriaPadre, Descripcion, Posicion) VALUES (2, 0, 'Contacto', 2)")
        Mostrar(prueba)
        Dim nodo = Arbol().Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Contacto")
        Assert.Equal(-1, CType(nodo.Tag, frmMenuInicio.Categoria).idRespuesta)
    End Sub

    <Fact>
    Public Sub PliegaAlIconoYVuelveAAbrirse()
        Mostrar(prueba)
        Dim alto = formulario.Height
        Dim icono = formulario.Controls.Find("picDer", True)(0)
        Pulsar(formulario, "picIzq_Click")
        ' El icono ya viene escalado al área de la pantalla, como toda la ventana.
        Assert.Equal(New Size(icono.Width + 8, icono.Height + 4), formulario.Size)
        Assert.True(icono.Visible)
        Pulsar(formulario, "picDer_Click")
        Assert.Equal(New Size(300, alto), formulario.Size)
        Assert.True(formulario.Controls.Find("picIzq", True)(0).Visible)
    End Sub

    <Fact>
    Public Sub SoloLeeDiscoYProcesadorDeDatosYPideLaBase()
        Ejecutar(Base("..\datos.mdb"), "INSERT INTO Configuracion (disco, procesador) VALUES ('D', '7')")
        Base("adducan", "INSERT INTO Pantallas (disco) VALUES ('D7')")
        ' ConexionNet.AbrirConexion pide el nombre de la base con un InputBox: se contesta desde un temporizador.
        Dim temporizador As New Timer With {.Interval = 200}
        AddHandler temporizador.Tick,
            Sub()
                For Each v In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                    v.Controls.OfType(Of TextBox).Single().Text = "adducan"
                    v.DialogResult = DialogResult.OK
                Next
            End Sub
        temporizador.Start()
        formulario = New frmMenuInicio()
        temporizador.Stop()
        Assert.Equal(CLng(formulario.Width), CLng(Valor(abiertas.Last(), "SELECT ancho FROM Pantallas WHERE disco='D7'")))
    End Sub

    ' Colorear de 012 pinta la ventana con la fila de colores que trae una base nueva (db/filas_iniciales.sql); el árbol,
    ' con el color de los cuadros de texto (no negro: su texto es negro).
    <Fact>
    Public Sub LaVentanaTomaLosColoresDeLaBaseNueva()
        Ejecutar(prueba, FilasIniciales())
        Mostrar(prueba)
        Dim ColorDe = Function(rgb As Object)
                          Dim c = CStr(rgb).Split("_"c).Select(Function(x) CInt(x)).ToArray()
                          Return Color.FromArgb(c(0), c(1), c(2)).ToArgb()
                      End Function
        Assert.Equal(ColorDe(Valor(prueba, "SELECT Color_Padre FROM Tconfig WHERE id_config = 1")), Control(Of GroupBox)(formulario, "GroupBox1").BackColor.ToArgb())
        Assert.Equal(ColorDe(Valor(prueba, "SELECT Color_Textbox FROM Tconfig WHERE id_config = 1")), Arbol().BackColor.ToArgb())
    End Sub

End Class
