' Shows a waiting dialog and then either an embedded report viewer or a no-data form, preferring
' an external "Reflexion" assembly when one can be loaded. CreateReportInstance and
' IsReportHostAvailable both find that assembly through LoadReportAssembly, create its Funciones
' type and call its methods by name through InvokeMethod. When that external object exists, the
' local frmEspera is skipped and the object is closed later through CloseReportInstance. Otherwise
' frmEspera is shown modally, and the code goes on only after it closes. Every reflective helper
' swallows exceptions and returns Nothing or False instead.
Imports System.Data.OleDb
Imports Utilidades
Imports Listados_Caja_Ventas_Tpv
Imports Helpers

Partial Public Class Listados_Estadisticas
#Region "Declaraciones Privadas"

    ''' <summary>
    ''' Muestra el formulario de espera, o lo cierra en el formulario padre si existe.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowLoadingDialog()

        ' The returned instance is the only signal used to choose between the external dialog and
        ' the local modal frmEspera.
        Dim frm As Object = CreateReportInstance("Listados_Estadisticas", "Espera")

        If IsNothing(frm) Then

            Dim a As New frmEspera(ReportConnection, _location, _parentSize, _colorEspera, _progressResizer, CodeFilter, True)
            a.ShowDialog()

        Else

            Application.DoEvents()
            CloseReportInstance(frm)

        End If

    End Sub

    ''' <summary>
    ''' Muestra el formulario de espera y el informe.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowReport(ByVal NombreRDLC As String)
        Dim frm As Object = CreateReportInstance("Listados_Estadisticas", "Espera")
        Dim a As frmEspera
        If IsNothing(frm) Then
            a = New frmEspera(ReportConnection, _location, _parentSize, _colorEspera, _progressResizer, CodeFilter)
            Dim rst As DialogResult = a.ShowDialog()
        Else
            ' With the external host there is no modal wait here, so the data check below runs
            ' right away.
            Application.DoEvents()
        End If
        ' Both branches close the external waiting dialog first, so it is gone before the chart or
        ' the no-data form appears.
        If ConnectionCheck.TablaConDatos(WriteDatabase) Then
            If Not IsNothing(frm) Then
                CloseReportInstance(frm)
            End If
            Dim b As New frmGrafico
            ' NombreRDLC must be the full manifest resource name of an embedded report definition.
            b.Viewer.LocalReport.ReportEmbeddedResource = NombreRDLC
            b.Show()
        Else
            If Not IsNothing(frm) Then
                CloseReportInstance(frm)
            End If
            ' This check invokes the host's methods again, so when the host is present it displays
            ' through the host and the local form is skipped.
            If Not IsReportHostAvailable() Then
                Dim A2 As New frmNoHayDatos
                ' Centres the form over the parent area: with _location (100,50), parent 800x600
                ' and a 300x200 form, Top = 50 + (300 - 100) = 250 and Left = 100 + (400 - 150) =
                ' 350.
                A2.Top = _location.Y + ((_parentSize.Height / 2) - (A2.Height / 2))
                A2.Left = _location.X + ((_parentSize.Width / 2) - (A2.Width / 2))
                A2.BackColor = _colorEspera.ObtenercolorHijo
                A2.Show()
            End If

        End If
    End Sub


#End Region

#Region "Métodos auxiliares Cruzados"

    Private Function CreateReportInstance(ByVal nombreControl As String, ByVal textoEspera As String) As Object
        Try
            Dim miAsembly As System.Reflection.Assembly = LoadReportAssembly()
            If IsNothing(miAsembly) Then Return Nothing
            ' The type is looked up case-insensitively and without throwing, first by its
            ' namespace-qualified name and then by its bare name.
            Dim tipoAddin As Type = miAsembly.GetType("Reflexion.Funciones", False, True)
            If tipoAddin Is Nothing Then
                tipoAddin = miAsembly.GetType("Funciones", False, True)
            End If
            If tipoAddin Is Nothing Then Return Nothing
            ' This needs a public parameterless constructor; any failure lands in the Catch and
            ' yields Nothing.
            Dim miobjeto As Object = Activator.CreateInstance(tipoAddin)
            Dim resultado As Object = InvokeMethod(miobjeto, "mostrarFormularioNoHayDatosEnControlExistente", New Object() {nombreControl, textoEspera})
            ' The object is returned even if either named method is absent, because InvokeMethod
            ' then just returns Nothing.
            InvokeMethod(miobjeto, "CrearConexion", Nothing)
            Return miobjeto
        Catch
            Return Nothing
        End Try
    End Function

    Private Sub CloseReportInstance(ByVal miobjeto As Object)

        If IsNothing(miobjeto) Then Exit Sub

        Try
            ' Errors from the remote close are discarded, so the caller goes on to show the report
            ' or the no-data form.
            Dim resultado As Object = InvokeMethod(miobjeto, "cerrarDialogoEspera", Nothing)
        Catch
        End Try
    End Sub

    Private Function IsReportHostAvailable() As Boolean
        Try
            Dim miAsembly As System.Reflection.Assembly = LoadReportAssembly()
            If IsNothing(miAsembly) Then Return False
            Dim tipoAddin As Type = miAsembly.GetType("Reflexion.Funciones", False, True)
            If tipoAddin Is Nothing Then
                tipoAddin = miAsembly.GetType("Funciones", False, True)
            End If
            If tipoAddin Is Nothing Then Return False
            Dim miobjeto As Object = Activator.CreateInstance(tipoAddin)

            Dim resultado As Object = InvokeMethod(miobjeto, "mostrarFormularioNoHayDatosEnControlExistente", New Object() {"Listados_Estadisticas", "True"})
            Dim resultado2 As Object = InvokeMethod(miobjeto, "CrearConexion", Nothing)

            ' True only means the type was created and both calls ran without throwing; a missing
            ' method still counts as success.
            Return True
        Catch
            Return False
        End Try
    End Function

    Private Function LoadReportAssembly() As System.Reflection.Assembly
        Try
            ' An already loaded copy is reused first. Then the two paths are tried in order,
            ' then load by name. Any failure returns Nothing.
            For Each ensamblado As System.Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies()
                If String.Equals(ensamblado.GetName().Name, "Reflexion", StringComparison.OrdinalIgnoreCase) Then
                    Return ensamblado
                End If
            Next
            Dim rutas As String() = New String() {
                System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Reflexion.dll"),
                System.IO.Path.Combine(Application.StartupPath, "Reflexion.dll")}
            For Each ruta As String In rutas
                If System.IO.File.Exists(ruta) Then
                    Return System.Reflection.Assembly.LoadFrom(ruta)
                End If
            Next
            ' As a last resort, the assembly is loaded by name through normal probing; any failure
            ' returns Nothing through the Catch.
            Return System.Reflection.Assembly.Load("Reflexion")
        Catch
            Return Nothing
        End Try
    End Function

    Private Function InvokeMethod(ByVal objeto As Object, ByVal nombreMetodo As String, ByVal parametros As Object()) As Object
        If objeto Is Nothing Then Return Nothing
        If parametros Is Nothing Then parametros = New Object() {}
        ' Only public instance methods match, ignoring case; an overloaded name makes GetMethod
        ' throw, and the callers' Try blocks absorb that.
        Dim metodo As System.Reflection.MethodInfo = objeto.GetType().GetMethod(nombreMetodo, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
        If metodo Is Nothing Then Return Nothing
        ' Exceptions from the target arrive wrapped in TargetInvocationException, and a wrong
        ' argument count also throws.
        Return metodo.Invoke(objeto, parametros)
    End Function

#End Region

End Class
