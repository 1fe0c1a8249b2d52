''' <summary>
''' A warning dialog for modifying a document, coloured from database settings and sized and placed
''' by its caller. The constructor stores the helpers and message type, then lanzarPrincipal builds
''' the controls, colours and rescales them and moves the form. Load then sets the back colours and
''' chooses the warning text from the message type.
''' </summary>
Public Class frmAvisoModificar
    Private _colorear As UtilidadesNet.ColorearNet
    Private _redim As UtilidadesNet.RedimensionarNet
    Private _tipoMensaje As Integer = 0

    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String,
                   ByVal _tam As UtilidadesNet.RedimensionarNet, ByVal posicion As Point, ByVal tamaño As Size, ByVal _tipoMensaje As Integer)

        ' The colouring helper's key joins the executing assembly's name with this form's full
        ' type name.
        _colorear = New UtilidadesNet.ColorearNet(conexion, disco, proc, Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString)

        _redim = _tam

        Me._tipoMensaje = _tipoMensaje

        ' This must follow the field assignments, because lanzarPrincipal uses _colorear and
        ' _redim.
        lanzarPrincipal(tamaño, posicion)

    End Sub

    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        _colorear.ColorearFormulario(Me)

        ' Scales the form from its designer size to the size the caller passed.
        _redim.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X

    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' A caller using ShowDialog receives OK only through this button.
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmAvisoModificar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = _colorear.ObtenerColor_Barras
        Panel1.BackColor = _colorear.ObtenerColor_Foco

        ' Mostramos el mensaje
        If _tipoMensaje = 1 Then
            ' Only values 1 and 2 set the text; any other value leaves the label's designer text.
            lblComentario.Text = "Si acepta el documento quedará modificado y no podrá recuperar su versión original."
        ElseIf _tipoMensaje = 2 Then
            ' Chr(13) breaks the lines and Chr(34) adds the quotation marks.
            lblComentario.Text = "Si acepta el documento quedará modificado y no podrá recuperar su versión original." & Chr(13) & _
                "Se ha detectado ademas algún problema con el proveedor del documento. El codigo interno ha sido cambiado al " & Chr(34) & "eliminado automáticamente" & Chr(34) & Chr(13) & "Si desea cambiar el proveedor, puede hacerlo mas tarde en " & Chr(34) & "Proveedor" & Chr(34) & " en la lista de documentos."
        End If

    End Sub

End Class
