''' <summary>
''' Los nombres que usa la versión de frmPrincipal.Edicion.vb: la tabla de empleados, su clave, el contador del
''' código siguiente, el campo de la baja lógica (Update_BD_Local lo recibe como "campo='valor@#") y los modos
''' de edición en que las cajas numéricas sólo admiten cifras.
''' </summary>
Public Module M_Nornetia
    Public Const tabla_empleado As String = "empleados"
    Public Const id_empleado As String = "cod_empleado="
    Public Const comando_contador_Empleados As String = "SELECT MAX(cod_empleado) AS cod_empleado FROM empleados"
    Public Const n_ultimoCodigo As String = "cod_empleado"
    Public Const n_codigoEmpleado As String = "cod_empleado"
    Public Const parametro_campo As String = "datadeleted='"
    Public Const parametro_valor As String = "@#"
    Public Const is_nuevo As String = "nuevo"
    Public Const send_limpio As String = "limpio"
End Module

''' <summary>
''' Los valores de los tipos de licencia están ocultos y no se suministran (Utilidades1 los lee de su tabla de
''' cadenas ocultas). Dato_caducada vale 0, lo mismo que da ObtenerTipoLic cuando no hay licencia guardada:
''' sin licencia, la baja de un empleado se queda en el aviso de licencia caducada.
''' </summary>
Friend NotInheritable Class V
    Friend Const Dato_caducada As Integer = 0
End Class
