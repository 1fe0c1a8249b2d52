' Lo que usa el código de frmTratamiento y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan, escritos desde sus llamadas.
Partial Class frmTratamiento
    ''' <summary>
    ''' Lanzada desde el programa (el menú): el paciente es el cliente elegido en el menú (-1: ninguno) y la clínica
    ''' la única de la base; la conexión de la clínica graba y consulta los tratamientos.
    ''' </summary>
    Friend Sub AccionLanzarDesdePrograma()
        NCodPaciente = A.codcliente
        sClinica = 1
        fClinica = New Utilidades.ConexionBD(NCn)
        oBase = fClinica
        cidUsuario = 0
    End Sub
    Friend BD As Object
    ''' <summary>El nombre del paciente (tabla Cliente) en su etiqueta y su código como número de historia.</summary>
    Friend Sub CargarPaciente(bd As Utilidades.ConexionBD, nombre As Label, historia As TextBox)
        Dim r = bd.ConsultaBD_DataTableReader("SELECT Nombre, ApellidoPaterno FROM Cliente WHERE codigo = ?", NCodPaciente)
        If r.Read Then
            NomPaciente = Trim(r("Nombre") & " " & r("ApellidoPaterno"))
            nombre.Text = NomPaciente
            historia.Text = NCodPaciente
        End If
        r.Close()
    End Sub

    ''' <summary>Un presupuesto se graba con un paciente elegido y al menos una línea.</summary>
    Friend Function ComprobarDatos() As Boolean
        Return NCodPaciente > -1 AndAlso cGrid_Lineas_Presupuesto.Rows.Count > 0
    End Function

    ''' <summary>Sin diseñador: los controles declarados (Diseno) y las columnas de las líneas del presupuesto y de las actuaciones.</summary>
    Friend Sub InitializeComponent()
        CrearControles(Me)
        cGrid_Lineas_Presupuesto.AllowUserToAddRows = False
        cGrid_Lineas_Presupuesto.Columns.Add("titppto", "titppto")
        cGrid_Lineas_Presupuesto.Columns.Add("titPrecio", "titPrecio")
        cGrid_Lineas_Presupuesto.Columns.Add("titID", "titID")
        DgvTratamientos.AllowUserToAddRows = False
        DgvTratamientos.Columns.Add("ID", "ID")
        DgvTratamientos.Columns.Add("Tratamiento", "Tratamiento")
    End Sub
    Friend NCn As OleDbConnection = A.Conexion
    Friend NCodEmpresa As Object
    Friend NCodPaciente As Object
    Friend NIdPaciente As Object
    Friend NTratamiento As Object
    Friend NomPaciente As Object
    Friend ObtenerColor_Foco As Object
    Friend ObtenercolorTextBox As Object
    ''' <summary>La ventana, ya a su tamaño, en el centro de la pantalla.</summary>
    Friend Sub PosicionarFormulario(formulario As Form)
        formulario.StartPosition = FormStartPosition.CenterScreen
    End Sub

    ''' <summary>La letra del panel con el color de letra del esquema de colores.</summary>
    Friend Sub activarFuente(panel As Control)
        panel.ForeColor = gColorLetra
    End Sub
    Friend bCargando As Object
    Friend WithEvents btnCargar As Button
    Friend WithEvents btnNewTrat As Button
    Friend WithEvents btnNuevoTrat As Button
    Friend cBD As Object
    Friend WithEvents cBuscaPacientes As Button
    Friend cDBMan As Object
    Friend WithEvents cDatosPaciente As Label
    Friend WithEvents cFechaT1 As DateTimePicker
    Friend WithEvents cFechaT2 As DateTimePicker
    Friend WithEvents cGrid_Lineas_Presupuesto As DataGridView
    Friend WithEvents cGrid_Lista_Presupuestos As DataGridView
    Friend WithEvents cModificarTratamiento As Button
    Friend WithEvents cNuevoTratamiento As Button
    Friend WithEvents cNumHistoria As TextBox
    Friend WithEvents cPanelPagosPacientes As Button
    ''' <summary>Vuelve a la lista de presupuestos del paciente, leída de nuevo.</summary>
    Friend Sub cPanelPagosPacientes_Click(sender As Object, e As EventArgs)
        tPanelUnTratamiento.Visible = False
        tPanelListaTratamientos.Visible = True
        CargarListaTratamientos()
    End Sub
    Friend WithEvents cTagT126 As CheckBox
    Friend WithEvents cTagT21 As CheckBox
    Friend WithEvents cTagT3 As CheckBox
    Friend WithEvents cTagT4 As CheckBox
    Friend WithEvents cTextoT1 As TextBox
    Friend WithEvents cUnTratamiento As Button
    ''' <summary>Los tratamientos del paciente con el medicamento idMedicamento, en la rejilla de medicamentos.</summary>
    Friend Sub cargarTratamiento2Medicamento()
        cargarTratamientos(btnCargar, Nothing)
        dgvMedicamentos.Visible = True
    End Sub

    ''' <summary>Los presupuestos del paciente del menú; sin paciente se busca uno.</summary>
    Friend Sub cargarTratamientos(sender As Object, e As EventArgs)
        If NCodPaciente > -1 Then
            cCargaPaciente()
        Else
            cBuscaPacientes_Click(cBuscaPacientes, Nothing)
        End If
    End Sub
    Friend cidUsuario As Object
    ''' <summary>Abre la conexión de la clínica si está cerrada.</summary>
    Friend Sub conectarBD(bd As Utilidades.ConexionBD)
        If NCn.State <> ConnectionState.Open Then NCn.Open()
    End Sub
    Friend WithEvents dgvMedicamentos As DataGridView
    Friend fClinica As Utilidades.ConexionBD
    Friend gAltoPantalla As Object
    Friend gAnchoPantalla As Object
    Friend gCodProvincia As Object = A.Disco
    Friend gColorFrameBorde As Object
    Friend gEmpresa As Object
    Friend gPantalla As Object = A.Carpeta
    Friend gPassword As Object
    Friend gPathAnexoServidor As OleDbConnection = A.Conexion
    Friend gRedimensionar As Utilidades.Redimensionar = A.Tamaño
    Friend gSeparador As Object = " "
    Friend gUsuario As Object
    Friend idMedicamento As Object = -1
    Friend WithEvents pnlMedicamento As Panel
    Friend WithEvents pnlPrincipal As Panel
    Friend WithEvents rEurosT As RadioButton
    Friend WithEvents rPorcenT As RadioButton
    Friend rutaConexion As OleDbConnection = A.Conexion
    Friend rutaConexionDBMan As OleDbConnection = A.Conexion
    Friend rutaConexionWin As String
    Friend sClinica As Object
    Friend servidorBD As Object
    Friend WithEvents tAviso_Busqueda As Label
    Friend WithEvents tPanelListaTratamientos As Panel
    Friend WithEvents tPanelModificaciones As Panel
    Friend WithEvents tPanelSwitchNuevoPpto As Panel
    Friend WithEvents tPanelTratamientos As Panel
    Friend WithEvents tPanelUnTratamiento As Panel
    Friend WithEvents tTexto1 As TextBox
    Friend WithEvents tTexto3 As TextBox
    Friend WithEvents tTexto4 As TextBox
    Friend WithEvents tTexto5 As TextBox
    Friend WithEvents tTexto6 As TextBox
    Friend WithEvents tTextoMult1 As TextBox
    Friend tipoBBDD As Object
End Class
