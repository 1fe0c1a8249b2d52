Option Strict Off
Option Explicit On

Partial Public Class InformesDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ListadoDiagnosticoDataTable
        Inherits Global.System.Data.TypedTableBase(Of ListadoDiagnosticoRow)
        
        Private columnCliente As Global.System.Data.DataColumn
        
        Private columnCentro As Global.System.Data.DataColumn
        
        Private columnCodigo As Global.System.Data.DataColumn
        
        Private columnFecha As Global.System.Data.DataColumn
        
        Private columnNombre As Global.System.Data.DataColumn
        
        Private columnDireccion As Global.System.Data.DataColumn
        
        Private columnCiudad As Global.System.Data.DataColumn
        
        Private columnTelPersonal As Global.System.Data.DataColumn
        
        Private columnTelProfesional As Global.System.Data.DataColumn
        
        Private columnFechaNacimiento As Global.System.Data.DataColumn
        
        Private columnTrabajo As Global.System.Data.DataColumn
        
        Private columnDesayuno As Global.System.Data.DataColumn
        
        Private columnComida As Global.System.Data.DataColumn
        
        Private columnCena As Global.System.Data.DataColumn
        
        Private columnMediaManiana As Global.System.Data.DataColumn
        
        Private columnMerienda As Global.System.Data.DataColumn
        
        Private columnAguaCantidad As Global.System.Data.DataColumn
        
        Private columnAguaLitros As Global.System.Data.DataColumn
        
        Private columnCafe As Global.System.Data.DataColumn
        
        Private columnComentario1 As Global.System.Data.DataColumn
        
        Private columnTabaco As Global.System.Data.DataColumn
        
        Private columnAlcohol As Global.System.Data.DataColumn
        
        Private columnComentario2 As Global.System.Data.DataColumn
        
        Private columnHabitoIntestinal As Global.System.Data.DataColumn
        
        Private columnHabMitadManiana As Global.System.Data.DataColumn
        
        Private columnDigestiones As Global.System.Data.DataColumn
        
        Private columnte As Global.System.Data.DataColumn
        
        Private columnControlado As Global.System.Data.DataColumn
        
        Private columnComplemento As Global.System.Data.DataColumn
        
        Private columnMotivo As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ListadoDiagnosticoRowChanging As ListadoDiagnosticoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ListadoDiagnosticoRowChanged As ListadoDiagnosticoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ListadoDiagnosticoRowDeleting As ListadoDiagnosticoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ListadoDiagnosticoRowDeleted As ListadoDiagnosticoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property teColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnte
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property ControladoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnControlado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property ComplementoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComplemento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property MotivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMotivo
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ListadoDiagnosticoRow
            Get
                Return CType(Me.Rows(index),ListadoDiagnosticoRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddListadoDiagnosticoRow(ByVal row As ListadoDiagnosticoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddListadoDiagnosticoRow( _
                    ByVal Cliente As String,  _
                    ByVal Centro As String,  _
                    ByVal Codigo As String,  _
                    ByVal Fecha As Date,  _
                    ByVal Nombre As String,  _
                    ByVal Direccion As String,  _
                    ByVal Ciudad As String,  _
                    ByVal TelPersonal As String,  _
                    ByVal TelProfesional As String,  _
                    ByVal FechaNacimiento As Date,  _
                    ByVal Trabajo As String,  _
                    ByVal Desayuno As String,  _
                    ByVal Comida As String,  _
                    ByVal Cena As String,  _
                    ByVal MediaManiana As String,  _
                    ByVal Merienda As String,  _
                    ByVal AguaCantidad As String,  _
                    ByVal AguaLitros As Double,  _
                    ByVal Cafe As String,  _
                    ByVal Comentario1 As String,  _
                    ByVal Tabaco As String,  _
                    ByVal Alcohol As String,  _
                    ByVal Comentario2 As String,  _
                    ByVal HabitoIntestinal As String,  _
                    ByVal HabMitadManiana As String,  _
                    ByVal Digestiones As String,  _
                    ByVal te As String,  _
                    ByVal Controlado As String,  _
                    ByVal Complemento As String,  _
                    ByVal Motivo As String) As ListadoDiagnosticoRow
            Dim rowListadoDiagnosticoRow As ListadoDiagnosticoRow = CType(Me.NewRow,ListadoDiagnosticoRow)
            Dim columnValuesArray() As Object = New Object() {Cliente, Centro, Codigo, Fecha, Nombre, Direccion, Ciudad, TelPersonal, TelProfesional, FechaNacimiento, Trabajo, Desayuno, Comida, Cena, MediaManiana, Merienda, AguaCantidad, AguaLitros, Cafe, Comentario1, Tabaco, Alcohol, Comentario2, HabitoIntestinal, HabMitadManiana, Digestiones, te, Controlado, Complemento, Motivo}
            rowListadoDiagnosticoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowListadoDiagnosticoRow)
            Return rowListadoDiagnosticoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ListadoDiagnosticoDataTable = CType(MyBase.Clone,ListadoDiagnosticoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ListadoDiagnosticoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCliente = MyBase.Columns("Cliente")
            Me.columnCentro = MyBase.Columns("Centro")
            Me.columnCodigo = MyBase.Columns("Codigo")
            Me.columnFecha = MyBase.Columns("Fecha")
            Me.columnNombre = MyBase.Columns("Nombre")
            Me.columnDireccion = MyBase.Columns("Direccion")
            Me.columnCiudad = MyBase.Columns("Ciudad")
            Me.columnTelPersonal = MyBase.Columns("TelPersonal")
            Me.columnTelProfesional = MyBase.Columns("TelProfesional")
            Me.columnFechaNacimiento = MyBase.Columns("FechaNacimiento")
            Me.columnTrabajo = MyBase.Columns("Trabajo")
            Me.columnDesayuno = MyBase.Columns("Desayuno")
            Me.columnComida = MyBase.Columns("Comida")
            Me.columnCena = MyBase.Columns("Cena")
            Me.columnMediaManiana = MyBase.Columns("MediaManiana")
            Me.columnMerienda = MyBase.Columns("Merienda")
            Me.columnAguaCantidad = MyBase.Columns("AguaCantidad")
            Me.columnAguaLitros = MyBase.Columns("AguaLitros")
            Me.columnCafe = MyBase.Columns("Cafe")
            Me.columnComentario1 = MyBase.Columns("Comentario1")
            Me.columnTabaco = MyBase.Columns("Tabaco")
            Me.columnAlcohol = MyBase.Columns("Alcohol")
            Me.columnComentario2 = MyBase.Columns("Comentario2")
            Me.columnHabitoIntestinal = MyBase.Columns("HabitoIntestinal")
            Me.columnHabMitadManiana = MyBase.Columns("HabMitadManiana")
            Me.columnDigestiones = MyBase.Columns("Digestiones")
            Me.columnte = MyBase.Columns("te")
            Me.columnControlado = MyBase.Columns("Controlado")
            Me.columnComplemento = MyBase.Columns("Complemento")
            Me.columnMotivo = MyBase.Columns("Motivo")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCliente = New Global.System.Data.DataColumn("Cliente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCliente)
            Me.columnCentro = New Global.System.Data.DataColumn("Centro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCentro)
            Me.columnCodigo = New Global.System.Data.DataColumn("Codigo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodigo)
            Me.columnFecha = New Global.System.Data.DataColumn("Fecha", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFecha)
            Me.columnNombre = New Global.System.Data.DataColumn("Nombre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNombre)
            Me.columnDireccion = New Global.System.Data.DataColumn("Direccion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDireccion)
            Me.columnCiudad = New Global.System.Data.DataColumn("Ciudad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCiudad)
            Me.columnTelPersonal = New Global.System.Data.DataColumn("TelPersonal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTelPersonal)
            Me.columnTelProfesional = New Global.System.Data.DataColumn("TelProfesional", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTelProfesional)
            Me.columnFechaNacimiento = New Global.System.Data.DataColumn("FechaNacimiento", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFechaNacimiento)
            Me.columnTrabajo = New Global.System.Data.DataColumn("Trabajo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrabajo)
            Me.columnDesayuno = New Global.System.Data.DataColumn("Desayuno", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDesayuno)
            Me.columnComida = New Global.System.Data.DataColumn("Comida", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComida)
            Me.columnCena = New Global.System.Data.DataColumn("Cena", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCena)
            Me.columnMediaManiana = New Global.System.Data.DataColumn("MediaManiana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaManiana)
            Me.columnMerienda = New Global.System.Data.DataColumn("Merienda", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMerienda)
            Me.columnAguaCantidad = New Global.System.Data.DataColumn("AguaCantidad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAguaCantidad)
            Me.columnAguaLitros = New Global.System.Data.DataColumn("AguaLitros", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAguaLitros)
            Me.columnCafe = New Global.System.Data.DataColumn("Cafe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCafe)
            Me.columnComentario1 = New Global.System.Data.DataColumn("Comentario1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComentario1)
            Me.columnTabaco = New Global.System.Data.DataColumn("Tabaco", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTabaco)
            Me.columnAlcohol = New Global.System.Data.DataColumn("Alcohol", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlcohol)
            Me.columnComentario2 = New Global.System.Data.DataColumn("Comentario2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComentario2)
            Me.columnHabitoIntestinal = New Global.System.Data.DataColumn("HabitoIntestinal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHabitoIntestinal)
            Me.columnHabMitadManiana = New Global.System.Data.DataColumn("HabMitadManiana", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHabMitadManiana)
            Me.columnDigestiones = New Global.System.Data.DataColumn("Digestiones", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDigestiones)
            Me.columnte = New Global.System.Data.DataColumn("te", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnte)
            Me.columnControlado = New Global.System.Data.DataColumn("Controlado", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnControlado)
            Me.columnComplemento = New Global.System.Data.DataColumn("Complemento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComplemento)
            Me.columnMotivo = New Global.System.Data.DataColumn("Motivo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMotivo)
            Me.columnCliente.MaxLength = 80
            Me.columnCentro.MaxLength = 80
            Me.columnCodigo.MaxLength = 80
            Me.columnNombre.MaxLength = 100
            Me.columnDireccion.MaxLength = 100
            Me.columnCiudad.MaxLength = 50
            Me.columnTelPersonal.MaxLength = 50
            Me.columnTelProfesional.MaxLength = 50
            Me.columnTrabajo.MaxLength = 50
            Me.columnDesayuno.MaxLength = 250
            Me.columnComida.MaxLength = 250
            Me.columnCena.MaxLength = 250
            Me.columnMediaManiana.MaxLength = 250
            Me.columnMerienda.MaxLength = 250
            Me.columnAguaCantidad.MaxLength = 50
            Me.columnCafe.MaxLength = 4
            Me.columnComentario1.MaxLength = 80
            Me.columnTabaco.MaxLength = 4
            Me.columnAlcohol.MaxLength = 4
            Me.columnComentario2.MaxLength = 80
            Me.columnHabitoIntestinal.MaxLength = 150
            Me.columnHabMitadManiana.MaxLength = 150
            Me.columnDigestiones.MaxLength = 80
            Me.columnte.MaxLength = 4
            Me.columnControlado.MaxLength = 4
            Me.columnComplemento.MaxLength = 80
            Me.columnMotivo.MaxLength = 536870910
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewListadoDiagnosticoRow() As ListadoDiagnosticoRow
            Return CType(Me.NewRow,ListadoDiagnosticoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ListadoDiagnosticoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ListadoDiagnosticoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ListadoDiagnosticoRowChangedEvent) Is Nothing) Then
                RaiseEvent ListadoDiagnosticoRowChanged(Me, New ListadoDiagnosticoRowChangeEvent(CType(e.Row,ListadoDiagnosticoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ListadoDiagnosticoRowChangingEvent) Is Nothing) Then
                RaiseEvent ListadoDiagnosticoRowChanging(Me, New ListadoDiagnosticoRowChangeEvent(CType(e.Row,ListadoDiagnosticoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ListadoDiagnosticoRowDeletedEvent) Is Nothing) Then
                RaiseEvent ListadoDiagnosticoRowDeleted(Me, New ListadoDiagnosticoRowChangeEvent(CType(e.Row,ListadoDiagnosticoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ListadoDiagnosticoRowDeletingEvent) Is Nothing) Then
                RaiseEvent ListadoDiagnosticoRowDeleting(Me, New ListadoDiagnosticoRowChangeEvent(CType(e.Row,ListadoDiagnosticoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveListadoDiagnosticoRow(ByVal row As ListadoDiagnosticoRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
