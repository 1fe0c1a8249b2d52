' Sets up the partial-payment form. The constructor first builds the Colorear helper, which
' lanzarPrincipal needs to colour the form after InitializeComponent. It then resizes and
' positions the form, translates it, and copies table, employee and order data into two parallel
' label sets and shared fields.
Imports System.Data.OleDb
Imports UtilidadesNet
Imports App

Partial Public Class frmCobroParcial
    Inherits System.Windows.Forms.Form

    Dim FlagValue As Boolean = False

    'Required by the Windows Form Designer

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal salon As String, ByVal pedido As String,
                   ByVal empleado As String, ByVal codEmpleado As Object, Optional _nomMesaEnvio As String = "", Optional _nomSalonEnvio As String = "", Optional _nomCli As String = "")

        ' Must run before lanzarPrincipal, which calls Colorear.ColorearFormulario and
        ' ObtenerColor_Foco.
        Colorear = New ColorearNet(LookupQueries.Connection2, LookupQueries.Session, LookupQueries.ColorScheme, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name + StringTable.GetString(5506) + Me.GetType.ToString)

        Me.lanzarPrincipal(tamaño, posicion)

        ' Runs after InitializeComponent so the controls to translate already exist.
        TranslateForm()

        ' codEmpleado must convert to RecordDetails; its Id is reused for IntValue2 and the second
        ' employee label's Tag.
        Dim _CodUsuario As LookupQueries.RecordDetails = codEmpleado
        ' This -1 is also copied into lbl_mesa_2.Tag below.
        IntValue1 = -1
        TextValue1 = _nomMesaEnvio 'Para q cargue el nombre de la mesa
        lbl_mesa.Text = TextValue1
        lbl_Empleado.Text = empleado
        lbl_Empleado.Tag = _CodUsuario
        LblNumFacturaInfo.Text = pedido

        lbl_mesa_2.Text = TextValue1
        lbl_Empleado_2.Text = empleado
        LblNumFacturaInfo_2.Text = pedido

        IntValue2 = _CodUsuario.Id

        lbl_mesa_2.Tag = IntValue1
        lbl_Empleado_2.Tag = _CodUsuario.Id

        lbl_Empleado.Tag = _CodUsuario

        TextValue2 = _nomSalonEnvio
        TextValue3 = _nomCli
    End Sub

    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        InitializeComponent()
        Colorear.ColorearFormulario(Me)
        LookupQueries.FormResizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X
        LookupQueries.FocusColor = Colorear.ObtenerColor_Foco
    End Sub

    Private Sub TranslateForm()
        ' Translation runs only when the current language differs from string table entry 111.
        If LookupQueries.Language <> StringTable.GetString(111) Then
            LookupQueries.Translator = New IdiomasNet()
            LookupQueries.Translator.TraducirFormulario(LookupQueries.Connection2, Me)
        End If
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, while the base call in Finally
            ' runs either way.
            If disposing AndAlso Components IsNot Nothing Then
                Components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
