' Handles the options form. It builds a Jet connection for reports, sets up the form with colours
' and resizing, and reacts to the electronic-invoicing, rectifying-invoice, blind-close,
' sales-date and barcode options. It also launches or restarts helper executables from the startup
' folder. Most option handlers act only when both ScaleEnabled and IsInitialized are true. Code
' that sets a checkbox itself clears IsInitialized first, so the sibling handler does not reopen
' dialogs. Changes are reported through ModoCambios, except blind close and the EAN-13 mode, which
' write to the configuracion table at once.
Imports Utilidades.Utilidades
Imports Utilidades.Seguridad
Imports Utilidades.FuncionesBD
Imports System.Data.OleDb
Imports System.IO
Imports System.Security
Imports Utilidades.Cadena
Imports Utilidades.RutinasFechas
Imports Utilidades.Conversor_Numeros_a_Letras
Imports Utilidades.DevLocal
Imports Utilidades.DevTPV
Imports Utilidades.DevSGA

Imports CambioIdiomas

Partial Public Class frm_Principal
    Inherits Form

    Friend WithEvents Panel4 As Panel

    '''''''''''''''''' CODIGO BARRAS '''''''''''''''''

    '''''''''''''''''' MODIFICAR TAMAÑOS

    '''''''''''''''''' ACTIVAR COLORES

    '''''''''''''''''' MODIFICAR TAMAÑOS


    Public Sub AbroConexionInformes()
        Dim connectionStringInf As String


        ' The report database is AplicacionInf.mdb in the executable's folder, opened through the
        ' Jet 4.0 OLE DB provider.
        connectionStringInf = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\AplicacionInf.mdb"

        ' The connection is only created here, not opened, so callers must call Open before
        ' running queries on SecondaryConnection.
        SecondaryConnection = New OleDbConnection(connectionStringInf)

    End Sub


    Public Sub lanzarPrincipal()


        ' Clearing IsInitialized while InitializeComponent assigns control values keeps the
        ' CheckedChanged handlers from opening dialogs or calling ModoCambios during setup.
        IsInitialized = False
        Call InitializeComponent()
        IsInitialized = True

        ' ACTIVAR COLORES
        _colorizer = New Utilidades.Colorear(_oleConnection, DatabasePath, _userName, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType.ToString)
        ' The colour scheme is looked up by assembly name plus form type, for example
        ' "Assembly.Namespace.frm_Principal".
        _colorizer.ColorearFormulario(Me)
        ' This runs after ColorearFormulario, so Panel4 stays white whatever scheme was applied.
        Panel4.BackColor = Color.White
        ' ACTIVAR COLORES

        ' MODIFICAR TAMAÑOS
        _resizer.ObtenerDimensiones(Me.TotalAmount, Me.DiscountAmount)
        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, Me.TotalAmount, Me.DiscountAmount, True)
        ' After resizing, TotalAmount and DiscountAmount hold the form's new width and height as
        ' the reference size.
        Me.TotalAmount = Me.Width
        Me.DiscountAmount = Me.Height
        ' MODIFICAR TAMAÑOS
    End Sub

    Public Function obtenerNombreBD() As String
        Dim sNomBdActual As String
        sNomBdActual = ""


        ' Takes the data source file name up to its first dot, so "C:\Datos\Tienda.mdb" gives
        ' "Tienda".
        sNomBdActual = Split(Path.GetFileName(_oleConnection.DataSource), ".")(0)

        ' For ODBC or MySQL connection strings the data source is not a file path, so the Database
        ' property is used instead.
        If LCase(_oleConnection.ConnectionString).Contains("odbc") Or LCase(_oleConnection.ConnectionString).Contains("mysql") Then
            sNomBdActual = _oleConnection.Database
        End If

        ' The result is upper-cased, so "Tienda" is returned as "TIENDA".
        obtenerNombreBD = UCase(sNomBdActual)
    End Function

    Private Sub OnTicketBaiCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTicketBai.CheckedChanged
        If Me.ScaleEnabled Then
            If Me.IsInitialized Then

                If Me.chkTicketBai.Checked Then

                    ' TicketBAI and VeriFactu are handled as exclusive here. VeriFactu is cleared
                    ' with the guard off so its handler does not show the removal warning.
                    Me.IsInitialized = False
                    Me.chkVeriFactu.Checked = False
                    Me.IsInitialized = True

                    Dim ubic As New Point(500, 100)
                    Dim dim_vent As New Size(546, 248)

                    Dim frm As New FacturacionElectronicaPV.frmActivarTB(_database._conexion, DatabasePath, _userName, _IDioma, ubic, dim_vent)
                    Dim resultado As DialogResult = frm.ShowDialog()
                    ' ActivarTicketbai is read whatever the dialog returned. The box is checked
                    ' again, under the guard, only when activation is confirmed.
                    If frm.ActivarTicketbai = True Then
                        Me.IsInitialized = False
                        Me.chkTicketBai.Checked = True
                        Me.IsInitialized = True
                    End If

                Else
                    ' Unchecking only shows a warning dialog; its result is ignored and the box
                    ' stays unchecked.
                    Dim ubic As New Point(500, 100)
                    Dim dim_vent As New Size(546, 248)

                    Dim frm As New frmAvisoQuitarTB(_oleConnection, DatabasePath, _userName, _resizer, CompanyName, ubic, dim_vent)
                    Dim result As DialogResult = frm.ShowDialog
                End If

                ' Both branches end here, so any change of this option marks the form as modified.
                ModoCambios()
            End If
        End If
    End Sub

    Private Sub LaunchManualAndClose(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim oApplication As Process = New Process()

        ' The file is not checked for existence first; if infa.exe is missing, Start throws before
        ' the form closes.
        oApplication.StartInfo.FileName = Application.StartupPath & "\infa.exe"
        oApplication.Start()


        ' The form closes with OK right after the manual is launched.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Función que activa o desactiva la factura rectificativa de lineas negativas
    ''' </summary>
    Private Sub OnFacturasRectCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFacturasRect.CheckedChanged
        If Me.ScaleEnabled Then
            If Me.IsInitialized Then
                ' Only checking the box opens the activation dialog; unchecking just falls through
                ' to ModoCambios.
                If chkFacturasRect.Checked Then
                    Dim ubic As New Point(500, 100)
                    Dim dim_vent As New Size(546, 248)

                    Dim frm As New frmActivarFactRect(_database._conexion, DatabasePath, _userName, _resizer, _IDioma, ubic, dim_vent)
                    If frm.ShowDialog = DialogResult.OK Then
                        ' With the guard off, the box is checked again only when the dialog
                        ' returns OK.
                        Me.IsInitialized = False
                        Me.chkFacturasRect.Checked = True
                        Me.IsInitialized = True
                    End If
                End If

                Me.ModoCambios()
            End If
        End If
    End Sub

    Private Sub ShowTicketBaiHelp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkTicketBai.MouseMove
        Me.txtHelp.Text = "ACTIVAR COMPATIBILIDAD TICKETBAI"
    End Sub

    Private Sub ShowFacturasRectHelp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkFacturasRect.MouseMove
        Me.txtHelp.Text = "ACTIVAR COMPATIBILIDAD FACTURAS RECTIFICATIVAS"
    End Sub

    Private Sub OpenAutocobroPermissions(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCajonInteligente.Click
        ' The permissions form is obtained through its Instance method, and the dialog result is
        ' not used.
        Dim autorizarCajonInteligente As PermisosUsuarios.frmPermisosAutocobro = PermisosUsuarios.frmPermisosAutocobro.Instance(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
        Dim respu As DialogResult = autorizarCajonInteligente.ShowDialog
    End Sub

    Private Sub SaveCierreCiegoSetting(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCierreCiego.CheckedChanged

        ' This handler has no ScaleEnabled or IsInitialized guard, so any change of Checked, even
        ' one made by code, writes here. MOSTRAR_BOTON_TURNOS is set to 'N' in both states.
        Me._database.GrabacionBD("REPLACE INTO configuracion VALUES ('MOSTRAR_BOTON_TURNOS', 'N')")
        ' Stores 'S' when checked and 'N' otherwise.
        Me._database.GrabacionBD("REPLACE INTO configuracion VALUES ('ACTIVAR_CAJA_CIEGO', '" & IIf(chkCierreCiego.Checked, "S", "N") & "')")

    End Sub

    Private Sub ShowCierreCiegoHelp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCierreCiego.MouseMove
        Me.txtHelp.Text = "ACTIVAR CIERRE CIEGO DE CAJA Y LA REVISION DE LOS TICKETS DE FACTURAR Y PEDIDO"
    End Sub


    Private Sub OnPaintPanel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles fr_cabecera.Paint

    End Sub

    Private Sub HandleEmptyClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblInfo_Zoom2.Click

    End Sub

    Private Sub OpenInvoiceObservations(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdObsFactura.Click
        Dim frm As frmObservacionesFactura

        frm = New frmObservacionesFactura(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
        ' Opened with Show rather than ShowDialog, so this form stays usable while the
        ' observations form is open.
        frm.Show()
    End Sub

    Private Sub LaunchExternalTool(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCierreAño.Click

        ' When cierrelibreano.exe is absent the click does nothing; otherwise the tool starts and
        ' this form closes with OK.
        If File.Exists(Application.StartupPath & "\cierrelibreano.exe") Then

            Dim oApplication As Process = New Process()

            oApplication.StartInfo.FileName = Application.StartupPath & "\cierrelibreano.exe"
            Dim procData As Boolean = oApplication.Start()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        End If


    End Sub

    Private Sub RestartApplicationProcesses(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAsistenteIA.Click


        Dim frutaPath As String = Application.StartupPath & "\AsistenteIA.exe"
        If File.Exists(frutaPath) Then
            ' Nombre del proceso sin la extensión .exe
            Dim processName As String = "AsistenteIA"
            ' Every running AsistenteIA process is killed before the relaunch, and the loop waits
            ' for each one to exit.
            Dim processes = Process.GetProcessesByName(processName)

            For Each p As Process In processes

                ' Errors while killing a process, such as one that has already ended, are
                ' swallowed so the restart goes on.
                Try
                    p.Kill()
                    p.WaitForExit()
                Catch ex As Exception
                    ' Maneja cualquier excepción que ocurra al cerrar el proceso
                End Try
            Next

            ' Fixed two-second pause between stopping the old instances and starting the new one.
            System.Threading.Thread.Sleep(2000)

            ' Argumentos a pasar al ejecutable
            Dim args As String = ""

            ' Crear un nuevo proceso
            Dim eje As New Process()

            ' Configurar el nombre del archivo (ejecutable)
            eje.StartInfo.FileName = frutaPath

            ' Configurar los argumentos que se pasarán al ejecutable
            eje.StartInfo.Arguments = args

            ' Iniciar el proceso
            eje.Start()

        End If

    End Sub

    Private Sub OnVeriFactuCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVeriFactu.CheckedChanged
        If Me.ScaleEnabled Then
            If Me.IsInitialized Then

                If Me.chkVeriFactu.Checked Then
                    ' Turning VeriFactu on also checks TicketBAI with the guard off. The TicketBAI
                    ' handler therefore does not open its activation dialog or clear VeriFactu
                    ' again.
                    Me.IsInitialized = False

                    Me.chkTicketBai.Checked = True
                    Me.IsInitialized = True
                Else
                    Dim ubic As New Point(500, 100)
                    Dim dim_vent As New Size(546, 248)

                    ' Turning VeriFactu off only shows a warning dialog; TicketBAI is left as it
                    ' is.
                    Dim frm As New FacturacionElectronicaPV.frmAvisoQuitarVF(_database._conexion, DatabasePath, _userName, _IDioma, ubic, dim_vent)
                    frm.ShowDialog()
                End If

                ModoCambios()
            End If
        End If
    End Sub

    Private Sub ShowAssemblyName(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImagenTitulo.Click
        ' Clicking the title image shows the running assembly's name.
        Me.lblDll.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        Me.lblDll.Visible = True
    End Sub

    ''' <summary>
    ''' This option only marks the form as changed; nothing is saved here.
    ''' </summary>
    Private Sub OnRefreshChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoCambiarFechaVenta.CheckedChanged
        If Me.ScaleEnabled Then
            If Me.IsInitialized Then
                Me.ModoCambios()
            End If
        End If
    End Sub

    Private Sub SaveEan13Settings(sender As Object, e As EventArgs) Handles chk_ean13_nuevo.CheckedChanged
        ' Runs without the IsInitialized guard, so code that sets this checkbox also rewrites the
        ' setting.
        Me.codigoean13_nuevo = Me.chk_ean13_nuevo.Checked

        ' The new EAN-13 mode excludes the other two barcode modes, so their checkboxes and flags
        ' are cleared.
        If Me.codigoean13_nuevo = True Then
            Me.check_code128.Checked = False
            Me.codigocode128 = False

            Me.check_ean13.Checked = False
            Me.codigoean13 = False
        End If

        ' All three older barcode keys are deleted in either state. After unchecking, only
        ' MODO_EAN13_NUEVO='N' remains.
        Call Me._database.Delete_BD_Local("configuracion", Me.CurrentLanguage, Me.IsLoaded, "codigodebarras")
        Call Me._database.Delete_BD_Local("configuracion", Me.CurrentLanguage, Me.IsLoaded, "codigodebarras_ean13")
        Call Me._database.Delete_BD_Local("configuracion", Me.CurrentLanguage, Me.IsLoaded, "codigodebarras_code128")

        ' The value is written as S or N.
        Call Me._database.Insert_BD_Local("configuracion", "MODO_EAN13_NUEVO='" & IIf(Me.codigoean13_nuevo, "S", "N") & "';", Me.CurrentLanguage, Me.IsLoaded, "")

    End Sub
End Class
