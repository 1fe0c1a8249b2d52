' Sends an order either to a kitchen display only or to the print zones linked to this terminal.
' ImprimirPedido reads the configured kitchen and bar copy counts. It then walks each zone
' assigned to the terminal, skipping drink zones and zones with nothing left to send. For zones
' whose jerarquia1 is 4 it adds reprints using the bar copy count, and for 5 the kitchen count.
' Each helper runs one query through bd and closes its reader before returning.
Imports DisenoTicket
Imports UtilidadesNet

Namespace ConexionAndroid
Partial Public Class ProcesarComanda
    ''' <summary>
    ''' Every query in this class goes through this connection, and none of the methods shown assign
    ''' it, so it must be set before ImprimirPedido runs.
    ''' </summary>
    Dim bd As ConexionNet
    ''' <summary>
    ''' disco_num and procesador are concatenated to form the terminal identifier passed to Imprimir
    ''' for reprints, while the first send uses idterminal.
    ''' </summary>
    Public disco_num As String
    Public procesador As String
    Public Terminal As String
    Public numCaracteres_ImpTicket As String
    Public idterminal As String
    ''' <summary>
    ''' With MostrarVisorCocina set and Utilizaimpresora cleared, the order goes only to the display
    ''' and nothing is printed.
    ''' </summary>
    Public MostrarVisorCocina As Boolean
    Public Utilizaimpresora As Boolean

    Public Sub ImprimirPedido(numVenta As String, numDecimales As String, codMesa As String, nomMesa As String, nomSalon As String, nomEmpleado As String)
        ObtenerTerminal()
        'salida directo al visor de cocina, sin numero de pedido
        If (MostrarVisorCocina And Not Utilizaimpresora) Then
            EnvioVisorCocina(numVenta, 5, "orden recibida")
            Exit Sub
        End If


        Dim grupoZona5 As DataTableReader
        Dim copiasCocina As Integer
        Dim copiasBarra As Integer
        ' Both counts default to 1, so the reprint loops below run only when the configuration
        ' asks for more than one copy.
        copiasCocina = ObtenerCopiasCocina(bd)
        copiasBarra = ObtenerCopiasBarra(bd)

        Dim impresoraNombre As String = ""
        Call obtenerImpresora(bd, 5, impresoraNombre, numCaracteres_ImpTicket)

        'consultar cocinas asociadas a este TPV
        grupoZona5 = bd.ConsultaBD_DataTableReader("select z.nombre,v.cantzona5,z.zona4,v.servirys5,z.visor,z.jerarquia1,z.jerarquia2," _
                                                   + " z.jerarquia3, z.jerarquia4, z.jerarquia5, z.jerarquia6, z.jerarquia7,v.apunte " _
                                                   + " from zonas z inner join terminales_ls v on z.codigo=v.codzona where v.zona5='T' and v.codigo='" + Replace(Terminal, "'", "''") + "'")

        'recorrer grupo de zonas

        Do While grupoZona5.Read

            ' Zones lacking a name or an apunte are skipped entirely.
            If Not IsDBNull(grupoZona5("nombre")) And Not IsDBNull(grupoZona5("apunte")) Then

                Dim nombreZona As String = grupoZona5("nombre")

                If nombreZona.Length > 0 Then
                    ' LCase makes the match case-insensitive, so "Bebidas" and "BEBIDAS" are both
                    ' skipped.
                    If Not LCase(nombreZona).Contains("bebidas") Then
                        'buscar si se tiene que enviar
                        Dim banderaCopiarImprimirCocina As Boolean
                        ' jerarquia1 serves as the zone code here; the flag is True only if some
                        ' order line for that code still has quantity not yet sent.
                        banderaCopiarImprimirCocina = continuarImprimiendo(numVenta, grupoZona5("jerarquia1"))

                        Dim i As New Imprimir(bd, idterminal, numDecimales, -1, 1, True)
                        Dim cadenaEnvioCocina As String
                        cadenaEnvioCocina = i.imprimirEnvioCocina(numCaracteres_ImpTicket, numVenta, numDecimales, grupoZona5("nombre"),
                                                      grupoZona5("apunte"), grupoZona5("cantzona5"), codMesa, nomMesa, nomSalon, nomEmpleado, False, -1, -1)
                        ' A copiasBarra of 3 runs x from 1 to 2, giving two reprint calls of the
                        ' latest send, and only for zones whose jerarquia1 is 4.
                        If copiasBarra > 1 And banderaCopiarImprimirCocina = True Then
                            If grupoZona5("jerarquia1") = 4 Then
                                ' Latest send number for the order, or -1 when none is recorded.
                                Dim ultimoEnvio As Integer = ObtenerUltimoEnvio(numVenta)
                                For x = 1 To copiasBarra - 1
                                    Dim imprimirPrecuenta As New Imprimir(bd, disco_num + procesador, CInt(numDecimales), -1, 1, False)
                                    imprimirPrecuenta.ReimpresionEnvioCocina(numCaracteres_ImpTicket, numVenta, numDecimales, grupoZona5("nombre"),
                                                                             ultimoEnvio, grupoZona5("apunte"), grupoZona5("cantzona5"), nomSalon)

                                Next
                            End If
                        End If
                        If copiasCocina > 1 And banderaCopiarImprimirCocina = True Then
                            ' Kitchen copies follow the same pattern for zones whose jerarquia1 is
                            ' 5.
                            If grupoZona5("jerarquia1") = 5 Then
                                Dim ultimoEnvio As Integer = ObtenerUltimoEnvio(numVenta)
                                For x = 1 To copiasCocina - 1
                                    Dim imprimirPrecuenta As New Imprimir(bd, disco_num + procesador, CInt(numDecimales), -1, 1, False)
                                    imprimirPrecuenta.ReimpresionEnvioCocina(numCaracteres_ImpTicket, numVenta, numDecimales, grupoZona5("nombre"),
                                                                             ultimoEnvio, grupoZona5("apunte"), grupoZona5("cantzona5"), nomSalon)


                                Next
                            End If
                        End If
                    End If
                End If
            End If

        Loop

        grupoZona5.Close()
    End Sub

    ''' <summary>
    ''' Returns the highest enviada among the order's lines; for example, lines sent as 1, 2, 2 give
    ''' 2. CLng turns numpedido into a number before it enters the SQL, so a non-numeric value fails
    ''' during the conversion. An order with no lines makes MAX return NULL, which yields -1.
    ''' </summary>
    Public Function ObtenerUltimoEnvio(numpedido As String) As Integer

        Dim codEnvio As Integer = -1
        Dim consulta As String = "select max(enviada) as ultimoenvio from pedidos where numpedido=" + CStr(CLng(numpedido))
        Dim dreaComanda As DataTableReader = bd.ConsultaBD_DataTableReader(consulta)
        If dreaComanda.Read Then
            If Not IsDBNull(dreaComanda("ultimoenvio")) Then
                codEnvio = dreaComanda("ultimoenvio")
            End If
        End If
        dreaComanda.Close()
        Return codEnvio
    End Function

    ''' <summary>
    ''' Returns True at the first line in zone codzona whose cantidad differs from cantenviada; for
    ''' example, 3 ordered and 1 sent gives 2 and stops the scan. No matching lines gives False. The
    ''' string order number from ImprimirPedido is converted to Integer on the call.
    ''' </summary>
    Public Function continuarImprimiendo(numventa As Integer, codzona As Long) As Boolean
        Dim respuesta As Boolean = False
        Dim consulta As String = "select a.cantidad,a.cantenviada from pedidos a where a.numpedido=" + CStr(numventa) + " and " +
                                 "a.codzona=" + CStr(codzona)
        Dim drconsulta As DataTableReader = bd.ConsultaBD_DataTableReader(consulta)

        Do While drconsulta.Read
            Dim diferencia As Long = drconsulta("cantidad") - drconsulta("cantenviada")
            If diferencia <> 0 Then
                respuesta = True
                Exit Do
            End If
        Loop
        drconsulta.Close()
        Return respuesta

    End Function


    ''' <summary>
    ''' Only the first row of cocinas is read; an empty table or a NULL copiaspedido yields 1.
    ''' </summary>
    Public Function ObtenerCopiasCocina(bd As ConexionNet) As Integer
        Dim total As Integer = 1
        Dim drcocinas As DataTableReader = bd.ConsultaBD_DataTableReader("select copiaspedido from cocinas")
        If drcocinas.Read Then
            total = IIf(IsDBNull(drcocinas("copiaspedido")), 1, drcocinas("copiaspedido"))
        End If
        drcocinas.Close()
        Return total

    End Function

    Public Function ObtenerCopiasBarra(bd As ConexionNet) As Integer
        Dim total As Integer = 1
        ' Aliasing copiasbarra as copiaspedido lets the same read-and-default logic used for
        ' kitchen copies apply here.
        Dim drcocinas As DataTableReader = bd.ConsultaBD_DataTableReader("select copiasbarra as copiaspedido from cocinas")
        If drcocinas.Read Then
            total = IIf(IsDBNull(drcocinas("copiaspedido")), 1, drcocinas("copiaspedido"))
        End If
        drcocinas.Close()
        Return total

    End Function

End Class
End Namespace
