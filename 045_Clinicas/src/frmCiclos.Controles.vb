' Lo que usa el código de frmCiclos y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan lanzan NotImplementedException (su lógica no está en el repositorio).
Partial Class frmCiclos
    Friend AliasUsuario As Object
    Friend Sub CargardatosGinecologia(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend WithEvents CboMesCiclo As ComboBox
    Friend CedulaClinica As Object
    Friend CedulaUsuario As Object
    Friend CodCiclo As Object
    Friend Colores As Object
    Friend ConeccionCiclos As Utilidades.ConexionBD
    Friend ConeccionParto As Utilidades.ConexionBD
    Friend CorreoClinica As Object
    Friend CurrentConnection As OleDbConnection = A.Conexion
    Friend CurrentConnectionHC As Object
    Friend EsNuevo As Object
    Friend FilaActual As Object
    Friend Sub HabilitarEstudiosClinicos(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend NombreCompletoUsuario As Object
    Friend NroRegCliente As Object
    Friend ObtRutFotosPacientes As Object
    Friend StaffCBOPLANC As Object
    Friend StaffClinica As Object
    Friend WithEvents btnAdd As Button
    Friend WithEvents btnBorrar As Button
    Friend WithEvents btnBuscArchivoEcoM As Button
    Friend WithEvents btnBuscar As Button
    Friend WithEvents btnCONSULTALIENTE As Button
    Friend WithEvents btnCerrar As Button
    Friend WithEvents btnConfRegional As Button
    Friend WithEvents btnGuardar As Button
    Friend cHC As Object
    Friend WithEvents cboAsperma As CheckBox
    Friend WithEvents cboComoSabremosEtapa As CheckBox
    Friend WithEvents cboConcentracion As CheckBox
    Friend WithEvents cboFaltaConcentracion As CheckBox
    Friend WithEvents cboSpermcito As CheckBox
    Friend WithEvents cbo_Especimen As CheckBox
    Friend WithEvents cbox_TRANSFPREEMBRIONDIA5 As CheckBox
    Friend checkFurestablecimiento As Object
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
