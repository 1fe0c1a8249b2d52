' Sustituto del gráfico de System.Windows.Forms.DataVisualization.Charting: el Chart de Mono lanza
' NotImplementedException y ningún paquete servido trae uno para net48, y un dibujante de gráficos no se rehace aquí.
' Sólo los miembros que llaman las partes (044 FrmGrafico; 045 declara el tipo). No dibuja el gráfico: muestra en una
' rejilla los puntos de cada serie, una fila por valor X y una columna por serie con su Y, tomados de DataSource con
' XValueMember/YValueMembers al enlazar (DataBind, o al hacerse visible, como el gráfico enlaza al dibujarse).
' Estilos de áreas, ejes, leyendas, etiquetas y títulos se guardan y no se muestran.

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Series As New SeriesCollection
        Public ReadOnly Property Titles As New TitleCollection
        Public Property DataSource As Object
        Private ReadOnly _rejilla As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False}

        Public Sub New()
            Controls.Add(_rejilla)
        End Sub

        ''' <summary>Lee de DataSource los puntos de cada serie y los muestra.</summary>
        Public Sub DataBind()
            _rejilla.Columns.Clear()
            Dim filas As New Dictionary(Of String, DataGridViewRow)
            Dim elementos As IEnumerable = If(TypeOf DataSource Is IListSource, CType(DataSource, IListSource).GetList(), TryCast(DataSource, IEnumerable))
            If elementos Is Nothing Then Return
            _rejilla.Columns.Add("X", If(Series.Count > 0 AndAlso Series(0).XValueMember <> "", Series(0).XValueMember, "X"))
            For Each serie As Series In Series
                Dim columna As Integer = _rejilla.Columns.Add(serie.Name, serie.Name)
                Dim numero As Integer = 0
                For Each elemento As Object In elementos
                    numero += 1
                    Dim x As String = If(serie.XValueMember <> "", Valor(elemento, serie.XValueMember), numero).ToString()
                    If Not filas.ContainsKey(x) Then
                        filas(x) = _rejilla.Rows(_rejilla.Rows.Add(x))
                    End If
                    filas(x).Cells(columna).Value = Valor(elemento, serie.YValueMembers.Split(","c)(0).Trim())
                Next
            Next
        End Sub

        Private Shared Function Valor(elemento As Object, miembro As String) As Object
            Return TypeDescriptor.GetProperties(elemento)(miembro).GetValue(elemento)
        End Function

        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            If Visible AndAlso DataSource IsNot Nothing Then DataBind()
            MyBase.OnVisibleChanged(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Series
        Public Property Name As String
        Public Property XValueMember As String = ""
        Public Property YValueMembers As String = ""
        Public Property IsValueShownAsLabel As Boolean
        Public Property LabelForeColor As Color
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)

        Public Overloads Function Add(name As String) As Series
            Dim serie As New Series With {.Name = name}
            Add(serie)
            Return serie
        End Function
    End Class

    Public Class Title
        Public Property Text As String
    End Class

    Public Class TitleCollection
        Inherits Collection(Of Title)

        Public Overloads Function Add(text As String) As Title
            Dim titulo As New Title With {.Text = text}
            Add(titulo)
            Return titulo
        End Function
    End Class

    Public Class Legend
        Public Property Name As String
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property AxisY2 As New Axis
    End Class

    Public Class Axis
        Public Property Enabled As Boolean = True
        Public Property Interval As Double
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MajorTickMark As New Grid
        Public ReadOnly Property LabelStyle As New Grid
    End Class

    ''' <summary>La rejilla, las marcas y las etiquetas de un eje: sólo si se ven.</summary>
    Public Class Grid
        Public Property Enabled As Boolean = True
    End Class
End Namespace
