' Lo que la ficha de mascota llama: el constructor e Instance, las constantes, los pasos de la aceptación
' y los botones.
Partial Public Class frm_Principal

    ''' <summary>Código que se muestra cuando la mascota no tiene.</summary>
    Private Const C_SIN_VALOR As String = ""
    ''' <summary>Carpeta de las fotos de las mascotas, junto al programa.</summary>
    Private Const C_DARSENA_ANIMALES As String = "\Animales\"

    Private _disco As String
    Private _proc As String
    Private _languageCode As String

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)
        _dbConnection = conexion
        _connectionHelper = New Utilidades.ConexionBD(conexion)
        _disco = disco
        _proc = proc
        _resizer = tamaño
        _languageCode = idiomaTrad
        _accessRules = New Utilidades.Colorear(conexion, disco, proc, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name + "." + Me.GetType.ToString)
        InitializeComponent()
        _accessRules.ColorearFormulario(Me)
        Dim ancho As Integer = Me.Width, alto As Integer = Me.Height
        _resizer.ObtenerDimensiones(ancho, alto)
        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, True)
        If _languageCode <> "ENG" Then
            _languages = New Utilidades.Idiomas
            _languages.TraducirFormulario(conexion, Me)
        End If
        _canModify = _accessRules.ObtenerRestriccionModificar(Me.Name)
        fm_boton.Visible = False
    End Sub

    ''' <summary>La ficha ya abierta, o una nueva.</summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String) As frm_Principal
        Get
            If _instance Is Nothing OrElse _instance.IsDisposed Then
                _instance = New frm_Principal(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property

    ''' <summary>Tras cargar la mascota no queda nada por aceptar.</summary>
    Private Sub CamposModificados()
        fm_boton.Visible = False
    End Sub

    ''' <summary>Sin mascota que mostrar no se edita nada.</summary>
    Private Sub BloquearControles()
        frHijo.Enabled = False
    End Sub

    ''' <summary>La operación sigue sólo con los campos obligatorios llenos.</summary>
    Private Function ConfirmarOperacion() As Boolean
        Return ValidateRequiredFields()
    End Function

    ''' <summary>Graba la mascota con su código: la da de alta si es nueva, si no la modifica.</summary>
    Private Sub GrabarMascota()
        Dim valores() As Object = {Val(txtcodigo.Text), txtnombre.Text, txtIdentificacion.Text, dpNacimiento.Value.Date, cbEspecie.Text, cbRaza.Text, txtPeso.Text, txtAlzada.Text,
            txtColor.Text, cbSexo.Text, txtTipoPelo.Text, dpFechaAlta.Value.Date, txtAlergias.Text, txtEnfermedades.Text, txtNotas.Text}
        Dim columnas = "obnenor_animal_id, obnenor_nombreAnimal, obnenor_identificacion, obnenor_fechaNacimiento, obnenor_especie, obnenor_raza, obnenor_peso, obnenor_alzada, " &
            "obnenor_color, obnenor_sexo, obnenor_tipoPelo, obnenor_fechaAlta, obnenor_Alergias, obnenor_sufrido, obnenor_notasVarias"
        If _petId <= 0 Then
            _connectionHelper.GrabacionBD("INSERT INTO Mascotas (" & columnas & ") VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", valores)
        Else
            _connectionHelper.GrabacionBD("UPDATE Mascotas SET " & columnas.Replace(",", " = ?,") & " = ? WHERE obnenor_animal_id = ?", valores.Concat({_petId}).ToArray())
        End If
        _petId = CLng(Val(txtcodigo.Text))
        fm_boton.Visible = False
        BotonesCompraVenta(True)
    End Sub

    ''' <summary>Los botones de la ficha (nueva, eliminar, histórico) sólo cuando no hay nada por aceptar.</summary>
    Private Sub BotonesCompraVenta(ByVal activos As Boolean)
        cmdNuevo.Enabled = activos
        cmdEliminar.Enabled = activos
        cmdHistorico.Enabled = activos
    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        _pendingAction = ResourceStrings.ReadString(835)
        _petId = 0
        LimpiarFicha(frHijo)
        frHijo.Enabled = True
        fm_boton.Visible = True
        BotonesCompraVenta(False)
        txtcodigo.Focus()
    End Sub

    ''' <summary>
    ''' Vacía la ficha entera para una mascota nueva: textos, raza y sexo, las fechas (hoy, como carga una mascota sin
    ''' fecha), las fotos y los datos del dueño, en todos los paneles y pestañas.
    ''' </summary>
    Private Sub LimpiarFicha(ByVal contenedor As Control)
        For Each control As Control In contenedor.Controls
            If TypeOf control Is TextBox Then
                control.Text = ""
            ElseIf TypeOf control Is ComboBox Then
                CType(control, ComboBox).SelectedIndex = -1
                control.Text = ""
            ElseIf TypeOf control Is DateTimePicker Then
                CType(control, DateTimePicker).Value = Date.Today
            ElseIf TypeOf control Is PictureBox Then
                CType(control, PictureBox).Image = Nothing
                control.Tag = ""
            End If
            LimpiarFicha(control)
        Next
    End Sub

    ''' <summary>El histórico clínico de la mascota: la historia de 041 (HistorialClinico), con la mascota como paciente.</summary>
    Private Sub cmdHistorico_Click(sender As Object, e As EventArgs) Handles cmdHistorico.Click
        HistorialClinico.frmPrincipal.Instance(_dbConnection, _disco, _proc, _resizer, _languageCode, _petId).Show()
    End Sub

    ''' <summary>
    ''' Pulsar la foto elige una del disco y la pone como foto principal y primera miniatura, con las marcas que pone la
    ''' carga (Tag). Guardarla con la mascota es la orden de grabar, que está entre los textos ocultos (SaveRecord).
    ''' </summary>
    Private Sub picFoto_Click(sender As Object, e As EventArgs) Handles picFoto.Click
        Using dialogo As New OpenFileDialog With {.Filter = "Imágenes|*.jpg;*.jpeg;*.png;*.bmp;*.gif"}
            If dialogo.ShowDialog = DialogResult.OK Then
                picFoto.Load(dialogo.FileName)
                picFoto.Tag = 1
                PetPhoto1.Load(dialogo.FileName)
                PetPhoto1.Tag = dialogo.FileName
            End If
        End Using
    End Sub

    ''' <summary>Label27 no tiene texto ni otro uso en el código: pulsarla no hace nada (como Label1_Click de 029).</summary>
    Private Sub Label27_Click(sender As Object, e As EventArgs) Handles Label27.Click
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        fm_boton.Visible = False
        BotonesCompraVenta(True)
    End Sub

    Private Sub cmdEliminar_Click(sender As Object, e As EventArgs) Handles cmdEliminar.Click
        If _petId > 0 AndAlso MsgBox(lblMensajeEliminar.Text, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _connectionHelper.GrabacionBD("DELETE FROM Mascotas WHERE obnenor_animal_id = ?", _petId)
            _petId = 0
            BloquearControles()
        End If
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

    Private Sub ImagenTitulo_Click(sender As Object, e As EventArgs) Handles ImagenTitulo.Click
        DllLabel.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        DllLabel.Visible = True
    End Sub

End Class
