' Sets up a partial-payment window. The constructor first builds the colorizer, then calls
' lanzarPrincipal to create, color, resize and place the controls, and then applies translation.
' After that it fills two matching sets of labels with the table, employee, order and room. The
' codes it needs later are stored in the labels' Tag properties.
Partial Public Class frmCobroParcial
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Dim _hasHighlightedCells As Boolean = False
    Dim _currentText As String = ""

    Public Sub New(posicion As Point, tamaño As Size, salon As String, pedido As String, empleado As String, codEmpleado As Object, codSalon As Integer)
        ' This must run before lanzarPrincipal, which colors the form with it.
        _colorizer = New UtilidadesNet.ColorearNet(App.CashDeskHelpers.Connection, App.CashDeskHelpers.BranchCode, App.CashDeskHelpers.LicenseSerial, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & App.StringTable.GetText(5545) & Me.GetType.ToString)

        ' InitializeComponent runs in here, so the labels exist only after this call.
        lanzarPrincipal(tamaño, posicion)
        'Traducimos el formulario.
        ApplyTranslation()

        Dim objEmpleado As App.CashDeskHelpers.ItemDetails = codEmpleado
        _cobroIndex = -1
        ' The index is reset to -1 before it is passed to the lookup, so a stale value from the
        ' previous order is never reused.
        _cobroNote = App.CashDeskHelpers.FindDescriptionAndId(pedido, _cobroIndex)
        lbl_mesa.Text = _cobroNote

        lbl_Empleado.Text = empleado
        lbl_Empleado.Tag = objEmpleado
        LblNumFacturaInfo.Text = pedido

        lbl_mesa_2.Text = _cobroNote
        lbl_Empleado_2.Text = empleado
        LblNumFacturaInfo_2.Text = pedido
        ' If codEmpleado is Nothing or its Code is not numeric, the form fails here.
        _cobroOrderIndex = CInt(objEmpleado.Code)
        lbl_mesa_2.Tag = _cobroIndex
        lbl_Empleado_2.Tag = objEmpleado.Code

        lbl_salon.Tag = codSalon

        ' When the room matches string-table entry 63444, both room labels are blanked, but the
        ' Tag still keeps codSalon.
        If salon <> App.StringTable.GetText(63444) Then
            lbl_salon.Text = salon
            lbl_salon_2.Text = salon
        Else
            lbl_salon.Text = ""
            lbl_salon_2.Text = ""
        End If
    End Sub

    Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        InitializeComponent()

        'Colorear el Formulario.
        _colorizer.ColorearFormulario(Me)

        'Redimensionamos el Formulario Principal.
        App.CashDeskHelpers.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y 'Esto es para que aparezca debajo de la Ayuda.
        Me.Left = posicion.X

        ' The form's focus color is published to the shared helper state.
        App.CashDeskHelpers.FocusColor = _colorizer.ObtenerColor_Foco
    End Sub

    Private Sub ApplyTranslation()
        ' Each time this runs, a new translator replaces the shared one.
        If App.CashDeskHelpers.CurrentLanguage <> App.StringTable.GetText(150) Then
            'Instanciamos la clase para Traducir los Formularios.
            App.CashDeskHelpers.Translator = New UtilidadesNet.IdiomasNet
            'Traducimos el Formulario.
            App.CashDeskHelpers.Translator.TraducirFormulario(App.CashDeskHelpers.Connection, Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' The Finally block makes sure the base form is disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
