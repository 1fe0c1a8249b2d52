' Lo que usa el código de frmCiclos y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan, escritos desde sus llamadas.
Partial Class frmCiclos
    Friend AliasUsuario As Object
    ''' <summary>Sin diseñador: crea los controles declarados (Diseno) antes de que la carga los rellene.</summary>
    Friend Sub New()
        CrearControles(Me)
        Colores = New Utilidades.Colorear(A.Conexion, A.Disco, A.Carpeta, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & " " & Me.GetType.ToString)
        Colores.ColorearFormulario(Me)
    End Sub

    ''' <summary>
    ''' Los datos ginecológicos salen de la fila del ciclo, que CargaHC lee después: antes se desmarcan las casillas de
    ''' las que la fila sólo marca una, para que no quede marcada la del ciclo anterior.
    ''' </summary>
    Friend Sub CargardatosGinecologia()
        cboAsperma.Checked = False
        cboSpermcito.Checked = False
        cboConcentracion.Checked = False
        cboFaltaConcentracion.Checked = False
    End Sub

    ''' <summary>Los estudios del ciclo sólo se pueden tocar con un paciente cargado.</summary>
    Friend Sub HabilitarEstudiosClinicos(contenedor As Control)
        contenedor.Enabled = NroRegCliente > -1
    End Sub
    Friend WithEvents CboMesCiclo As ComboBox
    Friend CedulaClinica As Object
    Friend CedulaUsuario As Object
    Friend WithEvents CodCiclo As TextBox
    Friend Colores As Utilidades.Colorear
    Friend ConeccionCiclos As Utilidades.ConexionBD
    Friend ConeccionParto As Utilidades.ConexionBD
    Friend CorreoClinica As Object
    Friend CurrentConnection As OleDbConnection = A.Conexion
    Friend CurrentConnectionHC As OleDbConnection = A.Conexion
    Friend EsNuevo As Object
    Friend FilaActual As Object
    Friend NombreCompletoUsuario As Object
    Friend NroRegCliente As Object = A.codcliente
    Friend ObtRutFotosPacientes As Object
    Friend WithEvents StaffCBOPLANC As CheckBox
    Friend StaffClinica As Object
    Friend WithEvents btnAdd As Button
    Friend WithEvents btnBorrar As Button
    Friend WithEvents btnBuscArchivoEcoM As Button
    Friend WithEvents btnBuscar As Button
    Friend WithEvents btnCONSULTALIENTE As Button
    Friend WithEvents btnCerrar As Button
    Friend WithEvents btnConfRegional As Button
    Friend WithEvents btnGuardar As Button
    Friend cHC As New DatosClinica
    Friend WithEvents cboAsperma As CheckBox
    Friend WithEvents cboComoSabremosEtapa As CheckBox
    Friend WithEvents cboConcentracion As CheckBox
    Friend WithEvents cboFaltaConcentracion As CheckBox
    Friend WithEvents cboSpermcito As CheckBox
    Friend WithEvents cbo_Especimen As CheckBox
    Friend WithEvents cbox_TRANSFPREEMBRIONDIA5 As CheckBox
    Friend WithEvents checkFurestablecimiento As CheckBox
    Friend WithEvents chk_CONGELOEMBR As CheckBox
    Friend WithEvents chk_CONGELOMAS3EMBRI As CheckBox
    Friend WithEvents chk_CONGELOMENOS3EMBRI As CheckBox
    Friend WithEvents chk_CicloCancelado As CheckBox
    Friend WithEvents chk_ERAPRIMIGESTATransf As CheckBox
    Friend WithEvents chk_ESTUDIOECOGRAFIC As CheckBox
    Friend WithEvents chk_FUEUNICOEMBR As CheckBox
    Friend WithEvents chk_FUEUNICOEMBRVIABLE As CheckBox
    Friend WithEvents chk_PrimerCiclo As CheckBox
    Friend WithEvents chk_SEINDICORECEPCIONHCG As CheckBox
    Friend WithEvents chk_SINDIFCONCEPCION As CheckBox
    Friend WithEvents chk_TRANSFDELEMBRCONGELADOS As CheckBox
    Friend WithEvents chk_TRANSFEMBRIONFUE10CELULAS As CheckBox
    Friend WithEvents chk_TRANSFERENCIAPREEMBRIONDIA3 As CheckBox
    Friend WithEvents chk_unICambioDeUT As CheckBox
    Friend daCiclos As Object
    Friend dtCiclos As Object
    Friend WithEvents dtpFECHCONSULT As DateTimePicker
    Friend WithEvents dtpFechCiclo As DateTimePicker
    Friend hayDocInclidosHC As Object
    Friend WithEvents lblLIDlistaCiclo As Label
    Friend WithEvents lblNumeroDeCiclosRegistrados As Label
    Friend WithEvents lblTOTALLISTACiclo As Label
    Friend WithEvents pnBotonesNavegacion As Panel
    Friend WithEvents scMain As SplitContainer
    Friend WithEvents txtCICLOSANT As TextBox
    Friend WithEvents txtCodPreinscrip As TextBox
    Friend WithEvents txtFECHACITA As TextBox
    Friend WithEvents txtFECHENVIOPLAN As TextBox
    Friend WithEvents txtFechaEmbarazo As TextBox
    Friend WithEvents txtFechasEmbAbortados As TextBox
    Friend WithEvents txtHoraCita As TextBox
    Friend WithEvents txtMetodoPlan As TextBox
    Friend WithEvents txtNumCITA As TextBox
    Friend WithEvents txtNumPreinscrip As TextBox
    Friend WithEvents txtObservCiclo As TextBox
    Friend WithEvents txtRutaArchivoEcoMarcar As TextBox
    Friend WithEvents txtTRATAMIENTOPLAN As TextBox
End Class
