' Builds the manual window in code and fills a TreeView from the categorias table, with each node
' tagged with its Categoria and nested under its IdCategoriaPadre, starting from parent 0.
' Selecting a node shows its description and its text from the textos table, and also passes that
' text to the reader control. Searching highlights every node whose description or text contains
' the term, and Siguiente cycles through those matches. The on-screen keyboard writes into the
' current target box, and Leer and Parar start and stop a reading process. Categories must be
' loaded before Mostrar runs, because Mostrar shows nothing while lstCategoria is Nothing.
Imports Npgsql

''' <summary>
''' Lo que frmArbol llama: el diseño (InitializeComponent), la carga del árbol del
''' manual (tablas categorias y textos), la búsqueda, la lectura en voz alta y el teclado en pantalla.
''' </summary>
Partial Public Class frmArbol
    ''' <summary>
    ''' Holds the process returned by Hablar so that Parar and closing the form can stop it.
    ''' </summary>
    Private lectura As Process

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New Panel With {.Name = "Panel1", .Location = New Point(0, 0), .Size = New Size(1008, 70)}
        Me.ImagenTitulo = New Button With {.Name = "ImagenTitulo", .Location = New Point(10, 5), .Size = New Size(60, 60), .FlatStyle = FlatStyle.Flat}
        Me.lblTitulo = New Label With {.Name = "lblTitulo", .Text = "Manual", .Location = New Point(80, 15), .Size = New Size(600, 40), .Font = New Font("Microsoft Sans Serif", 20.0!)}
        Me.fr_SeparacionH1 = New Panel With {.Name = "fr_SeparacionH1", .Location = New Point(0, 70), .Size = New Size(1008, 3)}
        Me.Panel3 = New Panel With {.Name = "Panel3", .Location = New Point(0, 75), .Size = New Size(1008, 540)}
        Me.Label14 = New Label With {.Name = "Label14", .Text = "Buscar:", .Location = New Point(10, 12), .Size = New Size(60, 20)}
        Me.txtBuscar = New TextBox With {.Name = "txtBuscar", .Location = New Point(75, 10), .Size = New Size(250, 22)}
        Me.LocucionVozMiniTexto1 = New LocucionVoz.LocucionVozMiniTexto With {.Name = "LocucionVozMiniTexto1"}
        Me.cmdBuscar = New Button With {.Name = "cmdBuscar", .Text = "Buscar", .Location = New Point(360, 8), .Size = New Size(90, 26)}
        Me.btnMostrarTeclado = New Button With {.Name = "btnMostrarTeclado", .Text = "Teclado", .Location = New Point(455, 8), .Size = New Size(90, 26)}
        Me.pgBuscar = New ProgressBar With {.Name = "pgBuscar", .Location = New Point(550, 10), .Size = New Size(150, 22)}
        Me.lblNoEncontrado = New Label With {.Name = "lblNoEncontrado", .Text = "No encontrado", .Location = New Point(710, 12), .Size = New Size(150, 20), .Visible = False}
        Me.trvEnlaces = New TreeView With {.Name = "trvEnlaces", .Location = New Point(10, 45), .Size = New Size(380, 480), .HideSelection = False}
        Me.lblPregunta = New Label With {.Name = "lblPregunta", .Location = New Point(400, 45), .Size = New Size(460, 40)}
        Me.LocucionVozTextoLectura = New LocucionVoz.LocucionVozTexto With {.Name = "LocucionVozTextoLectura"}
        Me.txtRespuestaTexto = New TextBox With {.Name = "txtRespuestaTexto", .Location = New Point(400, 120), .Size = New Size(590, 220), .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical}
        Me.Label1 = New Label With {.Name = "Label1", .Text = "Respuesta:", .Location = New Point(400, 350), .Size = New Size(90, 20)}
        Me.txtRespuestaCliente = New TextBox With {.Name = "txtRespuestaCliente", .Location = New Point(495, 348), .Size = New Size(495, 22)}
        Me.Label3 = New Label With {.Name = "Label3", .Location = New Point(400, 378), .Size = New Size(590, 20)}
        Me.Button1 = New Button With {.Name = "Button1", .Text = "Leer", .Location = New Point(400, 400), .Size = New Size(90, 30)}
        Me.Button2 = New Button With {.Name = "Button2", .Text = "Parar", .Location = New Point(495, 400), .Size = New Size(90, 30)}
        Me.Button3 = New Button With {.Name = "Button3", .Text = "Limpiar", .Location = New Point(590, 400), .Size = New Size(90, 30)}
        Me.Button4 = New Button With {.Name = "Button4", .Text = "Siguiente", .Location = New Point(685, 400), .Size = New Size(90, 30)}
        Me.Label2 = New Label With {.Name = "Label2", .Text = "Velocidad:", .Location = New Point(400, 440), .Size = New Size(80, 20)}
        Me.TrackBar1 = New TrackBar With {.Name = "TrackBar1", .Location = New Point(480, 435), .Size = New Size(200, 45), .Minimum = -10, .Maximum = 10}
        Me.lblNumVelocidad = New Label With {.Name = "lblNumVelocidad", .Text = "0", .Location = New Point(690, 440), .Size = New Size(40, 20)}
        Me.PanelTeclado = New Panel With {.Name = "PanelTeclado", .Location = New Point(10, 300), .Size = New Size(380, 225), .Visible = False}
        Me.Button7 = Tecla("Q", 0) : Me.Button8 = Tecla("W", 1) : Me.Button9 = Tecla("E", 2) : Me.Button10 = Tecla("R", 3)
        Me.Button11 = Tecla("T", 4) : Me.Button12 = Tecla("Y", 5) : Me.Button13 = Tecla("U", 6) : Me.Button14 = Tecla("I", 7)
        Me.Button15 = Tecla("O", 8) : Me.Button16 = Tecla("P", 9) : Me.Button17 = Tecla("A", 10) : Me.Button19 = Tecla("S", 11)
        Me.Button20 = Tecla("D", 12) : Me.Button21 = Tecla("F", 13) : Me.Button22 = Tecla("G", 14) : Me.Button23 = Tecla("H", 15)
        Me.Button24 = Tecla("J", 16) : Me.Button25 = Tecla("K", 17) : Me.Button26 = Tecla("L", 18) : Me.Button27 = Tecla("Ñ", 19)
        Me.Button28 = Tecla("Z", 20) : Me.Button29 = Tecla("X", 21) : Me.Button30 = Tecla("C", 22) : Me.Button31 = Tecla("V", 23)
        Me.Button32 = Tecla("B", 24) : Me.Button33 = Tecla("N", 25) : Me.Button34 = Tecla("M", 26) : Me.Button35 = Tecla(" ", 27)
        Me.Button36 = Tecla("←", 28) : Me.Button37 = Tecla("Borrar", 29)
        Me.Panel2 = New Panel With {.Name = "Panel2", .Location = New Point(0, 620), .Size = New Size(1008, 109)}
        Me.cmd_Salir = New Button With {.Name = "cmd_Salir", .Text = "Salir", .Location = New Point(254, 20), .Size = New Size(500, 60)}
        Me.tmrLectura = New Timer(Me.components)
        Me.tmrResalto = New Timer(Me.components)
        Me.Panel1.Controls.AddRange(New Control() {Me.ImagenTitulo, Me.lblTitulo})
        Me.Panel3.Controls.AddRange(New Control() {Me.Label14, Me.txtBuscar, Me.LocucionVozMiniTexto1, Me.cmdBuscar, Me.btnMostrarTeclado, Me.pgBuscar, Me.lblNoEncontrado,
            Me.PanelTeclado, Me.trvEnlaces, Me.lblPregunta, Me.LocucionVozTextoLectura, Me.txtRespuestaTexto, Me.Label1, Me.txtRespuestaCliente, Me.Label3,
            Me.Button1, Me.Button2, Me.Button3, Me.Button4, Me.Label2, Me.TrackBar1, Me.lblNumVelocidad})
        Me.Panel2.Controls.Add(Me.cmd_Salir)
        Me.ClientSize = New Size(1008, 729)
        Me.Controls.AddRange(New Control() {Me.Panel1, Me.fr_SeparacionH1, Me.Panel3, Me.Panel2})
        Me.Name = "frmArbol"
        Me.Text = "Manual"
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

    ''' <summary>Una tecla del teclado en pantalla: diez por fila.</summary>
    Private Function Tecla(texto As String, n As Integer) As Button
        ' Keys are placed ten per row on a 37 by 45 grid. For example, n = 27 (space) gives x =
        ' 7*37+2 = 261 and y = 2*45+2 = 92.
        Dim boton As New Button With {.Text = texto, .Name = "Tecla" & n, .Location = New Point((n Mod 10) * 37 + 2, (n \ 10) * 45 + 2), .Size = New Size(36, 42)}
        PanelTeclado.Controls.Add(boton)
        Return boton
    End Function

    ''' <summary>Lo primero que hace lanzarPrincipal: crea los controles y toma el tamaño de diseño.</summary>
    Private Sub tamañosVentana()
        InitializeComponent()
        ' Runs after InitializeComponent, so it records the size set by ClientSize rather than the
        ' form's default size.
        Ancho = Me.Width
        Alto = Me.Height
    End Sub

    ''' <summary>Carga las categorías del manual (el árbol) y sus textos.</summary>
    Private Sub cargarTextoMenuHojas_Arboles_espera()
        ds = New DataSet
        Dim categorias As DataTable = ConexionNuevaBD.ConsultaBD_DataTable("select idcategoria, idcategoriapadre, descripcion, posicion, idrespuesta, idaudio, idtexto from categorias order by idcategoriapadre, posicion")
        dt_texto = ConexionNuevaBD.ConsultaBD_DataTable("select id, texto from textos")
        lstCategoria = New List(Of Categoria)
        ' If either query fails, lstCategoria is left as an empty list, so the tree is shown empty
        ' instead of raising an error.
        If categorias Is Nothing OrElse dt_texto Is Nothing Then Exit Sub
        ds.Tables.Add(categorias) : ds.Tables.Add(dt_texto)
        For Each fila As DataRow In categorias.Rows
            ' Val of ToString turns a DBNull id into 0, because DBNull gives an empty string.
            lstCategoria.Add(New Categoria With {.IdCategoria = fila("idcategoria"), .IdCategoriaPadre = fila("idcategoriapadre"), .Descripcion = fila("descripcion").ToString,
                             .Posicion = fila("posicion"), .idRespuesta = Val(fila("idrespuesta").ToString), .idAudio = Val(fila("idaudio").ToString), .idTexto = Val(fila("idtexto").ToString)})
        Next
    End Sub

    ''' <summary>Pone el árbol y abre la sección intPosicion (la de la palabra buscada al abrir).</summary>
    Public Sub Mostrar()
        trvEnlaces.Nodes.Clear()
        If lstCategoria Is Nothing Then Exit Sub
        AñadirHijos(trvEnlaces.Nodes, 0)
        For Each nodo As TreeNode In trvEnlaces.Nodes
            ' Only root nodes are checked. Setting SelectedNode fires AfterSelect, which fills the
            ' question and answer for that section.
            If CType(nodo.Tag, Categoria).Posicion = intPosicion Then nodo.Expand() : trvEnlaces.SelectedNode = nodo
        Next
    End Sub

    Private Sub AñadirHijos(nodos As TreeNodeCollection, padre As Integer)
        ' Recursive and depth-first: roots are the categories whose parent is 0, and siblings are
        ' ordered by Posicion.
        For Each c As Categoria In lstCategoria.Where(Function(x) x.IdCategoriaPadre = padre).OrderBy(Function(x) x.Posicion)
            Dim nodo As TreeNode = nodos.Add(c.Descripcion)
            nodo.Tag = c
            AñadirHijos(nodo.Nodes, c.IdCategoria)
        Next
    End Sub

    Private Function TextoDe(c As Categoria) As String
        ' Returns the text of the first row whose id matches, or an empty string when there is no
        ' match.
        For Each fila As DataRow In dt_texto.Select("id=" & c.idTexto)
            Return fila("texto").ToString
        Next
        Return ""
    End Function

    Private Sub trvEnlaces_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvEnlaces.AfterSelect
        Dim c As Categoria = e.Node.Tag
        lblPregunta.Text = c.Descripcion
        txtRespuestaTexto.Text = TextoDe(c)
        LocucionVozTextoLectura.Text = txtRespuestaTexto.Text
    End Sub

    ''' <summary>Resalta en el árbol las categorías cuya descripción o texto contiene lo buscado y va a la primera.</summary>
    Private Sub cmdBuscar_Click(sender As Object, e As EventArgs) Handles cmdBuscar.Click
        strBuscar = txtBuscar.Text
        LocucionVozMiniTexto1.Text = strBuscar
        ' Removes the previous highlight before the new search fills the list again.
        For Each nodo As TreeNode In colorearArboles
            nodo.BackColor = Color.Empty
        Next
        colorearArboles.Clear()
        ' Both the term and the compared texts are lowercased, so matching ignores case. A blank
        ' term leaves the list empty, so the not-found label appears.
        If strBuscar.Trim.Length > 0 Then Buscar(trvEnlaces.Nodes, strBuscar.Trim.ToLower)
        lblNoEncontrado.Visible = colorearArboles.Count = 0
        If colorearArboles.Count > 0 Then trvEnlaces.SelectedNode = colorearArboles(0)
    End Sub

    Private Sub Buscar(nodos As TreeNodeCollection, texto As String)
        For Each nodo As TreeNode In nodos
            Dim c As Categoria = nodo.Tag
            If c.Descripcion.ToLower.Contains(texto) OrElse TextoDe(c).ToLower.Contains(texto) Then
                nodo.BackColor = Color.Yellow
                colorearArboles.Add(nodo)
                nodo.EnsureVisible()
            End If
            ' Recurses whether or not the parent matched, so matches are collected in tree order
            ' and the first one is the topmost.
            Buscar(nodo.Nodes, texto)
        Next
    End Sub

    ''' <summary>Muestra (1) u oculta (0) el teclado en pantalla; escribe en el cuadro dado (o en el de búsqueda).</summary>
    Private Sub MostrarTeclado(mostrar As Integer, cuadro As Object)
        PanelTeclado.Visible = mostrar = 1
        ' Any argument that is not a TextBox, including Nothing at load, falls back to txtBuscar,
        ' so the keys always have a target.
        txtBuscar_Antigua = If(TryCast(cuadro, TextBox), txtBuscar)
    End Sub

    Private Sub btnMostrarTeclado_Click(sender As Object, e As EventArgs) Handles btnMostrarTeclado.Click
        MostrarTeclado(If(PanelTeclado.Visible, 0, 1), txtBuscar)
    End Sub

    Private Sub Tecla_Click(sender As Object, e As EventArgs) Handles Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click,
            Button13.Click, Button14.Click, Button15.Click, Button16.Click, Button17.Click, Button19.Click, Button20.Click, Button21.Click, Button22.Click, Button23.Click,
            Button24.Click, Button25.Click, Button26.Click, Button27.Click, Button28.Click, Button29.Click, Button30.Click, Button31.Click, Button32.Click, Button33.Click,
            Button34.Click, Button35.Click, Button36.Click, Button37.Click
        Dim t As String = txtBuscar_Antigua.Text
        ' Button36 is the back arrow and removes the last character. Button37 clears the box.
        ' Other keys append their letter in lowercase.
        If sender Is Button36 Then
            If t.Length > 0 Then txtBuscar_Antigua.Text = t.Substring(0, t.Length - 1)
        ElseIf sender Is Button37 Then
            txtBuscar_Antigua.Text = ""
        Else
            txtBuscar_Antigua.Text = t & CType(sender, Button).Text.ToLower
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Stops any reading already running before a new one starts.
        Button2_Click(sender, e)
        lectura = LocucionVoz.clsLocucion.Hablar(txtRespuestaTexto.Text)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If lectura IsNot Nothing AndAlso Not lectura.HasExited Then lectura.Kill()
        lectura = Nothing
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        txtBuscar.Text = ""
        cmdBuscar_Click(sender, e)
        ' Hidden here because searching with a blank term would otherwise show the not-found
        ' label.
        lblNoEncontrado.Visible = False
    End Sub

    ''' <summary>Va al siguiente resultado de la búsqueda.</summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If colorearArboles.Count = 0 Then Exit Sub
        ' Wraps around: with 3 matches and index 2 selected, (2+1) Mod 3 = 0. A selected node that
        ' is not a match gives IndexOf -1, which moves to the first match.
        trvEnlaces.SelectedNode = colorearArboles((colorearArboles.IndexOf(trvEnlaces.SelectedNode) + 1) Mod colorearArboles.Count)
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

    Private Sub frmArbol_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stops any reading still running when the window closes.
        Button2_Click(sender, e)
        _instancia = Nothing
    End Sub
End Class
