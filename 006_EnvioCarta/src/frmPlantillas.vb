Public Class frmPlantillas


#Region "Constructores"
  Private Cn As OleDb.OleDbConnection 'Conexion Global
  Private WidthOriginal As Double 'Variables con el tamaño original del formulario
  Private HeightOriginal As Double 'Variables con el tamaño original del formulario
  Private c_col As UtilidadesNet.ColorearNet
  Private nombre_extension As String
  Private disco_num As String
  Private procesador As String
  Private [redim] As UtilidadesNet.RedimensionarNet
  Private idioma As String
  Private i_dam As UtilidadesNet.IdiomasNet
  Private Conex As UtilidadesNet.ConexionNet
  Private modificar As Boolean
  Private nombre_plantilla As String
  Private contador As Integer

  ''' <summary>
  ''' Opens for a new template, with modify mode off.
  ''' </summary>
  Sub New(ByVal conexion As OleDb.OleDbConnection, _
      ByVal ancho As Double, ByVal alto As Double, _
      ByVal _disco_num As String, ByVal _procesador As String)

    Me.WidthOriginal = ancho 'Asignamos los valores recibidos
    Me.HeightOriginal = alto

    Me.disco_num = _disco_num
    Me.procesador = _procesador


    'El formulario se debe crear con el tamaño desde donde se llama, por lo tanto, no se debe redimensionar en el load 
    'creamos una variable objeto global a todo el formulario que requerira la conexion entre otras cosas que quizas utilicen los constructores
    Me.Cn = conexion
    Me.Conex = New UtilidadesNet.ConexionNet(Cn)

    Me.nombre_extension = disco_num & procesador

    [redim] = New UtilidadesNet.RedimensionarNet(Cn, disco_num, procesador)

    Me.lanzarPrincipal()
  End Sub

  ''' <summary>
  ''' Opens in modify mode, where the named template can be reloaded for editing.
  ''' </summary>
  Public Sub New(ByVal conexion As OleDb.OleDbConnection, _
        ByVal ancho As Double, ByVal alto As Double, _
        ByVal _disco_num As String, ByVal _procesador As String, _
        ByVal _modificar As Boolean, ByVal _nombre_plantilla As String)

    Me.WidthOriginal = ancho 'Asignamos los valores recibidos
    Me.HeightOriginal = alto

    Me.disco_num = _disco_num
    Me.procesador = _procesador


    'El formulario se debe crear con el tamaño desde donde se llama, por lo tanto, no se debe redimensionar en el load 
    'creamos una variable objeto global a todo el formulario que requerira la conexion entre otras cosas que quizas utilicen los constructores
    Me.Cn = conexion
    Me.Conex = New UtilidadesNet.ConexionNet(Cn)
    Me.nombre_extension = disco_num & procesador
    [redim] = New UtilidadesNet.RedimensionarNet(Cn, disco_num, procesador)
    Me.modificar = _modificar
    Me.nombre_plantilla = _nombre_plantilla
    Me.lanzarPrincipal()
  End Sub

#End Region


#Region "Publicas"
  Public Sub lanzarPrincipal()
    Me.InitializeComponent()


    ' The colour scheme is looked up by the assembly name joined to this form's full type name.
    c_col = New UtilidadesNet.ColorearNet(Cn, Me.disco_num, Me.procesador, Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString)
    c_col.ColorearFormulario(Me)
    [redim].CambiarTamaño(Me, Me.Width, Me.Height, Me.WidthOriginal, Me.HeightOriginal, False)
    'ACTUALIZAR EL TAMAÑO SIEMPRE DEL FORMULARIO QUE NO
    Me.WidthOriginal = Me.Width 'Asignamos los valores recibidos
    Me.HeightOriginal = Me.Height
    'ACTUALIZAR EL TAMAÑO SIEMPRE DEL FORMULARIO QUE NO

    Me.lanzarIdiomas()


  End Sub
#End Region

#Region "Idioma"
  Private Sub lanzarIdiomas()
    ' Translation runs unless idioma equals "NoHayIdiomas".
    If Me.idioma = "NoHayIdiomas" Then
    Else
      i_dam = New UtilidadesNet.IdiomasNet
      i_dam.TraducirFormulario(Me.Cn, Me)
    End If
  End Sub
#End Region
#Region "Resize Control Plegable"
  Private Sub frmPlantillas_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin

  End Sub

  Private Sub frmPlantillas_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd

  End Sub

  Private Sub frmPlantillas_Resize(sender As Object, e As EventArgs) Handles Me.Resize

  End Sub

  Private Sub tmrIdiomas_Tick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
    ' The timer switches itself off, so the tick runs only once.
    Me.tmrIdiomas.Enabled = False 'Deshabilitamos el temporizador, para que no vuelva a ocurrir

  End Sub
