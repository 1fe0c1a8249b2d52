' Lo que usa el código de frmAnalisisECorporal y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan lanzan NotImplementedException (su lógica no está en el repositorio).
Partial Class frmAnalisisECorporal
    Friend Sub CargarDatos(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Sub CargarDatosdeClientenew(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Sub CargardatosdeClienteActivo(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend ConDatos As Object
    Friend ConDatosClientes As Object
    Friend IdCliente As Object
    Friend Sub InicializarGlobales(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Sub IniciarPulsaciones(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Sub NoBorrarCampos(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Pos As Object
    Friend Tabla As Object
    Friend b_Nuevo As Boolean
    Friend WithEvents c0f9b39c4c980d49e7a5745fd8e66316d As Button
    Friend Sub c326652d3e279a040c683d9db4e387217(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Sub c57583c60e14f939520ad06edd3940582(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend c_dieta_equilibrada As Object
    Friend c_emetabolica As Object
    Friend c_explicadouso As Object
    Friend c_faC As Object
    Friend c_fap As Object
    Friend c_fechaviista As Object
    Friend c_msaturada As Object
    Friend c_msubcutanea As Object
    Friend c_pfecha As Object
    Friend c_pgramos As Object
    Friend c_sarcopenica As Object
    Friend c_tcortas As Object
    Friend c_tlargas As Object
    Friend WithEvents ck_aceite As CheckBox
    Friend WithEvents ck_bocadillo As CheckBox
    Friend WithEvents ck_fruta As CheckBox
    Friend WithEvents ck_picar As CheckBox
    Friend WithEvents ck_platoh As CheckBox
    Friend WithEvents ck_platoproteina As CheckBox
    Friend WithEvents ck_platosf As CheckBox
    Friend WithEvents cmdArterial As Button
    Friend WithEvents cmdCaderaCintura As Button
    Friend WithEvents cmdCintura As Button
    Friend WithEvents cmdClienteNuevo As Button
    Friend WithEvents cmdGrasa As Button
    Friend WithEvents cmdIMC As Button
    Friend cn_trans As Object
    Friend dataAdapter As Object
    Friend Sub gCargardatosAplicacion(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend gc_CodigoGrupo As Object
    Friend gc_CodigoUsuario As Object
    Friend gc_ColorBotones As Object
    Friend gc_ColorLetraFicha As Object
    Friend gc_Conexion As OleDbConnection = A.Conexion
    Friend Sub iniciarControles(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend m_Alto As Object
    Friend m_Ancho As Object
    Friend mg_Redimensionar As Object
    Friend WithEvents pnlArterial As Panel
    Friend WithEvents pnlCaderaM As Panel
    Friend WithEvents pnlCintaM As Panel
    Friend WithEvents pnlGrasa As Panel
    Friend WithEvents pnlImc As Panel
    Friend WithEvents pnlTactil As Panel
    Friend WithEvents txtPeso As TextBox
    Friend WithEvents txt_altura_silla As TextBox
    Friend WithEvents txt_bd As TextBox
    Friend WithEvents txt_bi As TextBox
    Friend WithEvents txt_cc As TextBox
    Friend WithEvents txt_cex As TextBox
    Friend WithEvents txt_ci As TextBox
    Friend WithEvents txt_cp As TextBox
    Friend WithEvents txt_edad_metabolica_exacta As TextBox
    Friend WithEvents txt_gd As TextBox
    Friend WithEvents txt_gi As TextBox
    Friend WithEvents txt_global As TextBox
    Friend WithEvents txt_grasa_visceral As TextBox
    Friend WithEvents txt_imc As TextBox
    Friend WithEvents txt_pgrasa As TextBox
    Friend WithEvents txt_ph As TextBox
    Friend WithEvents txt_pmuscular As TextBox
    Friend WithEvents txt_ppantorrilla As TextBox
    Friend WithEvents txt_ppierna As TextBox
    Friend WithEvents txt_t_mes_agua As TextBox
    Friend WithEvents txt_t_mes_min As TextBox
    Friend WithEvents txt_t_mes_pro As TextBox
    Friend WithEvents txt_tbasal As TextBox
    Friend WithEvents txt_tmes As TextBox
    Friend WithEvents txt_valc As TextBox
    Friend WithEvents txt_vfat As TextBox
    Friend WithEvents txtgv As TextBox
    Friend WithEvents txtpamd As TextBox
    Friend WithEvents txtpams As TextBox
    Friend WithEvents txtpasd As TextBox
    Friend WithEvents txtpasi As TextBox
    Friend WithEvents txttalla As TextBox
    Friend usoColores As Object
End Class
