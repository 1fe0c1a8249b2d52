' Creates corrective copies of invoices and boletas: a header row and its detail lines are read
' from an original sale and written into the _RECT tables as comma-terminated "COLUMN=value,"
' strings passed to ConexionNet's Insert_BD_Local. Numbers for corrective documents come from
' counters in the NUMEROS table. ObtenerNumFactRetificativa reads the next number while holding
' the FACREC row in SEMAFOROS, and ActualizarNumFacturaRectificativa then stores number+1, so
' callers pair them in that order. Header and detail writers come in matching plain, _tpv,
' _facturacion and bono_tpv pairs; the header's NUMERO and the lines' NUMFACTURA must carry the
' same value so the lines attach to their header. Some routines read the shared
' FuncionesComunes.numFactRectificativa instead of a parameter, so that value must be set before
' they run.
Imports System.Data.OleDb

Public Module FuncionesModificacionFacturas
    ''' <summary>
    ''' Looks up the ABONOSFACTURAS row whose NUMERO is numAbono and returns its
    ''' NUMFACTRECTIFICATIVA. The result is 0 when no row matches or the column is null.
    ''' </summary>
    Public Function NumFacturaxNumAbono(ByVal bd As ConexionNet, ByVal numAbono As Long, ByVal esBoleta As Boolean) As Long
        NumFacturaxNumAbono = 0
        Dim sSql As String = "select NUMFACTRECTIFICATIVA from ABONOSFACTURAS WHERE NUMERO=" & numAbono
        Dim ReaderB As OleDbDataReader = bd.ConsultaBD(sSql)
        If (ReaderB.Read) Then
            ' IIf evaluates both branches, which is harmless here because both branches only read
            ' the same column. A DBNull value becomes 0 rather than failing the conversion to
            ' Long.
            NumFacturaxNumAbono = IIf(IsDBNull(ReaderB("NUMFACTRECTIFICATIVA")), 0, ReaderB("NUMFACTRECTIFICATIVA"))
        End If
        ReaderB.Close()
    End Function
    ''' <summary>
    ''' Deletes a corrective header together with its lines, matching header Numero and line
    ''' NUMFACTURA the same way the Grabar routines write them. The boleta branch keys on the shared
    ''' FuncionesComunes.numFactRectificativa instead of numero, so that value must already be set.
    ''' </summary>
    Public Sub BorrarCabeceraDetalleRectificativa(ByVal bd As ConexionNet, ByVal numero As Long, Optional ByVal esBoleta As Boolean = False)
        If Not esBoleta Then
            bd.Delete_BD_Local("CABFACTURAS_RECT", "", False, "Numero=" & numero)
            bd.Delete_BD_Local("DETFACTURAS_RECT", "", False, "NUMFACTURA=" & numero)
        Else
            bd.Delete_BD_Local("CABBOLETAS_RECT", "", False, "Numero=" & FuncionesComunes.numFactRectificativa)
            bd.Delete_BD_Local("DETBOLETAS_RECT", "", False, "NUMFACTURA=" & FuncionesComunes.numFactRectificativa)
        End If
    End Sub
    ''' <summary>
    ''' Moves the invoice or boleta corrective counter in NUMEROS to numero+1. For example, after
    ''' document 57 is issued the counter holds 58, and ObtenerNumFactRetificativa reads 58 on its
    ''' next call.
    ''' </summary>
    Public Sub ActualizarNumFacturaRectificativa(ByVal bd As CONEXIONNET, ByVal numero As Long, Optional ByVal esBoleta As Boolean = False)
        Dim tabla As String = "NUMFACRECTIFICATIVA"
        If esBoleta Then
            tabla = "NUMBOLETARECTIFICATIVA"
        End If
        ' Addition binds tighter than &, so numero + 1 is computed before concatenation: numero 57
        ' gives "IDENTIFICADOR=58,". The trailing comma follows the value-list format that
        ' Update_BD_Local receives everywhere in this module.
        Dim rest As Integer = bd.Update_BD_Local("NUMEROS", "IDENTIFICADOR=" & numero + 1 & ",", "", False, "TABLA='" & tabla & "'", False, "", "", "", -1)
    End Sub
    ''' <summary>
    ''' Returns the current consecutive counter and advances it in the same call. A stored 10
    ''' returns 10 and leaves 11. When no row exists yet, the function returns 1 and creates the row
    ''' with 2, so the next caller gets 2.
    ''' </summary>
    Public Function ObtenerNumFacConsecutivo(ByVal bd As ConexionNet) As Long
        ObtenerNumFacConsecutivo = 1
        Dim tabla As String = "NumFacRectifConsecutivo"
        ' Unlike ObtenerNumFactRetificativa, this read followed by an update is not surrounded by
        ' the SEMAFOROS wait and red/green calls.
        Dim Reader As OleDbDataReader = bd.ConsultaBD("select IDENTIFICADOR  FROM NUMEROS WHERE TABLA='" & tabla & "'")
        If Reader.Read Then
            ObtenerNumFacConsecutivo = Reader("IDENTIFICADOR")
            Dim Status As Integer = bd.Update_BD_Local("NUMEROS", "IDENTIFICADOR=" & ObtenerNumFacConsecutivo + 1 & ",", "", False, "TABLA='" & tabla & "'", False, "", "", "", -1)
        Else
            Dim st As Integer = bd.GrabacionBD("INSERT INTO NUMEROS (TABLA ,IDENTIFICADOR)" & " VALUES ('" & tabla & "'," & ObtenerNumFacConsecutivo + 1 & ")")
        End If
        Reader.Close()
    End Function
    ''' <summary>
    ''' Sends a single UPDATE to HISTORIALMODIFICACIONES limited to rows with ESTADO=2. The three
    ''' numbers follow NUMFACTRECTIFICATIVA= in argument order, then 3 for an invoice or 4 for a
    ''' boleta.
    ''' </summary>
    Public Sub GuardarModificacionFactura(ByVal bd As CONEXIONNET, ByVal numFactRectificativa As Long, ByVal numeroConsecutivo As Long, ByVal NumeroFacturaReal As Long, Optional ByVal esBoleta As Boolean = False)
        Dim iestado As Integer = bd.GrabacionBD("UPDATE HISTORIALMODIFICACIONES SET NUMFACTRECTIFICATIVA=" & numFactRectificativa & "," & numeroConsecutivo & "," & NumeroFacturaReal & "," & IIf(esBoleta = False, 3, 4) & " WHERE ESTADO=2")
    End Sub

    ''' <summary>
    ''' Copies every detail line of the source sale into DETFACTURAS_RECT. Each copy is renumbered
    ''' to the corrective number numAbono and tagged with numFacturaReal. The target table is
    ''' DETFACTURAS_RECT even when esBoleta is set. A sale with no lines inserts nothing.
    ''' </summary>
    Public Sub GrabarDetalle_Rectificativa(ByVal bd As ConexionNet, ByVal numAbono As Long, ByVal NumFactura As Long, ByVal numFacturaReal As Long, ByVal esBoleta As Boolean, Optional ByVal NumAbonoReal As Long = 0, Optional ByVal esAbono As Boolean = False)
        Dim Valores1 As String = ""
        Dim Remark As String = ""
        Dim sSql As String = "select * FROM DETFACTURAS WHERE NUMFACTURA= " & NumFactura
        If esBoleta Then
            sSql = "select * FROM DETBOLETAS WHERE NUMFACTURA= " & NumFactura
        End If
        ' esAbono is tested after esBoleta, so when both flags are set the abono detail table
        ' replaces the boleta one.
        If esAbono Then
            sSql = "select * FROM DETABONOSFACTURAS WHERE NUMFACTURA= " & NumFactura
        End If

        Dim ReaderB As OleDbDataReader = bd.ConsultaBD(sSql)
        While ReaderB.Read

            ' Valores1 is rebuilt from scratch for each row, so every insert carries only that
            ' row's values.
            Valores1 = "NUMFACTURAREAL=" & numFacturaReal & ","
            ' NUMFACTURA receives numAbono, the same value the header writer stores as NUMERO.
            ' This link lets BorrarCabeceraDetalleRectificativa delete lines and header together.
            Valores1 &= "NUMFACTURA=" & numAbono & ","
            Valores1 &= "TIPOUNIDAD=" & ReaderB("TIPOUNIDAD") & ","
            Valores1 &= "TIPOPRODUCTO=" & ReaderB("TIPOPRODUCTO") & ","
            Valores1 &= "TIPOPVP=" & ReaderB("TIPOPVP") & ","
            Valores1 &= "CANTIDAD=" & ReaderB("CANTIDAD") & ","
            Valores1 &= "PRODUCTO=" & ReaderB("PRODUCTO") & ","
            Valores1 &= "CODIGO=" & ReaderB("CODIGO") & ","
            Valores1 &= "PRECIO=" & ReaderB("PRECIO") & ","
            ' Flag columns are normalised: -1 stays -1 and any other value becomes 0. A stored 1,
            ' for instance, is written as 0.
            Valores1 &= "NOSUMARALAVENTA=" & IIf(ReaderB("NOSUMARALAVENTA") = -1, -1, 0) & ","
            Valores1 &= "BONO=" & IIf(ReaderB("BONO") = -1, -1, 0) & ","
            Valores1 &= "ABONO=" & IIf(ReaderB("ABONO") = -1, -1, 0) & ","
            ' A null IMAGEN is written as "0", so the value list never contains an empty value for
            ' this column.
            Valores1 &= "IMAGEN=" & IIf(IsDBNull(ReaderB("IMAGEN")), "0", ReaderB("IMAGEN")) & ","
            ' The source TIPOIVA rate is stored under the target's IMPUESTOS column. The column
            ' names differ between the two tables.
            Valores1 &= "IMPUESTOS=" & ReaderB("TIPOIVA") & ","
            Valores1 &= "TIPORE=" & ReaderB("TIPORE") & ","
            Valores1 &= "FAMILIA=" & ReaderB("FAMILIA") & ","
            Valores1 &= "SUBFAMILIA=" & ReaderB("SUBFAMILIA") & ","

            If esAbono Then
                Remark = "REMARK= 'FACTURA RECT.:" & NumAbonoReal & ","
            End If

            ' One insert is made per source line, so the corrective document gets as many lines as
            ' the original.
            bd.Insert_BD_Local("DETFACTURAS_RECT", Valores1, "", False, "")

        End While
        ReaderB.Close()
    End Sub

    ''' <summary>
    ''' Reads the first header whose NUMVENTA matches and writes one CABFACTURAS_RECT row numbered
    ''' numAbono, whose NUMFACTURA points at NumFacturaAbono. Any further matching rows are ignored.
    ''' When nothing matches, no row is inserted.
    ''' </summary>
    Public Sub GrabarCabecera_Rectificativa(ByVal bd As CONEXIONNET, ByVal identificador As String, ByVal numAbono As Long, ByVal NumVenta As Long, ByVal formaPago As Long, ByVal EntregaTarjeta As Double, ByVal NumFacturaAbono As Long, ByVal esBOleta As Boolean, Optional ByVal esAbono As Boolean = False)

        Dim Valores1 As String
        Dim sSql As String = "select * FROM CABFACTURAS WHERE NUMVENTA= " & NumVenta
        If (esBOleta) Then
            sSql = "select * FROM CABBOLETAS WHERE NUMVENTA= " & NumVenta
        End If
        If (esAbono) Then
            sSql = "select * FROM CABABONOSFACTURAS WHERE NUMVENTA= " & NumVenta
        End If

        Dim ReaderB As OleDbDataReader = bd.ConsultaBD(sSql)
        If ReaderB.Read Then
            Valores1 = "NUMERO=" & numAbono & ","
            Valores1 = Valores1 & "NUMFACTURA=" & NumFacturaAbono & ","
            Valores1 = Valores1 & "FECHA=" & ReaderB("FECHA") & ","
            Valores1 = Valores1 & "CLIENTE=" & ReaderB("CLIENTE") & ","
            ' Nullable amounts such as DESCUENTO, RECARGO, ENTREGACHEQUE and ENTREGACREDITO are
            ' written as 0 when null. The other columns are concatenated as read.
            Valores1 = Valores1 & "DESCUENTO=" & IIf(IsDBNull(ReaderB("DESCUENTO")), 0, ReaderB("DESCUENTO")) & ","
            Valores1 = Valores1 & "RECARGO=" & IIf(IsDBNull(ReaderB("RECARGO")), 0, ReaderB("RECARGO")) & ","
            Valores1 = Valores1 & "NUMTICKET=" & ReaderB("NUMTICKET") & ","
            Valores1 = Valores1 & "ENTREGACHEQUE=" & IIf(IsDBNull(ReaderB("ENTREGACHEQUE")), 0, ReaderB("ENTREGACHEQUE")) & ","
            Valores1 = Valores1 & "ENTREGATOTAL=" & ReaderB("ENTREGATOTAL") & ","
            Valores1 = Valores1 & "ENTREGACREDITO=" & IIf(IsDBNull(ReaderB("ENTREGACREDITO")), 0, ReaderB("ENTREGACREDITO")) & ","
            Valores1 = Valores1 & "ENTREGA=" & ReaderB("ENTREGA") & ","
            Valores1 = Valores1 & "NUMVENTA=" & ReaderB("NUMVENTA") & ","
            Valores1 = Valores1 & "CODVENDEDOR=" & ReaderB("CODVENDEDOR") & ","
            ' ENTREGATARJETA is filled from the ENTREGA column, padded with the "0000.00" pattern.
            ' For example, 12.5 becomes "0012.50", using the current culture's decimal separator.
            Valores1 = Valores1 & "ENTREGATARJETA=" & Format(ReaderB("ENTREGA"), "0000.00") & ","
            Valores1 = Valores1 & "IMPUESTOS=" & ReaderB("IMPUESTOS") & ","
            Valores1 = Valores1 & "BASEIMPONIBLE=" & ReaderB("BASEIMPONIBLE") & ","
            Valores1 = Valores1 & "NOFISCAL=" & IIf(ReaderB("nofiscal") = -1, -1, 0) & ","
            ' Abono headers store their idenEntradaCliente in TARJETACREDITO. Invoice and boleta
            ' headers copy their own tarjetacredito column.
            If esAbono Then
                Valores1 = Valores1 & "TARJETACREDITO=" & ReaderB("idenEntradaCliente") & ","
            Else
                Valores1 = Valores1 & "TARJETACREDITO=" & ReaderB("tarjetacredito") & ","
            End If
            Valores1 = Valores1 & "CLIENTEEVENTUAL=" & ReaderB("CLIENTEEVENTUAL") & ","
            Valores1 = Valores1 & "COBRADA=" & IIf(ReaderB("COBRADA") = -1, -1, 0) & ","
            Valores1 = Valores1 & "ABONADA=" & ReaderB("ABONADA") & ","
            ' -1 is the true value used by the flag columns in this module, marking the new header
            ' as a corrective invoice.
            Valores1 &= "FACTURARECTIFICATIVA=-1,"
            ' The identificador_TPV entry is added to the value list only for abono headers.
            If esAbono Then
                Valores1 = Valores1 & "'identificador_TPV=" & identificador & ","
            End If

            bd.Insert_BD_Local("CABFACTURAS_RECT", Valores1, "", False, "")
        End If
        ReaderB.Close()

    End Sub

    ''' <summary>
    ''' Same copy as GrabarDetalle_Rectificativa, including source selection and renumbering. In
    ''' place of FAMILIA and SUBFAMILIA it carries the TPV columns: cancellation flag, creation and
    ''' cancellation timestamps, CajaUsuario and the bono group id and name.
    ''' </summary>
    Public Sub GrabarDetalle_Rectificativa_tpv(ByVal bd As ConexionNet, ByVal numAbono As Long, ByVal NumFactura As Long, ByVal numFacturaReal As Long, ByVal esBoleta As Boolean, Optional ByVal NumAbonoReal As Long = 0, Optional ByVal esAbono As Boolean = False)
        Dim Valores1 As String = ""
        Dim Remark As String = ""
        Dim sSql As String = "select * FROM DETFACTURAS WHERE NUMFACTURA= " & NumFactura
        If esBoleta Then
            sSql = "select * FROM DETBOLETAS WHERE NUMFACTURA= " & NumFactura
        End If
        If esAbono Then
            sSql = "select * FROM DETABONOSFACTURAS WHERE NUMFACTURA= " & NumFactura
        End If

        Dim ReaderB As OleDbDataReader = bd.ConsultaBD(sSql)
        While ReaderB.Read

            Valores1 = "NUMFACTURAREAL=" & numFacturaReal & ","
            Valores1 &= "NUMFACTURA=" & numAbono & ","
            Valores1 &= "TIPOUNIDAD=" & ReaderB("TIPOUNIDAD") & ","
            Valores1 &= "TIPOPRODUCTO=" & ReaderB("TIPOPRODUCTO") & ","
            Valores1 &= "TIPOPVP=" & ReaderB("TIPOPVP") & ","
            Valores1 &= "CANTIDAD=" & ReaderB("CANTIDAD") & ","
            Valores1 &= "PRODUCTO=" & ReaderB("PRODUCTO") & ","
            Valores1 &= "CODIGO=" & ReaderB("CODIGO") & ","
            Valores1 &= "PRECIO=" & ReaderB("PRECIO") & ","
            Valores1 &= "NOSUMARALAVENTA=" & IIf(ReaderB("NOSUMARALAVENTA") = -1, -1, 0) & ","
            Valores1 &= "BONO=" & IIf(ReaderB("BONO") = -1, -1, 0) & ","
            Valores1 &= "ABONO=" & IIf(ReaderB("ABONO") = -1, -1, 0) & ","
            Valores1 &= "IMAGEN=" & IIf(IsDBNull(ReaderB("IMAGEN")), "0", ReaderB("IMAGEN")) & ","
            Valores1 &= "IMPUESTOS=" & ReaderB("TIPOIVA") & ","
            Valores1 &= "TIPORE=" & ReaderB("TIPORE") & ","
            Valores1 &= "AnuladaTPV=" & ReaderB("AnuladaTPV") & ","
            Valores1 &= "FechaHoraAnulacion=" & ReaderB("FechaHoraAnulacion") & ","
            Valores1 &= "FechaHoraCreacion=" & ReaderB("FechaHoraCreacion") & ","
            Valores1 &= "CajaUsuario=" & ReaderB("CajaUsuario") & ","
            Valores1 &= "IDGrupo_Bono=" & ReaderB("IDGrupo_Bono") & ","
            Valores1 &= "nombreGrupo_Bono=" & ReaderB("nombreGrupo_Bono") & ","

            If esAbono Then
                Remark = "REMARK= 'FACTURA RECT.:" & NumAbonoReal & ","
            End If

            bd.Insert_BD_Local("DETFACTURAS_RECT", Valores1, "", False, "")

        End While
        ReaderB.Close()
    End Sub

    ''' <summary>
    ''' TPV version of GrabarCabecera_Rectificativa. It copies numEntradaCliente instead of
    ''' NUMTICKET, adds CajaUsuario, writes esBono=0 and records whether the source was a boleta.
    ''' </summary>
    Public Sub GrabarCabecera_Rectificativa_tpv(ByVal bd As CONEXIONNET, ByVal identificador As String, ByVal numAbono As Long, ByVal NumVenta As Long, ByVal formaPago As Long, ByVal EntregaTarjeta As Double, ByVal NumFacturaAbono As Long, ByVal esBOleta As Boolean, Optional ByVal esAbono As Boolean = False)

        Dim Valores1 As String
        Dim sSql As String = "select * FROM CABFACTURAS WHERE NUMVENTA= " & NumVenta
        If (esBOleta) Then
            sSql = "select * FROM CABBOLETAS WHERE NUMVENTA= " & NumVenta
        End If
        If (esAbono) Then
            sSql = "select * FROM CABABONOSFACTURAS WHERE NUMVENTA= " & NumVenta
        End If

        Dim ReaderB As OleDbDataReader = bd.ConsultaBD(sSql)
        If ReaderB.Read Then
            Valores1 = "NUMERO=" & numAbono & ","
            Valores1 = Valores1 & "NUMFACTURA=" & NumFacturaAbono & ","
            Valores1 = Valores1 & "FECHA=" & ReaderB("FECHA") & ","
            Valores1 = Valores1 & "CLIENTE=" & ReaderB("CLIENTE") & ","
            Valores1 = Valores1 & "DESCUENTO=" & IIf(IsDBNull(ReaderB("DESCUENTO")), 0, ReaderB("DESCUENTO")) & ","
            Valores1 = Valores1 & "RECARGO=" & IIf(IsDBNull(ReaderB("RECARGO")), 0, ReaderB("RECARGO")) & ","
            Valores1 = Valores1 & "numEntradaCliente=" & ReaderB("numEntradaCliente") & ","
            Valores1 = Valores1 & "ENTREGACHEQUE=" & IIf(IsDBNull(ReaderB("ENTREGACHEQUE")), 0, ReaderB("ENTREGACHEQUE")) & ","
            Valores1 = Valores1 & "ENTREGATOTAL=" & ReaderB("ENTREGATOTAL") & ","
            Valores1 = Valores1 & "ENTREGACREDITO=" & IIf(IsDBNull(ReaderB("ENTREGACREDITO")), 0, ReaderB("ENTREGACREDITO")) & ","
            Valores1 = Valores1 & "ENTREGA=" & ReaderB("ENTREGA") & ","
            Valores1 = Valores1 & "NUMVENTA=" & ReaderB("numVenta") & ","
            Valores1 = Valores1 & "CODVENDEDOR=" & ReaderB("CODVENDEDOR") & ","
            Valores1 = Valores1 & "ENTREGATARJETA=" & Format(ReaderB("ENTREGA"), "0000.00") & ","
            Valores1 = Valores1 & "IMPUESTOS=" & ReaderB("IMPUESTOS") & ","
            Valores1 = Valores1 & "BASEIMPONIBLE=" & ReaderB("BASEIMPONIBLE") & ","
            Valores1 = Valores1 & "NOFISCAL=" & IIf(ReaderB("nofiscal") = -1, -1, 0) & ","
            If esAbono Then
                Valores1 = Valores1 & "TARJETACREDITO=" & ReaderB("idenEntradaCliente") & ","
            Else
                Valores1 = Valores1 & "TARJETACREDITO=" & ReaderB("tarjetacredito") & ","
            End If
            Valores1 = Valores1 & "CLIENTEEVENTUAL=" & ReaderB("CLIENTEEVENTUAL") & ","
            Valores1 = Valores1 & "COBRADA=" & IIf(ReaderB("COBRADA") = -1, -1, 0) & ","
            Valores1 = Valores1 & "ABONADA=" & ReaderB("ABONADA") & ","
            Valores1 = Valores1 & "CajaUsuario=" & ReaderB("CajaUsuario") & ","
            Valores1 &= "esBono=0,"
            Valores1 &= "FACTURARECTIFICATIVA=-1,"
            ' The Boolean is concatenated as its text form, so the value list receives
            ' "esBoleta=True," or "esBoleta=False,".
            Valores1 = Valores1 & "esBoleta=" & esBOleta & ","
            If esAbono Then
                Valores1 = Valores1 & "'identificador_TPV=" & identificador & ","
            End If

            bd.Insert_BD_Local("CABFACTURAS_RECT", Valores1, "", False, "")
        End If
        ReaderB.Close()

    End Sub

    ''' <summary>
    ''' Copies the lines of invoice numFactura from DETFACTURAS into DETFACTURAS_RECT.
    ''' NUMFACTURAREAL is set to numFactura itself, and NUMFACTURA is taken from the shared
    ''' FuncionesComunes.numFactRectificativa.
    ''' </summary>
    Public Sub GrabarDetalle_Rectificativa_bono_tpv(ByVal bd As CONEXIONNET, ByVal numAbono As Long, ByVal numFactura As Long)
        Dim Remark As String = ""
        Dim Valores As String = ""
        Dim sSql As String

        sSql = "select * FROM DETFACTURAS WHERE NUMFACTURA= " & numFactura

        Dim ReaderB As OleDbDataReader = bd.ConsultaBD(sSql)
        While ReaderB.Read

            Valores = "NUMFACTURAREAL=" & numFactura & ","
            ' This must equal the NUMERO written by GrabarCabecera_Rectificativa_bono_tpv, which
            ' reads the same shared field, so both calls must run with it unchanged.
            Valores &= "NUMFACTURA=" & FuncionesComunes.numFactRectificativa & ","
            Valores &= "TIPOUNIDAD=" & ReaderB("TIPOUNIDAD") & ","
            Valores &= "TIPOPRODUCTO=" & ReaderB("TIPOPRODUCTO") & ","
            Valores &= "TIPOPVP=" & ReaderB("TIPOPVP") & ","
            Valores &= "CANTIDAD=" & ReaderB("CANTIDAD") & ","
            Valores &= "PRODUCTO=" & ReaderB("PRODUCTO") & ","
            Valores &= "CODIGO=" & ReaderB("CODIGO") & ","
            Valores &= "PRECIO=" & ReaderB("PRECIO") & ","
            Valores &= "NOSUMARALAVENTA=" & IIf(ReaderB("NOSUMARALAVENTA") = -1, -1, 0) & ","
            Valores &= "BONO=" & IIf(ReaderB("BONO") = -1, -1, 0) & ","
            Valores &= "ABONO=" & IIf(ReaderB("ABONO") = -1, -1, 0) & ","
            Valores &= "IMAGEN=" & IIf(IsDBNull(ReaderB("IMAGEN")), "0", ReaderB("IMAGEN")) & ","
            Valores &= "IMPUESTOS=" & ReaderB("TIPOIVA") & ","
            Valores &= "TIPORE=" & ReaderB("TIPORE") & ","
            Valores &= "AnuladaTPV=" & ReaderB("AnuladaTPV") & ","
            Valores &= "FechaHoraAnulacion=" & ReaderB("FechaHoraAnulacion") & ","
            Valores &= "FechaHoraCreacion=" & ReaderB("FechaHoraCreacion") & ","
            Valores &= "CajaUsuario=" & ReaderB("CajaUsuario") & ","
            Valores &= "IDGrupo_Bono=" & ReaderB("IDGrupo_Bono") & ","
            Valores &= "nombreGrupo_Bono=" & ReaderB("nombreGrupo_Bono") & ","
            Remark = "REMARK= 'FACTURA RECT.:" & numAbono & ","
            bd.Insert_BD_Local("DETFACTURAS_RECT", Valores, "", False, "")
        End While
        ReaderB.Close()
    End Sub

    ''' <summary>
    ''' Writes the corrective header for a bono sale, selecting the CABFACTURAS row whose NUMVENTA
    ''' equals NumFactura. NUMERO comes from the shared FuncionesComunes.numFactRectificativa,
    ''' esBoleta is always False, and numAbono is stored in identificador_TPV.
    ''' </summary>
    Public Sub GrabarCabecera_Rectificativa_bono_tpv(ByVal bd As CONEXIONNET, ByVal numAbono As Long, ByVal NumFactura As Long)

        Dim Valores As String
        Dim sSql As String

        sSql = "select * FROM CABFACTURAS WHERE NUMVENTA= " & NumFactura

        Dim ReaderB As OleDbDataReader = bd.ConsultaBD(sSql)
        If ReaderB.Read Then
            Valores = "NUMERO=" & FuncionesComunes.numFactRectificativa & ","
            Valores &= "NUMFACTURA=" & NumFactura & ","
            Valores &= "FECHA=" & ReaderB("FECHA") & ","
            Valores &= "CLIENTE=" & ReaderB("CLIENTE") & ","
            Valores &= "DESCUENTO=" & IIf(IsDBNull(ReaderB("DESCUENTO")), 0, ReaderB("DESCUENTO")) & ","
            Valores &= "RECARGO=" & IIf(IsDBNull(ReaderB("RECARGO")), 0, ReaderB("RECARGO")) & ","
            Valores &= "numEntradaCliente=" & ReaderB("numEntradaCliente") & ","
            Valores &= "ENTREGACHEQUE=" & IIf(IsDBNull(ReaderB("ENTREGACHEQUE")), 0, ReaderB("ENTREGACHEQUE")) & ","
            Valores &= "ENTREGATOTAL=" & ReaderB("ENTREGATOTAL") & ","
            Valores &= "ENTREGACREDITO=" & IIf(IsDBNull(ReaderB("ENTREGACREDITO")), 0, ReaderB("ENTREGACREDITO")) & ","
            Valores &= "ENTREGA=" & ReaderB("ENTREGA") & ","
            Valores &= "NUMVENTA=" & ReaderB("numVenta") & ","
            Valores &= "CODVENDEDOR=" & ReaderB("CODVENDEDOR") & ","
            Valores &= "ENTREGATARJETA=" & Format(ReaderB("ENTREGA"), "0000.00") & ","
            Valores &= "IMPUESTOS=" & ReaderB("IMPUESTOS") & ","
            Valores &= "BASEIMPONIBLE=" & ReaderB("BASEIMPONIBLE") & ","
            Valores &= "NOFISCAL=" & IIf(ReaderB("nofiscal") = -1, -1, 0) & ","
            Valores &= "TARJETACREDITO=" & ReaderB("tarjetacredito") & ","
            Valores &= "CLIENTEEVENTUAL=" & ReaderB("CLIENTEEVENTUAL") & ","
            Valores &= "COBRADA=" & IIf(ReaderB("COBRADA") = -1, -1, 0) & ","
            Valores &= "ABONADA=" & ReaderB("ABONADA") & ","
            Valores &= "CajaUsuario=" & ReaderB("CajaUsuario") & ","
            Valores &= "esBono=0,"
            Valores &= "FACTURARECTIFICATIVA=-1,"
            Valores &= "esBoleta=" & False & ","
            Valores &= "'identificador_TPV=" & numAbono & ","
            bd.Insert_BD_Local("CABFACTURAS_RECT", Valores, "", False, "")


        End If
        ReaderB.Close()

    End Sub

    ''' <summary>
    ''' Reads tax, total and client from the CABFACTURAS_RECT row whose NUMVENTA is numero and
    ''' returns the total. Without a matching row the ByRef arguments are untouched, so the return
    ''' value is whatever total the caller passed in. The return type is undeclared, so the result
    ''' comes back as Object.
    ''' </summary>
    Public Function ObtenerDatosFacturaTemp(ByVal bd As ConexionNet, ByVal numero As Long, ByRef impuesto As Double, ByRef total As Double, ByRef cliente As Long)
        Dim sSql As String = "select IMPUESTOS, ENTREGATOTAL, CLIENTE  from CABFACTURAS_RECT WHERE NUMVENTA =" & numero
        Dim Reader As OleDbDataReader = bd.ConsultaBD(sSql)
        If (Reader.Read) Then
            impuesto = Reader("IMPUESTOS")
            total = Reader("ENTREGATOTAL")
            cliente = Reader("CLIENTE")
        End If
        Reader.Close()
        Return total
    End Function

    ''' <summary>
    ''' Runs the same query and assignments as ObtenerDatosFacturaTemp.
    ''' </summary>
    Public Function ObtenerDatosFacturaRectificativaTemp(ByVal bd As ConexionNet, ByVal numero As Long, ByRef impuesto As Double, ByRef total As Double, ByRef cliente As Long)
        Dim sSql As String = "select IMPUESTOS, ENTREGATOTAL, CLIENTE  from CABFACTURAS_RECT WHERE NUMVENTA =" & numero
        Dim Reader As OleDbDataReader = bd.ConsultaBD(sSql)
        If (Reader.Read) Then
            impuesto = Reader("IMPUESTOS")
            total = Reader("ENTREGATOTAL")
            cliente = Reader("CLIENTE")
        End If
        Reader.Close()
        Return total
    End Function
    ''' <summary>
    ''' Finds tax and total for sale numero and returns the total. A boleta is read from CABBOLETAS
    ''' for connection strings containing one of the listed database names, and otherwise from
    ''' CABBOLETAS_HISTORIAL by NUMERO. If the sale has a modification number above 0, the
    ''' HISTORIALMODIFICACIONES row for that modification is read instead.
    ''' </summary>
    Public Function ObtenerDatosFactura(ByVal bd As ConexionNet, ByVal numero As Long, ByRef impuesto As Double, ByRef total As Double, ByVal esboleta As Boolean)
        Dim sSql As String = "select * FROM CABFACTURAS WHERE NUMVENTA= " & numero
        If esboleta Then
            ' Each name is compared against an upper- or lower-cased copy of the connection
            ' string, so the match ignores case.
            If bd._conexion.ConnectionString.ToUpper.Contains("EWE_DEMO") = True Or bd._conexion.ConnectionString.ToUpper.Contains("PRINOREN") = True Or bd._conexion.ConnectionString.ToUpper.Contains("OBNODEXBOLETAS") = True Or bd._conexion.ConnectionString.ToLower.Contains("centroestetic") = True Or bd._conexion.ConnectionString.ToLower.Contains("demo_esteticas") = True Or bd._conexion.ConnectionString.ToLower.Contains("esteticas_centro") = True Then
                sSql = "select * FROM CABBOLETAS WHERE NUMVENTA= " & numero
            Else
                sSql = "select BASEIMPONIBLE, IMPUESTOS, ENTREGATOTAL  from CABBOLETAS_HISTORIAL WHERE NUMERO =" & numero
            End If
        End If
        ' Any positive result overrides both the invoice and the boleta source chosen above. For
        ' example, sale 120 with modification 3 reads HISTORIALMODIFICACIONES where numVenta=120
        ' AND NumModificacion=3.
        Dim Num As Long = FuncionesHistorialModificacioes.ObtenerNumUltimaModificacion(bd, numero, esboleta)

        If Num > 0 Then
            sSql = "select * from HISTORIALMODIFICACIONES WHERE numVenta =" & numero & " AND NumModificacion=" & Num
        End If
        Dim Reader As OleDbDataReader = bd.ConsultaBD(sSql)
        If (Reader.Read) Then
            impuesto = Reader("IMPUESTOS")
            total = Reader("ENTREGATOTAL")
        End If
        Reader.Close()
        Return total
    End Function

    ''' <summary>
    ''' Returns the next corrective number for invoices or boletas without advancing the stored
    ''' counter; ActualizarNumFacturaRectificativa does that afterwards. The FACREC semaphore is set
    ''' red while reading and green at the end.
    ''' </summary>
    Public Function ObtenerNumFactRetificativa(ByVal bd As ConexionNet, Optional ByVal esBoleta As Boolean = False) As Long
        ' The wait gives up after 100 checks, and the routine then continues and sets the
        ' semaphore red whether or not it became green.
        FuncionEsperaSemaforo(bd, "FACREC")
        PonerSemaforoRojo(bd, "FACREC")
        ObtenerNumFactRetificativa = 1
        Dim tabla As String = "NUMFACRECTIFICATIVA"
        If esBoleta Then
            tabla = "NUMBOLETARECTIFICATIVA"
        End If
        Dim Reader As OleDbDataReader = bd.ConsultaBD("select IDENTIFICADOR  FROM NUMEROS WHERE TABLA='" & tabla & "'")
        If Reader.Read Then
            ObtenerNumFactRetificativa = Reader("IDENTIFICADOR")
            ' Guards against a counter that lags behind the existing documents. A counter of 40
            ' with a highest stored NUMERO of 45 yields 46, while a counter of 50 stays 50.
            Dim numActual As Long = obtenerMaximoNumRect(bd, esBoleta)
            If ObtenerNumFactRetificativa <= numActual Then
                ObtenerNumFactRetificativa = numActual + 1
            End If
        Else
            ' When no counter row exists, the result stays 1 and the counter is created holding 2.
            bd.GrabacionBD("INSERT INTO NUMEROS (TABLA ,IDENTIFICADOR)" & " VALUES ('" & tabla & "'," & ObtenerNumFactRetificativa + 1 & ")")
        End If
        Reader.Close()
        PonerSemaforoVerde(bd, "FACREC")
    End Function

    ''' <summary>
    ''' Returns the highest NUMERO in CABFACTURAS_RECT, or in CABBOLETAS_RECT for boletas. An empty
    ''' table gives a null maximum, which becomes 0.
    ''' </summary>
    Public Function obtenerMaximoNumRect(ByVal bd As ConexionNet, ByVal esboleta As Boolean) As Long
        obtenerMaximoNumRect = 0
        Dim sSql As String = "select max(NUMERO) as NUMERO from CABFACTURAS_RECT"
        If esboleta Then
            sSql = "select max(NUMERO) as NUMERO from CABBOLETAS_RECT"
        End If
        Dim ReaderB As OleDbDataReader = bd.ConsultaBD(sSql)

        If (ReaderB.Read) Then
            obtenerMaximoNumRect = IIf(IsDBNull(ReaderB("NUMERO")), 0, ReaderB("NUMERO"))
        End If
        ReaderB.Close()
    End Function

    ''' <summary>
    ''' Polls SemaforoVerde up to 100 times back to back with no pause, then returns. The caller
    ''' cannot tell whether the semaphore turned green or the limit was reached.
    ''' </summary>
    Public Sub FuncionEsperaSemaforo(ByVal bd As ConexionNet, ByVal Tipo As String)
        Dim cont As Long = 0
        While SemaforoVerde(bd, Tipo) = False And cont < 100
            cont += 1
        End While
    End Sub

    ''' <summary>
    ''' A semaphore counts as green when no SEMAFOROS row of this TIPO has ESTADO above 0. A type
    ''' with no row at all is therefore always green. Single quotes in Tipo are doubled before being
    ''' placed in the SQL text.
    ''' </summary>
    Public Function SemaforoVerde(ByVal bd As ConexionNet, ByVal Tipo As String) As Boolean
        Dim sSql As String = "select * from SEMAFOROS WHERE TIPO='" & Replace(Tipo, "'", "''") & "' AND ESTADO>0"
        Dim ReaderSql As OleDbDataReader = bd.ConsultaBD(sSql)
        SemaforoVerde = True
        If ReaderSql.Read Then
            SemaforoVerde = False
        End If

        ReaderSql.Close()
    End Function

    ''' <summary>
    ''' ESTADO=-1 is not above 0, so SemaforoVerde reports green afterwards. This call only updates;
    ''' it creates no row for an unknown type.
    ''' </summary>
    Public Sub PonerSemaforoVerde(ByVal bd As ConexionNet, ByVal Tipo As String)
        Dim iestado As Integer = bd.Update_BD_Local("SEMAFOROS", "ESTADO=-1", "", False, "TIPO='" & Replace(Tipo, "'", "''") & "'", False, "", "", "", -1)
    End Sub

    ''' <summary>
    ''' ESTADO=1 makes SemaforoVerde report red for this type. If no row exists for the type,
    ''' nothing is updated and the type keeps reporting green.
    ''' </summary>
    Public Sub PonerSemaforoRojo(ByVal bd As ConexionNet, ByVal Tipo As String)
        Dim iestado As Integer = bd.Update_BD_Local("SEMAFOROS", "ESTADO=1", "", False, "TIPO='" & Replace(Tipo, "'", "''") & "'", False, "", "", "", -1)
    End Sub


    ''' <summary>
    ''' Billing version of the detail copy. It writes a reduced set of columns, including RECARGO
    ''' and CODBARRAS but not NUMFACTURAREAL. Lines go to DETBOLETAS_RECT for boletas and
    ''' DETFACTURAS_RECT otherwise.
    ''' </summary>
    Public Sub GrabarDetalle_Rectificativa_facturacion(ByVal bd As ConexionNet, ByVal numAbono As Long, ByVal NumFactura As Long, ByVal numFacturaReal As Long, ByVal esBoleta As Boolean, Optional ByVal NumAbonoReal As Long = 0, Optional ByVal esAbono As Boolean = False)
        Dim Valores1 As String = ""
        Dim Remark As String = ""
        Dim sSql As String = "select * FROM DETFACTURAS WHERE NUMFACTURA= " & NumFactura
        If esBoleta Then
            sSql = "select * FROM DETBOLETAS WHERE NUMFACTURA= " & NumFactura
        End If
        ' If the sale has a recorded modification, its lines are read from DETBOLETAS_historial by
        ' modification number alone, for invoices as well as boletas.
        Dim numModificacion As Long = ObtenerNumUltimaModificacion_F(bd, NumFactura, esBoleta)
        If numModificacion > 0 Then
            sSql = "select * FROM DETBOLETAS_historial WHERE nummodificacion =" & numModificacion
        End If
        ' Tested last, so an abono overrides both previous sources and reads DETABONOSFACTURAS by
        ' NumAbonoReal instead of NumFactura.
        If esAbono Then
            sSql = "select * FROM DETABONOSFACTURAS WHERE NUMFACTURA= " & NumAbonoReal
        End If

        Dim ReaderB As OleDbDataReader = bd.ConsultaBD(sSql)
        While ReaderB.Read

            Valores1 = "NUMFACTURA=" & numAbono & ","
            Valores1 &= "TIPOPRODUCTO=" & ReaderB("TIPOPRODUCTO") & ","
            Valores1 &= "TIPOPVP=" & ReaderB("TIPOPVP") & ","
            Valores1 &= "TIPOUNIDAD=" & ReaderB("TIPOUNIDAD") & ","
            Valores1 &= "CANTIDAD=" & ReaderB("CANTIDAD") & ","
            Valores1 &= "PRODUCTO=" & ReaderB("PRODUCTO") & ","
            Valores1 &= "CODIGO=" & ReaderB("CODIGO") & ","
            Valores1 &= "IMPUESTOS=" & ReaderB("TIPOIVA") & ","
            Valores1 &= "TIPORE=" & ReaderB("TIPORE") & ","
            Valores1 &= "RECARGO=" & ReaderB("RECARGO") & ","
            Valores1 &= "CODBARRAS=" & ReaderB("CODBARRAS") & ","
            If esAbono Then
                Remark = "REMARK= 'FACTURA RECT.:" & NumAbonoReal & ","
            End If

            If esBoleta Then
                bd.Insert_BD_Local("DETBOLETAS_RECT", Valores1, "", False, "")
            Else
                bd.Insert_BD_Local("DETFACTURAS_RECT", Valores1, "", False, "")
            End If

        End While
        ReaderB.Close()
    End Sub
    ''' <summary>
    ''' Billing version of the header copy. The source is CABFACTURAS or CABBOLETAS, replaced by the
    ''' CABBOLETAS_HISTORIAL row of the latest modification when one exists, and replaced again by
    ''' the CABBonos row whose idenEntradaCliente equals identificador for an abono. The header goes
    ''' to CABBOLETAS_RECT or CABFACTURAS_RECT according to esBOleta.
    ''' </summary>
    Public Sub GrabarCabecera_Rectificativa_Facturacion(ByVal bd As CONEXIONNET, ByVal identificador As String, ByVal numAbono As Long, ByVal NumVenta As Long, ByVal formaPago As Long, ByVal EntregaTarjeta As Double, ByVal NumFacturaAbono As Long, ByVal esBOleta As Boolean, Optional ByVal esAbono As Boolean = False)

        Dim Valores1 As String
        Dim sSql As String = "select * FROM CABFACTURAS WHERE NUMVENTA= " & NumVenta
        If (esBOleta) Then
            sSql = "select * FROM CABBOLETAS WHERE NUMVENTA =" & NumVenta
        End If

        Dim numModificacion As Long = ObtenerNumUltimaModificacion_F(bd, NumVenta, esBOleta)
        If numModificacion > 0 Then
            ' The Boolean becomes "True" or "False" in the SQL text, so the history row must match
            ' both the modification number and the document kind.
            sSql = "select * FROM CABBOLETAS_HISTORIAL WHERE nummodificacion =" & numModificacion & " AND esBoleta = " & esBOleta
        End If


        If (esAbono) Then
            sSql = "select * FROM CABBonos WHERE idenEntradaCliente= '" & Replace(identificador, "'", "''") & "'"
        End If

        Dim ReaderB As OleDbDataReader = bd.ConsultaBD(sSql)
        If ReaderB.Read Then
            Valores1 = "NUMERO=" & numAbono & ","
            Valores1 = Valores1 & "NUMFACTURA=" & NumFacturaAbono & ","
            Valores1 = Valores1 & "FECHA=" & ReaderB("FECHA") & ","
            Valores1 = Valores1 & "CLIENTE=" & ReaderB("CLIENTE") & ","
            Valores1 = Valores1 & "numEntradaCliente=" & ReaderB("numEntradaCliente") & ","
            Valores1 = Valores1 & "BASEIMPONIBLE=" & ReaderB("BASEIMPONIBLE") & ","
            ' ENTREGATOTAL and IMPUESTOS are rounded to three decimals with Math.Round's default
            ' to-even rule. For example, 10.12345 is written as 10.123.
            Valores1 = Valores1 & "ENTREGATOTAL=" & Math.Round(ReaderB("ENTREGATOTAL"), 3) & ","
            Valores1 = Valores1 & "ENTREGACREDITO=" & IIf(IsDBNull(ReaderB("ENTREGACREDITO")), 0, ReaderB("ENTREGACREDITO")) & ","
            Valores1 = Valores1 & "IMPUESTOS=" & Math.Round(ReaderB("IMPUESTOS"), 3) & ","
            Valores1 = Valores1 & "NOFISCAL=" & IIf(ReaderB("nofiscal") = -1, -1, 0) & ","
            Valores1 = Valores1 & "CLIENTEEVENTUAL=" & ReaderB("CLIENTEEVENTUAL") & ","
            Valores1 = Valores1 & "esBoleta=" & esBOleta & ","
            If esAbono Then
                Valores1 = Valores1 & "'identificador_TPV=" & identificador & ","

            End If

            If esBOleta Then
                bd.Insert_BD_Local("CABBOLETAS_RECT", Valores1, "", False, "")
            Else
                bd.Insert_BD_Local("CABFACTURAS_RECT", Valores1, "", False, "")
            End If
        End If
        ReaderB.Close()

    End Sub

    ''' <summary>
    ''' Same flow as ObtenerDatosFactura but with a typed Double result. It always reads boletas
    ''' from CABBOLETAS and uses ObtenerNumUltimaModificacion_F to switch to the matching
    ''' CABBOLETAS_HISTORIAL row. Without a row, the total passed in is returned unchanged.
    ''' </summary>
    Public Function ObtenerDatosFactura_F(ByVal bd As ConexionNet, ByVal numero As Long, ByRef impuesto As Double, ByRef total As Double, ByVal esboleta As Boolean) As Double
        Dim sSql As String = "select * FROM CABFACTURAS WHERE NUMVENTA= " & numero

        If esboleta Then
            sSql = "select * FROM CABBOLETAS WHERE NUMVENTA =" & numero

        End If
        Dim Num As Long = ObtenerNumUltimaModificacion_F(bd, numero, esboleta)

        If Num > 0 Then
            sSql = "select * FROM CABBOLETAS_HISTORIAL WHERE nummodificacion =" & Num & " AND esBoleta = " & esboleta
        End If
        Dim Reader As OleDbDataReader = bd.ConsultaBD(sSql)
        If (Reader.Read) Then
            impuesto = Reader("IMPUESTOS")
            total = Reader("ENTREGATOTAL")
        End If
        Reader.Close()
        Return total
    End Function

    ''' <summary>
    ''' Returns the highest numModificacion recorded for the sale and document kind, or -1 when
    ''' there is none. Sorting descending and reading only the first row picks the maximum:
    ''' modifications 1, 2 and 5 give 5. A null value also yields -1.
    ''' </summary>
    Public Function ObtenerNumUltimaModificacion_F(ByVal bd As ConexionNet, ByVal numFactura As Long, ByVal esBoleta As Boolean) As Long
        ObtenerNumUltimaModificacion_F = -1
        Dim sSql As String = "select * from HISTORIALMODIFICACIONES WHERE numVenta =" & numFactura & " AND esBoleta = " & esBoleta & " ORDER BY numModificacion DESC"
        Dim Reader As OleDbDataReader = bd.ConsultaBD(sSql)
        If (Reader.Read) Then
            ObtenerNumUltimaModificacion_F = IIf(IsDBNull(Reader("numModificacion")), -1, Reader("numModificacion"))
        End If
        Reader.Close()
        Return ObtenerNumUltimaModificacion_F
    End Function

    ''' <summary>
    ''' Like ObtenerDatosFacturaRectificativaTemp, but reads CABBOLETAS_RECT when esBoleta is set.
    ''' With no matching row, the ByRef values are untouched and the caller's total is returned.
    ''' </summary>
    Public Function ObtenerDatosFacturaRectificativaTemp_F(ByVal bd As ConexionNet, ByVal numero As Long, ByRef impuesto As Double, ByRef total As Double, ByRef cliente As Long, ByVal esBoleta As Boolean)
        Dim sSql As String = "select IMPUESTOS, ENTREGATOTAL, CLIENTE  from CABFACTURAS_RECT WHERE NUMVENTA =" & numero
        If esBoleta Then
            sSql = "select IMPUESTOS, ENTREGATOTAL, CLIENTE  from CABBOLETAS_RECT WHERE NUMVENTA =" & numero
        End If
        Dim Reader As OleDbDataReader = bd.ConsultaBD(sSql)
        If (Reader.Read) Then
            impuesto = Reader("IMPUESTOS")
            total = Reader("ENTREGATOTAL")
            cliente = Reader("CLIENTE")
        End If
        Reader.Close()
        Return total
    End Function

End Module
