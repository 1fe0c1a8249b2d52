' Supports a product-maintenance screen over Access databases through OLE DB: it builds
' connections, reads startup, tax, migration and configuration rows, fills lookup ComboBoxes and
' product grids, filters grid rows, and manages each product's extra barcodes. Every loader runs a
' SQL string through a new OleDbDataAdapter into a new DataSet and binds the resulting table. The
' filter functions work on the BindingSource that a cargarGrid* method filled, so a grid must be
' loaded before it is filtered. Barcode changes go through ConexionBD and then reload the barcode
' grid with CargarCodigosBarras. darcodigo depends on ExisteCodigo to step past codes already in
' use.
Imports Utilidades
Public Class Principal
    Public Function AbroConexionInformes() As OleDb.OleDbConnection
        Dim conexion As OleDb.OleDbConnection = Nothing
        ' The database file is looked up next to the executable. The connection is returned
        ' without being opened, so the caller must call Open and later close it.
        ' ObtenerDisco_Procesador builds the same string again.
        Dim StrConexion = "PROVIDER=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\Utilidades.accdb"
        conexion = New OleDb.OleDbConnection(StrConexion)
        Return conexion
    End Function

    Public Function ObtenerConexionManual() As OleDb.OleDbConnection
        Dim conexion As OleDb.OleDbConnection = Nothing
        ' Only the inner _conexion of the ConexionBD wrapper is handed back, and the wrapper
        ' itself is dropped.
        Dim conbd = ConexionBD.AbrirConexion()
        conexion = conbd._conexion
        Return conexion
    End Function

    Public Function obtenerNombreBD(ByVal con As OleDb.OleDbConnection) As String
        Dim nombreBD As String = ""
        ' Takes the file name from DataSource and keeps the text before ".accdb". For example,
        ' "C:\datos\tienda.accdb" gives "tienda", which the method returns as "TIENDA".
        nombreBD = Split(System.IO.Path.GetFileName(con.DataSource), ".accdb")(0)
        ' For Jet 4.0 or SQLOLEDB providers the name comes from con.Database instead of the file
        ' name. The provider check is lower-cased, so it matches any casing.
        If LCase(con.ConnectionString).Contains("provider=microsoft.jet.oledb.4.0") Or LCase(con.ConnectionString).Contains("provider=sqloledb") Then
            nombreBD = con.Database
        End If
        Return UCase(nombreBD)
    End Function

    Public Sub CargarDatosMigracion(ByVal bd As ConexionBD, ByRef nomtienda As String, ByRef migracion As String)
        ' Both outputs are reset first, so the caller gets defined values even when DatosMigracion
        ' has no rows. migracion is a String, so assigning a Boolean stores its text, "False" or
        ' "True".
        nomtienda = ""
        migracion = False
        Dim rdatos As DataTableReader = bd.ConsultaBD_DataTableReader("Select * from DatosMigracion")
        ' Only the first row of DatosMigracion is used.
        If rdatos.Read Then
            ' A null tiendaprincipal is handled in its own branch, before any of the string
            ' comparisons below.
            If IsDBNull(rdatos("tiendaprincipal")) Then
                migracion = False
                nomtienda = ""
            Else
                If rdatos("tiendaprincipal") = "" Then
                    migracion = False
                    nomtienda = ""
                End If
                ' "Principal" and "Secundaria" have the same effect: migration is on and the store
                ' name comes from NombreTienda. Any other value leaves the defaults set above.
                If rdatos("tiendaprincipal") = "Principal" Then
                    migracion = True
                    nomtienda = rdatos("NombreTienda")
                End If
                If rdatos("tiendaprincipal") = "Secundaria" Then
                    migracion = True
                    nomtienda = rdatos("NombreTienda")
                End If
            End If
        End If
    End Sub

    Public Sub CargarDatosIniciales(ByVal bd As ConexionBD, ByVal idTerminal As String, ByRef NumDecimales As Integer, ByRef SegundoImpuesto As Boolean, ByRef NomPrimerImpuesto As String, ByRef EmpleadoQueAbrioPrograma As Long)
        ' Three independent first-row reads follow. If a table has no rows, the matching ByRef
        ' argument keeps whatever value the caller passed in.
        Dim rdatos As DataTableReader = bd.ConsultaBD_DataTableReader("Select * from datosconfiguracion")
        If rdatos.Read Then
            ' A null decimal count becomes 0.
            NumDecimales = IIf(IsDBNull(rdatos("numerodedecimales")), 0, rdatos("numerodedecimales"))
        End If

        rdatos = bd.ConsultaBD_DataTableReader("Select * FROM Impuestos")
        If rdatos.Read Then
            ' SegundoImpuesto is assigned from the row without a null check. The first-tax name
            ' falls back to "IVA" when it is null.
            SegundoImpuesto = rdatos("SegundoImpuesto")
            NomPrimerImpuesto = IIf(IsDBNull(rdatos("Nombre")), "IVA", rdatos("Nombre"))
        End If

        ' Single quotes in idTerminal are doubled so the terminal id stays inside the SQL literal.
        ' If several employees are linked to the terminal, the first row returned decides the
        ' result.
        rdatos = bd.ConsultaBD_DataTableReader("select * from Empleados inner join Terminal_empleado on Empleados.codigo = Terminal_empleado.cod_empleado where terminal = '" & Replace(idTerminal, "'", "''") & "'")
        If rdatos.Read Then
            EmpleadoQueAbrioPrograma = rdatos("cod_empleado")
        End If
    End Sub

    Public Function Filtrar_DataGridView(ByVal seccion As String, ByVal proveedor As String, ByVal BindingSource As BindingSource, ByVal DataGridView As DataGridView) As Integer
        ' Returns 0 when no grid has been loaded into the BindingSource yet.
        If (BindingSource.DataSource Is Nothing) Then
            Return 0
        End If

        Try
            Dim Filtros As String = String.Empty
            ' "nulo", "todos", "%" and "" mean no filter on that field. The value goes into the filter expression
            ' unquoted, so it must be a literal the column accepts, e.g. seccion "12" gives "
            ' secciones = 12".
            If (seccion <> "nulo" And seccion <> "todos" And seccion <> "%" And seccion <> "") Then
                Filtros = " secciones = " & seccion
            End If

            If (proveedor <> "nulo" And proveedor <> "todos" And proveedor <> "%" And proveedor <> "") Then
                Filtros = " proveedores = " & proveedor
            End If

            ' An empty Filtros string clears any earlier filter, so every row shows again.
            BindingSource.Filter = Filtros

            DataGridView.DataSource = BindingSource.DataSource

            ' The return value is the number of rows left after the filter is applied. Any
            ' exception is shown in a message box and the function returns 0.
            Return BindingSource.Count
        Catch ex As Exception
            MsgBox(ex.Message.ToString, MsgBoxStyle.Critical)
        End Try

        Return 0
    End Function

    Public Function FiltrarLibro_DataGridView(ByVal editorial As String, ByVal proveedor As String, ByVal BindingSource As BindingSource, ByVal DataGridView As DataGridView) As Integer
        If (BindingSource.DataSource Is Nothing) Then
            Return 0
        End If

        Try
            Dim Filtros As String = String.Empty
            ' "Todas" and "%" mean no filter on that field. As in Filtrar_DataGridView, the value
            ' is inserted unquoted.
            If (editorial <> "Todas" And editorial <> "%") Then
                Filtros = " editoriales = " & editorial
            End If
            If (proveedor <> "Todas" And proveedor <> "%") Then
                ' The provider condition is joined to an existing editorial condition with AND.
                ' For example, editorial "3" and proveedor "7" give " editoriales = 3 AND
                ' proveedores = 7".
                Filtros = If(Filtros = "", "", Filtros & " AND") & " proveedores = " & proveedor
            End If
            BindingSource.Filter = Filtros
            DataGridView.DataSource = BindingSource.DataSource
            Return BindingSource.Count
        Catch ex As Exception
            MsgBox(ex.Message.ToString, MsgBoxStyle.Critical)
        End Try

        Return 0
    End Function

    Public Sub CargarComboSecciones(ByVal con As OleDb.OleDbConnection, ByVal comboBox As ComboBox, ByRef Bloquear As Boolean)
        ' Bloquear is False while the combo is being rebound and True once binding is done. When
        ' the caller passes a field, its own event handlers see False during binding. The other
        ' CargarCombo* loaders follow the same pattern.
        Bloquear = False
        Dim dataSet As DataSet = New DataSet
        Dim sql As String = "SELECT codigo,Nombre FROM Secciones order by nombre"
        Dim adapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sql, con)

        dataSet.Reset()
        adapter.Fill(dataSet, "Secciones")
        ' The combo shows Nombre and returns codigo as SelectedValue.
        comboBox.DataSource = dataSet.Tables("Secciones")
        comboBox.DisplayMember = "Nombre"
        comboBox.ValueMember = "codigo"
        ' Setting the index to -1 leaves no item selected after binding, instead of the first row.
        comboBox.SelectedIndex = -1

        Bloquear = True
    End Sub


    Public Sub CargarComboTemporadas(ByVal con As OleDb.OleDbConnection, ByVal comboBox As ComboBox, ByRef Bloquear As Boolean)
        Bloquear = False
        Dim dataSet As DataSet = New DataSet
        ' Only rows flagged esTemporada are read from the shared [Fabricantes-Temporadas] table.
        ' The table name has brackets because it contains a hyphen.
        Dim sql As String = "select Codigo , Nombre from [Fabricantes-Temporadas] where esTemporada order by nombre"
        Dim adapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sql, con)

        dataSet.Reset()
        Dim num As Integer = adapter.Fill(dataSet, "Temporadas")


        comboBox.DataSource = dataSet.Tables("Temporadas")
        comboBox.DisplayMember = "Nombre"
        comboBox.ValueMember = "codigo"
        comboBox.SelectedIndex = -1

        Bloquear = True
    End Sub

    Public Sub CargarComboAutores(ByVal con As OleDb.OleDbConnection, ByVal comboBox As ComboBox, ByRef Bloquear As Boolean)
        Bloquear = False
        Dim dataSet As DataSet = New DataSet
        Dim sql As String = "SELECT codigo,Nombre FROM prod_autores  order by nombre "
        Dim adapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sql, con)

        dataSet.Reset()
        adapter.Fill(dataSet, "autores")
        comboBox.DataSource = dataSet.Tables("autores")
        comboBox.DisplayMember = "Nombre"
        comboBox.ValueMember = "codigo"
        comboBox.SelectedIndex = -1

        Bloquear = True
    End Sub

    Public Sub CargarComboEditoriales(ByVal con As OleDb.OleDbConnection, ByVal comboBox As ComboBox, ByRef Bloquear As Boolean)
        Bloquear = False
        Dim dataSet As DataSet = New DataSet
        Dim sql As String = "SELECT codigo,Nombre FROM Prod_editoriales  order by nombre"
        Dim adapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sql, con)

        dataSet.Reset()
        adapter.Fill(dataSet, "editoriales")
        comboBox.DataSource = dataSet.Tables("editoriales")
        comboBox.DisplayMember = "Nombre"
        comboBox.ValueMember = "codigo"
        comboBox.SelectedIndex = -1

        Bloquear = True
    End Sub


    Public Sub CargarComboGeneros(ByVal con As OleDb.OleDbConnection, ByVal comboBox As ComboBox, ByRef Bloquear As Boolean)
        Bloquear = False
        Dim dataSet As DataSet = New DataSet
        ' genero is aliased as nombre so that the same DisplayMember and ValueMember used by the
        ' other loaders work here.
        Dim sql As String = "SELECT codigo,genero as nombre FROM Prod_generos  order by genero"
        Dim adapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sql, con)

        dataSet.Reset()
        Dim num As Integer = adapter.Fill(dataSet, "Generos")
        comboBox.DataSource = dataSet.Tables("Generos")
        comboBox.DisplayMember = "Nombre"
        comboBox.ValueMember = "codigo"
        comboBox.SelectedIndex = -1

        Bloquear = True
    End Sub

    Public Sub CargarComboLenguas(ByVal con As OleDb.OleDbConnection, ByVal comboBox As ComboBox, ByRef Bloquear As Boolean)
        Bloquear = False
        Dim dataSet As DataSet = New DataSet
        Dim sql As String = "SELECT codigo,nombre FROM  Prod_Lenguas  order by nombre"
        Dim adapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sql, con)

        dataSet.Reset()
        Dim num As Integer = adapter.Fill(dataSet, "Lenguas")
        comboBox.DataSource = dataSet.Tables("Lenguas")
        comboBox.DisplayMember = "Nombre"
        comboBox.ValueMember = "codigo"
        comboBox.SelectedIndex = -1

        Bloquear = True
    End Sub

    Public Sub CargarComboProveedores(ByVal con As OleDb.OleDbConnection, ByVal comboBox As ComboBox, ByRef Bloquear As Boolean)
        Bloquear = False
        Dim dataSet As DataSet = New DataSet
        Dim sql As String = "SELECT codigo,nombre FROM proveedores order by nombre"
        Dim adapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sql, con)

        dataSet.Reset()
        adapter.Fill(dataSet, "proveedores")
        comboBox.DataSource = dataSet.Tables("proveedores")
        comboBox.DisplayMember = "Nombre"
        comboBox.ValueMember = "codigo"
        comboBox.SelectedIndex = -1

        Bloquear = True
    End Sub

    Public Sub CargarComboMarcas(ByVal con As OleDb.OleDbConnection, ByVal comboBox As ComboBox, ByRef Bloquear As Boolean)
        Bloquear = False
        Dim dataSet As DataSet = New DataSet
        ' Marcas are read from the Fabricantes table. cargarGridProductos instead takes brand
        ' names through [Fabricantes-Temporadas].
        Dim sql As String = "SELECT codigo,Nombre FROM Fabricantes  order by nombre"
        Dim adapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sql, con)

        dataSet.Reset()
        adapter.Fill(dataSet, "Fabricantes")
        comboBox.DataSource = dataSet.Tables("Fabricantes")
        comboBox.DisplayMember = "Nombre"
        comboBox.ValueMember = "codigo"
        comboBox.SelectedIndex = -1

        Bloquear = True
    End Sub

    ''' <summary>
    ''' The query is chosen by the flags, and later blocks overwrite earlier ones: Papeleria wins
    ''' over Panaderia, which wins over textil. eslibro only counts when Papeleria is True and
    ''' generico is False. With no flags set, or with textil and generico both True, the default
    ''' query below is used.
    ''' </summary>
    Public Sub cargarGridProductos(ByVal con As OleDb.OleDbConnection, ByRef grid As DataGridView, ByRef bindingsource As BindingSource, ByVal textil As Boolean, ByVal generico As Boolean, Optional ByVal Panaderia As Boolean = False, Optional ByVal Papeleria As Boolean = False, Optional ByVal eslibro As Boolean = False)
        Dim sql As String

        ' In the default query, prod is left-joined to Secciones, twice to
        ' [Fabricantes-Temporadas] (brand and model), and to Fab_Edi. Products whose codes are
        ' missing in those tables still appear, with null names.
        sql = "select  prod.codigo, prod.nombre as producto, quitaracentos(prod.nombre) as comparacion, prod.nombre as descripcion ,prod.imagen, Prod.esGenerico , " & _
                "FB1.codigo as marcas, FB1.nombre as nombremarcas, FB2.codigo as modelo, FB2.nombre as nombremodelos, " & _
                "proveedores, " & _
                "editoriales,Fab_Edi.nombre as nombreeditoriales, " & _
                "secciones,Secciones.Nombre as nomsecciones," & _
                "geners, " & _
                "prod.ultpcoste as PCoste, prod.portes ,prod.pvp as PVP, iva,prod.stock, 0 as stockinicial, prod.stockminimo, prod.codbarras,prod.nombre as descripcion2," & _
                "tipo," & _
                "prod.pesoneto as pneto,cajas,capacidad,peso,pventacaja,Prod.Tipovino, bodega, Juvenil, reserva, grancreserva,pventa2,margen1,margen2, prod.Talla" & _
                " from ((((prod left join Secciones on prod.secciones = Secciones.codigo) left join [Fabricantes-Temporadas] as FB1 on prod.marcas = FB1.codigo) left join [Fabricantes-Temporadas] as fb2 on prod.modelo = fb2.codigo) left join Fab_Edi on prod.editoriales = Fab_Edi.codigo) "
        If textil Then
            If generico Then
                sql = "select  prod.codigo, prod.nombre as producto, quitaracentos(prod.nombre) as comparacion, prod.nombre as descripcion ,prod.imagen, Prod.esGenerico , " & _
                        "FB1.codigo as marcas, FB1.nombre as nombremarcas, FB2.codigo as modelo, FB2.nombre as nombremodelos, " & _
                        "proveedores, " & _
                        "editoriales,Fab_Edi.nombre as nombreeditoriales, " & _
                        "secciones,Secciones.Nombre as nomsecciones," & _
                        "geners, " & _
                        "prod.ultpcoste as PCoste, prod.portes ,prod.pvp as PVP, iva,prod.stock, 0 as stockinicial, prod.stockminimo, prod.codbarras,prod.nombre as descripcion2," & _
                        "tipo," & _
                        "prod.pesoneto as pneto,cajas,capacidad,peso,pventacaja,Prod.Tipovino, bodega, Juvenil, reserva, grancreserva,pventa2,margen1,margen2, prod.Talla" & _
                        " from ((((prod left join Secciones on prod.secciones = Secciones.codigo) left join [Fabricantes-Temporadas] as FB1 on prod.marcas = FB1.codigo) left join [Fabricantes-Temporadas] as fb2 on prod.modelo = fb2.codigo) left join Fab_Edi on prod.editoriales = Fab_Edi.codigo) "
            Else
                ' In the textil non-generic query, the product name gets three spaces and the size
                ' appended. For example, nombre "Camisa" with Talla "M" shows as "Camisa   M",
                ' while comparacion is built from the name and "M" with no spaces. A third join
                ' adds the colour name and code.
                sql = "select  prod.codigo, CONCAT(CONCAT(CONCAT(CONCAT(prod.nombre,chr(32)),chr(32)),chr(32)),Talla) as producto,CONCAT(quitaracentos(prod.nombre),Talla) as comparacion , prod.descripcion as descripcion, prod.imagen, Prod.esGenerico , " & _
                      "FB1.codigo as marcas, FB1.nombre as nombremarcas, FB2.codigo as modelo, FB2.nombre as nombremodelos, " & _
                      "proveedores,  " & _
                      "secciones, Secciones.Nombre as nomsecciones," & _
                      "prod.ultpcoste as PCoste, prod.portes ,prod.pvp as PVP, iva,prod.stock, 0 as stockinicial, prod.stockminimo, prod.codbarras, prod.nombre as descripcion2, " & _
                      "tipo," & _
                      "prod.pesoneto as pneto,cajas,capacidad,peso,pventacaja,Prod.Tipovino, bodega, Juvenil, reserva, grancreserva,pventa2,margen1,margen2,prod.Talla , color.nombre as nombrecolores, color.codigo as colores, Prod.TieneSN, prod.esEquipo, prod.esObligatorioNP" & _
                      " from ((((prod left join Secciones on prod.secciones = Secciones.codigo) left join [Fabricantes-Temporadas] as FB1 on prod.marcas = FB1.codigo) left join [Fabricantes-Temporadas] as fb2 on prod.modelo = fb2.codigo) left join [Fabricantes-Temporadas] as color on prod.Color = color.codigo) "
            End If
        End If
        If Panaderia Then
            ' The Panaderia query adds esBEC and the editorial name, but leaves out the
            ' editoriales and geners code columns.
            sql = "select  prod.codigo, prod.nombre as producto,quitaracentos(prod.nombre) as comparacion , prod.descripcion as descripcion, prod.imagen, Prod.esGenerico , " & _
                  "FB1.codigo as marcas, FB1.nombre as nombremarcas, FB2.codigo as modelo, FB2.nombre as nombremodelos, " & _
                  "proveedores," & _
                  "secciones,Secciones.Nombre as nomsecciones," & _
                  "prod.ultpcoste as PCoste, prod.portes ,prod.pvp as PVP, iva,prod.stock, 0 as stockinicial, prod.stockminimo, prod.codbarras, prod.nombre as descripcion2, " & _
                  "tipo," & _
                  "prod.pesoneto as pneto,cajas,capacidad,peso,pventacaja,Prod.Tipovino, bodega, Juvenil, reserva, grancreserva,pventa2,margen1,margen2, prod.Talla, Fab_Edi.nombre as nombreeditoriales, esBEC" & _
                  " from ((((prod left join Secciones on prod.secciones = Secciones.codigo) left join [Fabricantes-Temporadas] as FB1 on prod.marcas = FB1.codigo) left join [Fabricantes-Temporadas] as fb2 on prod.modelo = fb2.codigo) left join Fab_Edi on prod.editoriales = Fab_Edi.codigo) "
        End If
        If Papeleria Then
            If generico Then
                sql = "select  prod.codigo, prod.nombre as producto,quitaracentos(prod.nombre) as comparacion , prod.nombre as descripcion ,prod.imagen, Prod.esGenerico , " & _
                  "FB1.codigo as marcas, FB1.nombre as nombremarcas, FB2.codigo as modelo, FB2.nombre as nombremodelos, " & _
                  "proveedores, " & _
               "editoriales, Fab_Edi.nombre as nombreeditoriales, " & _
                      "secciones, Secciones.Nombre as nomsecciones," & _
                      "prod.ultpcoste as PCoste, prod.portes ,prod.pvp as PVP, iva, prod.stock, 0 as stockinicial, prod.stockminimo, prod.codbarras, prod.nombre as descripcion2, " & _
                      "tipo," & _
                      "prod.pesoneto as pneto,cajas,capacidad,peso,pventacaja,Prod.Tipovino, bodega, Juvenil, reserva, grancreserva,pventa2,margen1,margen2, prod.Talla" & _
                      " from ((((prod left join Secciones on prod.secciones = Secciones.codigo) left join [Fabricantes-Temporadas] as FB1 on prod.marcas = FB1.codigo) left join [Fabricantes-Temporadas] as fb2 on prod.modelo = fb2.codigo) left join Fab_Edi on prod.editoriales = Fab_Edi.codigo) "
            Else
                If eslibro Then
                    ' The book query uses Fabricantes and Prod_editoriales instead of
                    ' [Fabricantes-Temporadas] and Fab_Edi. It returns ISBN, authors, languages
                    ' and dimensions, and has no imagen or codbarras column.
                    sql = "select  prod.codigo, prod.nombre as producto,quitaracentos(prod.nombre) as comparacion ,prod.nombre as descripcion, Prod.esGenerico , " & _
                          "Prod.marcas, Fabricantes.nombre as nombremarcas," & _
                           "prod.proveedores, " & _
                           "prod.editoriales, Prod_editoriales.nombre as nombreeditoriales ," & _
                           "Prod.secciones,  Secciones.Nombre as nomsecciones," & _
                           "Prod.generos, " & _
                           "Prod.ultpcoste as PCoste, Prod.portes ,Prod.pvp as PVP, iva, Prod.stock as stock,Prod.StockInicial as stockinicial, Prod.stockminimo,Prod.isbn, " & _
                           "Prod.tipo, Prod.pvpct as pvpconsumo, " & _
                        "Prod.numpaginas  as numpaginas,prod.nomautores,prod.autores,prod.lenguas, Prod.Encuadernacion as encuadernacion, Prod.pventacaja as pventacaja," & _
                       "Prod.Ubicaciones as ubicaciones, prod.alto as alto,prod.ancho as ancho, prod.fondo as fondo,prod.peso as peso,prod.matvar as matvar,prod.alias as alias,prod.facturacionEnBase54 as facturacionEnBase54" & _
                            " from (((prod left join Secciones on Prod.secciones = Secciones.codigo) left join Fabricantes on prod.marcas = Fabricantes.codigo) left join Prod_editoriales on prod.editoriales = Prod_editoriales.codigo) "
                Else
                    sql = "select  prod.codigo, CONCAT(CONCAT(CONCAT(CONCAT(prod.nombre,chr(32)),chr(32)),chr(32)),Talla) as producto,CONCAT(quitaracentos(prod.nombre),Talla) as comparacion , prod.descripcion as descripcion, prod.imagen, Prod.esGenerico , " & _
                          "FB1.codigo as marcas, FB1.nombre as nombremarcas, FB2.codigo as modelo, FB2.nombre as nombremodelos, " & _
                          "proveedores,  " & _
                          "secciones, Secciones.Nombre as nomsecciones," & _
                          "prod.ultpcoste as PCoste, prod.portes ,prod.pvp as PVP, iva,prod.stock, 0 as stockinicial, prod.stockminimo, prod.codbarras, prod.nombre as descripcion2, " & _
                          "tipo," & _
                          "prod.pesoneto as pneto,cajas,capacidad,peso,pventacaja,Prod.Tipovino, bodega, Juvenil, reserva, grancreserva,pventa2,margen1,margen2,prod.Talla , color.nombre as nombrecolores, color.codigo as colores, Prod.TieneSN, prod.esEquipo, prod.esObligatorioNP" & _
                          " from ((((prod left join Secciones on prod.secciones = Secciones.codigo) left join [Fabricantes-Temporadas] as FB1 on prod.marcas = FB1.codigo) left join [Fabricantes-Temporadas] as fb2 on prod.modelo = fb2.codigo) left join [Fabricantes-Temporadas] as color on prod.Color = color.codigo) "
                End If
            End If
        End If

        Dim adapter As OleDb.OleDbDataAdapter
        Dim dataSet As DataSet = New DataSet
        adapter = New OleDb.OleDbDataAdapter(sql, con)
        dataSet.Reset()
        ' The grid and the BindingSource are bound to the same DataTable. Filters applied later
        ' through the BindingSource therefore act on the rows this query loaded.
        Dim num As Integer = adapter.Fill(dataSet, "Productos")
        grid.DataSource = dataSet.Tables("Productos")
        bindingsource.DataSource = dataSet.Tables("Productos")
        Dim col As Integer
        ' Every column is hidden first, and then only the named ones are shown. Names are compared
        ' in lower case, so the PVP alias matches "pvp". For textil non-generic products, only the
        ' name column stays visible.
        For col = 0 To grid.Columns.Count - 1
            grid.Columns(col).Visible = False
            If textil And Not generico Then
                If LCase(grid.Columns(col).Name) = "producto" Or LCase(grid.Columns(col).Name) = "nombre" Then
                    grid.Columns(col).Visible = True
                End If
            Else
                If LCase(grid.Columns(col).Name) = "producto" Or LCase(grid.Columns(col).Name) = "nombre" Or LCase(grid.Columns(col).Name) = "pvp" Or LCase(grid.Columns(col).Name) = "marcas" Then
                    grid.Columns(col).Visible = True
                End If
            End If

        Next col

    End Sub

    Public Sub cargarGridPapeleria(ByVal con As OleDb.OleDbConnection, ByRef grid As DataGridView, ByRef bindingsource As BindingSource, ByVal esLibro As Boolean)
        Dim sql As String

        ' The Boolean is turned into the text "True" or "False" and placed into the SQL, where
        ' Access reads it as a Boolean literal.
        sql = "select * from prod where esLibro = " & esLibro & " order by nombre"

        Dim adapter As OleDb.OleDbDataAdapter
        Dim dataSet As DataSet = New DataSet
        adapter = New OleDb.OleDbDataAdapter(sql, con)
        dataSet.Reset()
        adapter.Fill(dataSet, "Productos")
        grid.DataSource = dataSet.Tables("Productos")
        bindingsource.DataSource = dataSet.Tables("Productos")
        Dim col As Integer
        ' Because the query uses select *, the visible columns are whichever of producto, nombre,
        ' pvp and marcas exist in prod.
        For col = 0 To grid.Columns.Count - 1
            grid.Columns(col).Visible = False
            If LCase(grid.Columns(col).Name) = "producto" Or LCase(grid.Columns(col).Name) = "nombre" Or LCase(grid.Columns(col).Name) = "pvp" Or LCase(grid.Columns(col).Name) = "marcas" Then
                grid.Columns(col).Visible = True
            End If

        Next col

    End Sub

    Public Sub cargarGridProductosElaboradosPanaderia(ByVal con As OleDb.OleDbConnection, ByRef grid As DataGridView, ByRef bindingsource As BindingSource)
        Dim sql As String

        ' The bakery grid also returns descTienda and esBEC. Only the name and price columns are
        ' left visible below.
        sql = "select  prod.codigo, prod.nombre as comparacion , quitaracentos(prod.nombre) as comparacion, prod.nombre as producto, descripcion, descTienda, prod.imagen, Prod.esGenerico , " & _
                "FB1.codigo as marcas, FB1.nombre as nombremarcas, FB2.codigo as modelo, FB2.nombre as nombremodelos, " & _
                "proveedores," & _
                "editoriales," & _
                "secciones,Secciones.Nombre as nomsecciones," & _
                "geners," & _
                "prod.ultpcoste as PCoste, prod.portes ,prod.pvp as PVP, iva, stock, 0 as stockinicial, prod.stockminimo," & _
                "tipo," & _
                "pneto,cajas,capacidad,peso,pventacaja,Prod.Tipovino, bodega, Juvenil, reserva, grancreserva,prod.pventa2,esBEC, prod.Talla" & _
                " from ((((prod left join Secciones on prod.secciones = Secciones.codigo) left join [Fabricantes-Temporadas] as FB1 on prod.marcas = FB1.codigo) left join [Fabricantes-Temporadas] as fb2 on prod.modelo = fb2.codigo) left join Fab_Edi on prod.editoriales = Fab_Edi.codigo) "

        Dim adapter As OleDb.OleDbDataAdapter
        Dim dataSet As DataSet = New DataSet
        adapter = New OleDb.OleDbDataAdapter(sql, con)
        dataSet.Reset()
        Dim num As Integer = adapter.Fill(dataSet, "Productos")
        grid.DataSource = dataSet.Tables("Productos")
        bindingsource.DataSource = dataSet.Tables("Productos")
        Dim col As Integer
        For col = 0 To grid.Columns.Count - 1
            grid.Columns(col).Visible = False
            If LCase(grid.Columns(col).Name) = "producto" Or LCase(grid.Columns(col).Name) = "nombre" Or LCase(grid.Columns(col).Name) = "pvp" Then
                grid.Columns(col).Visible = True
            End If

        Next col

    End Sub

    Public Function ObtenerCodigoExtra(ByVal codPadre As Integer, ByVal bd As ConexionBD) As String
        Dim codExtra As String = ""
        ' Extra barcodes are ordered by CBArtProd, so the first one is the one with the lowest
        ' CBArtProd. The function returns "" when the product has no extra barcode.
        Dim rcb As DataTableReader = bd.ConsultaBD_DataTableReader("Select codArticulo from CodigoBarrasArtProd where codigo = " & codPadre & " ORDER BY CBArtProd")
        If rcb.Read Then
            codExtra = rcb.Item("codArticulo")
        End If
        Return codExtra
    End Function

    Public Sub CargarCodigosBarras(ByVal con As OleDb.OleDbConnection, ByRef grid As DataGridView, ByVal codigo As Long)
        Dim sql As String
        Dim adapter As OleDb.OleDbDataAdapter
        Dim dataSet As DataSet = New DataSet


        ' codigo is a Long and is concatenated unquoted, so the filter is numeric. The grid is
        ' rebound to a new table on every call.
        sql = "select CBArtProd, codArticulo FROM codigobarrasartprod where codigo = " & codigo & " ORDER BY CBArtProd"

        adapter = New OleDb.OleDbDataAdapter(sql, con)
        dataSet.Reset()

        adapter.Fill(dataSet, "CodigosBarras")
        grid.DataSource = dataSet.Tables("CodigosBarras")

    End Sub

    ''' <summary>
    ''' Returns the code of another product that already uses NuevoCodigo, or -1 when none does.
    ''' Extra barcodes are checked first and main barcodes second, and the product passed in as
    ''' codigo is left out of both checks. For example, if product 25 already has "841" as an extra
    ''' barcode, checking "841" for product 10 returns 25.
    ''' </summary>
    Public Function ExisteCodigo(ByVal bd As ConexionBD, ByVal NuevoCodigo As String, ByVal codigo As Long) As Long
        'Comprobamos que ese código no exista ya
        Dim rexiste As DataTableReader = bd.ConsultaBD_DataTableReader("select codigo from CodigoBarrasArtProd where CodArticulo = '" & Replace(NuevoCodigo, "'", "''") & "' and codigo <> " & codigo & " ORDER BY codigo")
        Dim existe As Long = -1
        If rexiste.Read Then
            ' Because of ORDER BY codigo, the lowest matching product code is the one returned.
            existe = (rexiste("codigo"))
        End If
        rexiste.Close()
        'Comprobamos que ese código no exista ya como código de barras principal
        If existe = -1 Then
            rexiste = bd.ConsultaBD_DataTableReader("select codigo from prod where codbarras = '" & Replace(NuevoCodigo, "'", "''") & "' and codigo <> " & codigo)
            If rexiste.Read Then
                existe = (rexiste("codigo"))
            End If
            rexiste.Close()
        End If

        Return existe
    End Function

    ''' <summary>
    ''' Only main barcodes of products with pendientesincro false are checked. codigo is a String,
    ''' but it is inserted unquoted, so it must hold numeric text.
    ''' </summary>
    Public Function ComprobarCodBarras(ByVal bd As ConexionBD, ByVal cBarras As String, ByVal codigo As String) As Long
        Dim existe As Long = -1
        Dim rexiste As DataTableReader = bd.ConsultaBD_DataTableReader("select codigo from prod where codbarras = '" & Replace(cBarras, "'", "''") & "' and codigo <> " & codigo & " and pendientesincro=false")
        If rexiste.Read Then
            existe = (rexiste("codigo"))
        End If
        rexiste.Close()
        Return existe
    End Function

    Public Sub AñadirCodigoBarras(ByVal bd As ConexionBD, ByVal con As OleDb.OleDbConnection, ByVal nuevocodigo As String, ByVal codigo As Long, ByRef grid As DataGridView, ByVal nomTienda As String, ByVal migracion As Boolean)


        Dim existe As Long
        Dim sql As String

        ' An empty barcode does nothing: nothing is checked, written or reloaded.
        If nuevocodigo <> "" Then
            'Comprobamos que ese código no exista ya
            existe = ExisteCodigo(bd, nuevocodigo, codigo)

            If existe = -1 Then
                If nuevocodigo <> "" Then
                    sql = ""
                    ' The insert is described to Insert_BD_Local as a ';'-separated string. For
                    ' example, barcode "841" for product 10 gives
                    ' "campos;codarticulo=841;fechamodificacion#<current date and
                    ' time>;codigo;10;". The date text follows the current culture.
                    sql = sql & "campos;codarticulo=" & nuevocodigo & ";"
                    sql = sql & "fechamodificacion#" & Date.Now & ";"
                    sql = sql & "codigo;" & codigo & ";"
                    bd.Insert_BD_Local("CodigoBarrasArtProd", sql, nomTienda, migracion, "")
                End If

                ' The barcode grid is reloaded only when no duplicate was found, so the new row
                ' shows straight away.
                CargarCodigosBarras(con, grid, codigo)
            Else
                ' Str adds a leading space to a positive number, such as " 25". The resulting
                ' query "codigo =  25" is still valid SQL.
                MsgBox("Ese codigo ya está como código principal en su producto " & obtenernomProdXCodigo(bd, Str(existe)), MsgBoxStyle.Information, "Prideza")
            End If
        End If
    End Sub

    Public Sub EliminarCodigoBarras(ByVal bd As ConexionBD, ByVal con As OleDb.OleDbConnection, ByVal nuevocodigo As String, ByVal codigo As Long, ByRef grid As DataGridView, ByVal nomTienda As String, ByVal migracion As Boolean)
        If nuevocodigo <> "" Then
            ' Only the row that matches both this product and this barcode is deleted. The grid is
            ' then reloaded from the database.
            bd.Delete_BD_Local("CodigoBarrasArtProd", nomTienda, migracion, " where codigo = " & codigo & " and codArticulo = '" & Replace(nuevocodigo, "'", "''") & "'")
            CargarCodigosBarras(con, grid, codigo)
        End If
    End Sub

    ''' <summary>
    ''' Returns "" when no product has that code. codigo is inserted unquoted.
    ''' </summary>
    Public Function obtenernomProdXCodigo(ByVal bd As ConexionBD, ByVal codigo As String) As String
        Dim nomProd As String = ""
        Dim rnomProd As DataTableReader = bd.ConsultaBD_DataTableReader("select nombre from prod where codigo = " & codigo)
        If rnomProd.Read Then
            nomProd = rnomProd("nombre")
        End If
        Return nomProd
    End Function


    Public Function BuscarEnGrid(ByVal TextoABuscar As String, ByVal TextoABuscar2 As String, ByVal Columna As String, ByVal Columna2 As String, ByRef grid As DataGridView) As Boolean
        'Resetear valor resultado búsqueda
        Dim resultado As Boolean = False
        'Realizar validaciones
        If TextoABuscar = String.Empty Then Return False
        If grid.RowCount = 0 Then Return False

        grid.ClearSelection()
        If Columna = String.Empty Then
            ' With no column given, every cell of every row is compared with the text, and the
            ' first row containing a match is selected.
            Dim filas = grid.Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) r.Cells.Cast(Of Object).[Select](Function(c) CType(c, DataGridViewCell)), Function(r, c) New With {.row = r, .celda = c}).Where(Function(v) v.celda.OwningRow.Equals(v.row) And v.celda.Value = TextoABuscar).[Select](Function(v) v.row)
            If filas.Any() Then
                grid.Rows(filas.FirstOrDefault.Index).Selected = True
                resultado = True
            End If
        Else
            Dim data As IEnumerable(Of DataGridViewRow)
            If Columna2 = String.Empty Then
                ' With a column given, rows are matched on that cell. If Columna2 is also given,
                ' the second cell is compared as text against TextoABuscar2.
                data = grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Cells(Columna).Value = TextoABuscar).[Select](Function(r) r)
            Else
                data = grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Cells(Columna).Value = TextoABuscar And r.Cells(Columna2).Value.ToString = TextoABuscar2).[Select](Function(r) r)
            End If
            If data.Any() Then
                grid.ClearSelection()
                ' The first match becomes the current cell in the "producto" column, which scrolls
                ' it into view. The grid must have a column with that name.
                grid.CurrentCell = grid.Rows(data.FirstOrDefault.Index).Cells("producto")
                grid.Refresh()
                resultado = True
            End If
        End If
        Return resultado
    End Function

    Public Sub darcodigo(ByVal bd As ConexionBD, ByRef codigo As Long, ByRef txtcodigo As TextBox)
        Dim codigoint As Long = -1
        Dim sql As String = "SELECT max(codigo) as codigo from prod"
        Dim r As DataTableReader = bd.ConsultaBD_DataTableReader(sql)
        If r.Read Then
            ' An aggregate without GROUP BY returns one row even when the table is empty. That row
            ' holds null, which becomes 0 here, so the first product gets code 1.
            codigo = Long.Parse(IIf(IsDBNull(r("codigo")), 0, r("codigo"))) + 1
        Else
            codigo = 1
        End If
        r.Close()

        ' The suggested article code is max(codarticulo) + 1, and it is written into the text box
        ' and into codigoint.
        sql = "SELECT max(codarticulo) as codigo FROM prod"
        r = bd.ConsultaBD_DataTableReader(sql)
        If r.Read Then
            txtcodigo.Text = IIf(IsDBNull(r("codigo")), 0, r("codigo")) + 1
            codigoint = IIf(IsDBNull(r("codigo")), 0, r("codigo")) + 1
        Else
            sql = "select ctl2 as codigo from configurador "
            ' The fallback counter is read from configurador.ctl2, or from
            ' DatosConfiguracion.codigounico when the provider is Jet 4.0 or SQLOLEDB.
            If LCase(bd._conexion.ConnectionString).Contains("provider=microsoft.jet.oledb.4.0") Or LCase(bd._conexion.ConnectionString).Contains("provider=sqloledb") Then
                sql = "select codigounico as codigo from DatosConfiguracion "
            End If
            r = bd.ConsultaBD_DataTableReader(sql)
            If r.Read Then
                If IsNumeric(r("codigo")) Then
                    ' A stored counter at or above Long.MaxValue, or one that is not numeric, is
                    ' restarted at 1 with the text "M1".
                    If r("codigo") >= Long.MaxValue Then
                        txtcodigo.Text = ""
                        codigoint = 1
                    Else
                        txtcodigo.Text = r("codigo") + 1
                        codigoint = r("codigo") + 1
                    End If
                Else
                    txtcodigo.Text = ""
                    codigoint = 1
                End If
            Else
                txtcodigo.Text = "M1"
                codigoint = 1
            End If
            If txtcodigo.Text = "" Then
                txtcodigo.Text = "M1"
                codigoint = 1
            End If
            ' The counter chosen in this branch is written back to configurador.CTL2.
            bd.GrabacionBD("Update configurador Set CTL2 = " & codigoint & ";")
        End If
        r.Close()
        ' Until the code is free, codigoint is raised by one and the text is replaced with the
        ' bare number. For example, if "M1" is taken, the next code tried is "2", then "3", and so
        ' on. The final value is then saved to CTL2.
        Dim existe As Long = ExisteCodigo(bd, txtcodigo.Text, codigo)
        If existe > -1 Then
            While ExisteCodigo(bd, txtcodigo.Text, codigo) > -1
                codigoint += 1
                txtcodigo.Text = codigoint
            End While
            Dim res As Integer = bd.GrabacionBD("Update configurador Set CTL2 = " & codigoint & ";")
        End If

    End Sub

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""

        Dim StrConexion = "PROVIDER=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\Utilidades.accdb"
        Dim conexion As OleDb.OleDbConnection = New OleDb.OleDbConnection(StrConexion)
        ' The connection is opened before the Try block, so the Finally only runs, and closes it,
        ' once opening has succeeded.
        conexion.Open()
        Try
            Dim conbd As ConexionBD = New ConexionBD(conexion)
            Dim rconfig As DataTableReader = conbd.ConsultaBD_DataTableReader("Select DiscoDuro,Procesador,Disco,CPU from DatosConfiguracion")
            If rconfig.Read Then
                ' Only the Disco and CPU columns are copied. If DatosConfiguracion has no rows,
                ' both outputs stay "".
                disco = rconfig("Disco")
                procesador = rconfig("CPU")
            End If
        Finally
            conexion.Close()
        End Try

    End Sub

    Public Sub QuitarBotonesConfiguracion(ByVal tipo_programa As String, ByVal panelbotones As Panel)
        'Se utiliza para quitar los botones de manten de la pantalla de principal (PActiva) en la configuración de los clientes
        If tipo_programa.Contains("F") Then
            panelbotones.Visible = False
        End If
    End Sub

    Public Function TieneActivadoVeriFactu(ByVal bd As ConexionBD) As Boolean
        Dim activado As Boolean
        Dim rfacturas As DataTableReader = bd.ConsultaBD_DataTableReader("Select * from DatosConfiguracion")
        If rfacturas.Read Then
            ' Only the exact text "Si" in the first row turns the feature on. Any other value
            ' means False.
            If rfacturas("TieneActivadoVeriFactu") = "Si" Then
                activado = True
            Else
                activado = False
            End If

        Else
            ' When DatosConfiguracion has no rows, the function returns False and issues an update
            ' that sets the flag to 'No'.
            activado = False
            Dim res As Integer = bd.GrabacionBD("Update DatosConfiguracion set TieneActivadoVeriFactu = 'No';")
        End If
        rfacturas.Close()
        Return activado
    End Function

    Public Function ExisteConsentimientoVeriFactu(ByVal bd As ConexionBD) As Boolean
        Dim existeconsentimiento As Boolean = False
        Dim rcons As DataTableReader = bd.ConsultaBD_DataTableReader("Select * from ConsentimientoVeriFactu")
        ' Any row at all in ConsentimientoVeriFactu counts as consent. The content of the row is
        ' not checked.
        If rcons.Read Then
            existeconsentimiento = True
        End If
        rcons.Close()
        Return existeconsentimiento
    End Function

    ''' <summary>
    ''' Holds read-only values. Its fields are set only by the constructor, and no member changes
    ''' them afterwards.
    ''' </summary>
    Public Class Proveedor
        Public Sub New(ByVal cod As String, ByVal nombre As String, ByVal imagen As String, ByVal color As String, ByVal codigocliente As String)
            _codigo = cod
            _nombre = nombre
            _imagen = imagen
            _color = color
            _codigoCliente = codigocliente
        End Sub

        Public ReadOnly Property codigo As String
            Get
                Return _codigo
            End Get
        End Property

        Public ReadOnly Property nombre As String
            Get
                Return _nombre
            End Get
        End Property

        Public ReadOnly Property imagen As String
            Get
                Return _imagen
            End Get
        End Property

        Public ReadOnly Property color As String
            Get
                Return _color
            End Get
        End Property

        Public ReadOnly Property codigoCliente As String
            Get
                Return _codigoCliente
            End Get
        End Property

        ''' <summary>
        ''' These fields are filled only by the constructor and read through the properties above.
        ''' </summary>
        Private _codigo As String
        Private _nombre As String
        Private _imagen As String
        Private _color As String
        Private _codigoCliente As String
    End Class

    ''' <summary>
    ''' Has the same shape and constructor as Proveedor, so a value read from one can be passed to
    ''' the other.
    ''' </summary>
    Public Class Seccion
        Public Sub New(ByVal cod As String, ByVal nombre As String, ByVal imagen As String, ByVal color As String, ByVal codigocliente As String)
            _codigo = cod
            _nombre = nombre
            _imagen = imagen
            _color = color
            _codigoCliente = codigocliente
        End Sub

        Public ReadOnly Property codigo As String
            Get
                Return _codigo
            End Get
        End Property

        Public ReadOnly Property nombre As String
            Get
                Return _nombre
            End Get
        End Property

        Public ReadOnly Property imagen As String
            Get
                Return _imagen
            End Get
        End Property

        Public ReadOnly Property color As String
            Get
                Return _color
            End Get
        End Property
        Public ReadOnly Property codigoCliente As String
            Get
                Return _codigoCliente
            End Get
        End Property
        Private _codigo As String
        Private _nombre As String
        Private _imagen As String
        Private _color As String
        Private _codigoCliente As String
    End Class

    ''' <summary>
    ''' The constructor sets only codigo and nombre. imagen, color and codigoCliente therefore
    ''' always return Nothing.
    ''' </summary>
    Public Class Editorial
        Public Sub New(ByVal cod As String, ByVal nombre As String)
            _codigo = cod
            _nombre = nombre
        End Sub

        Public ReadOnly Property codigo As String
            Get
                Return _codigo
            End Get
        End Property

        Public ReadOnly Property nombre As String
            Get
                Return _nombre
            End Get
        End Property

        Public ReadOnly Property imagen As String
            Get
                Return _imagen
            End Get
        End Property

        Public ReadOnly Property color As String
            Get
                Return _color
            End Get
        End Property
        Public ReadOnly Property codigoCliente As String
            Get
                Return _codigoCliente
            End Get
        End Property
        Private _codigo As String
        Private _nombre As String
        Private _imagen As String
        Private _color As String
        Private _codigoCliente As String
    End Class


End Class
