' Disposición sencilla para las ventanas de 020 cuyo diseñador (InitializeComponent) no está en el repositorio
' (frmCajaTpv, frm_Caja, frmCobrar_Estetica, frmInfoConsumos): crea cada control que la ventana declara con
' WithEvents (así se unen sus manejadores Handles) y los pone en fila, con su nombre por texto donde no llevan otro;
' los paneles de sección y las imágenes, que estaban vacíos sin el diseño, se crean sin mostrarse (salvo la imagen que se pulsa).
' Las posiciones, tamaños, textos e imágenes estaban en el diseño y el .resx que faltan.
Imports System.ComponentModel
Imports System.Reflection

Friend Module Disposicion
    Friend Sub CrearControles(ByVal ventana As Form, ByRef components As IContainer)
        If components Is Nothing Then components = New Container()
        Dim flujo As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        ventana.SuspendLayout()
        For Each p As PropertyInfo In ventana.GetType().GetProperties(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            Dim t As Type = p.PropertyType
            If Not p.CanWrite OrElse p.GetIndexParameters().Length > 0 OrElse Not GetType(IComponent).IsAssignableFrom(t) Then Continue For
            If t.IsAbstract OrElse GetType(Form).IsAssignableFrom(t) OrElse t.GetConstructor(Type.EmptyTypes) Is Nothing Then Continue For
            If p.GetValue(ventana, Nothing) IsNot Nothing Then Continue For
            Dim objeto As Object = Activator.CreateInstance(t)
            p.SetValue(ventana, objeto, Nothing)
            If TypeOf objeto Is Control Then
                Dim control As Control = DirectCast(objeto, Control)
                control.Name = p.Name
                If (TypeOf control Is ButtonBase OrElse TypeOf control Is Label) AndAlso control.Text = "" Then control.Text = p.Name
                If TypeOf control Is Label Then control.AutoSize = True
                If TypeOf control Is Panel OrElse TypeOf control Is GroupBox OrElse TypeOf control Is PictureBox OrElse TypeOf control Is UserControl Then control.Visible = False
                ' Una imagen que se pulsa (su manejador X_Click) se ve, con su borde: sin imagen del diseño no se vería.
                If TypeOf control Is PictureBox AndAlso ventana.GetType().GetMethod(p.Name & "_Click", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public) IsNot Nothing Then control.Visible = True : DirectCast(control, PictureBox).BorderStyle = BorderStyle.FixedSingle
                If TypeOf control Is DataGridView Then control.Size = New Size(600, 200)
                flujo.Controls.Add(control)
            Else
                If TypeOf objeto Is DataGridViewColumn Then DirectCast(objeto, DataGridViewColumn).Name = p.Name
                components.Add(DirectCast(objeto, IComponent))
            End If
        Next
        Dim marco As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        marco.Controls.Add(flujo)
        ventana.Controls.Add(marco)
        If ventana.Width < 800 Then ventana.Size = New Size(1024, 768)
        ventana.ResumeLayout(False)
    End Sub

    ''' <summary>Pone en el marco, en filas del ancho de la ventana, los controles que lleva (el marco los muestra u oculta con él).</summary>
    Friend Sub Agrupar(ByVal marco As Control, ByVal ParamArray controles() As Control)
        Dim x As Integer = 4, y As Integer = 4
        For Each c As Control In controles
            If x > 4 AndAlso x + c.Width > marco.FindForm().ClientSize.Width - 8 Then x = 4 : y = marco.Controls.Cast(Of Control).Max(Function(h) h.Bottom) + 4
            marco.Controls.Add(c)
            c.Location = New Point(x, y)
            x += c.Width + 4
        Next
        marco.Size = New Size(controles.Max(Function(c) c.Right) + 4, controles.Max(Function(c) c.Bottom) + 4)
    End Sub
End Module
