Imports UtilidadesNet

Partial Public Class frmBuscarEmail
    Inherits System.Windows.Forms.Form

    Private _colorer As ColorearNet
    Private _components As System.ComponentModel.IContainer
    Private _checker As New ComprobacionesNet

    Private _searchText As String = ""
    Private _companyName As String = ""
    Public nomContacto As String = ""
    Public nomProveedor As String = ""
    Private _contactAddress2 As String = ""
    Private _providerAddress As String = ""
    Private _contactPhone As String = ""
    Private _addressFilter As String = ""
    Private _contactAddress As String = ""
    Private _errorText As String = ""
    Private _contactNote As String = ""
    Private _headerText As String = ""

    Private _customerCode As Long = -1
    Private _footerText As String = ""
    Private _pageTitle As String = ""

    Private _lastCheckTicks As Long = 0

    Public Sub New(posicion As Point, tamaño As Size)
        ' Builds the colorer with a key made of the running assembly's name followed by this
        ' form's full type name, and it must exist before lanzarPrincipal runs because that method
        ' uses it straight away.
        _colorer =
         New ColorearNet(App.CashDeskHelpers.Connection, App.CashDeskHelpers.BranchCode, App.CashDeskHelpers.LicenseSerial, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + Me.GetType().ToString)
        lanzarPrincipal(tamaño, posicion)
    End Sub

    Private Sub ResetLayout()
    End Sub

    Public Sub lanzarPrincipal(tamaño As Size, posicion As Point)
        InitializeComponent()
        ' Colors the controls only after InitializeComponent has created them.
        _colorer.ColorearFormulario(Me)

        ' Scales the form from its current Width and Height to the requested size.
        Call App.CashDeskHelpers.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)

        ' The requested point becomes the form's top-left corner, with Y going to Top and X going
        ' to Left.
        Me.Top = posicion.Y
        Me.Left = posicion.X

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Disposes the components container only on an explicit Dispose call.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Being in Finally, base disposal still runs if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
