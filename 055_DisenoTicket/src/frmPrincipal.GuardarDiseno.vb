' Saves the ticket design shown on the form to the database and applies related company and tip
' settings. A new TEMAS row is built from the header list, the text boxes and the on/off buttons,
' then inserted through an OleDb adapter. Then empresa flags, the PROPINAS table for the current
' copy, CONFIGURACION options and the Temas suggestion columns are updated through the shared
' _conexionNet helper. Column-adding ALTER statements run before the statements that write those
' columns.
Imports System.Data.OleDb

Partial Public Class frmPrincipal
    Inherits Form

    Private Sub SaveTicket()

        ' Runs before Fill so the DESGLOSE column is part of the schema loaded into _ds, which the
        ' assignment to fila.Item("DESGLOSE") needs.
        _conexionNet.GrabacionBD("alter table TEMAS add DESGLOSE Logical;")
        Dim _ds As New DataTable
        Dim _da As New OleDbDataAdapter("Select * From TEMAS", _conexionNet._conexion)
        Dim _cb As New OleDbCommandBuilder(_da)
        ' True makes the builder name insert parameters after the columns instead of by position.
        _da.InsertCommand = _cb.GetInsertCommand(True)
        _da.Fill(_ds)

        Dim fila As DataRow = _ds.NewRow


        Dim i, j As Integer
        j = 0
        ' Non-empty header entries fill the first columns in order, and j counts only the ones
        ' kept. For example, entries "A", "", "B" give column 0 = "A" and column 1 = "B".
        For i = 0 To ListaCabecera.Items.Count - 1

            If ListaCabecera.Items.Item(i) <> "" Then
                fila.Item(j) = ListaCabecera.Items.Item(i)
                j = j + 1
            End If
        Next

        fila.Item("NOMTICKET") = txtNomTicket.Text
        fila.Item("EMPLEADO") = txtEmpleado.Text
        fila.Item("CLIENTE") = txtCliente.Text
        fila.Item("DNI") = txtDNI.Text
        fila.Item("TELEFONO") = txtTelefono.Text
        fila.Item("DIRECCION") = txtDireccion.Text
        fila.Item("PRECIOUNIDAD") = btnOnOffPUnitario.Valor
        fila.Item("TOTTALNEFENS") = btnOnOffTottalneFens.Valor
        fila.Item("FORMAP") = txtFormaPago.Text


        fila.Item("IMPUESTOSINCLUIDOS") = txtImpuestosIncluidos.Text


        fila.Item("GRACIAS") = txtGracias.Text
        fila.Item("COMENTARIOFINAL") = lbl_txtComentarioFinal.Text

        fila.Item("UDS") = txtUds.Text
        fila.Item("DESCRIPCION") = txtDescripcion.Text
        fila.Item("PUNIT") = txtPUnit.Text
        fila.Item("TOTAL") = txtTotal.Text
        fila.Item("TOTALFINAL") = txtTotalFinal.Text
        fila.Item("ENTREGA") = txtEntrega.Text
        fila.Item("CAMBIO") = txtCambio.Text
        fila.Item("NOMIMPUESTO") = txtNomImpuesto.Text
        fila.Item("BASE") = txtBase.Text
        fila.Item("CUOTA") = txtCuota.Text
        fila.Item("NGENERAL") = lblNumLineas.Text
        ' The current _printFlag is stored in ACTIVADO.
        fila.Item("ACTIVADO") = _printFlag

        fila.Item("DESGLOSE") = btnOnOffDesglose.Valor
        fila.Item("SUBTOTAL") = btnSubTotal.Valor

        fila.Item("BARRASDESC") = btnOnOffCodBarrasDesc.Valor


        fila.Item("VARIAS") = BtnOnOffVariasLineasDesc.Valor


        fila.Item("POBLACION") = txtPoblacion.Text

        _ds.Rows.Add(fila)
        ' Rows loaded by Fill stay unchanged, so Update sends only the new row, as one INSERT.
        _da.Update(_ds)

        _ds.Dispose()
        _cb.Dispose()
        _da.Dispose()


        ' The three columns are added before the UPDATEs below write them.
        _conexionNet.GrabacionBD("alter table empresa add forma Logical;")
        _conexionNet.GrabacionBD("alter table empresa add impuestos Logical;")
        _conexionNet.GrabacionBD("alter table empresa add gracias Logical;")

        ' Each checkbox is stored as 1 or 0, and WHERE 1=1 applies the value to every empresa row.
        _conexionNet.GrabacionBD(
               "update empresa set FORMA=" & IIf(chkFPagoCentrado.Checked, 1, 0) & " WHERE 1=1;")
        _conexionNet.GrabacionBD(
               "update empresa set IMPUESTOS=" & IIf(chkImpuestosCentrado.Checked, 1, 0) & " WHERE 1=1;")
        _conexionNet.GrabacionBD(
               "update empresa set GRACIAS=" & IIf(chkGraciasCentrado.Checked, 1, 0) & " WHERE 1=1;")


        ConfPropinas()

        If Not IsNothing(_fontName) AndAlso _fontName.Length > 0 Then
            ' The table name ends with _copyCount, so a count of 2 targets PROPINAS2. Single
            ' quotes are doubled to keep the text a valid SQL literal.
            _conexionNet.Update_BD_Local("PROPINAS" & _copyCount,
                                      "UPDATE PROPINAS" & _copyCount & " SET CONCEPTO='" & _fontName.Replace("'", "''") & "'")
        Else
            MsgBox("El texto de Concepto en configuración de propinas se encuentra vacio.", MsgBoxStyle.Information, "Aviso")
        End If
        ' ACTIVADO is set to False whether or not the concept text was saved.
        _conexionNet.Update_BD_Local("PROPINAS" & _copyCount, "UPDATE PROPINAS" & _copyCount & " set ACTIVADO=False")

        ' The delete runs in both branches, so there is one '2_42' row when the button is on and
        ' none when it is off.
        If (BtnOnOffCodQR.Valor) Then
            _conexionNet.Delete_BD_Local("CONFIGURACION", "DELETE FROM CONFIGURACION WHERE OPCION='2_42'")
            _conexionNet.Insert_BD_Local("CONFIGURACION", "insert into CONFIGURACION (OPCION,PARAMETROS) values ('2_42','')")
        Else
            _conexionNet.Delete_BD_Local("CONFIGURACION", "DELETE FROM CONFIGURACION WHERE OPCION='2_42'")
        End If

        ' propinae is stored as 0 when off and -1 when on, the Access value for True.
        If (btnActivarPropina.Valor = False) Then
            _conexionNet.GrabacionBD("update empresa set propinae = 0 where 1=1;")
        Else
            _conexionNet.GrabacionBD("update empresa set propinae = -1 where 1=1;")
            _conexionNet.GrabacionBD("insert into configuracion (Opcion,Parametros) values ('3_29','1')")
        End If
        '##############################IF DE CONCEPTO DE PROPINA############################
        If (BtnOnOffConceptoPropina.Valor) Then
            ' The concept and percentage boxes are reloaded from _sourceDirectory and
            ' _outputDirectory, with the percentage formatted to two decimals. Periods become "$"
            ' before propinateo is written, and an empty box stores 0.
            _tipConceptActive = 1
            txtConcepto.Text = _sourceDirectory
            txtPorcentajeRecargo.Text = FormatNumber(_outputDirectory, 2)
            _conexionNet.GrabacionBD("update empresa set propinateo ='" & IIf(txtPorcentajeRecargo.Text = "", 0, txtPorcentajeRecargo.Text.Replace(".", "$").Replace("'", "''")) & "'")
            _conexionNet.GrabacionBD("update empresa set CPROPINA ='" & txtConcepto.Text.Replace("'", "''") & "'")
            ' Resume Next keeps a failed Focus call from stopping the save.
            On Error Resume Next
            txtConcepto.Focus()
            On Error GoTo 0
        Else
            _tipConceptActive = 0
            ' propinateo is written from the box before the box and the backing fields are
            ' cleared.
            _conexionNet.GrabacionBD("update empresa set propinateo ='" & IIf(txtPorcentajeRecargo.Text = "", 0, txtPorcentajeRecargo.Text.Replace(".", "$").Replace("'", "''")) & "'")
            txtConcepto.Text = ""
            _sourceDirectory = ""
            _outputDirectory = 0
            txtPorcentajeRecargo.Text = ""
        End If

        Dim _consulta As String
        _consulta = ""
        ' An existing '2_43' row is updated. Otherwise a batch holding the UPDATE and an INSERT is
        ' passed to Insert_BD_Local. Either way the stored value is "1" or "0" from the preticket
        ' button.
        Dim _dr As DataTableReader = _conexionNet.ConsultaBD_DataTableReader("Select * from configuracion where Opcion='2_43'")
        If _dr.Read Then
            _consulta = "UPDATE CONFIGURACION SET PARAMETROS='" & IIf(BtnOnOffPropinaPreticket.Valor, "1", "0") & "' WHERE OPCION='2_43'"

            _conexionNet.Update_BD_Local("CONFIGURACION", _consulta)
        Else

            _consulta = "UPDATE CONFIGURACION SET PARAMETROS='" & IIf(BtnOnOffPropinaPreticket.Valor, "1", "0") & "' WHERE OPCION='2_43'"


            _consulta = _consulta & ";insert into configuracion (Opcion,Parametros) values ('2_43','" & IIf(BtnOnOffPropinaPreticket.Valor, "1", "0") & "')"
            _conexionNet.Insert_BD_Local("CONFIGURACION", _consulta)
        End If
        ' The reader is closed only after both branches have used the result of Read.
        _dr.Close()
        '#########################IF DE EXPRESION QUE SUGIERE#########################
        If Not BtnSugerencia.Valor Then
            _conexionNet.GrabacionBD("update Temas set RECOMENDADOR1='' where 1=1;")
            _conexionNet.GrabacionBD("update Temas set RECOMENDADOR2='' where 1=1;")
            _conexionNet.GrabacionBD("update Temas set RECOMENDADOR3='' where 1=1;")
        Else
            _conexionNet.GrabacionBD("update Temas set RECOMENDADOR1='" & IIf(txtOpc1.Text = "", 0, txtOpc1.Text.Replace(".", "$").Replace("'", "''")) & "' where 1=1;")
            _conexionNet.GrabacionBD("update Temas set RECOMENDADOR2='" & IIf(txtOpc2.Text = "", 0, txtOpc2.Text.Replace(".", "$").Replace("'", "''")) & "' where 1=1;")
            _conexionNet.GrabacionBD("update Temas set RECOMENDADOR3='" & IIf(txtOpc3.Text = "", 0, txtOpc3.Text.Replace(".", "$").Replace("'", "''")) & "' where 1=1;")
        End If

    End Sub

End Class
