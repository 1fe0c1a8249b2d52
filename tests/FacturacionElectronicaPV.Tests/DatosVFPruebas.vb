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
    Public Sub LaVentanaTomaLaBaseYOfreceLasSeries()
        Assert.Equal("SUITE", FacturacionElectronica.Principal.tipo_programa)
        Assert.Same(conexion, FacturacionElectronica.Principal.con)
        ventana.CargarCombo()
        Assert.Equal(99, Control(Of ComboBox)(ventana, "cmbSerie").Items.Count)
    End Sub

    <Fact>
    Public Sub LaComprobacionDeImpuestosMiraLosTiposDelTerritorio()
        For Each tipo In {21, 10, 4}
            Ejecutar(conexion, "INSERT INTO Impuestos (Nombre, Impuesto) VALUES ('IVA', " & tipo & ")")
        Next
        ventana.resultadoComprobacionImpuestos()
        Assert.Equal("IVA Correcto. No es necesario activar", Control(Of Label)(ventana, "lblComprobacion").Text)
        Control(Of RadioButton)(ventana, "rbCanarias").Checked = True
        ventana.resultadoComprobacionImpuestos()
        Assert.Equal("Hay impuestos que se deben activar.", Control(Of Label)(ventana, "lblComprobacion").Text)
    End Sub

    ''' <summary>Buscar el certificado abre su carpeta DATOS_VeriFactu: elegir uno que ya está allí lo deja como estaba.</summary>
    <Fact>
    Public Sub ElCertificadoQueYaEstaEnSuCarpetaSeEligeSinPerderse()
        Dim carpeta = Directory.CreateDirectory(Path.Combine(Application.StartupPath, "DATOS_VeriFactu")).FullName
        Dim certificado = Path.Combine(carpeta, "c" & Guid.NewGuid().ToString("N") & ".pfx")
        File.WriteAllText(certificado, "certificado")
        ' El diálogo de Mono recuerda su última carpeta (MWFConfig, escrita al salir): se deja como estaba, para que otro
        ' diálogo no se abra luego en esta carpeta cuando ya no esté.
        Dim configuracion = GetType(Form).Assembly.GetType("System.Windows.Forms.MWFConfig")
        Dim carpetaAnterior = configuracion.GetMethod("GetValue").Invoke(Nothing, {"FileDialog", "LastFolder"})
        Try
            Dim elegir = AlAbrirse(
                Sub(dialogo)
                    dialogo.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = certificado
                    dialogo.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                End Sub)
            Pulsar(ventana, "cmdBuscarCertificado_Click")
            elegir.Dispose()
            Assert.Equal(Path.GetFileName(certificado), Control(Of TextBox)(ventana, "txtNomCertificado").Text)
            Assert.Equal("certificado", File.ReadAllText(certificado))
        Finally
            File.Delete(certificado)
            If carpetaAnterior Is Nothing Then
                configuracion.GetMethod("RemoveClassValue").Invoke(Nothing, {"FileDialog", "LastFolder"})
            Else
                configuracion.GetMethod("SetValue").Invoke(Nothing, {"FileDialog", "LastFolder", carpetaAnterior})
            End If
        End Try
    End Sub
End Class
