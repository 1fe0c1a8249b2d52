' Holds one fixed set of output-job settings: the paths, author, description, page size, copies,
' scale, margin, header, footer and separator text, and three flags. The constructor copies each
' argument into a private field, and each read-only property returns one of those fields
' unchanged. Several fields are named differently from the parameter and property they serve.
' Adding or renaming a setting therefore means keeping the parameter, the field assignment and the
' getter in step by hand.
Imports Caja_Copas
Namespace Global.App
    Partial Friend Module CashDeskHelpers
        Friend Partial Class ConfigValues
            ''' <summary>
            ''' Every argument is stored unchanged with no checks. Null or empty strings, and zero
            ''' or negative sizes, copies, scale or margin, reach the job exactly as given.
            ''' Arguments are positional and several share a type, so two swapped Integer, Double,
            ''' Boolean or String values still compile.
            ''' </summary>
            Public Sub New(sourcePathValue As String, targetPathValue As String, authorValue As String, descriptionValue As String, compressValue As Boolean, scaleValue As Double, marginValue As Double, includeHeadersValue As Boolean, pageWidthValue As Integer, pageHeightValue As Integer, copiesValue As Integer, headerValue As String, footerValue As String, separatorValue As String, overwriteValue As Boolean)
                ' The source path is stored in _code and the target path in _name. SourcePath and
                ' TargetPath read these fields back, so renaming either field means changing both
                ' this assignment and its getter.
                Me._code = sourcePathValue
                Me._name = targetPathValue
                Me._author = authorValue
                Me._description = descriptionValue
                Me._compress = compressValue
                ' Scale is kept in _minimum. A scale of 0.5 passed here comes back from Scale as
                ' 0.5.
                Me._minimum = scaleValue
                Me._margin = marginValue
                Me._includeHeaders = includeHeadersValue
                ' Page width goes into _level, while page height uses _pageHeight, so the two
                ' dimensions sit in fields with unrelated names.
                Me._level = pageWidthValue
                Me._pageHeight = pageHeightValue
                Me._copies = copiesValue
                Me._header = headerValue
                Me._footer = footerValue
                ' The separator text is stored in _note and can only be read back through
                ' Separator.
                Me._note = separatorValue
                ' The overwrite flag lands in _isHidden. Passing True here makes Overwrite return
                ' True.
                Me._isHidden = overwriteValue
            End Sub
            ''' <summary>
            ''' No property here has a setter, so these values stay as built unless other code
            ''' writes the fields directly.
            ''' </summary>
            Public ReadOnly Property Header() As String
                Get
                    Return Me._header
                End Get
            End Property
            Public ReadOnly Property Footer() As String
                Get
                    Return Me._footer
                End Get
            End Property
            Public ReadOnly Property Separator() As String
                Get
                    Return Me._note
                End Get
            End Property
            Public ReadOnly Property PageWidth() As Integer
                Get
                    ' Returns _level, the field filled from pageWidthValue.
                    Return Me._level
                End Get
            End Property
            Public ReadOnly Property PageHeight() As Integer
                Get
                    Return Me._pageHeight
                End Get
            End Property
            Public ReadOnly Property Copies() As Integer
                Get
                    Return Me._copies
                End Get
            End Property
            Public ReadOnly Property IncludeHeaders() As Boolean
                Get
                    Return Me._includeHeaders
                End Get
            End Property
            Public ReadOnly Property Overwrite() As Boolean
                Get
                    Return Me._isHidden
                End Get
            End Property
            Public ReadOnly Property Margin() As Double
                Get
                    Return Me._margin
                End Get
            End Property
            Public ReadOnly Property Compress() As Boolean
                Get
                    Return Me._compress
                End Get
            End Property
            Public ReadOnly Property Scale() As Double
                Get
                    ' Returns _minimum, the field set from scaleValue.
                    Return Me._minimum
                End Get
            End Property
            Public ReadOnly Property SourcePath() As String
                Get
                    Return Me._code
                End Get
            End Property
            Public ReadOnly Property TargetPath() As String
                Get
                    ' Returns _name, the field that holds targetPathValue.
                    Return Me._name
                End Get
            End Property
            Public ReadOnly Property Author() As String
                Get
                    Return Me._author
                End Get
            End Property
            Public ReadOnly Property Description() As String
                Get
                    Return Me._description
                End Get
            End Property

        End Class
    End Module
End Namespace
