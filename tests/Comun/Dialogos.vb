''' <summary>
''' Para las pruebas: los avisos modales (MsgBox, MessageBox) detendrían la prueba esperando a una persona; mientras
''' el temporizador corre, cada ventana modal que aparece se cierra como si se pulsara su botón por defecto.
''' </summary>
Public Module Dialogos
    Public Function CerrarModales() As System.Windows.Forms.Timer
        Dim temporizador As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler temporizador.Tick,
            Sub()
                For Each ventana As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).ToList()
                    If ventana.Modal Then ventana.Close()
                Next
            End Sub
        temporizador.Start()
        Return temporizador
    End Function

    ''' <summary>Como CerrarModales, pero cada ventana modal (una pregunta, el diálogo de color) se acepta con OK.</summary>
    Public Function AceptarModales() As System.Windows.Forms.Timer
        Dim temporizador As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler temporizador.Tick,
            Sub()
                For Each ventana As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).Where(Function(v) v.Modal).ToList()
                    ventana.DialogResult = System.Windows.Forms.DialogResult.OK
                Next
            End Sub
        temporizador.Start()
        Return temporizador
    End Function

    ''' <summary>Cuando se abra una ventana modal (de ese tipo, si se da), le hace la acción una vez.</summary>
    Public Function AlAbrirse(accion As Action(Of System.Windows.Forms.Form), Optional tipo As String = Nothing) As System.Windows.Forms.Timer
        Dim temporizador As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler temporizador.Tick,
            Sub()
                Dim ventana = System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).FirstOrDefault(Function(v) v.Modal AndAlso (tipo Is Nothing OrElse v.GetType().Name = tipo))
                If ventana Is Nothing Then Return
                temporizador.Stop()
                accion(ventana)
            End Sub
        temporizador.Start()
        Return temporizador
    End Function

    ''' <summary>Llama a un manejador de eventos privado del formulario, como lo haría el control que lo une.</summary>
    Public Sub Pulsar(formulario As Object, manejador As String, Optional argumentos As EventArgs = Nothing)
        Dim metodo = formulario.GetType().GetMethod(manejador, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
        metodo.Invoke(formulario, New Object() {formulario, If(argumentos, EventArgs.Empty)})
    End Sub

    ''' <summary>El control del formulario con ese nombre (los del diseñador son Friend: se buscan por su nombre).</summary>
    Public Function Control(Of T As System.Windows.Forms.Control)(formulario As System.Windows.Forms.Control, nombre As String) As T
        Return CType(formulario.Controls.Find(nombre, True)(0), T)
    End Function
End Module
