' Writes status flags and a single name value to a local store, reads single columns back by key,
' and defines small record types that carry row data between callers. Each write escapes its text
' key by doubling single quotes, joins it with fragments from StringTable.GetText, and passes the
' result to Connection2.Update_BD_Local. Each read builds a query the same way, reads at most one
' row from a DataTableReader, turns a null column into an empty string or -1, and closes the
' reader before returning. MarkLocalDeleted, MarkLocalUpdated, UpdateLocalValue and
' GetDescriptionById all go through the shared Connection2, while the other lookups use whichever
' connection the caller passes in. Every record type is filled through its constructor, and only
' ReadingRecord lets callers change values later, through Name and Minimum.
Imports Caja_Copas
Namespace Global.App
Partial Friend Module CashDeskHelpers

    ''' <summary>
    ''' Flags one local row, chosen by its text id, through Connection2; the count that
    ''' Update_BD_Local returns is kept in j but never checked, so a missing id passes silently.
    ''' </summary>
    Public Sub MarkLocalDeleted(ByVal id As String)
        ' Replace doubles every single quote so the id fits inside a quoted SQL literal; for
        ' example, A'1 becomes A''1 before it is placed between the two filter fragments.
        Dim j As Integer = Connection2.Update_BD_Local(StringTable.GetText(52616), StringTable.GetText(105816), "", False, StringTable.GetText(105841) & Replace(id, "'", "''") & StringTable.GetText(13245), False, "", "", "", -1L)
    End Sub

    ''' <summary>
    ''' Matches MarkLocalDeleted except for the second argument to Update_BD_Local; the target text
    ''' and the filter built around the id are the same, so the two calls act on the same row.
    ''' </summary>
    Public Sub MarkLocalUpdated(ByVal id As String)
        Dim i As Integer = Connection2.Update_BD_Local(StringTable.GetText(52616), StringTable.GetText(105878), "", False, StringTable.GetText(105841) & Replace(id, "'", "''") & StringTable.GetText(13245), False, "", "", "", -1L)
    End Sub

    ''' <summary>
    ''' Stores name against key in the local store; both strings are escaped by doubling quotes
    ''' before they are joined with the fragments.
    ''' </summary>
    Public Sub UpdateLocalValue(ByVal key As String, ByVal name As String)
        ' The name sits between two fragments, but the key is appended last with nothing after it,
        ' so the last fragment before the key has to finish the filter.
        Connection2.Update_BD_Local(StringTable.GetText(65933), StringTable.GetText(43699) & Replace(name, "'", "''") & StringTable.GetText(4143), "", False, StringTable.GetText(65981) & Replace(key, "'", "''"), False, "", "", "", -1L)
    End Sub

    ''' <summary>
    ''' Fills code and name from the one row that matches id, using the connection passed in rather
    ''' than Connection2. Both outputs are reset to empty strings first, so the caller gets "" for
    ''' both when no row matches.
    ''' </summary>
    Public Sub LoadTwoFields(ByVal connection As UtilidadesNet.ConexionNet, ByVal id As String, ByRef code As String, ByRef name As String)
        code = ""
        name = ""
        Dim reader As DataTableReader = connection.ConsultaBD_DataTableReader(StringTable.GetText(105901) & Replace(id, "'", "''") & StringTable.GetText(105998))
        ' Only the first row is read; any further matching rows are ignored.
        If reader.Read() Then
            ' IIf evaluates both branches before it picks one, which is harmless here because
            ' reading a null column returns DBNull without throwing; a null value becomes "".
            code = CStr(IIf(IsDBNull(reader(StringTable.GetText(29482))), "", reader(StringTable.GetText(29482))))
            name = CStr(IIf(IsDBNull(reader(StringTable.GetText(13605))), "", reader(StringTable.GetText(13605))))
        End If
        ' Close is reached only when no exception occurs above, so callers that wrap this in error
        ' handling cannot count on the reader being closed.
        reader.Close()
    End Sub

    ''' <summary>
    ''' Math.Round with two arguments uses the .NET default of rounding a midpoint to even, not away
    ''' from zero; for example, 2.71828 becomes 2.718.
    ''' </summary>
    Public Function RoundToThousandth(ByVal value As Double) As Double
        Return Math.Round(value, 3)
    End Function

    ''' <summary>
    ''' Returns a boxed Long, -1 when no row matches or the column is null, so callers have to
    ''' convert the Object back before comparing. The id is appended unquoted as a number; for
    ''' example, id 42 puts "42" at the end of the query text.
    ''' </summary>
    Public Function FindRecordId(ByVal connection As UtilidadesNet.ConexionNet, ByVal id As Long) As Object
        Dim result As Long = -1L
        Dim sql As String = StringTable.GetText(39763) & CStr(id)
        Dim reader As DataTableReader = connection.ConsultaBD_DataTableReader(sql)
        ' The -1 inside IIf is an Integer and the column value is an Object, so CLng turns
        ' whichever is chosen into a Long; a non-numeric column value would make CLng throw.
        If reader.Read() Then result = CLng(IIf(IsDBNull(reader(StringTable.GetText(25706))), -1, reader(StringTable.GetText(25706))))
        reader.Close()
        Return result
    End Function

    ''' <summary>
    ''' Runs the same query text as FindRecordId but reads a different column, so a caller that
    ''' needs both values runs the query twice. It also returns -1 as a boxed Long when nothing is
    ''' found.
    ''' </summary>
    Public Function FindSecondaryId(ByVal connection As UtilidadesNet.ConexionNet, ByVal id As Long) As Object
        Dim result As Long = -1L
        Dim sql As String = StringTable.GetText(39763) & CStr(id)
        Dim reader As DataTableReader = connection.ConsultaBD_DataTableReader(sql)
        If reader.Read() Then result = CLng(IIf(IsDBNull(reader(StringTable.GetText(25675))), -1, reader(StringTable.GetText(25675))))
        reader.Close()
        Return result
    End Function

    ''' <summary>
    ''' Looks up a description on the shared Connection2 and returns "" when no row matches or the
    ''' column is null; unlike the Find methods, it has no numeric marker for "not found".
    ''' </summary>
    Public Function GetDescriptionById(ByVal id As Long) As String
        Dim result As String = ""
        Dim reader As DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(106029) & CStr(id))
        If reader.Read() Then
            If Not IsDBNull(reader(StringTable.GetText(13605))) Then
                result = CStr(reader(StringTable.GetText(13605)))
            End If
        End If
        reader.Close()
        Return result
    End Function

    ''' <summary>
    ''' Holds an id, code, name and description exactly as they were given; nothing can change them
    ''' after construction.
    ''' </summary>
    Public Class RecordInfo
        Private _id As Long
        Private _code As String
        Private _name As String
        Private _description As String
        Public Sub New(ByVal idValue As Long, ByVal codeValue As String, ByVal nameValue As String, ByVal descriptionValue As String)
            _id = idValue
            _code = codeValue
            _name = nameValue
            _description = descriptionValue
        End Sub

        Public ReadOnly Property Id As Long
            Get
                Return _id
            End Get
        End Property

        Public ReadOnly Property Code As String
            Get
                Return _code
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property Description As String
            Get
                Return _description
            End Get
        End Property
    End Class
    ''' <summary>
    ''' The constructor takes code, name, category, unit, supplier and notes in that order, and
    ''' stores each one unchanged behind a read-only property.
    ''' </summary>
    Public Class ItemDetails
        Private _code As String
        Private _name As String
        Private _category As String
        Private _unit As String
        Private _supplier As String
        Private _barcode As String
        Private _notes As String
        Private _weight As Double
        Public Sub New(ByVal codeValue As String, ByVal nameValue As String, ByVal categoryValue As String, ByVal unitValue As String, ByVal supplierValue As String, ByVal notesValue As String)
            _code = codeValue
            _name = nameValue
            _category = categoryValue
            _unit = unitValue
            _supplier = supplierValue
            _notes = notesValue
        End Sub

        Public ReadOnly Property Code As String
            Get
                Return _code
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property Category As String
            Get
                Return _category
            End Get
        End Property

        Public ReadOnly Property Unit As String
            Get
                Return _unit
            End Get
        End Property

        Public ReadOnly Property Supplier As String
            Get
                Return _supplier
            End Get
        End Property

        Public ReadOnly Property Barcode As String
            Get
                Return _barcode
            End Get
        End Property

        Public ReadOnly Property Notes As String
            Get
                Return _notes
            End Get
        End Property

        Public ReadOnly Property Weight As Double
            Get
                Return _weight
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Carries one row of names, range statistics and ordering numbers. Name and Minimum are the
    ''' only values that can change after construction.
    ''' </summary>
    Public Class ReadingRecord
        Private _code As String
        Private _name As String
        Private _category As String
        Private _group As String
        Private _remark As String
        Private _minimum As Double
        Private _maximum As Double
        Private _average As Double
        Private _total As Double
        Private _isVisible As Boolean
        Private _rank As Integer
        Private _sequence As Integer
        Private _level As Integer
        Private _isActive As Boolean
        ''' <summary>
        ''' Positional callers must pass level, then rank, then sequence. For example, (..., True,
        ''' 2, 5, 7) gives Level 2, Rank 5 and Sequence 7. isActive is False when it is left out.
        ''' </summary>
        Public Sub New(ByVal codeValue As String, ByVal nameValue As String, ByVal categoryValue As String, ByVal groupValue As String, ByVal remarkValue As String, ByVal minimumValue As Double, ByVal maximumValue As Double, ByVal averageValue As Double, ByVal totalValue As Double, ByVal isVisibleValue As Boolean, ByVal levelValue As Integer, ByVal rankValue As Integer, ByVal sequenceValue As Integer, Optional ByVal isActiveValue As Boolean = False)
            _code = codeValue
            _name = nameValue
            _category = categoryValue
            _group = groupValue
            _remark = remarkValue
            _minimum = minimumValue
            _maximum = maximumValue
            _average = averageValue
            _total = totalValue
            _isVisible = isVisibleValue
            _rank = rankValue
            _sequence = sequenceValue
            _level = levelValue
            _isActive = isActiveValue
        End Sub
        Public ReadOnly Property IsActive As Boolean
            Get
                Return _isActive
            End Get
        End Property
        Public ReadOnly Property Level As Integer
            Get
                Return _level
            End Get
        End Property
        Public ReadOnly Property Rank As Integer
            Get
                Return _rank
            End Get
        End Property

        Public ReadOnly Property Sequence As Integer
            Get
                Return _sequence
            End Get
        End Property

        Public ReadOnly Property Code As String
            Get
                Return _code
            End Get
        End Property

        ''' <summary>
        ''' Writable, so a caller can rename the record after building it without rebuilding it.
        ''' </summary>
        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
            End Set

        End Property

        Public ReadOnly Property Category As String
            Get
                Return _category
            End Get
        End Property

        Public ReadOnly Property Group As String
            Get
                Return _group
            End Get
        End Property

        Public ReadOnly Property Remark As String
            Get
                Return _remark
            End Get
        End Property

        ''' <summary>
        ''' Writable, and setting it does not compare the new value with Maximum or Average, so
        ''' callers keep the relation between them themselves.
        ''' </summary>
        Public Property Minimum As Double
            Get
                Return _minimum
            End Get
            Set(value As Double)
                _minimum = value
            End Set
        End Property

        Public ReadOnly Property Maximum As Double
            Get
                Return _maximum
            End Get
        End Property

        Public ReadOnly Property Average As Double
            Get
                Return _average
            End Get
        End Property

        Public ReadOnly Property Total As Double
            Get
                Return _total
            End Get
        End Property

        Public ReadOnly Property IsVisible As Boolean
            Get
                Return _isVisible
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Holds descriptive text and an enabled flag as given; the flag comes in through
    ''' isEnabledValue and is read back through IsEnabled.
    ''' </summary>
    Public Class NoteRecord
        Private _code As String
        Private _name As String
        Private _category As String
        Private _group As String
        Private _description As String
        Private _enabled As Boolean
        Public Sub New(ByVal codeValue As String, ByVal nameValue As String, ByVal categoryValue As String, ByVal groupValue As String, ByVal descriptionValue As String, ByVal isEnabledValue As Boolean)
            _code = codeValue
            _name = nameValue
            _category = categoryValue
            _group = groupValue
            _description = descriptionValue
            _enabled = isEnabledValue
        End Sub

        Public ReadOnly Property Code As String
            Get
                Return _code
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property Category As String
            Get
                Return _category
            End Get
        End Property

        Public ReadOnly Property Group As String
            Get
                Return _group
            End Get
        End Property

        Public ReadOnly Property Description As String
            Get
                Return _description
            End Get
        End Property

        Public ReadOnly Property IsEnabled As Boolean
            Get
                Return _enabled
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Uses an Integer id, unlike the Long ids used by RecordInfo and the lookup methods above, so
    ''' a Long id has to be narrowed to fit here.
    ''' </summary>
    Public Class CountedItem
        Private _id As Integer
        Private _title As String
        Private _position As Integer
        Private _score As Double
        Public Sub New(ByVal idValue As Integer, ByVal titleValue As String, ByVal positionValue As Integer, ByVal scoreValue As Double)
            _id = idValue
            _title = titleValue
            _position = positionValue
            _score = scoreValue
        End Sub

        Public ReadOnly Property Id As Integer
            Get
                Return _id
            End Get
        End Property

        Public ReadOnly Property Title As String
            Get
                Return _title
            End Get
        End Property

        Public ReadOnly Property Position As Integer
            Get
                Return _position
            End Get
        End Property

        Public ReadOnly Property Score As Double
            Get
                Return _score
            End Get
        End Property
    End Class
    ''' <summary>
    ''' The constructor takes rank fourth, between category and group, and name sixth. For example,
    ''' ("C1", "T", "Cat", 3, "G", "N", True) gives Rank 3, Group "G" and Name "N".
    ''' </summary>
    Public Class ReportRow
        Private _code As String
        Private _title As String
        Private _category As String
        Private _rank As Integer
        Private _group As String
        Private _name As String
        Private _published As Boolean
        Public Sub New(ByVal codeValue As String, ByVal titleValue As String, ByVal categoryValue As String, ByVal rankValue As Integer, ByVal groupValue As String, ByVal nameValue As String, ByVal isPublishedValue As Boolean)
            _code = codeValue
            _title = titleValue
            _category = categoryValue
            _group = groupValue
            _name = nameValue
            _rank = rankValue
            _published = isPublishedValue
        End Sub

        Public ReadOnly Property Code As String
            Get
                Return _code
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property Category As String
            Get
                Return _category
            End Get
        End Property

        Public ReadOnly Property Group As String
            Get
                Return _group
            End Get
        End Property

        Public ReadOnly Property Rank As Integer
            Get
                Return _rank
            End Get
        End Property

        Public ReadOnly Property IsPublished As Boolean
            Get
                Return _published
            End Get
        End Property

    End Class
    ''' <summary>
    ''' Provides two constructors that differ only in whether a name is supplied.
    ''' </summary>
    Public Class LinkRecord
        Private _code As String
        Private _url As String
        Private _category As String
        Private _priority As Integer
        Private _name As String
        Private _tag As String
        ''' <summary>
        ''' This overload does not set _name, so Name returns Nothing for records built this way;
        ''' code that reads Name must allow for that.
        ''' </summary>
        Public Sub New(ByVal codeValue As String, ByVal urlValue As String, ByVal categoryValue As String, ByVal priorityValue As Integer, ByVal tagValue As String)
            _code = codeValue
            _url = urlValue
            _category = categoryValue
            _priority = priorityValue
            _tag = tagValue
        End Sub
        ''' <summary>
        ''' Same as the first constructor, but this one also stores nameValue, so Name comes back as
        ''' given.
        ''' </summary>
        Public Sub New(ByVal codeValue As String, ByVal urlValue As String, ByVal categoryValue As String, ByVal priorityValue As Integer, ByVal tagValue As String, ByVal nameValue As String)
            _code = codeValue
            _url = urlValue
            _category = categoryValue
            _priority = priorityValue
            _tag = tagValue
            _name = nameValue
        End Sub

        Public ReadOnly Property Code As String
            Get
                Return _code
            End Get
        End Property
        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property
        Public ReadOnly Property Url As String
            Get
                Return _url
            End Get
        End Property

        Public ReadOnly Property Category As String
            Get
                Return _category
            End Get
        End Property

        Public ReadOnly Property Tag As String
            Get
                Return _tag
            End Get
        End Property

        Public ReadOnly Property Priority As Integer
            Get
                Return _priority
            End Get
        End Property
    End Class

    Friend Partial Class ConfigValues
        Private _code As String
        Private _name As String
        Private _author As String
        Private _description As String
        Private _compress As Boolean
        Private _minimum As Double
        Private _margin As Double
        Private _includeHeaders As Boolean
        Private _isHidden As Boolean
        Private _level As Integer
        Private _pageHeight As Integer
        Private _copies As Integer
        Private _header As String
        Private _footer As String
        Private _note As String
    End Class

End Module
End Namespace
