Namespace Global.UtilidadesBasicas
    ''' <summary>
    ''' Lo que EnviarCorreo toma de la biblioteca UtilidadesBasicas, que no está en el repositorio: los nombres de
    ''' columna de sus consultas (cada constante vale su propio nombre) y el separador de los pares campo:valor que
    ''' pasa a Insert_BD_Local/Update_BD_Local ("@#", el de ConexionBD).
    ''' </summary>
    Friend Module Separadores
        Public Const sepRegistrosUpdinsert As String = "@#"
    End Module

    Friend Class rCliente
        Public Const id As String = "id", carpeta As String = "carpeta", disponible As String = "disponible", gratis As String = "gratis"
    End Class

    Friend Class rConfig
        Public Const imagen_newsletter As String = "imagen_newsletter"
    End Class

    Friend Class rDetalle
        Public Const accion As String = "accion"
    End Class

    Friend Class rProveedor
        Public Const nombre_contacto As String = "nombre_contacto", enlace As String = "enlace", texto2 As String = "texto2",
            texto_agradecimiento As String = "texto_agradecimiento", texto As String = "texto", cabecera As String = "cabecera",
            nombre_texto As String = "nombre_texto", titulo_remitente As String = "titulo_remitente", correo_remitente As String = "correo_remitente"
    End Class

    Friend Class rRemitente
        Public Const contador As String = "contador", remitente As String = "remitente", destinatario As String = "destinatario",
            asunto As String = "asunto", mensaje As String = "mensaje", fecha As String = "fecha", hora As String = "hora",
            estado As String = "estado", cliente As String = "cliente", tipo As String = "tipo"
    End Class
End Namespace
