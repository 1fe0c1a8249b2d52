Option Strict Off
Option Explicit On

Partial Public Class InformesDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ListadoAnalisisFacial2DataTable
        Inherits Global.System.Data.TypedTableBase(Of ListadoAnalisisFacial2Row)
        
        Private columnCliente As Global.System.Data.DataColumn
        
        Private columnGPiel As Global.System.Data.DataColumn
        
        Private columnDescamacion As Global.System.Data.DataColumn
        
        Private columnAMEnroj As Global.System.Data.DataColumn
        
        Private columnAMCdi As Global.System.Data.DataColumn
        
        Private columnAMCap As Global.System.Data.DataColumn
        
        Private columnManchaP As Global.System.Data.DataColumn
        
        Private columnFRostro As Global.System.Data.DataColumn
        
        Private columnFOvalo As Global.System.Data.DataColumn
        
        Private columnFCuello As Global.System.Data.DataColumn
        
        Private columnAGPu As Global.System.Data.DataColumn
        
        Private columnAGPa As Global.System.Data.DataColumn
        
        Private columnAGCi As Global.System.Data.DataColumn
        
        Private columnAGMa As Global.System.Data.DataColumn
        
        Private columnAGVe As Global.System.Data.DataColumn
        
        Private columnRPEnrB As Global.System.Data.DataColumn
        
        Private columnRPEnrP As Global.System.Data.DataColumn
        
        Private columnRPBr As Global.System.Data.DataColumn
        
        Private columnEVFuma As Global.System.Data.DataColumn
        
        Private columnEVSol As Global.System.Data.DataColumn
        
        Private columnEVDep As Global.System.Data.DataColumn
        
        Private columnEVCrema As Global.System.Data.DataColumn
        
        Private columnEVBebe As Global.System.Data.DataColumn
        
        Private columnEVCosm As Global.System.Data.DataColumn
        
        Private columnEVQuir As Global.System.Data.DataColumn
        
        Private columnEVMed As Global.System.Data.DataColumn
        
        Private columnTPiel As Global.System.Data.DataColumn
        
        Private columnDPoros As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property EVFumaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVFuma
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property EVSolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVSol
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property EVDepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVDep
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property EVCremaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVCrema
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property EVBebeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVBebe
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property EVCosmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVCosm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property EVQuirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVQuir
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property EVMedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEVMed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TPielColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTPiel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DPorosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPoros
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ListadoAnalisisFacial2Row
            Get
                Return CType(Me.Rows(index),ListadoAnalisisFacial2Row)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ListadoAnalisisFacial2RowChanging As ListadoAnalisisFacial2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ListadoAnalisisFacial2RowChanged As ListadoAnalisisFacial2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ListadoAnalisisFacial2RowDeleting As ListadoAnalisisFacial2RowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ListadoAnalisisFacial2RowDeleted As ListadoAnalisisFacial2RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddListadoAnalisisFacial2Row(ByVal row As ListadoAnalisisFacial2Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddListadoAnalisisFacial2Row( _
                    ByVal Cliente As String,  _
                    ByVal GPiel As Integer,  _
                    ByVal Descamacion As Integer,  _
                    ByVal AMEnroj As String,  _
                    ByVal AMCdi As String,  _
                    ByVal AMCap As String,  _
                    ByVal ManchaP As Integer,  _
                    ByVal FRostro As String,  _
                    ByVal FOvalo As String,  _
                    ByVal FCuello As String,  _
                    ByVal AGPu As String,  _
                    ByVal AGPa As String,  _
                    ByVal AGCi As String,  _
                    ByVal AGMa As String,  _
                    ByVal AGVe As String,  _
                    ByVal RPEnrB As String,  _
                    ByVal RPEnrP As String,  _
                    ByVal RPBr As String,  _
                    ByVal EVFuma As String,  _
                    ByVal EVSol As String,  _
                    ByVal EVDep As String,  _
                    ByVal EVCrema As String,  _
                    ByVal EVBebe As String,  _
                    ByVal EVCosm As String,  _
                    ByVal EVQuir As String,  _
                    ByVal EVMed As String,  _
                    ByVal TPiel As Integer,  _
                    ByVal DPoros As Integer) As ListadoAnalisisFacial2Row
            Dim rowListadoAnalisisFacial2Row As ListadoAnalisisFacial2Row = CType(Me.NewRow,ListadoAnalisisFacial2Row)
            Dim columnValuesArray() As Object = New Object() {Cliente, GPiel, Descamacion, AMEnroj, AMCdi, AMCap, ManchaP, FRostro, FOvalo, FCuello, AGPu, AGPa, AGCi, AGMa, AGVe, RPEnrB, RPEnrP, RPBr, EVFuma, EVSol, EVDep, EVCrema, EVBebe, EVCosm, EVQuir, EVMed, TPiel, DPoros}
            rowListadoAnalisisFacial2Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowListadoAnalisisFacial2Row)
            Return rowListadoAnalisisFacial2Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ListadoAnalisisFacial2DataTable = CType(MyBase.Clone,ListadoAnalisisFacial2DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ListadoAnalisisFacial2DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCliente = MyBase.Columns(Global.Clinicas.My.Resources.Resource.ClienteP)
            Me.columnGPiel = MyBase.Columns(Global.Clinicas.My.Resources.Resource.G_Piel_1_10)
            Me.columnDescamacion = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Descamacion_No_Si)
            Me.columnAMEnroj = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Enrojecimiento)
            Me.columnAMCdi = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Cdi)
            Me.columnAMCap = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Cap)
            Me.columnManchaP = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Mancha_Piel_1_10)
            Me.columnFRostro = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Rostro)
            Me.columnFOvalo = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Ovalo)
            Me.columnFCuello = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Cuello)
            Me.columnAGPu = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Punta_de_Nariz)
            Me.columnAGPa = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Palpebra)
            Me.columnAGCi = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Cine)
            Me.columnAGMa = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Ma)
            Me.columnAGVe = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Venta)
            Me.columnRPEnrB = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Br_barbas)
            Me.columnRPEnrP = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Barbilla)
            Me.columnRPBr = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Bigote)
            Me.columnEVFuma = MyBase.Columns(Global.Clinicas.My.Resources.Resource.EVFumador)
            Me.columnEVSol = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Sol)
            Me.columnEVDep = MyBase.Columns(Global.Clinicas.My.Resources.Resource.EVDep)
            Me.columnEVCrema = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Crema)
            Me.columnEVBebe = MyBase.Columns(Global.Clinicas.My.Resources.Resource.EVBebe)
            Me.columnEVCosm = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Cosméticos)
            Me.columnEVQuir = MyBase.Columns(Global.Clinicas.My.Resources.Resource.EVQuir)
            Me.columnEVMed = MyBase.Columns(Global.Clinicas.My.Resources.Resource.Medica)
            Me.columnTPiel = MyBase.Columns(Global.Clinicas.My.Resources.Resource.TPiel)
            Me.columnDPoros = MyBase.Columns(Global.Clinicas.My.Resources.Resource.D_Poros_10_50)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCliente = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.ClienteP, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCliente)
            Me.columnGPiel = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.G_Piel_1_10, GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGPiel)
            Me.columnDescamacion = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Descamacion_No_Si, GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescamacion)
            Me.columnAMEnroj = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Enrojecimiento, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAMEnroj)
            Me.columnAMCdi = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Cdi, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAMCdi)
            Me.columnAMCap = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Cap, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAMCap)
            Me.columnManchaP = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Mancha_Piel_1_10, GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnManchaP)
            Me.columnFRostro = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Rostro, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFRostro)
            Me.columnFOvalo = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Ovalo, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOvalo)
            Me.columnFCuello = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Cuello, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFCuello)
            Me.columnAGPu = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Punta_de_Nariz, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGPu)
            Me.columnAGPa = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Palpebra, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGPa)
            Me.columnAGCi = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Cine, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGCi)
            Me.columnAGMa = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Ma, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGMa)
            Me.columnAGVe = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Venta, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGVe)
            Me.columnRPEnrB = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Br_barbas, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRPEnrB)
            Me.columnRPEnrP = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Barbilla, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRPEnrP)
            Me.columnRPBr = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Bigote, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRPBr)
            Me.columnEVFuma = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.EVFumador, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVFuma)
            Me.columnEVSol = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Sol, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVSol)
            Me.columnEVDep = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.EVDep, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVDep)
            Me.columnEVCrema = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Crema, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVCrema)
            Me.columnEVBebe = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.EVBebe, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVBebe)
            Me.columnEVCosm = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Cosméticos, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVCosm)
            Me.columnEVQuir = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.EVQuir, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVQuir)
            Me.columnEVMed = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.Medica, GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEVMed)
            Me.columnTPiel = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.TPiel, GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTPiel)
            Me.columnDPoros = New Global.System.Data.DataColumn(Global.Clinicas.My.Resources.Resource.D_Poros_10_50, GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPoros)
            Me.columnCliente.MaxLength = 50
            Me.columnAMEnroj.MaxLength = 50
            Me.columnAMCdi.MaxLength = 50
            Me.columnAMCap.MaxLength = 50
            Me.columnFRostro.MaxLength = 50
            Me.columnFOvalo.MaxLength = 50
            Me.columnFCuello.MaxLength = 50
            Me.columnAGPu.MaxLength = 50
            Me.columnAGPa.MaxLength = 50
            Me.columnAGCi.MaxLength = 50
            Me.columnAGMa.MaxLength = 50
            Me.columnAGVe.MaxLength = 50
            Me.columnRPEnrB.MaxLength = 50
            Me.columnRPEnrP.MaxLength = 50
            Me.columnRPBr.MaxLength = 50
            Me.columnEVFuma.MaxLength = 50
            Me.columnEVSol.MaxLength = 50
            Me.columnEVDep.MaxLength = 50
            Me.columnEVCrema.MaxLength = 50
            Me.columnEVBebe.MaxLength = 50
            Me.columnEVCosm.MaxLength = 50
            Me.columnEVQuir.MaxLength = 50
            Me.columnEVMed.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewListadoAnalisisFacial2Row() As ListadoAnalisisFacial2Row
            Return CType(Me.NewRow,ListadoAnalisisFacial2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ListadoAnalisisFacial2Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ListadoAnalisisFacial2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ListadoAnalisisFacial2RowChangedEvent) Is Nothing) Then
                RaiseEvent ListadoAnalisisFacial2RowChanged(Me, New ListadoAnalisisFacial2RowChangeEvent(CType(e.Row,ListadoAnalisisFacial2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ListadoAnalisisFacial2RowChangingEvent) Is Nothing) Then
                RaiseEvent ListadoAnalisisFacial2RowChanging(Me, New ListadoAnalisisFacial2RowChangeEvent(CType(e.Row,ListadoAnalisisFacial2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ListadoAnalisisFacial2RowDeletedEvent) Is Nothing) Then
                RaiseEvent ListadoAnalisisFacial2RowDeleted(Me, New ListadoAnalisisFacial2RowChangeEvent(CType(e.Row,ListadoAnalisisFacial2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ListadoAnalisisFacial2RowDeletingEvent) Is Nothing) Then
                RaiseEvent ListadoAnalisisFacial2RowDeleting(Me, New ListadoAnalisisFacial2RowChangeEvent(CType(e.Row,ListadoAnalisisFacial2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveListadoAnalisisFacial2Row(ByVal row As ListadoAnalisisFacial2Row)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
