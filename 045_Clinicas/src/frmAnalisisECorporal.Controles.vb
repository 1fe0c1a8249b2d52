' Lo que usa el código de frmAnalisisECorporal y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan, escritos desde sus llamadas.
Partial Class frmAnalisisECorporal
    ''' <summary>
    ''' Los análisis del cliente (tabla analisi, por idcliente) con su adaptador, para navegarlos y grabar uno nuevo:
    ''' la ficha queda en el análisis nuevo, que toma el número siguiente (cn_trans.Exploracion) y el cliente.
    ''' </summary>
    Friend Sub CargarDatos()
        dataAdapter = New OleDbDataAdapter("SELECT * FROM analisi WHERE idcliente = " & CLng(IdCliente) & " ORDER BY idanalisi", gc_Conexion)
        dataAdapter.InsertCommand = New OleDbCommandBuilder(dataAdapter).GetInsertCommand(True)
        Tabla = New DataTable
        dataAdapter.Fill(Tabla)
        Tabla.Columns("idcliente").DefaultValue = IdCliente
        ce299da6457576f393d6a9bdc6de511cb = Tabla
        Pos = Tabla.Rows.Count
        cae550307ecad5e5e327fab9387e2d41d = Pos
        b_Nuevo = True
        c48020013e014ddd232a2a984177fcf7c.Visible = Pos > 0
        c44e6800efec987991e5913bbed9b867f.Visible = False
        Dim r = cn_trans.ConsultaBD_DataTableReader("SELECT MAX(idanalisi) FROM analisi")
        cn_trans.Exploracion = If(r.Read AndAlso Not IsDBNull(r(0)), CLng(r(0)) + 1, 1)
        r.Close()
    End Sub

    ''' <summary>Sin cliente elegido: la ficha de un análisis nuevo, vacía y sin cliente, hasta que se busque uno.</summary>
    Friend Sub CargarDatosdeClientenew(sender As Object, e As EventArgs)
        lblNomCliente.Text = ""
        b_Nuevo = True
    End Sub

    ''' <summary>El nombre del cliente elegido (tabla Cliente) y sus análisis.</summary>
    Friend Sub CargardatosdeClienteActivo()
        Dim r = New Utilidades.ConexionBD(gc_Conexion).ConsultaBD_DataTableReader("SELECT Nombre, ApellidoPaterno FROM Cliente WHERE codigo = ?", IdCliente)
        If r.Read Then lblNomCliente.Text = Trim(r("Nombre") & " " & r("ApellidoPaterno"))
        r.Close()
        CargarDatos()
    End Sub
    Friend ConDatos As Object
    Friend ConDatosClientes As Object
    Friend IdCliente As Object
    ''' <summary>Los globales de la ficha, del contexto del menú (A).</summary>
    Friend Sub InicializarGlobales()
        gc_Conexion = A.Conexion
        gc_CodigoUsuario = A.Disco
        gc_CodigoGrupo = A.Carpeta
        mg_Redimensionar = A.Tamaño
        IdCliente = A.codcliente
        cn_trans = New ConexionExploracion(gc_Conexion)
    End Sub
    ''' <summary>El panel táctil de pulsaciones queda a la vista desde el principio.</summary>
    Friend Sub IniciarPulsaciones(panel As Control)
        panel.Visible = True
    End Sub
    ''' <summary>La ficha empieza sin la confirmación de borrado (lblBorrar): nada se borra hasta que se pida.</summary>
    Friend Sub NoBorrarCampos(formulario As Form)
        lblBorrar.Visible = False
    End Sub
    Friend Pos As Integer
    Friend Tabla As DataTable
    Friend b_Nuevo As Boolean
    Friend WithEvents c0f9b39c4c980d49e7a5745fd8e66316d As Button
    ''' <summary>Muestra el análisis de la posición actual: cada columna que guardardatos graba vuelve a su control.</summary>
    Friend Sub c326652d3e279a040c683d9db4e387217()
        Pos = cae550307ecad5e5e327fab9387e2d41d
        b_Nuevo = False
        Dim fila As DataRow = Tabla.Rows(Pos)
        cn_trans.Exploracion = fila("idanalisi")
        For Each par In New Dictionary(Of String, TextBox) From {
                {"peso", txtPeso}, {"talla", txttalla}, {"IMC", txt_imc}, {"PG", txt_pgrasa}, {"GV", txtgv}, {"PAMD", txtpamd},
                {"pams", txtpams}, {"PASI", txtpasi}, {"pasd", txtpasd}, {"gd", txt_gd}, {"gi", txt_gi}, {"bd", txt_bd}, {"bi", txt_bi},
                {"ppantorrilla", txt_ppantorrilla}, {"cc", txt_cc}, {"cex", txt_cex}, {"cp", txt_cp}, {"ci", txt_ci}, {"global", txt_global},
                {"TBP", txt_tbasal}, {"vfat", txt_vfat}, {"ph", txt_ph}, {"ppierna", txt_ppierna}, {"valc", txt_valc},
                {"pmuscular", txt_pmuscular}, {"altura_silla", txt_altura_silla}, {"t_mes", txt_tmes}, {"t_m_agua", txt_t_mes_agua},
                {"t_m_proteinas", txt_t_mes_pro}, {"t_m_minerales", txt_t_mes_min}, {"edad_metabolica_exacta", txt_edad_metabolica_exacta},
                {"grasa_visceral", txt_grasa_visceral}, {"fecha_visita", c_fechaviista}, {"t_corta", c_tcortas}, {"t_larga", c_tlargas}}
            par.Value.Text = If(IsDBNull(fila(par.Key)), "", fila(par.Key).ToString)
        Next
        For Each par In New Dictionary(Of String, CheckBox) From {
                {"dieta_equilibrada", c_dieta_equilibrada}, {"explicado_uso", c_explicadouso}, {"ck_platoh", ck_platoh}, {"ck_platosf", ck_platosf},
                {"ck_platoproteina", ck_platoproteina}, {"ck_fruta", ck_fruta}, {"ck_picar", ck_picar}, {"ck_bocadillo", ck_bocadillo},
                {"ck_aceite", ck_aceite}, {"ck_pfecha", c_pfecha}, {"ck_pgramos", c_pgramos}, {"fa_proteinas", c_fap}, {"fa_cabohidratos", c_faC},
                {"e_metabolica", c_emetabolica}, {"m_adiposa", c_msaturada}, {"sarcopenica", c_sarcopenica}, {"m_subcutanea", c_msubcutanea}}
            par.Value.Checked = Not IsDBNull(fila(par.Key)) AndAlso CBool(fila(par.Key))
        Next
        cd3f784a4a28a3565cfdd9d282043c293.Text = Pos + 1 & " / " & Tabla.Rows.Count
        cd3f784a4a28a3565cfdd9d282043c293.Visible = True
    End Sub
    ''' <summary>Buscar cliente: el elegido en la búsqueda ("código·nombre") pasa a ser el de la ficha.</summary>
    Friend Sub c57583c60e14f939520ad06edd3940582(sender As Object, e As EventArgs) Handles ca1f06399dc66a66f5ffda3ac668b6a5c.Click
        Dim elegido As String = New Buscar.Clientes().Buscar(gc_Conexion)
        If Val(elegido) > 0 Then
            IdCliente = CLng(Val(elegido))
            A.codcliente = IdCliente
            CargardatosdeClienteActivo()
        End If
    End Sub

    ''' <summary>Aceptar graba el análisis de la ficha.</summary>
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        guardardatos()
        CargarDatos()
    End Sub
    Friend WithEvents c_dieta_equilibrada As CheckBox
    Friend WithEvents c_emetabolica As CheckBox
    Friend WithEvents c_explicadouso As CheckBox
    Friend WithEvents c_faC As CheckBox
    Friend WithEvents c_fap As CheckBox
    Friend WithEvents c_fechaviista As TextBox
    Friend WithEvents c_msaturada As CheckBox
    Friend WithEvents c_msubcutanea As CheckBox
    Friend WithEvents c_pfecha As CheckBox
    Friend WithEvents c_pgramos As CheckBox
    Friend WithEvents c_sarcopenica As CheckBox
    Friend WithEvents c_tcortas As TextBox
    Friend WithEvents c_tlargas As TextBox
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
    Friend cn_trans As ConexionExploracion
    Friend dataAdapter As OleDbDataAdapter
    ''' <summary>Los datos de la aplicación que usa la ficha: su esquema de colores.</summary>
    Friend Sub gCargardatosAplicacion(cnn As Utilidades.ConexionBD)
        usoColores = mcolorear
    End Sub
    Friend gc_CodigoGrupo As Object
    Friend gc_CodigoUsuario As Object
    Friend gc_ColorBotones As Object
    Friend gc_ColorLetraFicha As Object
    Friend gc_Conexion As OleDbConnection = A.Conexion
    ''' <summary>Sin diseñador: crea los controles declarados (Diseno).</summary>
    Friend Sub iniciarControles()
        CrearControles(Me)
    End Sub
    Friend m_Alto As Object
    Friend m_Ancho As Object
    Friend mg_Redimensionar As Utilidades.Redimensionar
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
    Friend usoColores As Utilidades.Colorear
End Class

''' <summary>La conexión con que frmAnalisisECorporal graba: lleva el número del análisis (exploración) en curso.</summary>
Public Class ConexionExploracion
    Inherits Utilidades.ConexionBD
    Public Property Exploracion As Long

    Public Sub New(conexion As OleDbConnection)
        MyBase.New(conexion)
    End Sub
End Class
