' Gives the nested InvoiceDetails class four read-only properties, each returning its backing
' field unchanged, with no setters in this part.
Imports Caja_Fast
Namespace Global.App
Partial Module LookupQueries
#Region "Nested Classes"
	Partial Friend Class InvoiceDetails
		''' <summary>
		''' Reads pass straight through, so a null field reaches callers as null.
		''' </summary>
		Public ReadOnly Property FirstText As String
			Get
				Return _firstText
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
		Public ReadOnly Property FourthText As String
			Get
				Return _fourthText
			End Get
		End Property
	End Class
#End Region
End Module
End Namespace