#End Region

#Region "Form Load"
  Private Sub frmPlantillas_Load(sender As Object, e As EventArgs) Handles Me.Load
    Me.Conex = New UtilidadesNet.ConexionNet(Cn)

    'Posicion del Boton panel carga
    Me.SeparacionPanelInferior.Top = Screen.PrimaryScreen.WorkingArea.Height - Me.SeparacionPanelInferior.Size.Height - 20


    ' The "load saved template" prompt appears only in modify mode.
    If Me.modificar = True Then
      Me.FrmCarga.Location = New Point(0, 0)
      Me.FrmCarga.Visible = True
      ' Centres the prompt inside its panel. Example: 516/2 - 464/2 = 26.
      Me.Label2.Left = Me.Panel1.Width / 2 - Me.Label2.Width / 2
    End If
    Me.lblGuardado.BackColor = Color.Transparent
    Me.picImagenUnica.BackColor = c_col.ObtenercolorFondoBoton

  End Sub
#End Region
#Region "FuncionesGenericas"
  Private Sub cargar_datos_modificacion()
    Dim devuelve As String

    Dim cons As String
    ' Quotes in the name are doubled so a name with an apostrophe stays a single SQL literal.
    cons = "SELECT * FROM PLANTILLAS_CONFIGURACION WHERE NOMBRE_PLANTILLA='" & Replace(Me.nombre_plantilla, "'", "''") & "'"
    Dim dt As System.Data.DataTableReader

    dt = Conex.ConsultaBD_DataTableReader(cons)
    ' Only the first matching row is read. If no row matches, nothing on the form changes.
    If dt.Read = True Then
      Me.txtNomPlantilla.Text = Me.nombre_plantilla


      ' Loading needs the wrapped file, the single-image body file and imagen_unica = 1. Otherwise
      ' the editor and the image stay as they are.
      If (System.IO.File.Exists(Application.StartupPath & "\plantillas\" & Me.nombre_plantilla & ".txt") AndAlso System.IO.File.Exists(Application.StartupPath & "\plantillas\" & Me.nombre_plantilla & "_offline_imagen_unica" & ".txt")) Then
        If (dt.Item("imagen_unica") = 1) Then
          devuelve = Application.StartupPath & "\plantillas\" & Me.nombre_plantilla & "_offline" & ".txt"
          devuelve = Application.StartupPath & "\plantillas\" & Me.nombre_plantilla & "_offline_imagen_unica" & ".txt"
          Dim str As String
          str = System.IO.File.ReadAllText(devuelve)
          Me.editorCuerpoP1.BodyHtml = ""
          Me.editorCuerpoP1.BodyHtml = str

          If Not IsDBNull(dt.Item("img1")) Then


            If (System.IO.File.Exists(CType(dt.Item("img1"), String))) Then
              ' Tag keeps the stored path, so saving again reuses the same image.
              Me.picImagenUnica.Tag = dt.Item("img1")
              Me.picImagenUnica.Load(CType(dt.Item("img1"), String))
            End If
          End If
        End If

      End If
    End If
    dt.Close()

  End Sub

#End Region
#Region "Botones"

  Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
    Me.Close()
  End Sub
  Private Sub bt_aceptar_Click(sender As Object, e As EventArgs) Handles bt_aceptar.Click
    'Se controlara el existir la plantilla previamente o guardar directamente el archivo en la BD para su posterior consulta
    If Me.txtNomPlantilla.Text.Length > 0 Then
      Dim Path As String
      Path = Application.StartupPath & "\plantillas\" + Me.txtNomPlantilla.Text + ".txt"

      Dim cadena As String
      cadena = ""

      Dim varCF1 As Integer
      varCF1 = 1

      cadena = "<html>" & Me.editorCuerpoP1.BodyHtml & "</html>"


      'Se crearan dos plantillas, las demas, con el texto del editor y las imagenes y una sin imagenes con el editor, para el envio bulk por sap

      'Almacenamos en BD

      varCF1 = 1

      Dim Path_Offline As String
      Path_Offline = Application.StartupPath & "\plantillas\" & Me.txtNomPlantilla.Text & "_offline.txt"

      Dim cadena_2 As String

      ' Errors while writing the single-image body file are ignored, so the save goes on even if
      ' that file is not written. Error trapping is restored before the main file is written, so a
      ' failure there stops the save.
      On Error Resume Next

      ' This is the file the editor reads back when a saved template is loaded for editing. It
      ' holds the bare body, without the <html> wrapper.
      Path_Offline = Application.StartupPath & "\plantillas\" & Me.txtNomPlantilla.Text & "_offline_imagen_unica.txt"

      Using validacion As IO.FileStream = IO.File.Create(Path_Offline)
        ' GetBytes returns no byte-order mark, even though the encoding is built with True, so the
        ' files hold plain UTF-8 without one.
        Dim info As Byte() = New System.Text.UTF8Encoding(True).GetBytes(Me.editorCuerpoP1.BodyHtml)
        validacion.Write(info, 0, info.Length)
        validacion.Flush()
      End Using

      On Error GoTo 0
      Using file_Offline As System.IO.FileStream = System.IO.File.Create(Path)
        Dim info As Byte() = New System.Text.UTF8Encoding(True).GetBytes(cadena)
        file_Offline.Write(info, 0, info.Length)
        file_Offline.Flush()

      End Using


      cadena_2 = ""

      cadena_2 = "INSERT INTO PLANTILLAS_CONFIGURACION (NOMBRE_PLANTILLA, imagen_unica, FECHA, img1) VALUES ('" + Replace(Me.txtNomPlantilla.Text, "'", "''") + "','" + CStr(varCF1) + "','" + Date.Now.ToShortDateString + "'"

      ' The image path is appended only when an image has been chosen. The stored path is the
      ' app's img folder plus the picked file's name, not the folder it was picked from.
      If (varCF1 = 1 And Not Me.picImagenUnica.Tag Is Nothing) Then 'imagen unica

        Me.procesar_imagen(Me.picImagenUnica.Tag.ToString())
        Dim nombre_imagen As String = System.IO.Path.GetFileName(Me.picImagenUnica.Tag.ToString())
        cadena_2 = cadena_2 + ",'" + Application.StartupPath + "\img" + "\" + Replace(nombre_imagen, "'", "''") + "'"
      Else
        cadena_2 = cadena_2 + ",NULL"


      End If


      ' The old row is deleted before the insert, so saving under an existing name replaces that
      ' template instead of adding a second row.
      Conex.Delete_BD_Local("PLANTILLAS_CONFIGURACION", "", False, "NOMBRE_PLANTILLA='" & Replace(Me.txtNomPlantilla.Text, "'", "''") & "'")
      Conex.Insert_BD_Local("PLANTILLAS_CONFIGURACION", cadena_2 + ")", "", False, "")


      Me.lblGuardado.Visible = True
      Me.tmrGuardado.Enabled = True
    Else
      MessageBox.Show("Ponga un nombre a la Plantilla")
      Me.txtNomPlantilla.Focus()
    End If

  End Sub


#End Region
#Region "Métodos Click imagenes"
  Private Sub picImagenUnica_Click(sender As Object, e As EventArgs) Handles picImagenUnica.Click
    Dim fd As New OpenFileDialog()


    fd.Title = "Abrir imagen"
    fd.InitialDirectory = Application.StartupPath & "\img"
    fd.Filter = "img files (*.jpg)|*.jpg"
    fd.FilterIndex = 1
    fd.RestoreDirectory = True

    If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
      Dim nombre_fichero_completo As String = fd.FileName
      If nombre_fichero_completo.Length > 0 Then
        Me.picImagenUnica.Tag = nombre_fichero_completo
        Me.picImagenUnica.Load(nombre_fichero_completo)
      End If
    Else
      Exit Sub
    End If


  End Sub
#End Region
#Region "Métodos Click Previa"
  Private Sub btnVistaPrevia_Click(sender As Object, e As EventArgs) Handles btnVistaPrevia.Click
    'Se controlara el existir la plantilla previamente o guardar directamente el archivo en la BD para su posterior consulta
    Dim Path As String
    ' Every preview overwrites the same fixed file.
    Path = Application.StartupPath & "\plantillas\plantillaPrevia.txt"

    Dim cadena As String
    cadena = ""
    ' The image path is added as text after a line break. When no image is chosen, Tag is Nothing
    ' and adds nothing.
    cadena = "<html>" & Me.editorCuerpoP1.BodyHtml & "<br>" & Me.picImagenUnica.Tag & "</html>"

    Using archivo As System.IO.FileStream = System.IO.File.Create(Path)
      Dim info As Byte() = New System.Text.UTF8Encoding(True).GetBytes(cadena)
      archivo.Write(info, 0, info.Length)
      archivo.Flush()
    End Using

    Dim archivo_plantilla_previa As Process
    ' Opens the file with the program Windows associates with .txt files.
    ' Mono no abre un documento con Process.Start(ruta): fuera de Windows lo abre xdg-open.
    archivo_plantilla_previa = If(Environment.OSVersion.Platform = PlatformID.Unix, System.Diagnostics.Process.Start("xdg-open", """" & Path.Replace("\", "/") & """"), System.Diagnostics.Process.Start(Path))

  End Sub
#End Region
#Region "Métodos GotFocus y LostFocus"
  Private Sub frmPlantillas_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    Me.txtNomPlantilla.Focus()
  End Sub
  Private Sub frmPlantillas_Shown(sender As Object, e As EventArgs) Handles Me.Shown

  End Sub
  Private Sub txtNomPlantilla_GotFocus(sender As Object, e As EventArgs) Handles txtNomPlantilla.GotFocus
    Me.txtNomPlantilla.BackColor = c_col.ObtenerColor_Foco
  End Sub

  Private Sub frmPlantillas_GotFocus(sender As Object, e As EventArgs)
    If Me.modificar = True Then
      Me.cargar_datos_modificacion()
    End If

  End Sub
#End Region
#Region "Métodos Click Modificar Plantillas"

  Private Sub btnCargaSi_Click(sender As Object, e As EventArgs) Handles btnCargaSi.Click
    If Me.modificar = True Then
      Me.cargar_datos_modificacion()
      Me.FrmCarga.Visible = False
    End If
  End Sub

  Private Sub btnCargaNo_Click(sender As Object, e As EventArgs) Handles btnCargaNo.Click
    If Me.modificar = True Then
      Me.FrmCarga.Visible = False
    End If

  End Sub
#End Region
#Region "Mensaje Guardado OK, tmrGuardado"

  Private Sub tmrGuardado_Tick(sender As Object, e As EventArgs) Handles tmrGuardado.Tick
    ' Hides the saved message after one tick of tmrGuardado.
    Me.tmrGuardado.Enabled = False
    Me.lblGuardado.Visible = False
  End Sub


#End Region
#Region "Colores Txt"

  Private Sub txtNomPlantilla_LostFocus(sender As Object, e As EventArgs) Handles txtNomPlantilla.LostFocus
    Me.txtNomPlantilla.BackColor = c_col.ObtenercolorFondoBoton
  End Sub
#End Region
#Region "tmrResalto"
  Dim control_tmr_resalto_Plantilla As New Button
  Private Sub tmrResalto_Tick(sender As Object, e As EventArgs) Handles tmrResalto.Tick
    ' Each tick swaps the button between the focus colour and the button background colour, so it
    ' blinks.
    If Me.control_tmr_resalto_Plantilla.BackColor = c_col.ObtenerColor_Foco Then
      Me.control_tmr_resalto_Plantilla.BackColor = c_col.ObtenercolorFondoBoton
    Else
      Me.control_tmr_resalto_Plantilla.BackColor = c_col.ObtenerColor_Foco
    End If

  End Sub
#End Region
#Region "Subs y functions"
  ''' <summary>
  ''' Copia la imagen elegida a la carpeta img del programa, donde la busca la plantilla guardada (si no está ya).
  ''' </summary>
  Private Sub procesar_imagen(ruta As String)
    Dim destino As String = Application.StartupPath & "\img\" & System.IO.Path.GetFileName(ruta)
    If Not System.IO.File.Exists(destino) Then System.IO.File.Copy(ruta, destino)
  End Sub

  Private Sub btnBorrar_Click(sender As Object, e As EventArgs) Handles btnBorrar.Click

    Dim decision As MsgBoxResult
    decision = MsgBox("¿Desea eliminar la Plantilla?", MsgBoxStyle.YesNo, "Borrar Plantilla")
    If decision = MsgBoxResult.Yes Then
      ' The row and the single-image file are found by the name the form was opened with. The
      ' wrapped file is found by the name currently typed in the box.
      Me.Conex.Delete_BD_Local("PLANTILLAS_CONFIGURACION", "", False, "NOMBRE_PLANTILLA='" & Replace(Me.nombre_plantilla, "'", "''") & "'")
      Dim Path As String
      Path = Application.StartupPath & "\plantillas\" & Me.txtNomPlantilla.Text & ".txt"

      If (System.IO.File.Exists(Path)) Then
        System.IO.File.Delete(Path)
      End If
      Path = Application.StartupPath & "\plantillas\" & Me.nombre_plantilla & "_offline_imagen_unica.txt"

      If (System.IO.File.Exists(Path)) Then
        System.IO.File.Delete(Path)
      End If
      Me.Close()
    End If

  End Sub
#End Region
End Class
