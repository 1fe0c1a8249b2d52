' Lo que ProcesarComanda usa: cómo se crea, el terminal que imprime (tabla terminales,
' la de 001 y 058), su impresora y el envío de la comanda al visor de cocina, como lo hace la caja de copas (038,
' frmCaja.EnvioVisorCocina) con las líneas de su pedido: cabecera en envios_cocina, líneas en lineas_envios_cocina.
Imports UtilidadesNet

Namespace ConexionAndroid
Partial Public Class ProcesarComanda

    ''' <summary>Las comandas del terminal de este disco y procesador.</summary>
    Public Sub New(ByVal conexion As ConexionNet, ByVal disco As String, ByVal proc As String)
        bd = conexion
        disco_num = disco
        procesador = proc
    End Sub

    ''' <summary>El terminal de este equipo (fila de terminales de su disco y procesador), si usa impresora y si usa el visor de cocina.</summary>
    Public Sub ObtenerTerminal()
        idterminal = disco_num & procesador
        Dim lector As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT * FROM terminales WHERE disco=?", idterminal)
        If lector.Read Then
            Terminal = IIf(IsDBNull(lector("Codigo")), "", lector("Codigo"))
            If Not IsDBNull(lector("Caracteres")) Then numCaracteres_ImpTicket = lector("Caracteres")
            Utilizaimpresora = Not IsDBNull(lector("Impresora")) AndAlso CStr(lector("Impresora")).Length > 0
        End If
        lector.Close()
        lector = bd.ConsultaBD_DataTableReader("SELECT COUNT(*) AS visores FROM OPCIONES_VISOR WHERE terminal=?", Terminal)
        MostrarVisorCocina = lector.Read AndAlso lector("visores") > 0
        lector.Close()
    End Sub

    ''' <summary>La impresora del terminal que sirve a la zona dada y sus caracteres por línea.</summary>
    Public Sub obtenerImpresora(ByVal conexion As ConexionNet, ByVal zona As Integer, ByRef nombre As String, ByRef caracteres As String)
        Dim lector As DataTableReader = conexion.ConsultaBD_DataTableReader("SELECT Impresora, Caracteres FROM terminales WHERE disco=?", disco_num & procesador)
        If lector.Read Then
            nombre = IIf(IsDBNull(lector("Impresora")), "", lector("Impresora"))
            If Not IsDBNull(lector("Caracteres")) Then caracteres = lector("Caracteres")
        End If
        lector.Close()
    End Sub

    ''' <summary>
    ''' Manda al visor de cocina lo aún no enviado del pedido en esa zona: un envío nuevo (envios_cocina) con sus
    ''' líneas (lineas_envios_cocina), y las marca enviadas en el pedido.
    ''' </summary>
    Public Sub EnvioVisorCocina(ByVal numventa As Long, ByVal codzona As Long, ByVal nomzona As String)
        Dim idEnvio As Integer = ObtenerUltimoEnvio(numventa) + 1
        If idEnvio < 1 Then idEnvio = 1
        Dim lineas As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT codarticulo, cantidad - cantenviada AS pendientes FROM pedidos WHERE numpedido=? AND codzona=? AND cantidad <> cantenviada", numventa, codzona)
        Dim enviadas As Integer = 0
        While lineas.Read
            If enviadas = 0 Then
                bd.GrabacionBD("INSERT INTO envios_cocina (id, idventa, hora, fechahora, nomzona, impreso) VALUES (?, ?, ?, ?, ?, 0)",
                               idEnvio, numventa, DateTime.Now.ToShortTimeString, DateTime.Now.Date, nomzona)
            End If
            bd.GrabacionBD("INSERT INTO lineas_envios_cocina (idenvio, codigo, nomzona, unidades, idventa, idzona) VALUES (?, ?, ?, ?, ?, ?)",
                           idEnvio, lineas("codarticulo"), nomzona, lineas("pendientes"), numventa, codzona)
            enviadas += 1
        End While
        lineas.Close()
        If enviadas > 0 Then
            bd.GrabacionBD("UPDATE pedidos SET cantenviada=cantidad, enviada=? WHERE numpedido=? AND codzona=? AND cantidad <> cantenviada", idEnvio, numventa, codzona)
        End If
    End Sub

End Class
End Namespace
