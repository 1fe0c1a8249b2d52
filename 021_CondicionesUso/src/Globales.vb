''' <summary>
''' Lo que frmPrincipal.vb y FrmPrincipalTpv.Arranque.vb leen por su nombre: la carpeta del programa
''' y las cadenas del arranque sin parámetros de FrmPrincipalTpv, las mismas que frmPrincipal escribe en su sitio.
''' </summary>
Friend Module Globales
    ''' <summary>La carpeta del programa; INFORMES.MDB está en su subcarpeta datosApp.</summary>
    Friend directorio As String = Application.StartupPath
    Friend ReadOnly Cadena_Conexion_informes As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & directorio & "\datosApp\INFORMES.MDB"
    ''' <summary>Español, el idioma del diseño: no se traduce (como "ES" en frmPrincipalTPV.vb).</summary>
    Friend Const MULTIDIOMA_NO_DEFINIDO As String = "ES"
    Friend Const ELEMENTO_TRADUCCION As String = "Idioma"
    Friend Const NODO_SELECCIONE_BD As String = "Elija Archivo de Datos"
    Friend Const Ruta_Menus As String = "C:\"
    Friend Const TXT_FILTRO_TTX As String = "Base de datos Access (*.MDB)|*.mdb|Todos los Archivos (*.*)|*.*"
    Friend Const MDB_PROV As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
    Friend Const ERROR_LEER_FICHERO As String = "Error, el archivo no puede ser abierto. Error: "
    Friend Const BARRA_INVERTIDA As String = "\"
    Friend Const ODBC_MENUS_CONSULTAR_DATOS_USUARIO As String = "Select * from [TBLEQUIPO]"
    Friend Const ODBC_DATOS_USUARIO_PROCESO_MENU As String = "DISCO"
    Friend Const ODBC_DATOS_USUARIO_PROCESO_PROCESADOR As String = "PROCESADOR"
End Module

Friend Class Traduccion
    ''' <summary>La fila del idioma por defecto, como frmPrincipal la lee.</summary>
    Friend Const TRADUCCION_DISPONIBLE_PORDEFECTO As String = "SELECT * FROM CFGDatosGestion"
End Class
