' Main cash-register form. Both constructors fill the shared Billing.GlobalState with the
' connection, document series and number, resizer and receipt type, derive CurrencyCode and
' ClientCode from them, and then call lanzarPrincipal. On Load the form builds the current sale
' and a Utilidades1 helper over GlobalState.Connection2, so a constructor must have run first. It
' then routes keys through HandleKeyDown and, when AutoBackup is on, checks certificate data and
' connectivity. TryClose and HandleFormClosing both close the shared connection.
Imports System.Data.OleDb
Imports Utilidades

Namespace Caja_Textil
Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

    Dim _currentKey As String = ""
    Dim _lastSaleForm As frmUltimaVenta = Billing.LastSaleFormHolder.LastSaleForm
    Dim _mainPanel As Panel = Billing.PanelHolder.Panel
    ''' <summary>
    ''' The Boolean and Long fields get their starting values from Billing.NumberTable lookups, not
    ''' from literals here.
    ''' </summary>
    Dim _isLoading As Boolean = Billing.NumberTable.Value(49780)
    Dim _isClosing As Boolean = Billing.NumberTable.Value(49784)
    ''' <summary>
    ''' Replaced by frSinConexion in HandleLoad when the connection check takes the offline branch.
    ''' </summary>
    Dim _currentPanel As Panel = Billing.PanelHolder.Panel
    Dim _bindingSource As New BindingSource
    Dim _allowReturns As Boolean = Billing.NumberTable.Value(49788)
    Dim _allowDiscount As Boolean = Billing.NumberTable.Value(49792)
    Dim _elapsedTicks As Long = Billing.NumberTable.Value(49796)

    ''' <summary>
    ''' Uses a connection, series, number, resizer and receipt type passed in by the caller. The raw
    ''' connection is stored first so the ConexionBD wrapper and Colorear can be built over it.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal color As Colorear, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String)

        Billing.GlobalState.Connection = conexion
        Billing.GlobalState.Connection2 = New Utilidades.ConexionBD(Billing.GlobalState.Connection)
        Billing.GlobalState.DocumentSeries = disco
        Billing.GlobalState.DocumentNumber = proc
        _colorizer = New Colorear(Billing.GlobalState.Connection, Billing.GlobalState.DocumentSeries, Billing.GlobalState.DocumentNumber, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & Billing.StringTable.Text(7922) & Me.GetType.ToString)
        Billing.GlobalState.Resizer = tamaño
        Billing.GlobalState.ReceiptType = idiomaTrad

        ' CurrencyCode is the plain concatenation of series and number; for example, series "A"
        ' and number "7" give "A7".
        Billing.GlobalState.CurrencyCode = Billing.GlobalState.DocumentSeries & Billing.GlobalState.DocumentNumber
        AbroConexionInformes()

        ' Runs only after the connection, series and number are in GlobalState.
        Billing.GlobalState.ClientCode = obtenerNombreBD()

        ' Called last, once all shared state is set.
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' Builds all state itself. Series and number are loaded before the connection is opened, the
    ''' resizer and colorizer are built, and CurrencyCode is formed.
    ''' </summary>
    Public Sub New()

        AbroConexionInformes()
        Billing.GlobalState.LoadSeriesAndNumber(Billing.GlobalState.DocumentSeries, Billing.GlobalState.DocumentNumber)
        ' The wrapper is opened first, and the raw connection is then read from its _conexion. The
        ' other constructor does these in the reverse order.
        Billing.GlobalState.Connection2 = ConexionBD.AbrirConexion
        Billing.GlobalState.Connection = Billing.GlobalState.Connection2._conexion
        Billing.GlobalState.Resizer = New Redimensionar(Billing.GlobalState.Connection, Billing.GlobalState.DocumentSeries, Billing.GlobalState.DocumentNumber)
        _colorizer = New Colorear(Billing.GlobalState.Connection, Billing.GlobalState.DocumentSeries, Billing.GlobalState.DocumentNumber, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & Billing.StringTable.Text(7922) & Me.GetType.ToString)
        Billing.GlobalState.CurrencyCode = Billing.GlobalState.DocumentSeries & Billing.GlobalState.DocumentNumber
        Billing.GlobalState.ClientCode = obtenerNombreBD()
        ' Text(161) is the default receipt type. It is replaced only when the query returns a row
        ' whose column is not DBNull, so an empty result keeps the default.
        Billing.GlobalState.ReceiptType = Billing.StringTable.Text(161)
        Dim DR As DataTableReader = Billing.GlobalState.Connection2.ConsultaBD_DataTableReader(Billing.StringTable.Text(79408))
        If DR.Read Then Billing.GlobalState.ReceiptType = IIf(Information.IsDBNull(DR(Billing.StringTable.Text(79463))), Billing.StringTable.Text(161), DR(Billing.StringTable.Text(79463)))
        DR.Close()

        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' Cerrar starts from a table value. It can be overridden, with a message shown, only when
    ''' AutoBackup or PrintOnSave is on and frModificandoCerrada is visible.
    ''' </summary>
    Private Sub TryClose(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Cerrar As Boolean = Billing.NumberTable.Value(43948)
        If Billing.GlobalState.AutoBackup Or Billing.GlobalState.PrintOnSave Then
            If frModificandoCerrada.Visible Then
                Cerrar = Billing.NumberTable.Value(43952)
                MsgBox(Billing.StringTable.Text(68287), Billing.NumberTable.Value(43956), Billing.StringTable.Text(68485))
            End If
        End If

        If Cerrar Then
            Billing.GlobalState.CerrarConexion()
            ' Me.Close raises FormClosing, which runs HandleFormClosing and its own CerrarConexion
            ' call.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' While frModificandoCerrada is visible, the user is told and e.Cancel is set from a table
    ''' value. Otherwise text is sent to the customer display if enabled, and MaxRecords is set. The
    ''' connection is closed in both branches.
    ''' </summary>
    Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If frModificandoCerrada.Visible Then
            Dim opc As MsgBoxResult = MsgBox(Billing.StringTable.Text(68287), Billing.NumberTable.Value(43960), Billing.StringTable.Text(68485))
            e.Cancel = Billing.NumberTable.Value(43964)
        Else
            If Billing.GlobalState.CustomerDisplayEnabled Then
                Dim mostrado As Boolean = Billing.GlobalState.CustomerDisplay.MostrarTexto(Billing.GlobalState.CustomerDisplayPort, Billing.StringTable.Text(68550))
            End If
            Billing.GlobalState.MaxRecords = Billing.NumberTable.Value(43968)
        End If
        Billing.GlobalState.CerrarConexion()
        _activeInstance = Billing.MainFormHolder.MainForm
    End Sub

    Private Sub HandleLoad(sender As Object, e As EventArgs) Handles Me.Load
        ' Depends on Connection2 and ClientCode having been set by a constructor.
        Billing.GlobalState.CurrentSale = New Venta(Billing.GlobalState.Connection2)
        _utilities = New Utilidades1(Billing.GlobalState.Connection2, Billing.GlobalState.DocumentSeries, Billing.GlobalState.DocumentNumber, Billing.GlobalState.ClientCode, Application.StartupPath)

        ' KeyPreview lets the form's KeyDown run before the focused control's. The handler is
        ' attached here instead of with Handles.
        Me.KeyPreview = Billing.NumberTable.Value(43972)
        AddHandler Me.KeyDown, AddressOf HandleKeyDown
        PantallaInicial()
        If Billing.GlobalState.AutoBackup Then
            'por TICKET BAI
            If FacturacionElectronicaPeru.FuncionesComunes.claveCertificadoTicketbai.Length = Billing.NumberTable.Value(43976) Or FacturacionElectronicaPeru.FuncionesComunes.NombrecertificadoTicketbai.Length = Billing.NumberTable.Value(43980) Or FacturacionElectronicaPeru.FuncionesComunes.dniTicketbai.Length = Billing.NumberTable.Value(43984) Or FacturacionElectronicaPeru.FuncionesComunes.tlfTicketbai.Length = Billing.NumberTable.Value(43988) Or FacturacionElectronicaPeru.FuncionesComunes.RazonTicketbai.Length = Billing.NumberTable.Value(43992) Or FacturacionElectronicaPeru.FuncionesComunes.CiudadTicketbai.Length = Billing.NumberTable.Value(43996) Or FacturacionElectronicaPeru.FuncionesComunes.ProvinciaTicketbai.Length = Billing.NumberTable.Value(44000) Then
                Dim ubicacion As New Point(Billing.NumberTable.Value(44004), Billing.NumberTable.Value(44008))
                Dim dimension As New Size(Billing.NumberTable.Value(44012), Billing.NumberTable.Value(44016))
                Dim PopTicketBAi As New frmAvisoTicketbai(ubicacion, dimension)
                Dim dr As DialogResult = PopTicketBAi.ShowDialog()
                Billing.GlobalState.AutoBackup = Billing.NumberTable.Value(44020)
            End If

            ' The Boolean from ComprobarConexion is turned into 1 or 0 so it can be compared with
            ' a table number.
            If If(Billing.GlobalState.ComprobarConexion(), 1, 0) = Billing.NumberTable.Value(44024) Then
                Dim resultado1 As Integer = Billing.GlobalState.Connection2.GrabacionBD(Billing.StringTable.Text(68591))
                Dim resultado2 As Integer = Billing.GlobalState.Connection2.GrabacionBD(Billing.StringTable.Text(68716))
                ' The offline panel is aligned with cmd_TopProductos vertically and cmd_Ayuda
                ' horizontally, becomes the current panel, and tmrSinConexion is started.
                frSinConexion.Top = cmd_TopProductos.Top
                frSinConexion.Left = cmd_Ayuda.Left
                frSinConexion.Visible = Billing.NumberTable.Value(44028)
                _currentPanel = frSinConexion
                _isClosing = Billing.NumberTable.Value(44032)
                tmrSinConexion.Enabled = Billing.NumberTable.Value(44036)
            End If
        End If

    End Sub

    Private Sub HandleKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Suppression is set before the Select. Cases 6, 7, 9, 10 and 11 keep it without doing
        ' anything, and Case Else overrides it.
        e.SuppressKeyPress = Billing.NumberTable.Value(44040)
        ' The last-sale panel's visibility is reset on every key press.
        fr_UltimaVenta.Visible = Billing.NumberTable.Value(44044)

        ' Subtracting a base key value gives a 0 to 11 index. For example, a key whose KeyValue is
        ' base plus 3 opens client search.
        Select Case e.KeyValue - Billing.NumberTable.Value(44048)
            Case 0
                ' Button handlers are called directly, with the shared
                ' Billing.EventArgsHolder.EventData as arguments.
                pulsadoBTNnuevaVenta(cmdNuevaVenta, Billing.EventArgsHolder.EventData)
            Case 1
                pulsadoBTNcambioEmp(cmd_CambioEmpleado, Billing.EventArgsHolder.EventData)
            Case 2
                pulsadoBTNventasActivas(cmd_VentasActivas, Billing.EventArgsHolder.EventData)
            Case 3
                OpenClientSearch(cmdBuscarCliente, Billing.EventArgsHolder.EventData)
            Case 4
                txtCod.Focus()
                ' Focus goes to txtCod, then moves to txtCodBarras when SeriesCounter equals the
                ' table value.
                If Billing.GlobalState.SeriesCounter = Billing.NumberTable.Value(44052) Then txtCodBarras.Focus()
            Case 5
                pulsadoBTNbuscarProducto(cmdBuscarProducto, Billing.EventArgsHolder.EventData)
            Case 6

            Case 7

            Case 8
                ' Finishing a sale by key works only while its button is visible.
                If cmdTerminarVenta.Visible Then pulsadoBTNterminarVenta(cmdTerminarVenta, Billing.EventArgsHolder.EventData)
            Case 9

            Case 10

            Case 11

            Case Else
                ' Keys outside the 0 to 11 range get a separate suppression value, so they can
                ' reach the focused control.
                e.SuppressKeyPress = Billing.NumberTable.Value(44056)
        End Select
    End Sub
End Class
End Namespace
