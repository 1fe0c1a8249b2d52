' Lo que usa el código de frmTratamiento y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan lanzan NotImplementedException (su lógica no está en el repositorio).
Partial Class frmTratamiento
    Friend Sub AccionLanzarDesdePrograma(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend BD As Object
    Friend Sub CargarPaciente(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Function ComprobarDatos(ParamArray argumentos As Object()) As Object
        Throw New NotImplementedException()
    End Function
    Friend Sub InitializeComponent(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend NCn As OleDbConnection = A.Conexion
    Friend NCodEmpresa As Object
    Friend NCodPaciente As Object
    Friend NIdPaciente As Object
    Friend NTratamiento As Object
    Friend NomPaciente As Object
    Friend ObtenerColor_Foco As Object
    Friend ObtenercolorTextBox As Object
    Friend Sub PosicionarFormulario(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Sub activarFuente(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend bCargando As Object
    Friend WithEvents btnCargar As Button
    Friend WithEvents btnNewTrat As Button
    Friend WithEvents btnNuevoTrat As Button
    Friend cBD As Object
    Friend cBuscaPacientes As Object
    Friend cDBMan As Object
    Friend cDatosPaciente As Object
    Friend WithEvents cFechaT1 As DateTimePicker
    Friend WithEvents cFechaT2 As DateTimePicker
    Friend WithEvents cGrid_Lineas_Presupuesto As DataGridView
    Friend WithEvents cGrid_Lista_Presupuestos As DataGridView
    Friend cModificarTratamiento As Object
    Friend WithEvents cNuevoTratamiento As Button
    Friend cNumHistoria As Object
    Friend cPanelPagosPacientes As Object
    Friend Sub cPanelPagosPacientes_Click(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend WithEvents cTagT126 As CheckBox
    Friend WithEvents cTagT21 As CheckBox
    Friend WithEvents cTagT3 As CheckBox
    Friend WithEvents cTagT4 As CheckBox
    Friend WithEvents cTextoT1 As TextBox
    Friend cUnTratamiento As Object
    Friend Sub cargarTratamiento2Medicamento(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Function cargarTratamientos(ParamArray argumentos As Object()) As Object
        Throw New NotImplementedException()
    End Function
    Friend cidUsuario As Object
    Friend Sub conectarBD(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend WithEvents dgvMedicamentos As DataGridView
    Friend fClinica As Object
    Friend gAltoPantalla As Object
    Friend gAnchoPantalla As Object
    Friend gCodProvincia As Object
    Friend gColorFrameBorde As Object
    Friend gEmpresa As Object
    Friend gPantalla As Object
    Friend gPassword As Object
    Friend gPathAnexoServidor As Object
    Friend gRedimensionar As Object
    Friend gSeparador As Object
    Friend gUsuario As Object
    Friend idMedicamento As Object
    Friend WithEvents pnlMedicamento As Panel
    Friend WithEvents pnlPrincipal As Panel
    Friend WithEvents rEurosT As RadioButton
    Friend WithEvents rPorcenT As RadioButton
    Friend rutaConexion As OleDbConnection = A.Conexion
    Friend rutaConexionDBMan As OleDbConnection = A.Conexion
    Friend rutaConexionWin As OleDbConnection = A.Conexion
    Friend sClinica As Object
    Friend servidorBD As Object
    Friend tAviso_Busqueda As Object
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
