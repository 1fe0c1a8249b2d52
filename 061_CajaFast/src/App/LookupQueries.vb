' Reads single values from the database through a ConexionNet connection and defines record
' classes that carry looked-up data. Every query's SQL text comes from StringTable.GetString by
' numeric index, sometimes with a record reference or the period id appended. Each lookup opens a
' DataTableReader, inspects the first row or scans until a match, closes the reader and returns a
' fallback when nothing is found. HasDifferences is the one lookup that uses the module's shared
' Connection and PeriodId instead of a passed connection, so both must be assigned first. The
' nested classes are filled through their constructors and expose values through read-only
' properties, with ReportParameters.Title the only settable one.
Imports Caja_Fast
Imports System.Data.SqlClient, System.Math
Imports ClasesTactil.Utilidades
Imports UtilidadesNet

Namespace Global.App
Partial Module LookupQueries
    ''' <summary>
    ''' Shared connection used only by HasDifferences; the other lookups take their connection as a
    ''' parameter. It must be assigned before HasDifferences is called, or the call fails with a
    ''' NullReferenceException on Nothing.
    ''' </summary>
    Public Connection As ConexionNet
    ''' <summary>
    ''' Appended into the HasDifferences SQL via CStr, so its value at call time scopes that query;
    ''' it stays 0 until something assigns it.
    ''' </summary>
    Public PeriodId As Long

    ''' <summary>
    ''' Returns one column of the first row the record-ref query yields, boxed as Object though it
    ''' always holds a Long. A result of -1 means that no row came back or that the column was
    ''' DBNull. GetRecordIdByRef runs the same SQL text but reads a different column.
    ''' </summary>
    Public Function GetRecordId(ByVal conn As ConexionNet, ByVal recordRef As Long) As Object
        Dim result As Long = -1
        ' recordRef is concatenated as its decimal text, so 42 becomes "42" appended directly
        ' after the stored SQL prefix; the stored text must therefore end where a numeric value
        ' belongs.
        Dim sql As String = StringTable.GetString(51375) & CStr(recordRef)
        Dim reader As DataTableReader = conn.ConsultaBD_DataTableReader(sql)
        ' IIf evaluates both branches, so the column is read even when it holds DBNull. The DBNull
        ' test picks -1 before CLng runs, because CLng on DBNull would throw. Any rows after the
        ' first are ignored.
        If reader.Read() Then result = CLng(IIf(IsDBNull(reader(StringTable.GetString(54731))), -1, reader(StringTable.GetString(54731))))
        reader.Close()
        Return result
    End Function

    ''' <summary>
    ''' Same query, fallback and first-row rule as GetRecordId, but it reads a different column, so
    ''' the two functions return different fields of the same record.
    ''' </summary>
    Public Function GetRecordIdByRef(ByVal conn As ConexionNet, ByVal recordRef As Long) As Object
        Dim result As Long = -1
        Dim sql As String = StringTable.GetString(51375) & CStr(recordRef)
        Dim reader As DataTableReader = conn.ConsultaBD_DataTableReader(sql)
        If reader.Read() Then result = CLng(IIf(IsDBNull(reader(StringTable.GetString(54700))), -1, reader(StringTable.GetString(54700))))
        reader.Close()
        Return result
    End Function

    ''' <summary>
    ''' Returns an Integer from the first row of a fixed query. It falls back to 1 both when no row
    ''' comes back and when the column is DBNull, so an empty result gives 1, not 0.
    ''' </summary>
    Public Function GetNextSequence(ByVal conn As ConexionNet) As Integer
        Dim result As Integer = 1
        Dim reader As DataTableReader = conn.ConsultaBD_DataTableReader(StringTable.GetString(116793))
        ' CInt throws OverflowException if the stored value exceeds the Integer range, and it
        ' rounds a fractional value to the nearest whole number.
        If reader.Read() Then result = CInt(IIf(IsDBNull(reader(StringTable.GetString(8899))), 1, reader(StringTable.GetString(8899))))
        reader.Close()
        Return result
    End Function

    ''' <summary>
    ''' Twin of GetNextSequence: it reads the same column with the same fallback of 1 and differs
    ''' only in the query text.
    ''' </summary>
    Public Function GetNextNumber(ByVal conn As ConexionNet) As Integer
        Dim result As Integer = 1
        Dim reader As DataTableReader = conn.ConsultaBD_DataTableReader(StringTable.GetString(116920))
        If reader.Read() Then result = CInt(IIf(IsDBNull(reader(StringTable.GetString(8899))), 1, reader(StringTable.GetString(8899))))
        reader.Close()
        Return result
    End Function

    ''' <summary>
    ''' Scans the rows returned for the current PeriodId and the given recordRef and returns True as
    ''' soon as one row shows a nonzero difference between two columns. With no rows, or with every
    ''' row balanced, it returns False.
    ''' </summary>
    Public Function HasDifferences(ByVal mode As Integer, ByVal recordRef As Long) As Boolean
        Dim result As Boolean = False
        ' Interleaves two stored fragments with the two numbers: PeriodId 7 and recordRef 42 give
        ' fragment1 & "7" & fragment2 & "42".
        Dim sql As String = StringTable.GetString(117045) & CStr(PeriodId) & StringTable.GetString(117156) & CStr(recordRef)
        Dim reader As DataTableReader = Connection.ConsultaBD_DataTableReader(sql)
        While reader.Read()
            ' The subtraction is late-bound on the two column Objects. CLng then rounds the result
            ' to the nearest whole number, with ties going to the even number, so a difference of
            ' 0.4 becomes 0 and is ignored while 0.6 becomes 1 and counts.
            Dim difference As Long = CLng(reader(StringTable.GetString(469)) - reader(StringTable.GetString(1230)))
            If difference <> 0 Then
                result = True
                ' One unbalanced row is enough to decide the result, so the scan stops here; the
                ' reader is still closed below.
                Exit While
            End If
        End While
        reader.Close()
        Return result
    End Function

#Region "CLASES"


    ''' <summary>
    ''' Key pairing a numeric id with three text labels; the constructor sets every value and
    ''' nothing can change them afterwards.
    ''' </summary>
    Public Class RecordKey

        Sub New(ByVal pId As Long, ByVal pTitle As String, ByVal pCategory As String, ByVal pSubtitle As String)
            _id = pId
            _title = pTitle
            _category = pCategory
            _subtitle = pSubtitle
        End Sub

        Private _id As Long
        Private _title, _category, _subtitle As String

        Public ReadOnly Property Id As Long
            Get
                Return _id
            End Get
        End Property


        Public ReadOnly Property Title As String
            Get
                Return _title
            End Get
        End Property


        Public ReadOnly Property Category As String
            Get
                Return _category
            End Get
        End Property

        Public ReadOnly Property Subtitle As String
            Get
                Return _subtitle
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The constructor takes six texts, and here the id is a String, unlike RecordKey's Long id.
    ''' </summary>
    Public Class RecordDetails
        Sub New(ByVal pId As String, ByVal pTitle As String, ByVal pCategory As String, ByVal pCode As String, ByVal pDescription As String, ByVal pNotes As String)
            _id = pId
            _title = pTitle
            _category = pCategory
            _code = pCode
            _description = pDescription
            _notes = pNotes
        End Sub

        Private _id, _title, _category, _code, _description, _summary, _notes As String
        Private _amount As Double

        Public ReadOnly Property Id As String
            Get
                Return _id
            End Get
        End Property


        Public ReadOnly Property Title As String
            Get
                Return _title
            End Get
        End Property


        Public ReadOnly Property Category As String
            Get
                Return _category
            End Get
        End Property


        Public ReadOnly Property Code As String
            Get
                Return _code
            End Get
        End Property


        Public ReadOnly Property Description As String
            Get
                Return _description
            End Get
        End Property

        Public ReadOnly Property Summary As String
            Get
                Return _summary
            End Get
        End Property

        Public ReadOnly Property Notes As String
            Get
                Return _notes
            End Get
        End Property

        Public ReadOnly Property Amount As Double
            Get
                Return _amount
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Holds the settings for one report run: text identifiers and format, numeric bounds, scale
    ''' and margin, orientation, and counts for columns, pages and copies. Only Title can change
    ''' after construction.
    ''' </summary>
    Public Class ReportParameters
        ''' <summary>
        ''' pShowTotals is optional and defaults to False, so a call with thirteen arguments leaves
        ''' ShowTotals off. The signature order is columns, then page count, then copies, which
        ''' differs from the order of the assignments below, so positional callers must follow the
        ''' signature.
        ''' </summary>
        Sub New(ByVal pId As String, ByVal pTitle As String, ByVal pCode As String, ByVal pDescription As String, ByVal pFormat As String, ByVal pMinValue As Double, ByVal pMaxValue As Double, ByVal pScale As Double, ByVal pMargin As Double, ByVal pLandscape As Boolean, ByVal pColumns As Integer, ByVal pPageCount As Integer, ByVal pCopies As Integer, Optional ByVal pShowTotals As Boolean = False)
            _id = pId
            _title = pTitle
            _code = pCode
            _description = pDescription
            _format = pFormat
            _minValue = pMinValue
            _maxValue = pMaxValue
            _scale = pScale
            _margin = pMargin
            _landscape = pLandscape
            _pageCount = pPageCount
            _copies = pCopies
            _columns = pColumns
            _showTotals = pShowTotals
        End Sub

        Private _id, _title, _code, _description, _format As String
        Private _minValue, _maxValue, _scale, _margin As Double
        Private _landscape, _showTotals As Boolean
        Private _pageCount, _copies, _columns As Integer

        Public ReadOnly Property ShowTotals As Boolean
            Get
                Return _showTotals
            End Get
        End Property


        Public ReadOnly Property Columns As Integer
            Get
                Return _columns
            End Get
        End Property


        Public ReadOnly Property PageCount As Integer
            Get
                Return _pageCount
            End Get
        End Property


        Public ReadOnly Property Copies As Integer
            Get
                Return _copies
            End Get
        End Property


        Public ReadOnly Property Id As String
            Get
                Return _id
            End Get
        End Property

        ''' <summary>
        ''' The only writable property in these classes, so a caller can retitle a report without
        ''' building a new ReportParameters.
        ''' </summary>
        Public Property Title As String
            Get
                Return _title
            End Get
            Set(value As String)
                _title = value
            End Set
        End Property


        Public ReadOnly Property Code As String
            Get
                Return _code
            End Get
        End Property


        Public ReadOnly Property Description As String
            Get
                Return _description
            End Get
        End Property

        Public ReadOnly Property Format As String
            Get
                Return _format
            End Get
        End Property


        Public ReadOnly Property MinValue As Double
            Get
                Return _minValue
            End Get
        End Property

        Public ReadOnly Property MaxValue As Double
            Get
                Return _maxValue
            End Get
        End Property

        Public ReadOnly Property Scale As Double
            Get
                Return _scale
            End Get
        End Property

        Public ReadOnly Property Margin As Double
            Get
                Return _margin
            End Get
        End Property


        Public ReadOnly Property Landscape As Boolean
            Get
                Return _landscape
            End Get
        End Property


    End Class

    ''' <summary>
    ''' Payment method entry with an active flag; all six values come from the constructor and
    ''' cannot be changed afterwards.
    ''' </summary>
    Public Class PaymentMethod
        Sub New(ByVal pId As String, ByVal pTitle As String, ByVal pCode As String, ByVal pDescription As String, ByVal pSummary As String, ByVal pIsActive As Boolean)
            _id = pId
            _title = pTitle
            _code = pCode
            _description = pDescription
            _summary = pSummary
            _isActive = pIsActive
        End Sub

        Private _id, _title, _code, _description, _summary As String
        Private _isActive As Boolean

        Public ReadOnly Property Id As String
            Get
                Return _id
            End Get
        End Property


        Public ReadOnly Property Title As String
            Get
                Return _title
            End Get
        End Property


        Public ReadOnly Property Code As String
            Get
                Return _code
            End Get
        End Property


        Public ReadOnly Property Description As String
            Get
                Return _description
            End Get
        End Property

        Public ReadOnly Property Summary As String
            Get
                Return _summary
            End Get
        End Property

        Public ReadOnly Property IsActive As Boolean
            Get
                Return _isActive
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Line-item summary with an Integer id and quantity and a Double price; the class derives no
    ''' total from them.
    ''' </summary>
    Public Class ItemSummary
        Sub New(ByVal pId As Integer, ByVal pName As String, ByVal pQuantity As Integer, ByVal pPrice As Double)
            _id = pId
            _name = pName
            _quantity = pQuantity
            _price = pPrice
        End Sub

        Private _id, _quantity As Integer
        Private _name As String
        Private _price As Double


        Public ReadOnly Property Id As Integer
            Get
                Return _id
            End Get
        End Property


        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property


        Public ReadOnly Property Quantity As Integer
            Get
                Return _quantity
            End Get
        End Property


        Public ReadOnly Property Price As Double
            Get
                Return _price
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Account entry keyed by a String reference, with contact fields, an Integer level and an
    ''' enabled flag. The constructor takes level between address and phone, so positional arguments
    ''' must follow that order.
    ''' </summary>
    Public Class AccountRecord
        Sub New(ByVal pReference As String, ByVal pName As String, ByVal pAddress As String, ByVal pLevel As Integer, ByVal pPhone As String, ByVal pEmail As String, ByVal pIsEnabled As Boolean)
            _reference = pReference
            _name = pName
            _address = pAddress
            _phone = pPhone
            _email = pEmail
            _level = pLevel
            _isEnabled = pIsEnabled
        End Sub

        Private _reference, _name As String
        Private _phone, _email, _address As String
        Private _level As Integer
        Private _isEnabled As Boolean

        Public ReadOnly Property Reference As String
            Get
                Return _reference
            End Get
        End Property


        Public ReadOnly Property Email As String
            Get
                Return _email
            End Get
        End Property


        Public ReadOnly Property Address As String
            Get
                Return _address
            End Get
        End Property


        Public ReadOnly Property Phone As String
            Get
                Return _phone
            End Get
        End Property

        Public ReadOnly Property Level As Integer
            Get
                Return _level
            End Get
        End Property

        Public ReadOnly Property IsEnabled As Boolean
            Get
                Return _isEnabled
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Shorter contact record than AccountRecord, holding reference, name, address, level and
    ''' phone, with no email or enabled flag; level again sits between address and phone in the
    ''' constructor.
    ''' </summary>
    Public Class ContactInfo
        Sub New(ByVal pReference As String, ByVal pName As String, ByVal pAddress As String, ByVal pLevel As Integer, ByVal pPhone As String)
            _reference = pReference
            _name = pName
            _address = pAddress
            _level = pLevel
            _phone = pPhone
        End Sub

        Private _reference, _name, _address, _phone As String
        Private _level As Integer

        Public ReadOnly Property Reference As String
            Get
                Return _reference
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property


        Public ReadOnly Property Address As String
            Get
                Return _address
            End Get
        End Property

        Public ReadOnly Property Phone As String
            Get
                Return _phone
            End Get
        End Property

        Public ReadOnly Property Level As Integer
            Get
                Return _level
            End Get
        End Property

    End Class

    Partial Friend Class InvoiceDetails
        ''' <summary>
        ''' The class is Friend, so only code in the same assembly can use it. The constructor takes
        ''' sixteen values and keeps the date as separate year, month and day Integers. Nothing here
        ''' checks that those three form a valid date, so building a DateTime from them needs its
        ''' own validation.
        ''' </summary>
        Sub New(ByVal pFirstText As String, ByVal pEmail As String, ByVal pAddress As String, ByVal pFourthText As String, ByVal pIsPaid As Boolean, ByVal pSubtotal As Double, ByVal pTax As Double, ByVal pIsOverdue As Boolean, ByVal pYear As Integer, ByVal pMonth As Integer, ByVal pDay As Integer, ByVal pCustomerName As String, ByVal pNotes As String, ByVal pCurrency As String, ByVal pIsRecurring As Boolean, ByVal pItemCount As Integer)
            _firstText = pFirstText
            _email = pEmail
            _address = pAddress
            _fourthText = pFourthText
            _isPaid = pIsPaid
            _subtotal = pSubtotal
            _tax = pTax
            _isOverdue = pIsOverdue
            _year = pYear
            _month = pMonth
            _day = pDay
            _customerName = pCustomerName
            _notes = pNotes
            _currency = pCurrency
            _isRecurring = pIsRecurring
            _itemCount = pItemCount
        End Sub

        Private _firstText, _email, _address, _fourthText As String
        Private _isPaid As Boolean
        ''' <summary>
        ''' Subtotal and Tax are stored separately, and the class derives no total from them.
        ''' </summary>
        Private _subtotal, _tax As Double
        Private _isOverdue, _isRecurring As Boolean
        Private _year, _month, _day As Integer
        Private _customerName, _notes, _currency As String
        Private _itemCount As Integer


        Public ReadOnly Property CustomerName As String
            Get
                Return _customerName
            End Get
        End Property


        Public ReadOnly Property Notes As String
            Get
                Return _notes
            End Get
        End Property


        Public ReadOnly Property Currency As String
            Get
                Return _currency
            End Get
        End Property


        Public ReadOnly Property Year As Integer
            Get
                Return _year
            End Get
        End Property


        Public ReadOnly Property Month As Integer
            Get
                Return _month
            End Get
        End Property


        Public ReadOnly Property Day As Integer
            Get
                Return _day
            End Get
        End Property


        Public ReadOnly Property ItemCount As Integer
            Get
                Return _itemCount
            End Get
        End Property


        Public ReadOnly Property IsOverdue As Boolean
            Get
                Return _isOverdue
            End Get
        End Property


        Public ReadOnly Property IsRecurring As Boolean
            Get
                Return _isRecurring
            End Get
        End Property


        Public ReadOnly Property Tax As Double
            Get
                Return _tax
            End Get
        End Property


        Public ReadOnly Property IsPaid As Boolean
            Get
                Return _isPaid
            End Get
        End Property


        Public ReadOnly Property Subtotal As Double
            Get
                Return _subtotal
            End Get
        End Property


    End Class
#End Region
End Module
End Namespace
