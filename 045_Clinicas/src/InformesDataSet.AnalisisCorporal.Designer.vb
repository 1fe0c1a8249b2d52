Option Strict Off
Option Explicit On

Partial Public Class InformesDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ListadoAnalisisCorporalDataTable
        Inherits Global.System.Data.TypedTableBase(Of ListadoAnalisisCorporalRow)
        
        Private columnCliente As Global.System.Data.DataColumn
        
        Private columnCTcompacta As Global.System.Data.DataColumn
        
        Private columnCTrelajada As Global.System.Data.DataColumn
        
        Private columnCTdesigual As Global.System.Data.DataColumn
        
        Private columnCTedema As Global.System.Data.DataColumn
        
        Private columnAdiposidad As Global.System.Data.DataColumn
        
        Private columnCEedematosa As Global.System.Data.DataColumn
        
        Private columnCEfibrosa As Global.System.Data.DataColumn
        
        Private columnCEesderotica As Global.System.Data.DataColumn
        
        Private columnCelulitisLoc As Global.System.Data.DataColumn
        
        Private columnRTligera As Global.System.Data.DataColumn
        
        Private columnRTmedia As Global.System.Data.DataColumn
        
        Private columnRTfuerte As Global.System.Data.DataColumn
        
        Private columnRTmuscular As Global.System.Data.DataColumn
        
        Private columnRelajacionLoc As Global.System.Data.DataColumn
        
        Private columnETblancas As Global.System.Data.DataColumn
        
        Private columnETrosadas As Global.System.Data.DataColumn
        
        Private columnEstriasLoc As Global.System.Data.DataColumn
        
        Private columnPeso As Global.System.Data.DataColumn
        
        Private columnPesoIdeal As Global.System.Data.DataColumn
        
        Private columnPesoDeseado As Global.System.Data.DataColumn
        
        Private columnCinturaInicio As Global.System.Data.DataColumn
        
        Private columnCinturaFin As Global.System.Data.DataColumn
        
        Private columnCinturaCn As Global.System.Data.DataColumn
        
        Private columnCaderasInicio As Global.System.Data.DataColumn
        
        Private columnCaderasFin As Global.System.Data.DataColumn
        
        Private columnCaderasCn As Global.System.Data.DataColumn
        
        Private columnNalgasInicio As Global.System.Data.DataColumn
        
        Private columnNalgasFin As Global.System.Data.DataColumn
        
        Private columnNalgasCn As Global.System.Data.DataColumn
        
        Private columnGluteoInicio As Global.System.Data.DataColumn
        
        Private columnGluteoFin As Global.System.Data.DataColumn
        
        Private columnGluteoCn As Global.System.Data.DataColumn
        
        Private columnMuslosInicio As Global.System.Data.DataColumn
        
        Private columnMuslosFin As Global.System.Data.DataColumn
        
        Private columnMuslosCn As Global.System.Data.DataColumn
        
        Private columnRodillasInicio As Global.System.Data.DataColumn
        
        Private columnRodillasFin As Global.System.Data.DataColumn
        
        Private columnRodillasCn As Global.System.Data.DataColumn
        
        Private columnPantorrillasInicio As Global.System.Data.DataColumn
        
        Private columnPantorrillasFin As Global.System.Data.DataColumn
        
        Private columnPantorrillasCn As Global.System.Data.DataColumn
        
        Private columnTobillosInicio As Global.System.Data.DataColumn
        
        Private columnTobillosFin As Global.System.Data.DataColumn
        
        Private columnTobillosCn As Global.System.Data.DataColumn
        
        Private columnTejido As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCliente = MyBase.Columns(StringProtection.Decoder.GetString(47870))
            Me.columnCTcompacta = MyBase.Columns(StringProtection.Decoder.GetString(47885))
            Me.columnCTrelajada = MyBase.Columns(StringProtection.Decoder.GetString(47906))
            Me.columnCTdesigual = MyBase.Columns(StringProtection.Decoder.GetString(47927))
            Me.columnCTedema = MyBase.Columns(StringProtection.Decoder.GetString(47948))
            Me.columnAdiposidad = MyBase.Columns(StringProtection.Decoder.GetString(5834))
            Me.columnCEedematosa = MyBase.Columns(StringProtection.Decoder.GetString(7901))
            Me.columnCEfibrosa = MyBase.Columns(StringProtection.Decoder.GetString(7924))
            Me.columnCEesderotica = MyBase.Columns(StringProtection.Decoder.GetString(7943))
            Me.columnCelulitisLoc = MyBase.Columns(StringProtection.Decoder.GetString(7139))
            Me.columnRTligera = MyBase.Columns(StringProtection.Decoder.GetString(7968))
            Me.columnRTmedia = MyBase.Columns(StringProtection.Decoder.GetString(7985))
            Me.columnRTfuerte = MyBase.Columns(StringProtection.Decoder.GetString(8000))
            Me.columnRTmuscular = MyBase.Columns(StringProtection.Decoder.GetString(8017))
            Me.columnRelajacionLoc = MyBase.Columns(StringProtection.Decoder.GetString(7164))
            Me.columnETblancas = MyBase.Columns(StringProtection.Decoder.GetString(8038))
            Me.columnETrosadas = MyBase.Columns(StringProtection.Decoder.GetString(8057))
            Me.columnEstriasLoc = MyBase.Columns(StringProtection.Decoder.GetString(7191))
            Me.columnPeso = MyBase.Columns(StringProtection.Decoder.GetString(5090))
            Me.columnPesoIdeal = MyBase.Columns(StringProtection.Decoder.GetString(7221))
            Me.columnPesoDeseado = MyBase.Columns(StringProtection.Decoder.GetString(7240))
            Me.columnCinturaInicio = MyBase.Columns(StringProtection.Decoder.GetString(7263))
            Me.columnCinturaFin = MyBase.Columns(StringProtection.Decoder.GetString(7290))
            Me.columnCinturaCn = MyBase.Columns(StringProtection.Decoder.GetString(7311))
            Me.columnCaderasInicio = MyBase.Columns(StringProtection.Decoder.GetString(7330))
            Me.columnCaderasFin = MyBase.Columns(StringProtection.Decoder.GetString(7357))
            Me.columnCaderasCn = MyBase.Columns(StringProtection.Decoder.GetString(7378))
            Me.columnNalgasInicio = MyBase.Columns(StringProtection.Decoder.GetString(7397))
            Me.columnNalgasFin = MyBase.Columns(StringProtection.Decoder.GetString(7422))
            Me.columnNalgasCn = MyBase.Columns(StringProtection.Decoder.GetString(7441))
            Me.columnGluteoInicio = MyBase.Columns(StringProtection.Decoder.GetString(7458))
            Me.columnGluteoFin = MyBase.Columns(StringProtection.Decoder.GetString(47963))
            Me.columnGluteoCn = MyBase.Columns(StringProtection.Decoder.GetString(7502))
            Me.columnMuslosInicio = MyBase.Columns(StringProtection.Decoder.GetString(47982))
            Me.columnMuslosFin = MyBase.Columns(StringProtection.Decoder.GetString(48007))
            Me.columnMuslosCn = MyBase.Columns(StringProtection.Decoder.GetString(48026))
            Me.columnRodillasInicio = MyBase.Columns(StringProtection.Decoder.GetString(7580))
            Me.columnRodillasFin = MyBase.Columns(StringProtection.Decoder.GetString(48043))
            Me.columnRodillasCn = MyBase.Columns(StringProtection.Decoder.GetString(48066))
            Me.columnPantorrillasInicio = MyBase.Columns(StringProtection.Decoder.GetString(7653))
            Me.columnPantorrillasFin = MyBase.Columns(StringProtection.Decoder.GetString(7690))
            Me.columnPantorrillasCn = MyBase.Columns(StringProtection.Decoder.GetString(7721))
            Me.columnTobillosInicio = MyBase.Columns(StringProtection.Decoder.GetString(7750))
            Me.columnTobillosFin = MyBase.Columns(StringProtection.Decoder.GetString(7779))
            Me.columnTobillosCn = MyBase.Columns(StringProtection.Decoder.GetString(7802))
            Me.columnTejido = MyBase.Columns(StringProtection.Decoder.GetString(5672))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCliente = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(47870), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCliente)
            Me.columnCTcompacta = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(47885), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCTcompacta)
            Me.columnCTrelajada = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(47906), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCTrelajada)
            Me.columnCTdesigual = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(47927), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCTdesigual)
            Me.columnCTedema = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(47948), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCTedema)
            Me.columnAdiposidad = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(5834), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdiposidad)
            Me.columnCEedematosa = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7901), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCEedematosa)
            Me.columnCEfibrosa = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7924), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCEfibrosa)
            Me.columnCEesderotica = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7943), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCEesderotica)
            Me.columnCelulitisLoc = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7139), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCelulitisLoc)
            Me.columnRTligera = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7968), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRTligera)
            Me.columnRTmedia = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7985), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRTmedia)
            Me.columnRTfuerte = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(8000), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRTfuerte)
            Me.columnRTmuscular = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(8017), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRTmuscular)
            Me.columnRelajacionLoc = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7164), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelajacionLoc)
            Me.columnETblancas = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(8038), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnETblancas)
            Me.columnETrosadas = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(8057), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnETrosadas)
            Me.columnEstriasLoc = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7191), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEstriasLoc)
            Me.columnPeso = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(5090), GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeso)
            Me.columnPesoIdeal = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7221), GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPesoIdeal)
            Me.columnPesoDeseado = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7240), GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPesoDeseado)
            Me.columnCinturaInicio = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7263), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCinturaInicio)
            Me.columnCinturaFin = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7290), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCinturaFin)
            Me.columnCinturaCn = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7311), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCinturaCn)
            Me.columnCaderasInicio = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7330), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaderasInicio)
            Me.columnCaderasFin = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7357), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaderasFin)
            Me.columnCaderasCn = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7378), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaderasCn)
            Me.columnNalgasInicio = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7397), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNalgasInicio)
            Me.columnNalgasFin = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7422), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNalgasFin)
            Me.columnNalgasCn = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7441), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNalgasCn)
            Me.columnGluteoInicio = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7458), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGluteoInicio)
            Me.columnGluteoFin = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(47963), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGluteoFin)
            Me.columnGluteoCn = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7502), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGluteoCn)
            Me.columnMuslosInicio = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(47982), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMuslosInicio)
            Me.columnMuslosFin = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(48007), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMuslosFin)
            Me.columnMuslosCn = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(48026), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMuslosCn)
            Me.columnRodillasInicio = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7580), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRodillasInicio)
            Me.columnRodillasFin = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(48043), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRodillasFin)
            Me.columnRodillasCn = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(48066), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRodillasCn)
            Me.columnPantorrillasInicio = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7653), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPantorrillasInicio)
            Me.columnPantorrillasFin = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7690), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPantorrillasFin)
            Me.columnPantorrillasCn = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7721), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPantorrillasCn)
            Me.columnTobillosInicio = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7750), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTobillosInicio)
            Me.columnTobillosFin = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7779), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTobillosFin)
            Me.columnTobillosCn = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(7802), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTobillosCn)
            Me.columnTejido = New Global.System.Data.DataColumn(StringProtection.Decoder.GetString(5672), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTejido)
            Me.columnCliente.MaxLength = 80
            Me.columnCTcompacta.MaxLength = 4
            Me.columnCTrelajada.MaxLength = 4
            Me.columnCTdesigual.MaxLength = 4
            Me.columnCTedema.MaxLength = 4
            Me.columnAdiposidad.MaxLength = 100
            Me.columnCEedematosa.MaxLength = 4
            Me.columnCEfibrosa.MaxLength = 4
            Me.columnCEesderotica.MaxLength = 4
            Me.columnCelulitisLoc.MaxLength = 100
            Me.columnRTligera.MaxLength = 4
            Me.columnRTmedia.MaxLength = 4
            Me.columnRTfuerte.MaxLength = 4
            Me.columnRTmuscular.MaxLength = 4
            Me.columnRelajacionLoc.MaxLength = 100
            Me.columnETblancas.MaxLength = 4
            Me.columnETrosadas.MaxLength = 4
            Me.columnEstriasLoc.MaxLength = 100
            Me.columnCinturaInicio.MaxLength = 35
            Me.columnCinturaFin.MaxLength = 35
            Me.columnCinturaCn.MaxLength = 35
            Me.columnCaderasInicio.MaxLength = 35
            Me.columnCaderasFin.MaxLength = 35
            Me.columnCaderasCn.MaxLength = 35
            Me.columnNalgasInicio.MaxLength = 35
            Me.columnNalgasFin.MaxLength = 35
            Me.columnNalgasCn.MaxLength = 35
            Me.columnGluteoInicio.MaxLength = 35
            Me.columnGluteoFin.MaxLength = 35
            Me.columnGluteoCn.MaxLength = 35
            Me.columnMuslosInicio.MaxLength = 35
            Me.columnMuslosFin.MaxLength = 35
            Me.columnMuslosCn.MaxLength = 35
            Me.columnRodillasInicio.MaxLength = 35
            Me.columnRodillasFin.MaxLength = 35
            Me.columnRodillasCn.MaxLength = 35
            Me.columnPantorrillasInicio.MaxLength = 35
            Me.columnPantorrillasFin.MaxLength = 35
            Me.columnPantorrillasCn.MaxLength = 35
            Me.columnTobillosInicio.MaxLength = 35
            Me.columnTobillosFin.MaxLength = 35
            Me.columnTobillosCn.MaxLength = 35
            Me.columnTejido.MaxLength = 100
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewListadoAnalisisCorporalRow() As ListadoAnalisisCorporalRow
            Return CType(Me.NewRow,ListadoAnalisisCorporalRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ListadoAnalisisCorporalRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ListadoAnalisisCorporalRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ListadoAnalisisCorporalRowChangedEvent) Is Nothing) Then
                RaiseEvent ListadoAnalisisCorporalRowChanged(Me, New ListadoAnalisisCorporalRowChangeEvent(CType(e.Row,ListadoAnalisisCorporalRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ListadoAnalisisCorporalRowChangingEvent) Is Nothing) Then
                RaiseEvent ListadoAnalisisCorporalRowChanging(Me, New ListadoAnalisisCorporalRowChangeEvent(CType(e.Row,ListadoAnalisisCorporalRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ListadoAnalisisCorporalRowDeletedEvent) Is Nothing) Then
                RaiseEvent ListadoAnalisisCorporalRowDeleted(Me, New ListadoAnalisisCorporalRowChangeEvent(CType(e.Row,ListadoAnalisisCorporalRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ListadoAnalisisCorporalRowDeletingEvent) Is Nothing) Then
                RaiseEvent ListadoAnalisisCorporalRowDeleting(Me, New ListadoAnalisisCorporalRowChangeEvent(CType(e.Row,ListadoAnalisisCorporalRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveListadoAnalisisCorporalRow(ByVal row As ListadoAnalisisCorporalRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
