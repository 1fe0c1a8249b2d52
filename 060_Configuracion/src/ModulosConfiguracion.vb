' Piezas que los ficheros de 060 usan.

Partial Public Class frm_Principal
    ' Controles que el diseño crea con estos nombres y que no se declaran en ningún fichero.
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents ChkPedirEmpleado As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Lb_color1 As System.Windows.Forms.Label
    Friend WithEvents bt_cerrar As System.Windows.Forms.Button
    Friend WithEvents bt_salir_balanza As System.Windows.Forms.Button
    Friend WithEvents cb_balanza As System.Windows.Forms.Button
    Friend WithEvents chkActivarFiltroTerminal As System.Windows.Forms.CheckBox
    Friend WithEvents chkCajaDiaria As System.Windows.Forms.CheckBox
    Friend WithEvents chkContraseñas As System.Windows.Forms.CheckBox
    Friend WithEvents chkDobleNumeracion As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrivacidad As System.Windows.Forms.CheckBox
    Friend WithEvents chkSqlServer As System.Windows.Forms.CheckBox
    Friend WithEvents chkVariosPrecios As System.Windows.Forms.CheckBox
    Friend WithEvents cmdAceptarEliminarDatosPrueba As System.Windows.Forms.Button
    Friend WithEvents cmdAceptarHorario As System.Windows.Forms.Button
    Friend WithEvents cmdAceptarSqlServer As System.Windows.Forms.Button
    Friend WithEvents cmdCancelarEliminarDatosPrueba As System.Windows.Forms.Button
    Friend WithEvents cmdCancelarHorario As System.Windows.Forms.Button
    Friend WithEvents cmdConfCajetin As System.Windows.Forms.Button
    Friend WithEvents cmdConfigVisor As System.Windows.Forms.Button
    Friend WithEvents cmdContratro As System.Windows.Forms.Button
    Friend WithEvents cmdEtiqueta As System.Windows.Forms.Button
    Friend WithEvents cmdIdiomas As System.Windows.Forms.Button
    Friend WithEvents cmdImgDefecto As System.Windows.Forms.Button
    Friend WithEvents cmdImpresoras As System.Windows.Forms.Button
    Friend WithEvents cmdIncidencias As System.Windows.Forms.Button
    Friend WithEvents cmdNoImagen As System.Windows.Forms.Button
    Friend WithEvents cmdPWDireccion As System.Windows.Forms.Button
    Friend WithEvents cmdPermisos As System.Windows.Forms.Button
    Friend WithEvents cmdPrecios As System.Windows.Forms.Button
    Friend WithEvents cmdRetiradas As System.Windows.Forms.Button
    Friend WithEvents cmdTicket As System.Windows.Forms.Button
    Friend WithEvents cmd_Generales As System.Windows.Forms.Button
    Friend WithEvents frEliminarDatosPrueba As System.Windows.Forms.Panel
    Friend WithEvents frHorario As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH2 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH3 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH4 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH5 As System.Windows.Forms.Panel
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_balanza As System.Windows.Forms.Panel
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents lblServidorSqlServer As System.Windows.Forms.Label
    Friend WithEvents lblTapaFacturas As System.Windows.Forms.Label
    Friend WithEvents txtBoletaInicial As System.Windows.Forms.TextBox
    Friend WithEvents txtCIF As System.Windows.Forms.TextBox
    Friend WithEvents txtCP As System.Windows.Forms.TextBox
    Friend WithEvents txtDesde As System.Windows.Forms.ComboBox
    Friend WithEvents txtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtHasta As System.Windows.Forms.ComboBox
    Friend WithEvents txtNumFacInicial As System.Windows.Forms.TextBox
    Friend WithEvents txtPoblacion As System.Windows.Forms.TextBox
    Friend WithEvents txtProvincia As System.Windows.Forms.TextBox
    Friend WithEvents txtServidorSqlServer As System.Windows.Forms.TextBox
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents txtUltBoleta As System.Windows.Forms.TextBox
    Friend WithEvents txtUltimoNum As System.Windows.Forms.TextBox
    Friend WithEvents txt_color1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_color2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_color3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_color4 As System.Windows.Forms.TextBox
    Friend WithEvents txt_color5 As System.Windows.Forms.TextBox
    Friend WithEvents txt_color6 As System.Windows.Forms.TextBox
    Friend WithEvents txt_color7 As System.Windows.Forms.TextBox
    Friend WithEvents txt_color8 As System.Windows.Forms.TextBox
    Friend WithEvents txtnombre As System.Windows.Forms.TextBox
End Class

