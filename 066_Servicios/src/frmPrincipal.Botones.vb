' Handles the button, field and picker events of a services maintenance form: filtering the
' service grid, deleting a service and logging it as an incident, filling the section combos, and
' choosing a colour or image for the till. Every edit handler funnels into Guardar, which writes
' the loaded service only when bRestriccionModificar and bpulsado are both True and codigo exceeds
' VALOR_MINIMO_CERO. bpulsado gates the change handlers, so events raised while values are set
' without that flag do not trigger writes. The text and section filters share one BindingSource.
Imports System.Data.OleDb
Imports ConexionBD.ConexionBD
Imports System.Drawing.Printing
Imports Comprobaciones
Imports System.IO
Imports System.IO.Ports

Partial Public Class frmPrincipal
    Inherits Form

    ''' <summary>
    ''' Change handlers return early while this is False, and Guardar also needs it True before it
    ''' writes an existing record.
    ''' </summary>
    Private bpulsado As Boolean
    Dim objConexionBD As ConexionBD.ConexionBD
    ''' <summary>
    ''' Both filter functions assign bs.Filter outright, so a text filter replaces a section filter
    ''' and vice versa; they never combine.
    ''' </summary>
    Dim bs As BindingSource
    ''' <summary>
    ''' Guardar does anything at all only when this is True; cmdCancelar_Click reloads it from
    ''' objPermisos.
    ''' </summary>
    Private bRestriccionModificar As Boolean
    Private objPermisos As PermisosEmpleado.PermisosEmpleado
    Private objUtilidades As Utilidades.Utilidades1

    ''' <summary>
    ''' Returns the number of rows left after filtering, or 0 when there is no data source or the
    ''' filter throws. Example: texto "O'Br%" on campo NOMBRE gives the filter NOMBRE like
    ''' 'O''Br[%]%'.
    ''' </summary>
    Public Function Filtrar_DataGridView(texto As String, campo As String, DataGridView As DataGridView) As Integer

        If bs.DataSource Is Nothing Then
            Return 0
        End If

        Try


            Dim filtro As String = String.Empty

            If texto.Length > 0 Then
                ' Quotes are doubled and [ ] * % bracketed so the text stays a literal. The trailing % makes
                ' this a prefix match. Empty text leaves the filter empty, which shows all rows.
                filtro = campo & " like '" & System.Text.RegularExpressions.Regex.Replace(Replace(texto, "'", "''"), "[\[\]*%]", "[$0]") & "%'"
            End If

            bs.Filter = filtro
            DataGridView.DataSource = bs.DataSource
            Return bs.Count()

        Catch ex As Exception


        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Licence type "2" shows the expired-mode dialog and stops. Otherwise, if PermisoControl
    ''' allows it, the confirmation panel takes Panel4's place and size and shows the service
    ''' description.
    ''' </summary>
    Private Sub cmdEliminar_Click(sender As Object, e As EventArgs) Handles cmdEliminar.Click

        If objUtilidades.ObtenerTipoLic = "2" Then
            Dim frmmodcad As New Avisos.frmModCaducado
            frmmodcad.ShowDialog()
            Return
        End If

        If PermisoControl(cmdEliminar.Name) Then
            frEliminar.Location = Panel4.Location
            frEliminar.Size = Panel4.Size

            frEliminar.Visible = True
            Panel4.Visible = False
            lblDescripcion.Text = txtDescripcion.Text
        End If

    End Sub

    Private Sub cmdCancelarEliminar_Click(sender As Object, e As EventArgs) Handles cmdCancelarEliminar.Click
        frEliminar.Visible = False
        Panel4.Visible = True
    End Sub

    ''' <summary>
    ''' Confirming hides the panel, deletes the row for codigo and logs the deletion under the
    ''' current employee. It then clears both filters and reapplies the section filter.
    ''' </summary>
    Private Sub cmdEliminarServicio_Click(sender As Object, e As EventArgs) Handles cmdEliminarServicio.Click
        frEliminar.Visible = False
        Panel4.Visible = True

        'Eliminamos el servicio
        objConexionBD.Delete_BD_Local("servicios", "codigo=" & codigo)
        ' 0 when no employee matches this machine.
        Dim codigoEmp As Long = Obtener_codigo_empleado()

        objConexionBD.GenerarIncidencia("servicios", "", "", "", "Eliminación de Servicio", codigoEmp, "Se ha eliminado el servicio " & txtDescripcion.Text)

        DesmarcarItemsFiltroDescripcion()
        DesmarcarItemsFiltroSeccion()

        filtroSeccionPreviaEliminacion()

        Guardar(False)

    End Sub

    ''' <summary>
    ''' Looks up the employee whose disco_duró column equals disco_num followed by proc, with quotes
    ''' doubled. Returns 0 when there is no row or the code is null, and closes the reader before
    ''' returning.
    ''' </summary>
    Private Function Obtener_codigo_empleado() As Long
        Dim codigoEmp As Long = 0

        Dim dt As DataTableReader


        dt = objConexionBD.ConsultaBD_DataTableReader("select codigo from empleados where disco_duró='" & Replace(objUtilidades.disco_num & objUtilidades.proc, "'", "''") & "'")
        If dt.Read Then
            codigoEmp = IIf(IsDBNull(dt.Item("codigo")), 0, dt.Item("codigo"))
        End If
        dt.Close()
        Return codigoEmp
    End Function

    Private Sub cmdAyuda_Click(sender As Object, e As EventArgs) Handles cmdAyuda.Click

        If File.Exists(Application.StartupPath & "\Manuales\Servicios.pdf") Then
            System.Diagnostics.Process.Start(Application.StartupPath & "\Manuales\Servicios.pdf")
        Else
            Dim respuesta = MsgBox("No se ha encontrado el manual de ayuda. Si lo desea descargar, por favor, visite la siguiente dirección: " & Application.StartupPath & "\Manuales\Servicios.pdf", vbOKOnly, "Manual de ayuda.")
        End If

    End Sub

    ''' <summary>
    ''' Builds the section query, restricted by idcliente only when idCliente &gt; 0 and by tienda
    ''' only when both values are &gt; 0. Example: idCliente 3, tienda 0 gives "select * from
    ''' seccion_servicios where idcliente=3".
    ''' </summary>
    Private Sub PonerSeccionImprimir()
        Dim filtro As String = "select * from seccion_servicios"
        If objConexionBD.idCliente > 0 Then
            filtro += " where idcliente=" & objConexionBD.idCliente
            If objConexionBD.tienda > 0 Then
                filtro += " and tienda=" & objConexionBD.tienda

            End If
        End If

        Dim dataT As DataTable = objConexionBD.ConsultaBD_DataTable(filtro)

        cbSeccion.DataSource = dataT
        cbSeccion.ValueMember = "CODIGO"
        cbSeccion.DisplayMember = "SECCION"

        cbSeccion.AutoCompleteMode = AutoCompleteMode.Suggest
        cbSeccion.AutoCompleteSource = AutoCompleteSource.ListItems


        Dim dataT2 As DataTable = objConexionBD.ConsultaBD_DataTable(filtro)
        ' Values fill the first two columns by position. Code 100 is the value
        ' Filtrar_DataGridViewXSeccion treats as no filter.
        Dim blankRow As DataRow = dataT2.Rows.Add(100, "TODOS")
        cbSeccionBusca.DataSource = dataT2
        cbSeccionBusca.DisplayMember = "SECCION"
        cbSeccionBusca.ValueMember = "CODIGO"
        cbSeccionBusca.SelectedIndex = dataT2.Rows.IndexOf(blankRow)

    End Sub

    ''' <summary>
    ''' A section code of 0 or 100 clears the filter; any other code keeps only rows whose SECCION
    ''' equals it. Returns the visible row count, or 0 on no data source or on error.
    ''' </summary>
    Public Function Filtrar_DataGridViewXSeccion(codSeccion As Long, DataGridView As DataGridView) As Integer

        If bs.DataSource Is Nothing Then
            Return 0
        End If

        Try


            Dim filtro2 As String = String.Empty

            If codSeccion = 0 Or codSeccion = 100 Then
                filtro2 = ""
            Else
                filtro2 = "SECCION=" & codSeccion
            End If

            bs.Filter = filtro2
            DataGridView.DataSource = bs.DataSource
            Return bs.Count()

        Catch ex As Exception


        End Try

        Return 0

    End Function


    Private Sub Guardar(bNuevo As Boolean)


        If bRestriccionModificar Then


            ' Only when the employee may modify: the OK/Cancel panel is shown for a new record, which
            ' cmdGuardar writes; a change to a loaded service is written at once.
            frOkCancel.Visible = bNuevo
            ' Requiring codigo above VALOR_MINIMO_CERO keeps a record with no code from being
            ' written here.
            If Not bNuevo And bpulsado And codigo > VALOR_MINIMO_CERO Then GrabarServicio()
        End If

    End Sub

    ''' <summary>
    ''' Drops the description filter, reapplies the section filter and restores the delete and new
    ''' buttons. It then rereads the modify permission for this form and "Servicios_tpv_boton".
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        DesmarcarItemsFiltroDescripcion()
        filtroSeccionPreviaEliminacion()

        Guardar(False)
        cmdEliminar.Visible = True
        cmdNuevo.Visible = True
        bRestriccionModificar = objPermisos.ObtenerRestriccionModificar(objConexionBD, Me.Name, "Servicios_tpv_boton")
    End Sub

    ''' <summary>
    ''' One handler serves five text boxes, so with both flags set each keystroke can write the
    ''' record.
    ''' </summary>
    Private Sub textbox_TextChanged(sender As Object, e As EventArgs) Handles txtObservaciones.TextChanged, txtPrecio.TextChanged, txtImpuesto.TextChanged, txtDescripcion.TextChanged, txtCodigo.TextChanged
        If Not bpulsado Then Return

        If bRestriccionModificar Then


            Guardar(False)
        End If

    End Sub

    Private Sub cbSeccion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSeccion.SelectedIndexChanged
        If Not bpulsado Then Return

        ' Subsections are reloaded for the new section before saving, so the subsection list
        ' matches the section.
        CargarSubSecciones(cbSeccion.SelectedValue)

        If bRestriccionModificar Then


            Guardar(False)
        End If

    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        ' The previous section is captured before the dialog. PonerSeccionImprimir rebinds the
        ' combos, after which the old value is restored, or 100 if there was none.
        Dim objNuevaSeccion As Secciones.frmPrincipal = Secciones.frmPrincipal.Instance(objConexionBD, objUtilidades)
        Dim valor = cbSeccion.SelectedValue
        objNuevaSeccion.ShowDialog()
        PonerSeccionImprimir()
        cbSeccion.SelectedValue = IIf(valor Is Nothing, 100, valor)
        Guardar(False)
    End Sub

    Private Sub cmdYoutube_Click(sender As Object, e As EventArgs) Handles cmdYoutube.Click
        Dim Proceso As Process = Process.Start("https://www.youtube.com/playlist?list=EXAMPLE_PLAYLIST")
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        Dim objNuevaSubseccion As SubSecciones.frmPrincipal = SubSecciones.frmPrincipal.Instance(objConexionBD, objUtilidades)
        objNuevaSubseccion.ShowDialog()

        ' Captured after the sections dialog closes but before the subsection list is reloaded,
        ' then put back afterwards.
        Dim valor = cbSubSeccion.SelectedValue
        ' Actualizamos la seccion y subseccion

        If Not IsNothing(cbSeccion.SelectedValue) Then ' Hay una seccion seleccionada. Hay que cogerla para recargar las subsecciones 
            CargarSubSecciones(cbSeccion.SelectedValue)
        End If

        cbSubSeccion.SelectedValue = IIf(valor = Nothing, 100, valor)

        Guardar(False)
    End Sub

    Private Sub cbSubSeccion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSubSeccion.SelectedIndexChanged
        If Not bpulsado Then Return

        Guardar(False)
    End Sub


    Private Sub picColorTPV_Click(sender As Object, e As EventArgs) Handles picColorTPV.Click
        Dim dlgColor As New ColorDialog()

        If dlgColor.ShowDialog() = DialogResult.OK Then

            ' The colour is stored as its ARGB integer in text form; for example, opaque red gives
            ' "-65536".
            Dim sColor As String = dlgColor.Color.ToArgb()
            If sColor.Length > 0 Then
                sender.Text = sColor
                sender.Tag = sColor
                sender.ForeColor = dlgColor.Color
                If Not bpulsado Then Return

                Guardar(False)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts only .jpg files of at most 5 MB by TamanyoFichero. The path goes into Text and Tag
    ''' and the picture is loaded before any save.
    ''' </summary>
    Private Sub picImagenTPV_Click(sender As Object, e As EventArgs) Handles picImagenTPV.Click
        Dim sPath As String
        Dim dlgImagen As New OpenFileDialog()
        dlgImagen.Title = "Seleccionar imagen para: " & txtDescripcion.Text
        dlgImagen.InitialDirectory = Application.StartupPath & "\Servicios\"
        dlgImagen.Filter = "JPeg Image(*.jpg)|*.jpg"
        dlgImagen.FilterIndex = 1
        dlgImagen.RestoreDirectory = True


        If dlgImagen.ShowDialog() = DialogResult.OK Then
            sPath = dlgImagen.FileName
            If sPath.Length > 0 Then
                If TamanyoFichero(sPath) Then
                    sender.Text = sPath
                    sender.Tag = sPath
                    sender.Load(sPath)

                    If Not bpulsado Then Return

                    Guardar(False)
                Else
                    MsgBox("El tamaño del archivo no puede ser mayor de 5MB.", MsgBoxStyle.Exclamation, "Tamaño excesivo.")
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Compares megabytes rounded to two decimals, so a file of 5.004 MB rounds to 5.00 and passes.
    ''' A missing file measures 0 and also passes.
    ''' </summary>
    Private Function TamanyoFichero(ByVal locPath As String) As Boolean
        Dim resultado As Boolean = False
        If getTamFile(locPath) <= 5 Then
            resultado = True
        End If
        Return resultado
    End Function

    Function getTamFile(ByVal path As String) As Double
        Dim objFile As FileInfo = New FileInfo(path)
        If objFile.Exists Then
            Return Math.Round(objFile.Length / 1024 / 1024, 2)
        End If
        Return 0.0
    End Function

    ''' <summary>
    ''' Uses the exact byte count against 5242880 (5 × 1024 × 1024) rather than rounded megabytes.
    ''' </summary>
    Private Function TamanyoFicheroValido(ByVal locPath As String) As Boolean
        Dim SwTaman As Boolean
        Dim TamanyoFichero As Long
        TamanyoFichero = FileLen(locPath)

        If TamanyoFichero > 5242880 Then
            SwTaman = False
        Else
            SwTaman = True
        End If
        TamanyoFicheroValido = SwTaman
    End Function


    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
