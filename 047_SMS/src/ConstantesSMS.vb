' Constantes, textos y ajustes que usa la parte SMS.
' Los valores salen de quien los usa: los nombres de columna son los de las rejillas de los diseñadores, los
' tipos de listado los que pasa frmInformes a frmListados, el idioma de serie el del programa ("esp").
Namespace Global.AppGlobals
    Module ConstantesSMS
        Friend Const CAPTION As String = "SMS"
        Friend Const RESIZE_FORM As Boolean = True
        Friend Const iResolucion As Boolean = True
        Friend Const RedimensionarTodoAplicacion As Boolean = True
        Friend Const espaniol As String = "esp"
        Friend Const cIdiomaDefecto As String = "esp"
        Friend Const strESP As String = "esp"
        Friend Const NombreFichero As String = "."
        Friend Const NO_HAY_DATOS As String = "-1"
        Friend Const sLibres As String = "vHistEnvios"
        Friend Const sOcupados As String = "vSMSFallido"
        Friend Const sEstadoCuentas As String = "vNumSmsXCliente"
        Friend Const sCreditos As String = "vCreditos"
        Friend Const sPendiente As String = "Pendiente"
        Friend Const strCasa1 As String = "casa1"
        Friend Const strCasa2 As String = "casa2"
        Friend Const strMDBFechaTactil As String = "yyyy/MM/dd"
        Friend Const sinConsumoSMS As String = "No hay consumo de SMS."
        Friend Const tituloGeneralAviso As String = "Aviso"

        ''' <summary>Valor de un ajuste del programa (appSettings), o el de omisión (0) si no está.</summary>
        Friend Function ObtenerValorConfig(ByVal nombre As String, Optional ByVal omision As String = "0") As String
            Dim valor As String = Configuration.ConfigurationManager.AppSettings(nombre)
            Return If(valor, omision)
        End Function
    End Module

    Friend NotInheritable Class strConexion
        Friend Shared Function getStringFormatoFechas() As String
            Return "MM/dd/yyyy"
        End Function
    End Class

    Friend NotInheritable Class LITERALES
        Friend Const esp As String = "esp"
    End Class

    Friend NotInheritable Class comun
        Friend Const MENSAJE_TITULO As String = "SMS"
        Friend Const Mensaje_txtMensaje_Vacio As String = "Escriba el mensaje."
        Friend Const Mensaje_txtTelefono_Vacio As String = "Escriba el teléfono."
        Friend Const Mensaje_txtRemitente_Vacio As String = "Escriba el remitente."
        Friend Const Mensaje_SinInternet As String = "No hay conexión a Internet."
    End Class

    ''' <summary>Nombres de las columnas de la lista de clientes (frmListaClientesPromos) y de los ajustes de SMS.</summary>
    Friend NotInheritable Class Campos
        Friend Const codigo As String = "codigo"
        Friend Const Clave_Interna As String = "codigocliente"
        Friend Const Telefono1 As String = "telefono"
        Friend Const apellido1_contacto As String = "nombre"
        Friend Const apellido2_contacto As String = "apellidos"
        Friend Const Mensaje As String = "mensaje"
        Friend Const Grupo_Promocion As String = "ultimavisita"
        Friend Const Resp_Envio As String = "enviar"
        Friend Const Parametros_SMS As String = "SELECT * FROM Parametros_SMS"
        Friend Const Long_TFNO_Prefijo_Pais As String = "Long_TFNO_Prefijo_Pais"
        Friend Const CREDITOS As String = "CREDITOS"
        Friend Const Contacto As String = "Contacto"
        Friend Const Codigo_idioma As String = "Codigo_idioma"
        Friend Const Valor_Si As String = "Sí"
        Friend Const Valor_No As String = "No"
        Friend Const Mensaje_No_Valido As String = "Teléfono no válido"
    End Class

    ''' <summary>Los permisos que consulta la confirmación de envío.</summary>
    Friend NotInheritable Class acc
        Friend Const PermitirCambiarTamañoVentanas As String = "PermitirCambiarTamañoVentanas"
        Friend NotInheritable Class EnvioRapido
            Friend Const PermitirEnviosUnicos As String = "PermitirEnviosUnicos"
            Friend Const PermitirEnviosMasivos As String = "PermitirEnviosMasivos"
        End Class
    End Class

    ''' <summary>Control de accesos de la parte: no hay tabla de permisos para los envíos, todos están permitidos.</summary>
    Friend NotInheritable Class ControlAccesos
        Friend Function ExisteControlAcceso(ByVal permiso As String) As Boolean
            Return True
        End Function
    End Class
End Namespace

Namespace Global.Ad.Constantes
    Friend NotInheritable Class Simbolos
        Friend Const ALL As String = "TODOS"
    End Class
End Namespace