' Las consultas y nombres de la configuración general que los Imports sitúan en ModCargarConfiguracion,
' ModVariables y ClasesParametros.
Public Module ModCargarConfiguracion
    ' Datos de la empresa y del modo de facturación (una fila).
    Public Const C_CargaConfiguracion As String = "SELECT * FROM ConfiguracionEmpresa"
    ' Claves de configuración: C_CargaConfiguracionClave & "'clave'" & C_CargaConfiguracionClave1.
    Public Const C_CargaConfiguracionClave As String = "SELECT ValBool, ValEnt, ValEnt1 FROM ConfiguracionClaves WHERE Clave = "
    Public Const C_CargaConfiguracionClave1 As String = ""
    ' Seguido de "'clave',valor,'descripción'".
    Public Const C_GrabarConfiguracionClave As String = "INSERT INTO ConfiguracionClaves (Clave, ValBool, Descripcion) SELECT "
    Public Const C_ExisteTabla As String = "SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = "
    Public Const C_CargaConfiguracionGeneral As String = "SELECT Valor FROM configuration_general"
    ' Parámetros: C_CargaParametros & "'nombre'".
    Public Const C_CargaParametros As String = "SELECT Valor FROM parametros WHERE Nombre = "
    ' Seguido de "'nombre',valor,'fecha','descripción')".
    Public Const C_GrabarParametros As String = "INSERT INTO parametros (Nombre, Valor, Fecha, Descripcion) VALUES ("
    Public Const C_CargaMaxParametroN1 As String = "SELECT Valor, ValorN1 FROM parametros WHERE Nombre = "
    ' Seguido de "('nombre','valor','valorN1','fecha','descripción')".
    Public Const C_GrabaMaxParametroN1 As String = "INSERT INTO parametros (Nombre, Valor, ValorN1, Fecha, Descripcion) VALUES "
    ' Seguido de "valor Where Nombre ='nombre'".
    Public Const C_UpdateMaxParamN1 As String = "UPDATE parametros SET Valor = "
    Public Const C_BuscaMaxParametro As String = "SELECT COUNT(*) AS Valor FROM parametros WHERE ValorN1 IS NOT NULL"
End Module

Public Module ModVariables
    Public Const ParamNSerieMaquina As String = "SerieMaquina"
    Public Const ParamNContFacturaAlb As String = "ContFacturaAlb"
    Public Const ParamNfacinicial As String = "facinicial"
    Public Const ParamNRectinicial As String = "Rectinicial"
    Public Const ParamNBoletainicial As String = "Boletainicial"
    Public Const ParamNCajaDiaria As String = "CajaDiaria"
    Public Const ParamNPedirEmpleado As String = "PedirEmpleado"
    Public Const ParamNTicketBai As String = "TicketBai"
    Public Const ParamNVeriFactu As String = "VeriFactu"
    Public Const ParamNCambiarFechaFromTabla As String = "CambiarFechaFromTabla"
    Public Const ParamcontrolStockBloqueo As String = "controlStockBloqueo"
    Public Const StrCarpetaLogo As String = "\img_grandes\"
    Public Const StrFileSQLServer As String = "\miServidor.txt"
    Public Const CappSiNo As String = "si"
    Public Const secuencia_SI As Integer = 1
    Public Const secuencia_NO As Integer = 0
    Public bSQLServer As Boolean
    Public _IDioma As String = ""
    Public idForm As Integer

    ''' <summary>El terminal en el que se configura.</summary>
    Public ReadOnly Property Maquina_Config As String
        Get
            Return Environment.MachineName
        End Get
    End Property

    Public ReadOnly Property Date_Sistema_Actual_sin_Hora As String
        Get
            Return Format(Today, "dd/MM/yyyy")
        End Get
    End Property

    ''' <summary>"S" o "N", como guarda la tabla configuracion sus sí y no.</summary>
    Public Function stringToCodigo(ByVal texto As String) As String
        Return If(texto.ToLower = "si", "S", "N")
    End Function

    Public Function numToBoolean(ByVal valor As Object) As Boolean
        If IsDBNull(valor) OrElse valor Is Nothing Then Return False
        If valor.ToString = "S" Then Return True
        Return Val(valor.ToString) <> 0
    End Function

    ''' <summary>La consulta de la variable de configuración: frm_Principal pasa su nombre como parámetro a ConsultaBD_DataTableReader.</summary>
    Public Function queryVariableConfig(ByVal nombre As String) As String
        Return "SELECT valor FROM configuracion WHERE nombre = ?"
    End Function

End Module

Public Class LitIdioma
    Public Const ESPAÑOL As String = "Español"
End Class

''' <summary>Textos de los diálogos por formulario: su fichero de textos no está en el repositorio; devuelve "".</summary>
Public Class ConfiguracionColores
    Public Shared Function LeerTexto(ByVal formulario As Integer, ByVal indice As Integer, ByVal variante As Integer, ByVal modulo As String) As String
        Return ""
    End Function
End Class

Public Module MVariables
    Public solicitud As Long = 0
    Public Const ProveedorAccess As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
    Public Const Fichero_informes As String = "\Informes\Informes.mdb"
    ' Una ruta más corta que "c:\a.mdb" no es un fichero.
    Public Const longitudAcces As Integer = 4
    Public Const longitudMinNombre As Integer = 1
    Public poslabelError As Integer = 12
    Public grabarEnCola As Boolean = False
    Public Const QUEUE_XML_COD As String = ""
    Public Const NOMBRE_TABLA_LOCAL_SEMILLAS As String = "semillas"
    Public Const NOMBRE_TABLA_LOCAL_CAMBIAPW As String = "changePW"
    ' El texto de dirección de la campaña de protección de datos (el derecho de acceso): vacío.
    Public DirCampEmpre As String = ""
