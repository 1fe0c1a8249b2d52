' Loads sales for a date range into a grid and turns database rows into touch-panel objects.
' FillSalesGrid picks a date literal format from the connection string and picks one of four query
' shapes by status. It optionally embeds the module-level BarcodePrefix, runs the text through
' Connection2, binds the resulting DataTable and relabels two columns. BuildPanels reads rows
' through the ConexionBD it is given and picks each panel's colour from the row or, failing that,
' from GetPanelColor. It then wraps each row in a PanelItem and a panel object styled with the
' shared BorderColor and AlertColor.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Utilidades.ConexionBD
Imports Utilidades.Cadenas
Imports Utilidades.Configuracion
Imports Utilidades.HerramientasWindows
Imports Utilidades.Mensaje
Imports Utilidades.CodigoBarra
Imports PanelTactil
Namespace Billing
Partial Module GlobalState

    ''' <summary>
    ''' Rellena el datagrid de ventas
    ''' </summary>
    ''' <param name="startDate">Fecha Inicio</param>
    ''' <param name="endDate">Fecha fin</param>
    ''' <param name="oleConnection">Conexion BD</param>
    ''' <param name="status">Cobrada/pendiente</param>
    Public Sub FillSalesGrid(ByVal oleConnection As OleDbConnection, _
            ByVal status As String, ByVal startDate As Date, ByVal endDate As Date, _
            ByVal grid As DataGridView)

        Dim query As String = ""
        Dim headerText As String = ""
        Dim dateFormat As String = StringTable.GetString(15764)
        Dim isAccess As Boolean = NumberTable.GetInteger(53436)

        ' Only the connection string of oleConnection is inspected; the query itself runs on
        ' Connection2. When either marker appears, dates are written with the alternate format,
        ' because they are concatenated straight into the SQL text and must match that database's
        ' literal syntax.
        If (LCase(oleConnection.ConnectionString).Contains(StringTable.GetString(15785)) Or LCase(oleConnection.ConnectionString).Contains(StringTable.GetString(15794))) Then
            isAccess = NumberTable.GetInteger(53440)
            dateFormat = StringTable.GetString(15809)
        End If
        ' Each case sets both query and headerText. A status matching none of the four leaves both
        ' empty, and the empty query is still passed to ConsultaBD_DataTable below.
        Select Case status
            Case StringTable.GetString(95959)
                query = StringTable.GetString(96005) & Format(startDate, dateFormat) & _
                        StringTable.GetString(96683) & Format(endDate, dateFormat) & _
                        StringTable.GetString(96698)
                ' A prefix longer than the threshold replaces the whole query with a variant that
                ' splices BarcodePrefix between a leading fragment and a shared middle fragment.
                ' The date range and closing fragment stay the same.
                If BarcodePrefix.Length > NumberTable.GetInteger(53484) Then
                    query = StringTable.GetString(96850) & BarcodePrefix & _
                            StringTable.GetString(97502) & Format(startDate, dateFormat) & _
                            StringTable.GetString(96683) & Format(endDate, dateFormat) & _
                            StringTable.GetString(96698)
                End If
                headerText = StringTable.GetString(97597)
            Case StringTable.GetString(72691)
                query = StringTable.GetString(97614) & Format(startDate, dateFormat) & _
                        StringTable.GetString(96683) & Format(endDate, dateFormat) & _
                        StringTable.GetString(98292)
                If BarcodePrefix.Length > NumberTable.GetInteger(53544) Then
                    query = StringTable.GetString(98444) & BarcodePrefix & _
                            StringTable.GetString(97502) & Format(startDate, dateFormat) & _
                            StringTable.GetString(96683) & Format(endDate, dateFormat) & _
                            StringTable.GetString(98292)
                End If
                headerText = StringTable.GetString(673)
            Case StringTable.GetString(95978)
                query = StringTable.GetString(99096) & Format(startDate, dateFormat) & _
                        StringTable.GetString(96683) & Format(endDate, dateFormat) & _
                        StringTable.GetString(99766)
                If BarcodePrefix.Length > NumberTable.GetInteger(53604) Then
                    query = StringTable.GetString(99914) & BarcodePrefix & _
                            StringTable.GetString(97502) & Format(startDate, dateFormat) & _
                            StringTable.GetString(96683) & Format(endDate, dateFormat) & _
                            StringTable.GetString(99766)
                End If
                headerText = StringTable.GetString(100558)
            Case StringTable.GetString(58140)
                query = StringTable.GetString(100593) & Format(startDate, dateFormat) & _
                        StringTable.GetString(96683) & Format(endDate, dateFormat) & _
                        StringTable.GetString(101105)
                If BarcodePrefix.Length > NumberTable.GetInteger(53664) Then
                    ' Unlike the other three cases, this variant uses its own middle fragment
                    ' after the prefix.
                    query = StringTable.GetString(101285) & BarcodePrefix & _
                            StringTable.GetString(101809) & Format(startDate, dateFormat) & _
                            StringTable.GetString(96683) & Format(endDate, dateFormat) & _
                            StringTable.GetString(101105)
                End If
                headerText = StringTable.GetString(18593)
        End Select

        With grid
            Dim numVentas As DataTable = Connection2.ConsultaBD_DataTable(query)

            numVentas.TableName = StringTable.GetString(101868)
            .DataSource = numVentas
            ' Columns are looked up by name after binding, so the query's result set must contain
            ' both names. A missing name gives Nothing here, and setting HeaderText on it throws.
            .Columns(StringTable.GetString(77058)).HeaderText = headerText
            ' Only the fourth status gets its own label for the second column; every other status
            ' shares one label.
            If status = StringTable.GetString(58140) Then
                .Columns(StringTable.GetString(77035)).HeaderText = StringTable.GetString(18476)
            Else
                .Columns(StringTable.GetString(77035)).HeaderText = StringTable.GetString(101877)
            End If
        End With
    End Sub

    Public Function BuildPanels(ByVal database As Utilidades.ConexionBD) As List(Of Object)
        ' Running counter, one step per row, used only to cycle the fallback colours when a row
        ' stores no colour.
        Dim index As Integer = NumberTable.GetInteger(53708)


        Dim panels As New List(Of Object)
        Dim query As String = StringTable.GetString(101902)
        Dim reader As DataTableReader
        Dim colorIndex As Integer

        Dim panelColor As Color
        Dim imagePath As String
        Dim item As PanelItem
        Dim panelObject As PanelTactil.ObjetoPanel

        reader = database.ConsultaBD_DataTableReader(query)
        Do While reader.Read

            ' A stored colour value is read as an ARGB integer and re-issued with the alpha taken
            ' from NumberTable. Rows with a short or empty value fall back to the cyclic palette.
            If reader(StringTable.GetString(10078)).ToString.Length > NumberTable.GetInteger(53712) Then
                panelColor = Drawing.Color.FromArgb(NumberTable.GetInteger(53716), Drawing.Color.FromArgb(reader(StringTable.GetString(10078))))
            Else
                ' GetPanelColor maps only 0 to 3, so a remainder outside that range yields the
                ' default empty Color.
                colorIndex = index Mod NumberTable.GetInteger(53720)
                panelColor = GetPanelColor(colorIndex)
            End If
            ' DBNull is turned into an empty string so the Length and Contains checks below never
            ' see a null.
            imagePath = IIf(IsDBNull(reader(StringTable.GetString(10089))), "", reader(StringTable.GetString(10089)))

            If imagePath.Length > NumberTable.GetInteger(53724) Then
                ' When all three Contains tests give the expected results, the stored path is
                ' cleared in the database for this row's key. The local copy is also blanked, so
                ' the panel is built without an image.
                If imagePath.Contains(StringTable.GetString(102288)) = CBool(NumberTable.GetInteger(53728)) And imagePath.Contains(StringTable.GetString(102297)) = CBool(NumberTable.GetInteger(53732)) And imagePath.Contains(StringTable.GetString(102306)) = CBool(NumberTable.GetInteger(53736)) Then
                    database.Update_BD_Local(StringTable.GetString(102315), StringTable.GetString(102334), "", NumberTable.GetInteger(53740), StringTable.GetString(6921) & reader(StringTable.GetString(5001)), NumberTable.GetInteger(53744), "", "", "", NumberTable.GetInteger(53748))
                    imagePath = ""
                End If
            End If

            ' Seven columns are copied as strings. The eighth argument triggers one extra lookup
            ' per row through obtenerComisionCompartidaXCodEmpleado, keyed by the same column used
            ' in the update above.
            item = New PanelItem(reader(StringTable.GetString(5001)).ToString, reader(StringTable.GetString(5900)).ToString, reader(StringTable.GetString(5916)).ToString, imagePath, reader(StringTable.GetString(10102)).ToString, reader(StringTable.GetString(8781)).ToString, reader(StringTable.GetString(102351)).ToString, CurrentSale.obtenerComisionCompartidaXCodEmpleado(database, reader(StringTable.GetString(5001))))

            ' The caption joins one column, a separator, a Substring of another column and a
            ' suffix. Substring throws if that column's text is shorter than the requested start
            ' plus length.
            panelObject = CreatePanelObject(item, "", imagePath, BorderColor, AlertColor, panelColor, reader(StringTable.GetString(5900)) & StringTable.GetString(5913) & reader(StringTable.GetString(5916)).ToString.Substring(NumberTable.GetInteger(53752), NumberTable.GetInteger(53756)) & StringTable.GetString(13391), NumberTable.GetInteger(53760))
            panels.Add(panelObject)
            index += NumberTable.GetInteger(53764)
        Loop
        reader.Close()

        Return panels

    End Function

    ''' <summary>
    ''' Maps a remainder to one of four fixed colours. Any other value leaves result at its default,
    ''' Color.Empty, which is what is returned.
    ''' </summary>
    Public Function GetPanelColor(ByVal colorIndex As Integer) As Color
        Dim result As Color
        Select Case colorIndex
            Case 0
                result = Drawing.Color.Aquamarine
            Case 1
                result = Drawing.Color.Khaki
            Case 2
                result = Drawing.Color.Coral
            Case 3
                result = Drawing.Color.Beige
        End Select
        Return result
    End Function

End Module
End Namespace
