' Piezas que los ficheros de la parte usan.
Imports System.Data.OleDb

Namespace Global.Host
    ''' <summary>
    ''' Cadenas ocultas de la parte (GetString y Leer por desplazamiento): los datos están ocultos y no se suministran.
    ''' Devuelve "" para cada desplazamiento, solo para que el código compile.
    ''' </summary>
    Friend Class StringTable
        Public Shared Function GetString(ByVal desplazamiento As Integer) As String
            Return ""
        End Function

        Public Shared Function Leer(ByVal desplazamiento As Integer) As String
            Return ""
        End Function
    End Class
End Namespace

''' <summary>Constantes de conexión y de los diálogos del menú de configuración.</summary>
Friend Module Constantes
    Public Const cs_conex_access As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
    ''' <summary>En minúsculas: obtenerNombreBD las busca en la cadena de conexión pasada a minúsculas.</summary>
    Public Const cs_provider_microsoft_JET As String = "microsoft.jet.oledb"
    Public Const cs_provider_dataOleDB As String = "sqloledb"
    Public Const cs_Select_Eliminar_Empresa As String = "SELECT Disco, Procesador FROM DatosdeSeguridad"
    Public Const cv_Campo_Disco As String = "Disco"
    Public Const cv_Campo_procesador As String = "Procesador"
    Public Const cv_Castellano As String = "Español"
    Public Const cs_Seleccionar_Configuracion_o_Copia As String = "Abrir bases de datos Access"
    Public Const cs_Carpeta_Raiz_Config_Accsss As String = "C:\"
    Public Const cs_Filtro_Config As String = "Bases de datos Access (*.accdb,*.mdb)|*.accdb;*.mdb"
    Public Const cs_Error_carga_Configuracion_bd As String = "Error al abrir la base de datos "
End Module

''' <summary>
''' El usuario que ha entrado en el programa. Lo fija el inicio de sesión del programa anfitrión, que no está en el
''' repositorio; sin él es 0 (ningún usuario).
''' </summary>
Public Module frmlogin
    Public Id_Usuario As Integer
End Module

Partial Public Class frm_CambioPWDireccion
    ''' <summary>La contraseña de dirección guardada (CONFIGURACION, nombre PWDIR); "" si aún no hay ninguna.</summary>
    Private Function DesencryptarCN_PW() As String
        Dim fila As DataTableReader = _connection.ConsultaBD_DataTableReader("SELECT valor FROM CONFIGURACION WHERE nombre='PWDIR'")
        If fila.Read AndAlso Not IsDBNull(fila("valor")) Then Return fila("valor")
        Return ""
    End Function
End Class
