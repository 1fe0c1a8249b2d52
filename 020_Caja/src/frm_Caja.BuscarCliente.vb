' Handles the customer search button on the cash-register form. A search dialog returns one of
' three things: nothing, a request to create a customer, or a customer code and email joined by
' "@". With a local or MySQL database, the customer's address data is loaded first. If required
' fields are missing, a completion dialog is laid over the right-hand pane, and the customer is
' attached only when the data is complete or that dialog returns OK. With any other database the
' customer is attached at once, and in every branch the name box, MailCliente and
' AsignarClienteAlTicket are updated together.
Imports System.Net.Mail
Imports FacturacionElectronicaPV
Imports BotonAyuda
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient

Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Email of the last customer attached through the search; it keeps its previous value when the
    ''' search is cancelled or the customer is not attached.
    ''' </summary>
    Dim MailCliente As String

    Private Sub cmdBuscar_Click(sender As Object, e As EventArgs) Handles cmdBuscar.Click
        ' While frModificandoCerrada is visible and the profile test matches, only a warning is
        ' shown and no search runs.
        If frModificandoCerrada.Visible And PerfilUsuario.ToLower() = "" Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
        Else
            Dim Rsp As String
            Dim BuscadorClientes As New Buscar.Clientes()
            ' An empty Rsp leaves the ticket unchanged, ADDMIENTO opens the new-customer flow, and
            ' anything else is read as code and email.
            Rsp = BuscadorClientes.Buscar(NombreServidor)

            If BaseDeDatosLocal Then
                Dim conexion As New FacturacionElectronicaPV.ConexionNet(_conexion._conexion)

                If Rsp = "ADDMIENTO" Then
                    cmdNuevoCliente.PerformClick()
                ElseIf Rsp <> "" Then
                    ' Field 0 is the customer code and field 1 the email; a limit of -1 keeps
                    ' every piece, and any beyond the second are ignored.
                    Dim elSplit As String() = Split(Rsp, "@", -1)
                    Dim laTG As String = elSplit(0)

                    Dim email As String = elSplit(1)

                    Dim Dir As String = ""
                    Dim Pob As String = ""
                    Dim CP As String = ""
                    Dim Mvl As String = ""
                    Dim Prov As String = ""

                    ' Dir comes back as the result, while Pob, CP, Mvl and Prov are passed in and
                    ' tested afterwards, so their content after this call decides whether the
                    ' customer counts as complete.
                    Dir = FacturacionElectronicaPeru.FuncionesComunes.ObtenerDatosTicketBaiClienteXCodigo(conexion, laTG, Pob, CP, Mvl, Prov)

                    Dim Buscar As Boolean = False
                    ' All five values must be non-empty here, which is stricter than the MySQL
                    ' branch.
                    If (Dir.Length > 0) And (Pob.Length > 0) And (CP.Length > 0) And (Mvl.Length > 0) And (Prov.Length > 0) Then
                        Buscar = True
                    Else
                        ' Half the difference between outer and client width gives the side
                        ' border, e.g. 816 - 800 = 16 gives 8. The division yields a Double
                        ' rounded to Integer, so 17 gives 8.5, which rounds to even 8.
                        Dim DrEF As Integer = Me.Width - Me.ClientSize.Width
                        Dim DrEfV As Integer = DrEF / 2

                        ' The dialog starts just right of fr_SeparacionV and 35 pixels below
                        ' fr_SeparacionH1 inside fr_Hijo, and its size fills the rest of fr_Hijo.
                        Dim Da1 As Point = New Point(DrEfV + Me.fr_Hijo.Left + Me.fr_SeparacionV.Left + Me.fr_SeparacionV.Width, DrEfV + Me.fr_Hijo.Top + Me.fr_SeparacionH1.Top + Me.fr_SeparacionH1.Height + 35)
                        Dim Tamanio As System.Drawing.Size = New System.Drawing.Size(Me.fr_Hijo.Width - (+Me.fr_SeparacionV.Left + Me.fr_SeparacionV.Width), Me.fr_Hijo.Height - (Me.fr_SeparacionH1.Top + Me.fr_SeparacionH1.Height))
                        Dim Dependiente As Dependiente = lbl_Empleado.Tag
                        Dim Frm As New FacturacionElectronicaPV.frmAvisoClienteIncompleto(NombreServidor, NombreBaseDatos, UsuarioBaseDatos, PasswordBaseDatos, Da1, Tamanio, laTG)

                        ' Any result other than OK leaves Buscar False, so the ticket keeps its
                        ' previous customer.
                        Dim DlgR As DialogResult = Frm.ShowDialog
                        If DlgR = Windows.Forms.DialogResult.OK Then
                            Buscar = True
                        End If
                    End If

                    If Buscar Then
                        txtnomCliente.Text = ObtenerNombreClienteXCodigo(_conexion, laTG)
                        MailCliente = email

                        AsignarClienteAlTicket(laTG)
                    End If
                End If
            ElseIf BaseDeDatosMysql Then
                Dim conexion As New FacturacionElectronicaPV.ConexionNet(_conexion._conexion)

                If Rsp = "ADDMIENTO" Then
                    cmdNuevoCliente.PerformClick()
                ElseIf Rsp <> "" Then
                    Dim elSplit As String() = Split(Rsp, "@", -1)
                    Dim laTG As String = elSplit(0)

                    Dim email As String = elSplit(1)

                    Dim Dir As String = ""
                    Dim Pob As String = ""
                    Dim CP As String = ""
                    Dim Mvl As String = ""
                    Dim Prov As String = ""

                    Dir = FacturacionElectronicaPeru.FuncionesComunes.ObtenerDatosVeriFactuClienteXCodigo(conexion, laTG, Pob, CP, Mvl, Prov)

                    Dim Buscar As Boolean = False
                    ' Only Dir, Pob and CP are required in this branch; Mvl and Prov may be empty.
                    If (Dir.Length > 0) And (Pob.Length > 0) And (CP.Length > 0) Then
                        Buscar = True
                    Else
                        Dim DrEF As Integer = Me.Width - Me.ClientSize.Width
                        Dim DrEfV As Integer = DrEF / 2

                        Dim Da1 As Point = New Point(DrEfV + Me.fr_Hijo.Left + Me.fr_SeparacionV.Left + Me.fr_SeparacionV.Width, DrEfV + Me.fr_Hijo.Top + Me.fr_SeparacionH1.Top + Me.fr_SeparacionH1.Height + 35)
                        Dim Tamanio As System.Drawing.Size = New System.Drawing.Size(Me.fr_Hijo.Width - (+Me.fr_SeparacionV.Left + Me.fr_SeparacionV.Width), Me.fr_Hijo.Height - (Me.fr_SeparacionH1.Top + Me.fr_SeparacionH1.Height))
                        Dim Dependiente As Dependiente = lbl_Empleado.Tag
                        Dim Frm As New FacturacionElectronicaPV.frmAvisoClienteIncompleto(NombreServidor, NombreBaseDatos, UsuarioBaseDatos, PasswordBaseDatos, Da1, Tamanio, laTG)

                        Dim DlgR As DialogResult = Frm.ShowDialog
                        If DlgR = Windows.Forms.DialogResult.OK Then
                            Buscar = True
                        End If
                    End If

                    If Buscar Then
                        txtnomCliente.Text = ObtenerNombreClienteXCodigo(_conexion, laTG)
                        MailCliente = email

                        AsignarClienteAlTicket(laTG)
                    End If
                End If
            Else
                If Rsp = "ADDMIENTO" Then
                    cmdNuevoCliente.PerformClick()
                ElseIf Rsp <> "" Then
                    Dim elSplit As String() = Split(Rsp, "@", -1)
                    Dim laTG As String = elSplit(0)
                    Dim email As String = elSplit(1)

                    ' Only this branch also stores the code in txtnomCliente.Tag, and it attaches
                    ' the customer without any data check.
                    txtnomCliente.Tag = laTG
                    txtnomCliente.Text = ObtenerNombreClienteXCodigo(_conexion, laTG)
                    MailCliente = email

                    AsignarClienteAlTicket(laTG)
                End If
            End If
        End If
    End Sub

End Class
