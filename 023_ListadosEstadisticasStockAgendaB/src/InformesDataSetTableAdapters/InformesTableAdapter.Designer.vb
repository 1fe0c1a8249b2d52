Namespace InformesDataSetTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class InformesTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.OleDb.OleDbDataAdapter
        
        Private _connection As Global.System.Data.OleDb.OleDbConnection
        
        Private _transaction As Global.System.Data.OleDb.OleDbTransaction
        
        Private _commandCollection() As Global.System.Data.OleDb.OleDbCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.OleDb.OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.OleDb.OleDbConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.OleDb.OleDbCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.OleDb.OleDbTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.OleDb.OleDbCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.OleDb.OleDbDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Informes"
            tableMapping.ColumnMappings.Add("Texto 1", "Texto 1")
            tableMapping.ColumnMappings.Add("Texto 2", "Texto 2")
            tableMapping.ColumnMappings.Add("Texto 3", "Texto 3")
            tableMapping.ColumnMappings.Add("Texto 4", "Texto 4")
            tableMapping.ColumnMappings.Add("Texto 5", "Texto 5")
            tableMapping.ColumnMappings.Add("Texto 6", "Texto 6")
            tableMapping.ColumnMappings.Add("Texto 7", "Texto 7")
            tableMapping.ColumnMappings.Add("Texto 8", "Texto 8")
            tableMapping.ColumnMappings.Add("Texto 9", "Texto 9")
            tableMapping.ColumnMappings.Add("Texto 10", "Texto 10")
            tableMapping.ColumnMappings.Add("Texto 11", "Texto 11")
            tableMapping.ColumnMappings.Add("Texto 12", "Texto 12")
            tableMapping.ColumnMappings.Add("Texto 13", "Texto 13")
            tableMapping.ColumnMappings.Add("Texto 14", "Texto 14")
            tableMapping.ColumnMappings.Add("Texto 15", "Texto 15")
            tableMapping.ColumnMappings.Add("Texto 16", "Texto 16")
            tableMapping.ColumnMappings.Add("Texto 17", "Texto 17")
            tableMapping.ColumnMappings.Add("Texto 18", "Texto 18")
            tableMapping.ColumnMappings.Add("Texto 19", "Texto 19")
            tableMapping.ColumnMappings.Add("Texto 20", "Texto 20")
            tableMapping.ColumnMappings.Add("Numerico 1", "Numerico 1")
            tableMapping.ColumnMappings.Add("Numerico 2", "Numerico 2")
            tableMapping.ColumnMappings.Add("Numerico 3", "Numerico 3")
            tableMapping.ColumnMappings.Add("Numerico 4", "Numerico 4")
            tableMapping.ColumnMappings.Add("Numerico 5", "Numerico 5")
            tableMapping.ColumnMappings.Add("Numerico 6", "Numerico 6")
            tableMapping.ColumnMappings.Add("Numerico 7", "Numerico 7")
            tableMapping.ColumnMappings.Add("Numerico 8", "Numerico 8")
            tableMapping.ColumnMappings.Add("Numerico 9", "Numerico 9")
            tableMapping.ColumnMappings.Add("Numerico 10", "Numerico 10")
            tableMapping.ColumnMappings.Add("Numerico 11", "Numerico 11")
            tableMapping.ColumnMappings.Add("Numerico 12", "Numerico 12")
            tableMapping.ColumnMappings.Add("Numerico 13", "Numerico 13")
            tableMapping.ColumnMappings.Add("Numerico 14", "Numerico 14")
            tableMapping.ColumnMappings.Add("Numerico 15", "Numerico 15")
            tableMapping.ColumnMappings.Add("Numerico 16", "Numerico 16")
            tableMapping.ColumnMappings.Add("Numerico 17", "Numerico 17")
            tableMapping.ColumnMappings.Add("Numerico 18", "Numerico 18")
            tableMapping.ColumnMappings.Add("Numerico 19", "Numerico 19")
            tableMapping.ColumnMappings.Add("Numerico 20", "Numerico 20")
            tableMapping.ColumnMappings.Add("Memo 1", "Memo 1")
            tableMapping.ColumnMappings.Add("Fecha 1", "Fecha 1")
            tableMapping.ColumnMappings.Add("Fecha 2", "Fecha 2")
            tableMapping.ColumnMappings.Add("Fecha 3", "Fecha 3")
            tableMapping.ColumnMappings.Add("Fecha 4", "Fecha 4")
            tableMapping.ColumnMappings.Add("Fecha 5", "Fecha 5")
            tableMapping.ColumnMappings.Add("Numerico 21", "Numerico 21")
            tableMapping.ColumnMappings.Add("Numerico 22", "Numerico 22")
            tableMapping.ColumnMappings.Add("Texto 21", "Texto 21")
            tableMapping.ColumnMappings.Add("Texto 22", "Texto 22")
            tableMapping.ColumnMappings.Add("Texto 23", "Texto 23")
            tableMapping.ColumnMappings.Add("Texto 24", "Texto 24")
            tableMapping.ColumnMappings.Add("Texto 25", "Texto 25")
            tableMapping.ColumnMappings.Add("Texto 26", "Texto 26")
            tableMapping.ColumnMappings.Add("Texto 27", "Texto 27")
            tableMapping.ColumnMappings.Add("Texto 28", "Texto 28")
            tableMapping.ColumnMappings.Add("Texto 29", "Texto 29")
            tableMapping.ColumnMappings.Add("Texto 30", "Texto 30")
            tableMapping.ColumnMappings.Add("Texto 31", "Texto 31")
            tableMapping.ColumnMappings.Add("Texto 32", "Texto 32")
            tableMapping.ColumnMappings.Add("Texto 33", "Texto 33")
            tableMapping.ColumnMappings.Add("Texto 34", "Texto 34")
            tableMapping.ColumnMappings.Add("Texto 35", "Texto 35")
            tableMapping.ColumnMappings.Add("Memo 2", "Memo 2")
            tableMapping.ColumnMappings.Add("Memo 3", "Memo 3")
            tableMapping.ColumnMappings.Add("Memo 4", "Memo 4")
            tableMapping.ColumnMappings.Add("Memo 5", "Memo 5")
            tableMapping.ColumnMappings.Add("Entero 1", "Entero 1")
            tableMapping.ColumnMappings.Add("Entero 2", "Entero 2")
            tableMapping.ColumnMappings.Add("Entero 3", "Entero 3")
            tableMapping.ColumnMappings.Add("Doble 1", "Doble 1")
            tableMapping.ColumnMappings.Add("Doble 2", "Doble 2")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.InsertCommand = New Global.System.Data.OleDb.OleDbCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO `Informes` (`Texto 1`, `Texto 2`, `Texto 3`, `Texto 4`, `Texto 5`, `"& _ 
                "Texto 6`, `Texto 7`, `Texto 8`, `Texto 9`, `Texto 10`, `Texto 11`, `Texto 12`, `"& _ 
                "Texto 13`, `Texto 14`, `Texto 15`, `Texto 16`, `Texto 17`, `Texto 18`, `Texto 19"& _ 
                "`, `Texto 20`, `Numerico 1`, `Numerico 2`, `Numerico 3`, `Numerico 4`, `Numerico"& _ 
                " 5`, `Numerico 6`, `Numerico 7`, `Numerico 8`, `Numerico 9`, `Numerico 10`, `Num"& _ 
                "erico 11`, `Numerico 12`, `Numerico 13`, `Numerico 14`, `Numerico 15`, `Numerico"& _ 
                " 16`, `Numerico 17`, `Numerico 18`, `Numerico 19`, `Numerico 20`, `Memo 1`, `Fec"& _ 
                "ha 1`, `Fecha 2`, `Fecha 3`, `Fecha 4`, `Fecha 5`, `Numerico 21`, `Numerico 22`, "& _ 
                "`Texto 21`, `Texto 22`, `Texto 23`, `Texto 24`, `Texto 25`, `Texto 26`, `Texto 2"& _ 
                "7`, `Texto 28`, `Texto 29`, `Texto 30`, `Texto 31`, `Texto 32`, `Texto 33`, `Tex"& _ 
                "to 34`, `Texto 35`, `Memo 2`, `Memo 3`, `Memo 4`, `Memo 5`, `Entero 1`, `Entero "& _ 
                "2`, `Entero 3`, `Doble 1`, `Doble 2`) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?"& _ 
                ", ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?"& _ 
                ", ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?"& _ 
                ", ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?"& _ 
                ", ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?"& _ 
                ", ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.System.Data.OleDb.OleDbParameter = New Global.System.Data.OleDb.OleDbParameter("Texto 1", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 1", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 2", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 2", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 3", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 3", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 4", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 4", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 5", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 5", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 6", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 6", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 7", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 7", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 8", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 8", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 9", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 9", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 10", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 10", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 11", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 11", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 12", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 12", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 13", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 13", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 14", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 14", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 15", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 15", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 16", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 16", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 17", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 17", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 18", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 18", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 19", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 19", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 20", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 20", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 1", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 1", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 2", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 2", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 3", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 3", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 4", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 4", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 5", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 5", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 6", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 6", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 7", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 7", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 8", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 8", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 9", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 9", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 10", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 10", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 11", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 11", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 12", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 12", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 13", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 13", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 14", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 14", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 15", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 15", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 16", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 16", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 17", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 17", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 18", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 18", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 19", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 19", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 20", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 20", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Memo 1", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Memo 1", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Fecha 1", Global.System.Data.OleDb.OleDbType.[Date], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Fecha 1", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Fecha 2", Global.System.Data.OleDb.OleDbType.[Date], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Fecha 2", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Fecha 3", Global.System.Data.OleDb.OleDbType.[Date], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Fecha 3", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Fecha 4", Global.System.Data.OleDb.OleDbType.[Date], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Fecha 4", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Fecha 5", Global.System.Data.OleDb.OleDbType.[Date], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Fecha 5", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 21", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 21", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Numerico 22", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Numerico 22", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 21", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 21", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 22", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 22", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 23", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 23", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 24", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 24", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 25", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 25", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 26", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 26", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 27", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 27", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 28", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 28", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 29", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 29", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 30", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 30", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 31", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 31", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 32", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 32", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 33", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 33", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 34", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 34", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Texto 35", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Texto 35", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Memo 2", Global.System.Data.OleDb.OleDbType.LongVarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Memo 2", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Memo 3", Global.System.Data.OleDb.OleDbType.LongVarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Memo 3", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Memo 4", Global.System.Data.OleDb.OleDbType.LongVarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Memo 4", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Memo 5", Global.System.Data.OleDb.OleDbType.LongVarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Memo 5", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Entero 1", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Entero 1", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Entero 2", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Entero 2", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Entero 3", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Entero 3", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Doble 1", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Doble 1", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.OleDb.OleDbParameter("Doble 2", Global.System.Data.OleDb.OleDbType.[Double], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Doble 2", Global.System.Data.DataRowVersion.Current, false, Nothing)
            Me._adapter.InsertCommand.Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.OleDb.OleDbConnection()
            Me._connection.ConnectionString = My.MySettings.Default.InformesConnectionString1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.OleDb.OleDbCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.OleDb.OleDbCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT `Texto 1`, `Texto 2`, `Texto 3`, `Texto 4`, `Texto 5`, `Texto 6`, `Texto 7"& _ 
                "`, `Texto 8`, `Texto 9`, `Texto 10`, `Texto 11`, `Texto 12`, `Texto 13`, `Texto "& _ 
                "14`, `Texto 15`, `Texto 16`, `Texto 17`, `Texto 18`, `Texto 19`, `Texto 20`, `Num"& _ 
                "erico 1`, `Numerico 2`, `Numerico 3`, `Numerico 4`, `Numerico 5`, `Numerico 6`, "& _ 
                "`Numerico 7`, `Numerico 8`, `Numerico 9`, `Numerico 10`, `Numerico 11`, `Numeric"& _ 
                "o 12`, `Numerico 13`, `Numerico 14`, `Numerico 15`, `Numerico 16`, `Numerico 17`"& _ 
                ", `Numerico 18`, `Numerico 19`, `Numerico 20`, `Memo 1`, `Fecha 1`, `Fecha 2`, `"& _ 
                "Fecha 3`, `Fecha 4`, `Fecha 5`, `Numerico 21`, `Numerico 22`, `Texto 21`, `Texto"& _ 
                " 22`, `Texto 23`, `Texto 24`, `Texto 25`, `Texto 26`, `Texto 27`, `Texto 28`, `Te"& _ 
                "xto 29`, `Texto 30`, `Texto 31`, `Texto 32`, `Texto 33`, `Texto 34`, `Texto 35`,"& _ 
                " `Memo 2`, `Memo 3`, `Memo 4`, `Memo 5`, `Entero 1`, `Entero 2`, `Entero 3`, `Do"& _ 
                "ble 1`, `Doble 2` FROM `Informes`"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As InformesDataSet.InformesDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As InformesDataSet.InformesDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As InformesDataSet.InformesDataTable = New InformesDataSet.InformesDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As InformesDataSet.InformesDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As InformesDataSet) As Integer
            Return Me.Adapter.Update(dataSet, "Informes")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert( _
                    ByVal Texto1 As String,  _
                    ByVal Texto2 As String,  _
                    ByVal Texto3 As String,  _
                    ByVal Texto4 As String,  _
                    ByVal Texto5 As String,  _
                    ByVal Texto6 As String,  _
                    ByVal Texto7 As String,  _
                    ByVal Texto8 As String,  _
                    ByVal Texto9 As String,  _
                    ByVal Texto10 As String,  _
                    ByVal Texto11 As String,  _
                    ByVal Texto12 As String,  _
                    ByVal Texto13 As String,  _
                    ByVal Texto14 As String,  _
                    ByVal Texto15 As String,  _
                    ByVal Texto16 As String,  _
                    ByVal Texto17 As String,  _
                    ByVal Texto18 As String,  _
                    ByVal Texto19 As String,  _
                    ByVal Texto20 As String,  _
                    ByVal Numerico1 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico2 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico3 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico4 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico5 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico6 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico7 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico8 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico9 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico10 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico11 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico12 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico13 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico14 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico15 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico16 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico17 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico18 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico19 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico20 As Global.System.Nullable(Of Double),  _
                    ByVal Memo1 As String,  _
                    ByVal Fecha1 As Global.System.Nullable(Of Date),  _
                    ByVal Fecha2 As Global.System.Nullable(Of Date),  _
                    ByVal Fecha3 As Global.System.Nullable(Of Date),  _
                    ByVal Fecha4 As Global.System.Nullable(Of Date),  _
                    ByVal Fecha5 As Global.System.Nullable(Of Date),  _
                    ByVal Numerico21 As Global.System.Nullable(Of Double),  _
                    ByVal Numerico22 As Global.System.Nullable(Of Double),  _
                    ByVal Texto21 As String,  _
                    ByVal Texto22 As String,  _
                    ByVal Texto23 As String,  _
                    ByVal Texto24 As String,  _
                    ByVal Texto25 As String,  _
                    ByVal Texto26 As String,  _
                    ByVal Texto27 As String,  _
                    ByVal Texto28 As String,  _
                    ByVal Texto29 As String,  _
                    ByVal Texto30 As String,  _
                    ByVal Texto31 As String,  _
                    ByVal Texto32 As String,  _
                    ByVal Texto33 As String,  _
                    ByVal Texto34 As String,  _
                    ByVal Texto35 As String,  _
                    ByVal Memo2 As String,  _
                    ByVal Memo3 As String,  _
                    ByVal Memo4 As String,  _
                    ByVal Memo5 As String,  _
                    ByVal Entero1 As Global.System.Nullable(Of Double),  _
                    ByVal Entero2 As Global.System.Nullable(Of Double),  _
                    ByVal Entero3 As Global.System.Nullable(Of Double),  _
                    ByVal Doble1 As Global.System.Nullable(Of Double),  _
                    ByVal Doble2 As Global.System.Nullable(Of Double)) As Integer
            If (Texto1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(Texto1,String)
            End If
            If (Texto2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Texto2,String)
            End If
            If (Texto3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Texto3,String)
            End If
            If (Texto4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Texto4,String)
            End If
            If (Texto5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Texto5,String)
            End If
            If (Texto6 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Texto6,String)
            End If
            If (Texto7 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Texto7,String)
            End If
            If (Texto8 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Texto8,String)
            End If
            If (Texto9 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Texto9,String)
            End If
            If (Texto10 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Texto10,String)
            End If
            If (Texto11 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Texto11,String)
            End If
            If (Texto12 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Texto12,String)
            End If
            If (Texto13 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Texto13,String)
            End If
            If (Texto14 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Texto14,String)
            End If
            If (Texto15 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Texto15,String)
            End If
            If (Texto16 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(Texto16,String)
            End If
            If (Texto17 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(Texto17,String)
            End If
            If (Texto18 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(Texto18,String)
            End If
            If (Texto19 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(Texto19,String)
            End If
            If (Texto20 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(Texto20,String)
            End If
            If (Numerico1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(Numerico1.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (Numerico2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(Numerico2.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Numerico3.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(Numerico3.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Numerico4.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(Numerico4.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (Numerico5.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(Numerico5.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Numerico6.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(Numerico6.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Numerico7.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(Numerico7.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Numerico8.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(Numerico8.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (Numerico9.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(Numerico9.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Numerico10.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(Numerico10.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Numerico11.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Numerico11.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Numerico12.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(Numerico12.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (Numerico13.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(Numerico13.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Numerico14.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(Numerico14.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (Numerico15.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(Numerico15.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (Numerico16.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(Numerico16.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (Numerico17.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(Numerico17.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (Numerico18.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(Numerico18.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (Numerico19.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(Numerico19.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (Numerico20.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(Numerico20.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (Memo1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(Memo1,String)
            End If
            If (Fecha1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(Fecha1.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (Fecha2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(Fecha2.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (Fecha3.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(Fecha3.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (Fecha4.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(Fecha4.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (Fecha5.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(Fecha5.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (Numerico21.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(Numerico21.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (Numerico22.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(Numerico22.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (Texto21 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(Texto21,String)
            End If
            If (Texto22 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(Texto22,String)
            End If
            If (Texto23 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(Texto23,String)
            End If
            If (Texto24 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(Texto24,String)
            End If
            If (Texto25 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(Texto25,String)
            End If
            If (Texto26 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(Texto26,String)
            End If
            If (Texto27 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(Texto27,String)
            End If
            If (Texto28 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(Texto28,String)
            End If
            If (Texto29 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(Texto29,String)
            End If
            If (Texto30 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(Texto30,String)
            End If
            If (Texto31 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(Texto31,String)
            End If
            If (Texto32 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(Texto32,String)
            End If
            If (Texto33 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(Texto33,String)
            End If
            If (Texto34 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(Texto34,String)
            End If
            If (Texto35 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(62).Value = CType(Texto35,String)
            End If
            If (Memo2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(63).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(63).Value = CType(Memo2,String)
            End If
            If (Memo3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(64).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(64).Value = CType(Memo3,String)
            End If
            If (Memo4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(65).Value = CType(Memo4,String)
            End If
            If (Memo5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(66).Value = CType(Memo5,String)
            End If
            If (Entero1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(67).Value = CType(Entero1.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(67).Value = Global.System.DBNull.Value
            End If
            If (Entero2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(68).Value = CType(Entero2.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            If (Entero3.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(69).Value = CType(Entero3.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            If (Doble1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(70).Value = CType(Doble1.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (Doble2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(71).Value = CType(Doble2.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(71).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
