''' <summary>
''' 065 frmDatosVF (datos del emisor VeriFactu), creada como la crea el arranque (DatosVeriFactu). Su carga de datos
''' (Cargar_Datos) y su grabación leen SQL oculto (Traducir.Textos): se detienen ahí.
''' </summary>
Public Class DatosVFPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly ventana As frmDatosVF

    Public Sub New()
        ventana = New frmDatosVF(conexion)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ventana.Dispose()
        conexion.Close()
    End Sub

    <Fact>
    Public Sub J1_LaVentanaTomaLaBaseYOfreceLasSeries()
        Assert.Equal("SUITE", FacturacionElectronica.Principal.tipo_programa)
        Assert.Same(conexion, FacturacionElectronica.Principal.con)
        ventana.CargarCombo()
        Assert.Equal(99, Control(Of ComboBox)(ventana, "cmbSerie").Items.Count)
    End Sub

    <Fact>
    Public Sub J5_LaComprobacionDeImpuestosMiraLosTiposDelTerritorio()
        For Each tipo In {21, 10, 4}
            Ejecutar(conexion, "INSERT INTO Impuestos (Nombre, Impuesto) VALUES ('IVA', " & tipo & ")")
        Next
        ventana.resultadoComprobacionImpuestos()
        Assert.Equal("IVA Correcto. No es necesario activar", Control(Of Label)(ventana, "lblComprobacion").Text)
        Control(Of RadioButton)(ventana, "rbCanarias").Checked = True
        ventana.resultadoComprobacionImpuestos()
        Assert.Equal("Hay impuestos que se deben activar.", Control(Of Label)(ventana, "lblComprobacion").Text)
    End Sub
End Class
