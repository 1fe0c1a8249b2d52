Imports System.Data.OleDb
Imports Localization

Namespace VisorCocina
Partial Public Class frmPrincipal

    ''' <summary>
    ''' Llena el panel de salones con un botón por salón (los de la caja, 038: Salones visibles, con su color); al
    ''' pulsar uno, las ventas que se muestran son las de ese salón. Con recargar, vuelve a cargar la pantalla.
    ''' </summary>
    Private Sub cargarsalones(ByVal recargar As Boolean)
        Dim lista As New List(Of Object)
        Dim dr As OleDbDataReader = _conexion.ConsultaBD("select ID, descripcion, color from Salones where Visible=True order by orden")
        While dr IsNot Nothing AndAlso dr.Read
            Dim colorSalon As Color = Color.Yellow
            If dr!color.ToString.Length > 0 Then colorSalon = Color.FromArgb(255, Color.FromArgb(CInt(dr!color)))
            objPanel_salones = PanelFactory.CreatePanel(CLng(dr!ID), dr!descripcion & "", "", _buttonBorderColor, _colorBarInactive, colorSalon, Color.Empty)
            AddHandler objPanel_salones.ClickBoton, AddressOf SeleccionarSalon
            lista.Add(objPanel_salones)
        End While
        If dr IsNot Nothing Then dr.Close()
        If lista.Count > 0 Then Panel_tactil_salones.MostrarLista(lista)
        If recargar Then PantallaInicial()
    End Sub

    Private Sub SeleccionarSalon(ByVal obj As Object, ByVal panel As PanelTactil2017.ObjetoPanel)
        CodigoSalon = panel.Valor
        lblNomZona.Text = ObtenerNomSalonPedido(CodigoSalon)
        LoadActiveSales()
        CargarPedidosSalon()
    End Sub

    ''' <summary>El número de la mesa (Mesas.Num_Mesa) de un código de mesa; "" si no está.</summary>
    Private Function numMesaXCodigo(ByVal codigo As Long) As String
        Dim dr As DataTableReader = _conexion.ConsultaBD_DataTableReader("SELECT Num_Mesa FROM Mesas WHERE Codigo = ?", codigo)
        If dr IsNot Nothing AndAlso dr.Read Then Return dr!Num_Mesa & ""
        Return ""
    End Function

    ''' <summary>La hora en que se sirvió una unidad (ServidosSc); contep es 1 cuando está servida.</summary>
    Private Function horaServido(ByVal numVenta As Long, ByVal idProducto As Long, ByVal indice As Long, ByVal idEnvio As Long, ByRef contep As Integer) As String
        contep = 0
        Dim dr As DataTableReader = _conexion.ConsultaBD_DataTableReader("SELECT hora FROM ServidosSc WHERE IdPedido = ? AND Producto = ? AND Indice = ? AND idEnvio = ?", numVenta, idProducto, indice, idEnvio)
        If dr IsNot Nothing AndAlso dr.Read Then
            contep = 1
            Return dr!hora & ""
        End If
        Return ""
    End Function

    ''' <summary>Muestra los pedidos sin servir (el botón de pendientes queda resaltado).</summary>
    Private Sub objPanel_Venta_Click(sender As Object, e As EventArgs) Handles btnMostrarSinServir.Click
        btnMostrarSinServir.BackColor = _colorPrimarioDefecto
        btnPedidosServidos.BackColor = Color.White
        PanelSinVentas.Visible = False
        panelVentasActivas.Visible = True
    End Sub

End Class
End Namespace
