''' <summary>
''' 003 sobre el PostgreSQL de esta máquina: cada prueba en una base nueva creada desde db/esquema_postgres.sql.
''' 003 pasa a minúsculas todo el SQL que lanza.
''' </summary>
Public Class CodigoBarrasPGPruebas
    Implements IDisposable

    ''' <summary>
    ''' Pooling is off so that closing pg ends its session and the database can be dropped in
    ''' Dispose.
    ''' </summary>
    Private Const Servidor As String = "Host=localhost;Port=5432;Username=postgres;Password=postgres;Persist Security Info=true;Pooling=false"
    Private ReadOnly nombre As String = "prueba_" & Guid.NewGuid().ToString("N")
    Private ReadOnly pg As NpgsqlConnection
    ''' <summary>
    ''' The timer from CerrarModales lives as long as the test and is stopped in Dispose after every
    ''' form has closed.
    ''' </summary>
    Private ReadOnly avisos As Timer = CerrarModales()

    Public Sub New()
        ' Ejecutar always connects to the postgres database, where CREATE and DROP DATABASE have
        ' to be issued.
        Ejecutar("CREATE DATABASE " & nombre)
        pg = New NpgsqlConnection(Servidor & ";Database=" & nombre)
        pg.Open()
        Sql(IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(CodigoBarrasPGPruebas).Assembly.Location), "esquema_postgres.sql")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Forms close first and the timer stops before the connection closes, since any session
        ' left open on the database blocks DROP DATABASE.
        For Each ventana As Form In Application.OpenForms.Cast(Of Form).ToList()
            ventana.Close()
        Next
        avisos.Stop()
        pg.Close()
        Ejecutar("DROP DATABASE " & nombre)
    End Sub

    Private Shared Sub Ejecutar(sql As String)
        Using c As New NpgsqlConnection(Servidor & ";Database=postgres")
            c.Open()
            Using orden As New NpgsqlCommand(sql, c)
                orden.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Function Sql(texto As String) As Object
        Using orden As New NpgsqlCommand(texto, pg)
            Return orden.ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub MenuDeAyudaAbreElManualUnaSolaVez()
        Dim menu = frmMenuAyuda.Instance(pg, "d1", "p1", New Redimensionar(pg, "d1", "p1"), "Inglés")
        menu.Show()
        ' obtenerNombreBD is expected to give back the database name in upper case.
        Assert.Equal(nombre.ToUpper, menu.obtenerNombreBD())
        ' Pressing the manual twice must leave one frmArbol open. After Salir, Instance must build
        ' a new menu instead of returning the closed one.
        Pulsar(menu, "cmdManual_Click")
        Pulsar(menu, "cmdManual_Click")
        Assert.Equal(1, Application.OpenForms.OfType(Of frmArbol).Count)
        Pulsar(menu, "cmd_Salir_Click")
        Assert.NotSame(menu, frmMenuAyuda.Instance(pg, "d1", "p1", New Redimensionar(pg, "d1", "p1"), "Inglés"))
    End Sub

    <Fact>
    Public Sub MenuDeAyudaSeTraduceConLaTablaDeIdiomas()
        ' The doubled quote is SQL's escape for an apostrophe. Only the manual has a row, so the
        ' online button keeps its Spanish text, showing that untranslated captions stay as they
        ' are.
        Sql("INSERT INTO idiomas VALUES ('Manual de Usuario', 'User''s manual')")
        Dim menu As New frmMenuAyuda(pg, "d1", "p1", New Redimensionar(pg, "d1", "p1"), "Español")
        Assert.Equal("User's manual", Control(Of Button)(menu, "cmdManual").Text)
        Assert.Equal("Guía Online", Control(Of Button)(menu, "cmdOnline").Text)
    End Sub

    <Fact>
    Public Sub ManualBuscaConElTecladoResaltaYMuestraElTexto()
        ' Two categories, the second a child of the first, each with a text under the same id. The
        ' tree is expected to open with the root selected.
        Sql("INSERT INTO categorias VALUES (1, 0, 'Instalación', 1, 0, 0, 1), (2, 1, 'Lector de códigos', 1, 0, 0, 2); INSERT INTO textos VALUES (1, 'Cómo instalar'), (2, 'Conecte el lector USB')")
        Dim manual = frmArbol.Instance(pg, "d1", "p1", New Redimensionar(pg, "d1", "p1"), "Inglés")
        manual.Show()
        Assert.Equal("Instalación", Control(Of TreeView)(manual, "trvEnlaces").SelectedNode.Text)
        Pulsar(manual, "btnMostrarTeclado_Click")
        For Each tecla In {"L", "E", "C"}
            Dim boton = Control(Of Panel)(manual, "PanelTeclado").Controls.Cast(Of Button).First(Function(b) b.Text = tecla)
            ' All keyboard keys share Tecla_Click, so it is invoked through reflection with the
            ' found button as sender. The keys L, E and C are expected to type "lec" in lowercase.
            manual.GetType().GetMethod("Tecla_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(manual, {boton, EventArgs.Empty})
        Next
        Assert.Equal("lec", Control(Of TextBox)(manual, "txtBuscar").Text)
        ' The search is expected to find "lec" inside the child's name regardless of case, select
        ' that node, show its text and hide the not-found label. A word with no match shows the
        ' label.
        Pulsar(manual, "cmdBuscar_Click")
        Assert.Equal("Lector de códigos", Control(Of TreeView)(manual, "trvEnlaces").SelectedNode.Text)
        Assert.Equal("Conecte el lector USB", Control(Of TextBox)(manual, "txtRespuestaTexto").Text)
        Assert.False(Control(Of Label)(manual, "lblNoEncontrado").Visible)
        Control(Of TextBox)(manual, "txtBuscar").Text = "impresora"
        Pulsar(manual, "cmdBuscar_Click")
        Assert.True(Control(Of Label)(manual, "lblNoEncontrado").Visible)
    End Sub

    <Fact>
    Public Sub ConexionGrabaYLeeConCorchetesEnMinusculas()
        Dim bd As New ConexionBD(pg)
        Assert.Equal(1, bd.GrabacionBD("INSERT INTO Textos (id, texto) VALUES (7, 'Hola')"))
        ' The query's brackets and capitals are expected to become plain lowercase names. The
        ' value reads back as "hola" because the literal "Hola" was lowercased with the rest of
        ' the SQL.
        Assert.Equal("hola", bd.ConsultaBD_DataTable("SELECT [Texto] FROM [textos] WHERE id=7").Rows(0)(0))
        ' With an empty third argument, the update is expected to reach every row, here the only
        ' one, and report 1.
        Assert.Equal(1, bd.Update_BD_Local("textos", "texto='adiós'", ""))
        Assert.Equal("adiós", bd.ConsultaBD_DataTableReader("select texto from textos").Cast(Of IDataRecord).First()(0))
    End Sub

    <Fact>
    Public Sub ColorearRegistraElFormularioUnaVezYPintaConElIndiceDelEquipo()
        ' The table named after the company and article codes stores colour index 3, and colores
        ' row 3 holds the RGB triple for colpadre.
        Sql("CREATE TABLE d1p1 (parametro text, campo1base text); INSERT INTO d1p1 VALUES ('indicecol', '3'); INSERT INTO colores (id, colpadre) VALUES (3, '10,20,30')")
        Dim colores As New Colorear(pg, "d1", "p1", "prueba.formulario")
        ' A second Colorear for the same form name must not register it again, so the count stays
        ' at 1.
        Dim otra As New Colorear(pg, "d1", "p1", "prueba.formulario")
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM formularios WHERE idformulario='prueba.formulario'"))
        Dim ventana As New Form
        Dim marco As New Panel
        ventana.Controls.Add(marco)
        colores.ColorearFormulario(ventana)
        ' ColorearFormulario must paint the panel inside the form, not only the form, with the
        ' colour stored under index 3.
        Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb, marco.BackColor.ToArgb)
    End Sub
End Class
