' Sets up the main configuration form from stored settings. On load it creates the connection
' manager over the shared connection, and only then builds the first screen, because the screen's
' queries run through that manager. The kitchen font size and which of three kitchen buttons is
' highlighted come from single-row queries, and each reader is closed after its read. Other
' methods map the database name to a display value, show server-image controls and fill
' _backupFilePath when the connection string matches, and open the employees and printers forms
' with the same connection, disk, procedure and language values.
#Region "Imports"

Imports System.Data.OleDb

Imports UtilidadesNet

Imports System.Text


Imports Impresoras
Imports Empleados
Imports PermisosUsuarios
Imports Permisos
Imports DatosdelaEmpresa
Imports System.Data.Common
Imports CrearSalones
Imports CambioIdiomas
Imports Horario
Imports AumentoPrecio
Imports ConfiguracionRegional
Imports ConfiguracionCajetin
Imports DisenoTicket
Imports LineaHorizontal
Imports LocucionVoz
Imports CopiaSeguridad
Imports CodigoQR
Imports Host
#End Region

Partial Public Class frmPrincipalSolver
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the form's Load event; _connectionManager must exist before PantallaInicial, which
    ''' queries through it.
    ''' </summary>
    Private Sub OnFormLoad(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        'Creamos conexion con la BD
        _connectionManager = New ConexionNet(_dbConnection)

        'Declaro los elementos from principal m?s importantes
        PantallaInicial()

    End Sub

#Region "DISE?O PANTALLA PRINCIPAL"

    ''' <summary>
    ''' Fills the kitchen font selector and highlights one kitchen button with the focus colour,
    ''' using the first row of a settings query.
    ''' </summary>
    Public Sub PantallaInicial()

        'Ponemos el valor de tama?o de la letra cocina (valor por defecto)
        SelectorTamCocina.Value = 78
        'Obtenemos el tamano de la letra guardado en la BD
        SelectorTamCocina.Value = LeerValorCocina()

        ' Stays 1 when the query returns no row or the column is DBNull, so the first button is
        ' highlighted by default.
        Dim obtenerSeleccionUnica As Integer = 1

        Dim tabla As DataTableReader = _
        _connectionManager.ConsultaBD_DataTableReader(StringTable.GetString(14663))

        If tabla.Read = True Then
            obtenerSeleccionUnica = IIf(IsDBNull(tabla(StringTable.GetString(14790))), 1, tabla(StringTable.GetString(14790)))
        End If

        tabla.Close()

        ' Values 1 to 3 pick the matching button, so a stored 2 colours btnCocina2; any other
        ' value, such as 0 or 7, falls back to btnCocina1.
        Select Case obtenerSeleccionUnica

            Case 1

                Me.btnCocina1.BackColor = _colorizer.ObtenerColor_Foco
            Case 2
                Me.btnCocina2.BackColor = _colorizer.ObtenerColor_Foco
            Case 3
                Me.btnCocina3.BackColor = _colorizer.ObtenerColor_Foco
            Case Else
                Me.btnCocina1.BackColor = _colorizer.ObtenerColor_Foco

        End Select

    End Sub
    ''' <summary>
    ''' Returns the stored kitchen font value as a string, starting from a default from the string
    ''' table that is replaced only when a row exists and its column is not DBNull.
    ''' </summary>
    Private Function LeerValorCocina() As String

        LeerValorCocina = StringTable.GetString(14506)

        Dim consulta = StringTable.GetString(14511)

        Dim tabla As DataTableReader = _
            _connectionManager.ConsultaBD_DataTableReader(consulta)

        If tabla.Read = True Then

            If Not IsDBNull(tabla(StringTable.GetString(14641))) Then

                LeerValorCocina = tabla(StringTable.GetString(14641))

            End If

        End If


        ' Closed on every path, including when no row was found.
        tabla.Close()

    End Function

    ''' <summary>
    ''' Maps _databaseName through six fixed pairs from the string table; when no case matches, the
    ''' name is returned unchanged.
    ''' </summary>
    Friend Function TraducirTipoCocina() As String

        TraducirTipoCocina = _databaseName

        Select Case TraducirTipoCocina

            Case StringTable.GetString(12777)

                TraducirTipoCocina = StringTable.GetString(14920)

            Case StringTable.GetString(14801)

                TraducirTipoCocina = StringTable.GetString(14957)

            Case StringTable.GetString(14824)

                TraducirTipoCocina = StringTable.GetString(14990)

            Case StringTable.GetString(14841)

                TraducirTipoCocina = StringTable.GetString(15017)

            Case StringTable.GetString(14872)

                TraducirTipoCocina = StringTable.GetString(15046)

            Case StringTable.GetString(14899)

                TraducirTipoCocina = StringTable.GetString(15071)

        End Select

    End Function

#End Region

#Region "MODULOS FUNCIONALES"

    ''' <summary>
    ''' Does something only when the connection string contains a given text; if the query then
    ''' returns a row, it shows the server-images button and label and stores the row's path value.
    ''' </summary>
    Public Sub Restricciones()

        If _dbConnection.ConnectionString.Contains(StringTable.GetString(15090)) Then
            Dim consulta = StringTable.GetString(15095)

            Dim tabla As DataTableReader =
                    _connectionManager.ConsultaBD_DataTableReader(consulta)

            If tabla.Read = True Then

                btnImagenesServidor.Visible = True
                lblImagenesServidor.Visible = True

                ' A DBNull path becomes an empty string; when there is no row, the controls and
                ' _backupFilePath are left as they were.
                _backupFilePath = IIf(IsDBNull(tabla(StringTable.GetString(15220))), "", tabla(StringTable.GetString(15220)))

            End If


            tabla.Close()

        End If

    End Sub

    Private Sub OnCancelarClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click

        ' Set before Close so that code which opened this form with ShowDialog gets Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()


    End Sub

    Private Sub OnNoOpClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnPanelPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

#End Region

#Region "EMPLEADOS"

    Private Sub OnAbrirEmpleadosClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Gets the employees form from its Instance factory with this form's connection, disk,
        ' procedure and language values, then shows it without blocking this form.
        Dim frmEmpleado As Empleados.frmPrincipal = Empleados.frmPrincipal.Instance(_dbConnection, _diskName, _
                                            _procedureName, _translationLanguage)

        frmEmpleado.Show()

    End Sub

#End Region

#Region "TIPO DE LETRA COCINA"

    Private Sub OnPlaceholderClick1(sender As Object, e As EventArgs)

    End Sub


#End Region

#Region "OTROS"

    Private Sub OnPlaceholderClick2(sender As Object, e As EventArgs)

    End Sub
    Private Sub OnPlaceholderClick3(sender As Object, e As EventArgs)


    End Sub
    Private Sub OnPlaceholderClick4(sender As Object, e As EventArgs)

    End Sub
    Private Sub OnPlaceholderClick5(sender As Object, e As EventArgs)

    End Sub

#End Region

#Region "IMPRESORAS"

    ''' <summary>
    ''' Wired to both the label and the button, so a click on either opens the printers form.
    ''' </summary>
    Private Sub OnAbrirImpresorasClick(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) _
                               Handles lblImpresoras.Click, btnImpresoras.Click

        ' Same call pattern as the employees form, plus a False argument to the printers form's
        ' Instance factory.
        Dim frmImpresoras As Impresoras.frmPrincipal = Impresoras.frmPrincipal.Instance(_dbConnection, _diskName, _
                                            _procedureName, _translationLanguage, False)

        frmImpresoras.Show()

    End Sub

#End Region

End Class
