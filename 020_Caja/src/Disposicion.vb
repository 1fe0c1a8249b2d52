' Disposición sencilla para las ventanas de 020 cuyo diseñador (InitializeComponent) no está en el repositorio
' (frmCajaTpv, frm_Caja, frmCobrar_Estetica, frmInfoConsumos): crea cada control que la ventana declara con
' WithEvents (así se unen sus manejadores Handles) y los pone en fila, con su nombre por texto donde no llevan otro;
' los paneles de sección y las imágenes, que estaban vacíos sin el diseño, se crean sin mostrarse.
' Las posiciones, tamaños, textos e imágenes estaban en el diseño y el .resx que faltan.
Imports System.ComponentModel
Imports System.Reflection

Friend Module Disposicion
    Friend Sub CrearControles(ByVal ventana As Form, ByRef components As IContainer)
        If components Is Nothing Then components = New Container()
        Dim flujo As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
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
                If TypeOf control Is DataGridView Then control.Size = New Size(600, 200)
                flujo.Controls.Add(control)
            Else
                If TypeOf objeto Is DataGridViewColumn Then DirectCast(objeto, DataGridViewColumn).Name = p.Name
                components.Add(DirectCast(objeto, IComponent))
            End If
        Next
        ventana.Controls.Add(flujo)
        If ventana.Width < 800 Then ventana.Size = New Size(1024, 768)
        ventana.ResumeLayout(False)
    End Sub

    ''' <summary>Pone en el marco, en fila, los controles que lleva (el marco los muestra u oculta con él).</summary>
    Friend Sub Agrupar(ByVal marco As Control, ByVal ParamArray controles() As Control)
        Dim x As Integer = 4
        For Each c As Control In controles
            c.Location = New Point(x, 4)
            marco.Controls.Add(c)
            x += c.Width + 4
        Next
        marco.Size = New Size(x, controles.Max(Function(c) c.Height) + 8)
    End Sub
End Module
