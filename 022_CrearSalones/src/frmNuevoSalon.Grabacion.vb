Imports UtilidadesNet

' Lo que frmNuevoSalon usa: los campos que leen sus métodos, cargarCombo, el teclado táctil y
' la grabación del botón Aceptar (con los ayudantes ObtenerNumeroMaximo*, eliminarMesas y RevisionDatos).
Partial Public Class frmNuevoSalon

    ''' <summary>La conexión de todas las consultas: la que recibe el formulario (cnConfiguracion).</summary>
    Private con As ConexionNet
    Private pk_salon As Integer
    Private cant_mesas As Integer
    Private modo As String
    Private backcolor_antigua_boton As Integer

    Private ReadOnly Property keyBD As OleDb.OleDbConnection
        Get
            Return cnConfiguracion
        End Get
    End Property

    ''' <summary>Crea los controles del diseñador; lanzarPrincipal lo llama antes de colorear y redimensionar.</summary>
    Private Sub cargarCombo()
        InitializeComponent()
    End Sub

    ''' <summary>Escribe en la última caja de texto con el foco el carácter del Tag de la tecla pulsada.</summary>
    Sub EscribirTeclado(tecla As Object)
        Dim caja As TextBox = ultimaCajaFoco
        If caja Is Nothing OrElse caja.ReadOnly Then Exit Sub
        If caja.SelectionLength = caja.Text.Length Then caja.Text = ""
        caja.Text &= CType(tecla, Button).Tag
        caja.SelectionStart = caja.Text.Length
    End Sub

    ''' <summary>
    ''' Graba el salón o la barra: en modo NUEVO una fila de sala con el código siguiente y sus mesas; en MODIFICAR
    ''' la fila de sala y tantas mesas de más o de menos como cambió el número. Las fotos van a "icono salones".
    ''' </summary>
    Private Sub bt_aceptar_Click(sender As System.Object, e As System.EventArgs) Handles bt_aceptar.Click
        If RevisionDatos() Then Exit Sub
        Dim fotoMesa As String = GuardarImagen(pic_foto_mesa.Tag)
        Dim valores As Object() = {txt_nombre.Text, selRecargo.Value, txtNombreRecargo.Text, SelcPosicion.Value, selNroMesas.Value, chkActivo.Checked, RadioBarra.Checked, GuardarImagen(pic_foto.Tag), fotoMesa}
        Dim nroMesas As Integer = Convert.ToInt32(selNroMesas.Value)
        If modo = "NUEVO" Then
            pk_salon = ObtenerNumeroMaximoSala()
            cant_mesas = 0
            con.GrabacionBD("INSERT INTO sala (descripcion, recargo, nombre_recargo, orden, nromesas, activo, tipoSalon, ruta_foto, ruta_foto_mesa, codigo) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", valores.Concat({pk_salon}).ToArray)
        Else
            con.GrabacionBD("UPDATE sala SET descripcion = ?, recargo = ?, nombre_recargo = ?, orden = ?, nromesas = ?, activo = ?, tipoSalon = ?, ruta_foto = ?, ruta_foto_mesa = ? WHERE codigo = ?", valores.Concat({pk_salon}).ToArray)
            If fotoMesa.Length > 0 Then con.GrabacionBD("UPDATE mesa SET ruta_foto = ? WHERE idSalon = ?", fotoMesa, pk_salon)
        End If
        If colorElegido <> "" Then con.GrabacionBD("UPDATE sala SET color = ? WHERE codigo = ?", CInt(colorElegido), pk_salon)
        colorElegido = ""
        For i As Integer = cant_mesas + 1 To nroMesas
            con.GrabacionBD("INSERT INTO mesa (codigo, numero, idSalon, ruta_foto) VALUES (?, ?, ?, ?)", ObtenerNumeroMaximoMesa(), ObtenerNumMaximoMesa(), pk_salon, fotoMesa)
        Next
        If nroMesas < cant_mesas Then eliminarMesas(pk_salon, cant_mesas - nroMesas)
        PantallaInicial()
    End Sub

    ''' <summary>Deja la imagen elegida en la carpeta "icono salones" y devuelve su nombre ("" si no hay).</summary>
    Private Function GuardarImagen(ruta As String) As String
        If String.IsNullOrEmpty(ruta) Then Return ""
        Dim carpeta As String = IO.Path.Combine(Application.StartupPath, "icono salones")
        Dim destino As String = IO.Path.Combine(carpeta, IO.Path.GetFileName(ruta))
        IO.Directory.CreateDirectory(carpeta)
        If IO.Path.GetFullPath(ruta) <> IO.Path.GetFullPath(destino) Then IO.File.Copy(ruta, destino, True)
        Return IO.Path.GetFileName(ruta)
    End Function
End Class
