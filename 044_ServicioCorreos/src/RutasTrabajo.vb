''' <summary>
''' Las carpetas (bajo la del programa) y los sufijos de los ficheros de las plantillas de correo: frmPlantillas guarda
''' en Html\ la plantilla entera (nombre.html, la que frmListadoClientes lee como cuerpo del envío) y sus partes
''' (cabecera, cuerpo y pie), que vuelve a leer al modificarla; la vista previa se escribe en la carpeta del programa.
''' </summary>
Public Module RutasTrabajo
    Public Const rutaCorreosPlantillas As String = "\Html\"
    Public Const rutaCorreosImagen As String = "\img\"
    Public Const rutaTemporales As String = "\"
    Public Const ext_Titulo As String = "_titulo.html"
    Public Const ext_Cuerpo As String = "_cuerpo.html"
    Public Const ext_Pie As String = "_pie.html"
End Module
