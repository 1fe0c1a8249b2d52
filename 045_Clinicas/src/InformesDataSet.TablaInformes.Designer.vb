Option Strict Off
Option Explicit On

Partial Public Class InformesDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class InformesDataTable
        Inherits Global.System.Data.TypedTableBase(Of InformesRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnTexto1 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46499), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto1)
            Me.columnTexto2 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46512), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto2)
            Me.columnTexto3 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46525), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto3)
            Me.columnTexto4 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46538), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto4)
            Me.columnTexto5 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46551), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto5)
            Me.columnTexto6 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46564), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto6)
            Me.columnTexto7 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46577), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto7)
            Me.columnTexto8 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46590), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto8)
            Me.columnTexto9 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46603), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto9)
            Me.columnTexto10 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46616), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto10)
            Me.columnTexto11 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46631), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto11)
            Me.columnTexto12 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46646), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto12)
            Me.columnTexto13 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46661), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto13)
            Me.columnTexto14 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46676), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto14)
            Me.columnTexto15 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46691), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto15)
            Me.columnTexto16 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46706), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto16)
            Me.columnTexto17 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46721), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto17)
            Me.columnTexto18 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46736), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto18)
            Me.columnTexto19 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46751), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto19)
            Me.columnTexto20 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46766), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto20)
            Me.columnNumerico1 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46781), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico1)
            Me.columnNumerico2 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46800), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico2)
            Me.columnNumerico3 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46819), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico3)
            Me.columnNumerico4 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46838), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico4)
            Me.columnNumerico5 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46857), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico5)
            Me.columnNumerico6 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46876), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico6)
            Me.columnNumerico7 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46895), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico7)
            Me.columnNumerico8 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46914), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico8)
            Me.columnNumerico9 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46933), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico9)
            Me.columnNumerico10 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46952), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico10)
            Me.columnNumerico11 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46973), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico11)
            Me.columnNumerico12 = New Global.System.Data.DataColumn(EncodedStrings.GetString(46994), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico12)
            Me.columnNumerico13 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47015), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico13)
            Me.columnNumerico14 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47036), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico14)
            Me.columnNumerico15 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47057), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico15)
            Me.columnNumerico16 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47078), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico16)
            Me.columnNumerico17 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47099), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico17)
            Me.columnNumerico18 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47120), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico18)
            Me.columnNumerico19 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47141), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico19)
            Me.columnNumerico20 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47162), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico20)
            Me.columnMemo1 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47183), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo1)
            Me.columnFecha1 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47194), GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFecha1)
            Me.columnFecha2 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47207), GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFecha2)
            Me.columnFecha3 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47220), GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFecha3)
            Me.columnFecha4 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47233), GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFecha4)
            Me.columnFecha5 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47246), GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFecha5)
            Me.columnNumerico21 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47259), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico21)
            Me.columnNumerico22 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47280), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumerico22)
            Me.columnTexto21 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47301), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto21)
            Me.columnTexto22 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47316), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto22)
            Me.columnTexto23 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47331), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto23)
            Me.columnTexto24 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47346), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto24)
            Me.columnTexto25 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47361), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto25)
            Me.columnTexto26 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47376), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto26)
            Me.columnTexto27 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47391), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto27)
            Me.columnTexto28 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47406), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto28)
            Me.columnTexto29 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47421), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto29)
            Me.columnTexto30 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47436), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto30)
            Me.columnTexto31 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47451), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto31)
            Me.columnTexto32 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47466), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto32)
            Me.columnTexto33 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47481), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto33)
            Me.columnTexto34 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47496), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto34)
            Me.columnTexto35 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47511), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto35)
            Me.columnMemo2 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47526), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo2)
            Me.columnMemo3 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47537), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo3)
            Me.columnMemo4 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47548), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo4)
            Me.columnMemo5 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47559), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo5)
            Me.columnEntero1 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47570), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEntero1)
            Me.columnEntero2 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47585), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEntero2)
            Me.columnEntero3 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47600), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEntero3)
            Me.columnDoble1 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47615), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDoble1)
            Me.columnDoble2 = New Global.System.Data.DataColumn(EncodedStrings.GetString(47628), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDoble2)
            Me.columnTexto1.MaxLength = 255
            Me.columnTexto2.MaxLength = 255
            Me.columnTexto3.MaxLength = 255
            Me.columnTexto4.MaxLength = 255
            Me.columnTexto5.MaxLength = 255
            Me.columnTexto6.MaxLength = 255
            Me.columnTexto7.MaxLength = 255
            Me.columnTexto8.MaxLength = 255
            Me.columnTexto9.MaxLength = 255
            Me.columnTexto10.MaxLength = 255
            Me.columnTexto11.MaxLength = 255
            Me.columnTexto12.MaxLength = 255
            Me.columnTexto13.MaxLength = 255
            Me.columnTexto14.MaxLength = 255
            Me.columnTexto15.MaxLength = 255
            Me.columnTexto16.MaxLength = 255
            Me.columnTexto17.MaxLength = 255
            Me.columnTexto18.MaxLength = 255
            Me.columnTexto19.MaxLength = 255
            Me.columnTexto20.MaxLength = 255
            Me.columnMemo1.MaxLength = 250
            Me.columnTexto21.MaxLength = 255
            Me.columnTexto22.MaxLength = 255
            Me.columnTexto23.MaxLength = 255
            Me.columnTexto24.MaxLength = 255
            Me.columnTexto25.MaxLength = 255
            Me.columnTexto26.MaxLength = 255
            Me.columnTexto27.MaxLength = 255
            Me.columnTexto28.MaxLength = 255
            Me.columnTexto29.MaxLength = 255
            Me.columnTexto30.MaxLength = 255
            Me.columnTexto31.MaxLength = 255
            Me.columnTexto32.MaxLength = 255
            Me.columnTexto33.MaxLength = 255
            Me.columnTexto34.MaxLength = 255
            Me.columnTexto35.MaxLength = 255
            Me.columnMemo2.MaxLength = 536870910
            Me.columnMemo3.MaxLength = 536870910
            Me.columnMemo4.MaxLength = 536870910
            Me.columnMemo5.MaxLength = 536870910
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewInformesRow() As InformesRow
            Return CType(Me.NewRow,InformesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InformesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InformesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent InformesRowChanged(Me, New InformesRowChangeEvent(CType(e.Row,InformesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent InformesRowChanging(Me, New InformesRowChangeEvent(CType(e.Row,InformesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent InformesRowDeleted(Me, New InformesRowChangeEvent(CType(e.Row,InformesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent InformesRowDeleting(Me, New InformesRowChangeEvent(CType(e.Row,InformesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveInformesRow(ByVal row As InformesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As InformesDataSet = New InformesDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = EncodedStrings.GetString(47641)
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = EncodedStrings.GetString(47706)
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = EncodedStrings.GetString(47789)
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = EncodedStrings.GetString(47808)
            attribute2.FixedValue = EncodedStrings.GetString(47835)
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
End Class
