' Builds the cash-register form. Either constructor stores the connection, paths, resize and
' colouring helpers and the translation language in shared variables, then calls lanzarPrincipal.
' Load then creates the sale object, wires keyboard handling and runs the Ticketbai data and
' connectivity checks. Most flags and thresholds come from ObtenerConfiguracionRegistro rather
' than literals, so behaviour follows the stored configuration. Exit goes through cmd_Salir_Click,
' which may warn about active sales before Close. FormClosing can cancel; otherwise it writes to
' the customer display, frees resources and clears the shared instancia.
Imports System.Data.OleDb
Imports FacturacionElectronicaPeru.FuncionesComunes
Imports PanelTactil.ObjetoPanel
Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers run before either constructor body, and after CInt a Boolean field is
    ''' True for any nonzero stored value.
    ''' </summary>
    Dim MostrandoConsumidor As Boolean = CInt(ObtenerConfiguracionRegistro(46864))
    Dim objUtilidades As Utilidades.Utilidades1
    Dim TextoUltimaVenta As String = ""
    Dim frmUltVenta As frmUltimaVenta = Nothing
    Private f_buscar As Panel = Nothing

    Dim PanelBusqueda As Boolean = CInt(ObtenerConfiguracionRegistro(46868))
    Dim ModoBuscando As Boolean = CInt(ObtenerConfiguracionRegistro(46872))
    Dim frmempleado As Panel = Nothing
    Dim sdvProductos As New BindingSource
    Dim UltimoProducto As Integer = CInt(ObtenerConfiguracionRegistro(46876))
    Dim VerFamiliasProductos As Boolean = CInt(ObtenerConfiguracionRegistro(46880))
    Dim MostrarPrecioDeUnaFamilia As Boolean = CInt(ObtenerConfiguracionRegistro(46884))
    Dim verStock As Boolean = CInt(ObtenerConfiguracionRegistro(46888))
    Dim IdFamiliaConsumidor As Long = CLng(ObtenerConfiguracionRegistro(46892))
    Dim objcolorear As Utilidades.Colorear
    Shared instancia As frm_Caja

    ''' <summary>
    ''' Uses a connection supplied by the caller: cnnBD is set before ConexBD wraps it, RutaDisco
    ''' and NombreProc are set before objcolorear and RutaCompleta are built from them, and
    ''' lanzarPrincipal runs last, once this shared state is in place.
    ''' </summary>
    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String)
        cnnBD = conexion
        ConexBD = New Utilidades.ConexionBD(cnnBD)
        RutaDisco = disco
        NombreProc = proc
        objcolorear = New Utilidades.Colorear(cnnBD, RutaDisco, NombreProc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & ObtenerCadena(7617) & Me.GetType().ToString())
        objRedimensionar = tamaño
        IdiomaTraduccion = idiomaTrad
        RutaCompleta = RutaDisco & NombreProc
        AbroConexionInformes()
        NombreBD = obtenerNombreBD()
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' Opens its own connection instead of receiving one, and ObtenerRutas runs before anything
    ''' built from RutaDisco and NombreProc.
    ''' </summary>
    Public Sub New()
        AbroConexionInformes()
        ObtenerRutas(RutaDisco, NombreProc)
        ConexBD = Utilidades.ConexionBD.AbrirConexion()
        cnnBD = ConexBD._conexion
        objRedimensionar = New Utilidades.Redimensionar(cnnBD, RutaDisco, NombreProc)
        objcolorear = New Utilidades.Colorear(cnnBD, RutaDisco, NombreProc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & ObtenerCadena(7617) & Me.GetType().ToString())
        RutaCompleta = RutaDisco & NombreProc
        NombreBD = obtenerNombreBD()
        IdiomaTraduccion = ObtenerCadena(183)
        ' Only the first row is read: its column overrides the default language unless it is
        ' DBNull, and an empty result keeps the ObtenerCadena(183) default.
        Dim lector As DataTableReader = ConexBD.ConsultaBD_DataTableReader(ObtenerCadena(85467))
        If lector.Read() Then IdiomaTraduccion = CStr(IIf(IsDBNull(lector(ObtenerCadena(85522))), ObtenerCadena(183), lector(ObtenerCadena(85522))))
        lector.Close()
        lanzarPrincipal()
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        ' With Ticketbai or electronic invoicing active and frModificandoCerrada showing, this
        ' configured starting decision is replaced by a second configured value after the warning.
        Dim salir As Boolean = CBool(ObtenerConfiguracionRegistro(39832))
        If UsaTicketbai Or UsaFacturaElectronica Then
            If frModificandoCerrada.Visible Then
                salir = CBool(ObtenerConfiguracionRegistro(39836))
                Dim respuesta As MsgBoxResult = MsgBox(ObtenerCadena(72759), CType(ObtenerConfiguracionRegistro(39840), MsgBoxStyle), ObtenerCadena(72957))
            End If
        End If
        If salir Then
            ' Depends on objVenta, which is created in Load.
            Dim ventasActivas As Integer = objVenta.ObtenerCantidadVentasActivas(ConexBD)
            ' The warning appears only when the count exceeds the configured threshold, and Close
            ' still runs afterwards.
            If ventasActivas > ObtenerConfiguracionRegistro(39844) Then
                Dim respuestaVentas As MsgBoxResult = MsgBox(ObtenerCadena(73022), CType(ObtenerConfiguracionRegistro(39848), MsgBoxStyle))
            End If
            ' Close raises FormClosing, which calls LiberarRecursos unless the close is cancelled.
            Close()
        End If
    End Sub

    Private Sub frm_Caja_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If frModificandoCerrada.Visible Then
            MsgBox(ObtenerCadena(72759), CType(ObtenerConfiguracionRegistro(39852), MsgBoxStyle), ObtenerCadena(72957))
            ' The rest of this handler is skipped when the close is cancelled, so
            ' LiberarRecursos does not run and instancia is kept.
            e.Cancel = CBool(ObtenerConfiguracionRegistro(39856))
            If e.Cancel Then Return
        End If
        ' The customer display gets its message before resources are released.
        If UsaVisor Then
            Dim mostrado As Boolean = objVisor.MostrarTexto(PuertoVisor, ObtenerCadena(73462))
        End If
        LiberarRecursos()
        ' The shared reference is cleared only on a close that was not cancelled.
        instancia = Nothing
    End Sub

    Private Sub frm_Caja_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' These objects are built from ConexBD and the paths that the constructors have already
        ' set.
        objVenta = New Venta(ConexBD)
        objUtilidades = New Utilidades.Utilidades1(ConexBD, RutaDisco, NombreProc, NombreBD, Application.StartupPath)
        KeyPreview = CBool(ObtenerConfiguracionRegistro(39860))
        ' KeyPreview lets the form see key presses before the focused control. The handler is
        ' attached here with AddHandler rather than Handles.
        AddHandler Me.KeyDown, AddressOf frm_Caja_KeyDown
        PantallaInicial()
        If UsaTicketbai Then
            ' Any one of the seven Ticketbai values having its configured length is enough to show
            ' the notice, since all the conditions are joined with Or.
            If FacturacionElectronicaPeru.FuncionesComunes.claveCertificadoTicketbai.Length = ObtenerConfiguracionRegistro(39864) Or FacturacionElectronicaPeru.FuncionesComunes.NombrecertificadoTicketbai.Length = ObtenerConfiguracionRegistro(39868) Or FacturacionElectronicaPeru.FuncionesComunes.dniTicketbai.Length = ObtenerConfiguracionRegistro(39872) Or FacturacionElectronicaPeru.FuncionesComunes.tlfTicketbai.Length = ObtenerConfiguracionRegistro(39876) Or FacturacionElectronicaPeru.FuncionesComunes.RazonTicketbai.Length = ObtenerConfiguracionRegistro(39880) Or FacturacionElectronicaPeru.FuncionesComunes.CiudadTicketbai.Length = ObtenerConfiguracionRegistro(39884) Or FacturacionElectronicaPeru.FuncionesComunes.ProvinciaTicketbai.Length = ObtenerConfiguracionRegistro(39888) Then
                Dim posicion As New System.Drawing.Point(ObtenerConfiguracionRegistro(39892), ObtenerConfiguracionRegistro(39896))
                Dim tamanoAviso As New System.Drawing.Size(ObtenerConfiguracionRegistro(39900), ObtenerConfiguracionRegistro(39904))
                Dim frmAviso As New frmAvisoTicketbai(posicion, tamanoAviso)
                Dim resultado As DialogResult = frmAviso.ShowDialog()
                ' UsaTicketbai is overwritten from configuration whatever the dialog result.
                UsaTicketbai = CBool(ObtenerConfiguracionRegistro(39908))
            End If
            ' The connectivity result becomes 1 or 0 and is compared with a configured value, so
            ' that setting decides which state enters this block.
            If If(HayConexionInternet(), 1, 0) = ObtenerConfiguracionRegistro(39912) Then
                Dim conexionNet As New FacturacionElectronicaPV.ConexionNet(ConexBD._conexion)
                FacturacionElectronicaPeru.FuncionesComunes.PonerEstadoPendiente(conexionNet)
                ' The panel is placed at cmd_TopProductos's top and cmd_Ayuda's left, then
                ' recorded in frmempleado, and the timer is switched as configured.
                frSinConexion.Top = cmd_TopProductos.Top
                frSinConexion.Left = cmd_Ayuda.Left
                frSinConexion.Visible = CBool(ObtenerConfiguracionRegistro(39916))
                frmempleado = frSinConexion
                ModoBuscando = CBool(ObtenerConfiguracionRegistro(39920))
                tmrSinConexion.Enabled = CBool(ObtenerConfiguracionRegistro(39924))
            End If
        End If
    End Sub

    Private Sub frm_Caja_KeyDown(sender As Object, e As KeyEventArgs)
        ' Suppression is set first, so keys in the empty cases 0 to 8 and 11 keep this value; only
        ' Case Else replaces it.
        e.SuppressKeyPress = CBool(ObtenerConfiguracionRegistro(39928))
        ' Every key press resets fr_UltimaVenta visibility from configuration.
        fr_UltimaVenta.Visible = CBool(ObtenerConfiguracionRegistro(39932))
        Dim tecla As Integer = e.KeyValue
        ' Keys are matched relative to a configured base code: a KeyValue of base plus 9 focuses
        ' ct_buscar_n, and base plus 10 focuses ct_buscar_c.
        Select Case tecla - ObtenerConfiguracionRegistro(39936)
            Case 0 To 8
            Case 9
                ct_buscar_n.Focus()
            Case 10
                Dim enfocado As Boolean = ct_buscar_c.Focus()
            Case 11
            Case Else
                e.SuppressKeyPress = CBool(ObtenerConfiguracionRegistro(39940))
        End Select
    End Sub
End Class
