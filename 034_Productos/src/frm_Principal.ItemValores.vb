' Adds two private nested classes of identical shape to the form; each holds five strings that are
' fixed by its constructor and can afterwards only be read back through matching properties.
Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' No member writes the fields after construction, so an instance keeps the five strings it was
    ''' built with for its whole lifetime.
    ''' </summary>
    Private Class ItemValores
        Private _campo1 As String
        Private _campo2 As String
        Private _campo3 As String
        Private _campo4 As String
        Private _campo5 As String

        ''' <summary>
        ''' Arguments map by position, valor1 to Campo1 through valor5 to Campo5, and are stored as
        ''' given with no checks, so Nothing or empty strings pass straight through.
        ''' </summary>
        Public Sub New(ByVal valor1 As String, ByVal valor2 As String, ByVal valor3 As String, ByVal valor4 As String, ByVal valor5 As String)
            _campo1 = valor1
            _campo2 = valor2
            _campo3 = valor3
            _campo4 = valor4
            _campo5 = valor5
        End Sub

        ''' <summary>
        ''' Each getter returns the stored reference unchanged, so a value passed in as Nothing
        ''' comes back as Nothing.
        ''' </summary>
        Public ReadOnly Property Campo1() As String
            Get
                Return _campo1
            End Get
        End Property

        Public ReadOnly Property Campo2() As String
            Get
                Return _campo2
            End Get
        End Property

        Public ReadOnly Property Campo3() As String
            Get
                Return _campo3
            End Get
        End Property

        Public ReadOnly Property Campo4() As String
            Get
                Return _campo4
            End Get
        End Property

        Public ReadOnly Property Campo5() As String
            Get
                Return _campo5
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The fields and members match ItemValores exactly, but this is a separate type, so its
    ''' instances cannot be used where an ItemValores is expected.
    ''' </summary>
    Private Class ItemValoresAux
        Private _campo1 As String
        Private _campo2 As String
        Private _campo3 As String
        Private _campo4 As String
        Private _campo5 As String

        ''' <summary>
        ''' Uses the same positional mapping as the ItemValores constructor.
        ''' </summary>
        Public Sub New(ByVal valor1 As String, ByVal valor2 As String, ByVal valor3 As String, ByVal valor4 As String, ByVal valor5 As String)
            _campo1 = valor1
            _campo2 = valor2
            _campo3 = valor3
            _campo4 = valor4
            _campo5 = valor5
        End Sub

        Public ReadOnly Property Campo1() As String
            Get
                Return _campo1
            End Get
        End Property

        Public ReadOnly Property Campo2() As String
            Get
                Return _campo2
            End Get
        End Property

        Public ReadOnly Property Campo3() As String
            Get
                Return _campo3
            End Get
        End Property

        Public ReadOnly Property Campo4() As String
            Get
                Return _campo4
            End Get
        End Property

        Public ReadOnly Property Campo5() As String
            Get
                Return _campo5
            End Get
        End Property
    End Class
End Class