End Module

Namespace Global.ayudas
    Friend Class Constantes
        Public Const IDIOMA_ORIGEN As String = "Español"
        Public Const PANTALLA_COMPLETA As Integer = 0
        Public Shared TamañoFormularios As Integer = PANTALLA_COMPLETA
    End Class
End Namespace

Namespace Global.Resources
    ''' <summary>Números ocultos de la parte: los datos no se suministran; devuelve 0 para cada índice.</summary>
    Friend Class IntLiterals
        Public Shared Function GetInt(ByVal indice As Integer) As Integer
            Return 0
        End Function

        Public Shared Function GetValue(ByVal indice As Integer) As Object
            Return 0
        End Function
    End Class

    ''' <summary>
    ''' Cadenas ocultas (StringTable de Importacion.vb): el recurso y su codificación no se suministran. Da un bloque de
    ''' ceros, en el que cada cadena tiene longitud 0, así que StringTable.DecodeString devuelve "" para cada índice.
    ''' </summary>
    Friend Class StreamDecoder
        Public Shared Function Decode(ByVal clave As Long, ByVal datos As System.IO.Stream) As Byte()
            Return New Byte(65535) {}
        End Function
    End Class
End Namespace

Partial Public Class frm_Principal
    ''' <summary>Terminada la carga, los cambios de los controles cuentan como edición (ScaleEnabled): aparece Aceptar.</summary>
    Private Sub frm_Principal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ScaleEnabled = True
    End Sub

    Private Function ConsultaBD_DataTableReader(ByVal sql As String, ByVal ParamArray valores() As Object) As DataTableReader
        Return _database.ConsultaBD_DataTableReader(sql, valores)
    End Function

    Private Function GrabacionBD(ByVal sql As String) As Integer
        Return _database.GrabacionBD(sql)
    End Function

    ''' <summary>El valor de una variable de la tabla configuracion; "" si no está.</summary>
    Private Function getVariableConfig(ByVal nombre As String) As String
        Dim fila As DataTableReader = ConsultaBD_DataTableReader("SELECT valor FROM configuracion WHERE nombre = ?", nombre)
        If fila.Read AndAlso Not IsDBNull(fila("valor")) Then Return fila("valor").ToString
        Return ""
    End Function

    ''' <summary>Vuelve a pintar la ventana con el color de fondo que se acaba de grabar.</summary>
    Private Sub coloresfondo()
        _colorizer = New Utilidades.Colorear(_oleConnection, DatabasePath, _userName, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType.ToString)
        _colorizer.ColorearFormulario(Me)
    End Sub

    ''' <summary>Graba los datos de la empresa y los modos de facturación que muestra MostrarConfiguracion.</summary>
    Private Function guardar_datos() As Boolean
        Dim orden As New OleDbCommand("UPDATE ConfiguracionEmpresa SET DiNom = ?, DiDir = ?, DiPob = ?, DiPro = ?, DiCP = ?, DiCif = ?, DiTel = ?, DiEmail = ?, CaNume = ?, CaFNor = ?, CaFAlb = ?, CaVInc = ?, CaClav = ?, CaEspDinDep = ?, PolPrivacidad = ?", _oleConnection)
        For Each valor As Object In New Object() {txtnombre.Text, txtDireccion.Text, txtPoblacion.Text, txtProvincia.Text, txtCP.Text, txtCIF.Text, txtTelefono.Text, txtEmail.Text,
                                                 Val(txtNumCopias.Text), If(optFacturas.Checked, 1, 0), If(optAlbaran.Checked, 1, 0), If(optIncluido.Checked, 1, 0),
                                                 chkContraseñas.Checked, chkEspDinDep.Checked, chkPrivacidad.Checked}
            orden.Parameters.AddWithValue("?", valor)
        Next
        orden.ExecuteNonQuery()
        orden = New OleDbCommand("UPDATE ConfiguracionClaves SET ValBool = ? WHERE Clave = ?", _oleConnection)
        orden.Parameters.AddWithValue("?", chkAnimaciones.Checked)
        orden.Parameters.AddWithValue("?", DatabasePath)
        orden.ExecuteNonQuery()
        Return True
    End Function
End Class

Partial Public Class frm_CambioPWDireccion
    ''' <summary>La contraseña de acceso guardada (semillas.passwd); "" si aún no hay ninguna.</summary>
    Private Function ObtenerPasswd() As String
        Dim fila As DataTableReader = connBD.ConsultaBD_DataTableReader("SELECT passwd FROM semillas")
        If fila.Read AndAlso Not IsDBNull(fila("passwd")) Then Return fila("passwd")
        Return ""
    End Function
End Class
