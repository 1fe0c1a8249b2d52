Option Strict Off
Option Explicit On

Partial Public Class InformesDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SubInformesRow
        Inherits Global.System.Data.DataRow
        
        Private tableSubInformes As SubInformesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico4() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico4Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico4' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico5() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico5Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico5' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico6() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico6Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico6' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico7() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico7Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico7' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico8() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico8Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico8' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico9() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico9Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico9' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico10() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico10Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico10' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico11() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico11Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico11' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico12() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico12Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico12' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico13() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico13Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico13' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico14() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico14Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico14' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico15() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico15Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico15' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico16() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico16Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico16' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico17() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico17Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico17' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico18() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico18Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico18' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico19() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico19Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico19' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico20() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico20Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico20' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Memo1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Memo1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Memo1' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Memo1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Fecha1() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Fecha1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Fecha1' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Fecha1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Fecha2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Fecha2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Fecha2' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Fecha2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Fecha3() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Fecha3Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Fecha3' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Fecha3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Fecha4() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Fecha4Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Fecha4' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Fecha4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Fecha5() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Fecha5Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Fecha5' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Fecha5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico21() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico21Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico21' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Numerico22() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Numerico22Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Numerico22' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Numerico22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Texto21() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Texto21Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Texto21' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Texto21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Texto22() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Texto22Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Texto22' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Texto22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Texto23() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Texto23Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Texto23' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Texto23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Texto24() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Texto24Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Texto24' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Texto24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Texto25() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Texto25Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Texto25' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Texto25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Texto26() As String
            Get
                Try 
                    Return CType(Me(Me.tableSubInformes.Texto26Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Texto26' de la tabla 'SubInformes' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSubInformes.Texto26Column) = value
            End Set
        End Property
        
    End Class
    
End Class
