' Lo que usa el código de frmSeguimientoFotografico y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan, escritos desde sus llamadas.
Partial Class frmSeguimientoFotografico
    Friend WithEvents AddFoto As Button
    Friend WithEvents Button9 As Button
    ''' <summary>Las medidas de los botones las pone el diseño sencillo (Diseno): no queda nada que calcular.</summary>
    Friend Sub CalculaTamañoBoton()
    End Sub
    Friend ClienteActual As Object
    Friend Id_Paciente_En_Proceso As Object
    ''' <summary>
    ''' Los parámetros con que la abre el menú: su cliente (-1: ninguno) es el paciente en proceso, la búsqueda de
    ''' clientes separa el código del nombre con "·", y las fotos se graban en la conexión del menú.
    ''' </summary>
    Friend Sub LeerParametro()
        ClienteActual = A.codcliente
        Id_Paciente_En_Proceso = A.codcliente
        SepCriterios = "·"
        objConexion = New Utilidades.ConexionBD(conn_access)
    End Sub
    ''' <summary>El nombre del paciente elegido (tabla Cliente, la de la búsqueda) en la etiqueta de la cabecera, y sus fotos (Fotos) en la rejilla.</summary>
    Friend Sub LeerUsuario(bd As Utilidades.ConexionBD, foto As PictureBox, nombre As Label)
        Dim r = bd.ConsultaBD_DataTableReader("SELECT Nombre, ApellidoPaterno FROM Cliente WHERE codigo = ?", ClienteActual)
        If r.Read Then nombre.Text = Trim(r("Nombre") & " " & r("ApellidoPaterno"))
        r.Close()
        Id_Paciente_En_Proceso = ClienteActual
        CargarDGV()
    End Sub
    ''' <summary>La ventana no tiene listas desplegables que llenar: sólo las fotos, que carga CargarFotos.</summary>
    Friend Sub LlenarCombos(bd As Utilidades.ConexionBD)
    End Sub
    ''' <summary>Muestra el panel por encima de los demás.</summary>
    Friend Sub MuestraPanelW(panel As Control)
        panel.Visible = True
        panel.BringToFront()
    End Sub
    Friend NOMBRE_BD As Object
    Friend NOM_BD_SQL As Object
    Friend Nom_Bd_Access As Object
    Friend SepCriterios As Object
    Friend WithEvents btn_Close As Button
    Friend WithEvents btn_Save As Button
    Friend WithEvents btn_View As Button
    Friend WithEvents btn_edit As Button
    Friend WithEvents btn_img As Button
    Friend WithEvents btn_new As Button
    Friend WithEvents btn_save2 As Button
    ''' <summary>Sin diseñador: crea los controles declarados (Diseno) y los traduce al idioma del menú.</summary>
    Friend Sub cambiodeIdioma()
        CrearControles(Me)
        A.CambiarIdioma(Me)
    End Sub
    Friend WithEvents cmdAddFoto As Button
    Friend WithEvents cmdClientes As Button
    Friend WithEvents cmdConfRegional As Button
    Friend WithEvents cmdDelFoto As Button
    Friend WithEvents cmdVerDocumento As Button
    Friend conn_access As OleDbConnection = A.Conexion
    Friend gColorBordeBotonesF As Object
    Friend gColorBotonesF As Object
    Friend gConexion As OleDbConnection = A.Conexion
    Friend gEstilosBotonCerrar As Object = A.Carpeta
    Friend gRX As Object
    Friend gRY As Object
    Friend glanguage As Object = A.Disco
    Friend gseparadorMVC As Object = " "
    ''' <summary>La ventana, ya a su tamaño, en el centro de la pantalla.</summary>
    Friend Sub mposicionarme(formulario As Form)
        formulario.StartPosition = FormStartPosition.CenterScreen
    End Sub
    Friend objConn As Object
    Friend objRedimensionar As Utilidades.Redimensionar = A.Tamaño
    Friend servidor_DB As Object
    Friend txt_passw As Object
End Class
