''' <summary>
''' Shows a client's session-package summary and returns Yes or No through DialogResult. The
''' constructor builds, colours, resizes and places the form through lanzarPrincipal, then
''' translates it, then fills the labels. Accept and Cancel each set the result and close the form.
''' </summary>
Public Class FrmConsumoBono

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Keyed by the assembly name joined to the form's full type name; it exists before
    ''' lanzarPrincipal uses it.
    ''' </summary>
    Dim colorearlo As New Utilidades.Colorear(cn, cadConBDConsulta, rutaInforme, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "" & Me.GetType.ToString)


    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal nomcliente As String, ByVal nomItem As String, ByVal sesionesContratadas As Integer, ByVal sesionesconsumidas As Integer)
        ' Llamada necesaria para el Diseñador.
        lanzarPrincipal(tamaño, posicion)
        ' Traducir el formulario.
        TraducirControles()

        ' Valores y posición
        lblnomCliente.Text = nomcliente
        lblNomItem.Text = nomItem
        lblSesiones.Text = sesionesContratadas
        lblUtilizadas.Text = sesionesconsumidas
        ' Available is contracted minus consumed, e.g. 10 and 3 show 7; a negative result is not
        ' prevented.
        lblDisponibles.Text = sesionesContratadas - sesionesconsumidas
    End Sub

    ''' <summary>
    ''' Must run before any control is touched, since InitializeComponent creates them.
    ''' </summary>
    Public Sub lanzarPrincipal(ByVal tamaño As Drawing.Size, ByVal posicion As Drawing.Point)
        InitializeComponent()

        'Cambiamos los colores del formulario
        colorearlo.ColorearFormulario(Me)

        'Los tamaños del formulario son distintos dependiendo del monitor utilizado
        utilidades.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)

        Me.Top = posicion.Y
        Me.Left = posicion.X
    End Sub

    Private Sub TraducirControles()
        ' With idioma "esp" the controls keep their designer text.
        If idioma <> "esp" Then
            traductor.TraducirFormulario(cn, Me)
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        DialogResult = System.Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

End Class
