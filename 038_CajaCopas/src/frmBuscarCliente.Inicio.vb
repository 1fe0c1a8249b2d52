' Sets up a client search form. The constructor builds a colorizer from the app's connection,
' branch code and license serial, keyed by the assembly name plus ".txt" plus the type name. It
' then calls lanzarPrincipal, which creates the controls, colors them, scales the form to the
' requested size and places it.
Partial Public Class frmBuscarCliente
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Dim _validator As UtilidadesNet.ComprobacionesNet = New UtilidadesNet.ComprobacionesNet

    Dim _selectedClientId As Long = -1

    Dim _secondCounter As Long = -1

    Sub New(ByVal posicion As Point, ByVal tamaño As Size)

        ' This must run before lanzarPrincipal, which uses _colorizer.
        _colorizer = New UtilidadesNet.ColorearNet(App.CashDeskHelpers.Connection, App.CashDeskHelpers.BranchCode, App.CashDeskHelpers.LicenseSerial, Reflection.Assembly.GetExecutingAssembly.GetName.Name & ".txt" & Me.GetType.ToString)

        lanzarPrincipal(tamaño, posicion)


    End Sub

    Private Sub OnLoadPlaceholder()
    End Sub


    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)


        InitializeComponent()


        ' This comes after InitializeComponent so the controls exist to be colored.
        _colorizer.ColorearFormulario(Me)

        ' Scales from the designer's current Width and Height to the requested size.
        App.CashDeskHelpers.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)


        Me.Top = posicion.Y
        Me.Left = posicion.X

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Designer components are released only on an explicit dispose.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
