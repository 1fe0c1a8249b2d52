' Builds a colour-themed form scaled to a caller-given size and hands it out through a shared
' property that keeps one live instance. Each request through Instance closes any existing form
' and builds a new one, while the exit button clears the shared reference.
Imports UtilidadesNet
Imports App
Public Class frmPunto
    ''' <summary>
    ''' Field initializers run before the constructor body, so this object already exists when
    ''' lanzarPrincipal colours the form.
    ''' </summary>
    Private objColor As New ColorearNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType.ToString)

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size)

        lanzarPrincipal(tamaño, posicion)
    End Sub
    'declaramos una variable para alojar la instancia que será única
    Private Shared instancia As frmPunto
    Public Shared ReadOnly Property Instance(ByVal posicion As Point, ByVal tamaño As Size, ByVal nomProd As String) As frmPunto
        Get
            ' Any call after the first closes the previous form and returns a new one, so older
            ' references point to a closed form.
            If instancia Is Nothing Then
                instancia = New frmPunto(posicion, tamaño)

            Else
                'si la instancia existía le cerramos
                instancia.Close()
                'y la volvemos a crear
                instancia = New frmPunto(posicion, tamaño)
                'y le proporcionamos el foco
                instancia.Activate()
            End If

            Return instancia
        End Get
    End Property

#Region "Imágenes y Color Fondo"
    Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)

        '########## COLOR FONDO Y FOCOS DISEÑO
        Call InitializeComponent()

        objColor.ColorearFormulario(Me)

        ' Runs after InitializeComponent, so Width and Height are still the designer size being
        ' scaled to the requested size.
        Call CashDeskHelpers.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        CashDeskHelpers.Foco = objColor.ObtenerColor_Foco

    End Sub
#End Region

#Region "Salir"
    Private Sub btnSalir_Click(sender As System.Object, e As System.EventArgs) Handles btnSalir.Click
        ' Clearing the reference first makes the next Instance call take the first branch instead
        ' of closing this form again.
        instancia = Nothing
        Me.Close()
    End Sub
#End Region

    Private Sub frmPunto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = objColor.ObtenerColor_Barras
        Label5.ForeColor = Color.IndianRed
    End Sub
End Class
