' The form's analysis is saved to the analisi table in one of two ways, chosen by b_Nuevo. In
' insert mode a new row is filled from the controls, added to Tabla, and sent through the
' adapter's generated INSERT, with its id taken from cn_trans.Exploracion and its client from the
' column default set when the rows were loaded. In edit mode an UPDATE is built with one
' positional parameter per column and run through cn_trans, keyed on the number of the analysis
' being shown. CargarDatos must have run first, so that Tabla, the adapter and the analysis number
' exist.
Imports Utilidades

Partial Public Class frmAnalisisECorporal
    Inherits System.Windows.Forms.Form

#Region "guardar datos de exploración"

    Public Sub guardardatos()
        Dim sNew As DataRow
        Dim SqlOrden As String

        ' b_Nuevo is True after CargarDatos or CargarDatosdeClientenew, and False after
        ' MostrarAnalisis has shown a stored row.
        If Me.b_Nuevo Then
            ' NewRow gives the row Tabla's schema, and idcliente is filled in from the column
            ' default.
            sNew = Me.Tabla.NewRow
            ' The id is the MAX(idanalisi) + 1 that CargarDatos computed, for example 42 when the
            ' highest id is 41.
            sNew.Item("idanalisi") = cn_trans.Exploracion
            sNew.Item("peso") = IIf(IsDBNull(txtPeso.Text), "", txtPeso.Text)
            sNew.Item("talla") = IIf(IsDBNull(txttalla.Text), "", txttalla.Text)
            sNew.Item("IMC") = IIf(IsDBNull(txt_imc.Text), "", txt_imc.Text)
            sNew.Item("PG") = IIf(IsDBNull(txt_pgrasa.Text), "", txt_pgrasa.Text)
            sNew.Item("GV") = IIf(IsDBNull(txtgv.Text), "", txtgv.Text)
            ' Empty pressure boxes are written back as 0 before being stored, so the form shows 0
            ' after saving. Only PAMD, pams and PASI get this; pasd and the other fields keep
            ' empty text.
            If txtpamd.Text = "" Then
                txtpamd.Text = 0
            End If
            sNew.Item("PAMD") = IIf(IsDBNull(txtpamd.Text), 0, txtpamd.Text)
            If txtpams.Text = "" Then
                txtpams.Text = 0
            End If
            sNew.Item("pams") = IIf(IsDBNull(txtpams.Text), 0, txtpams.Text)
            If txtpasi.Text = "" Then
                txtpasi.Text = 0
            End If
            sNew.Item("PASI") = IIf(IsDBNull(txtpasi.Text), 0, txtpasi.Text)
            sNew.Item("pasd") = IIf(IsDBNull(txtpasd.Text), "", txtpasd.Text)
            sNew.Item("gd") = IIf(IsDBNull(txt_gd.Text), "", txt_gd.Text)
            sNew.Item("gi") = IIf(IsDBNull(txt_gi.Text), "", txt_gi.Text)
            sNew.Item("bd") = IIf(IsDBNull(txt_bd.Text), "", txt_bd.Text)
            sNew.Item("bi") = IIf(IsDBNull(txt_bi.Text), "", txt_bi.Text)
            sNew.Item("ppantorrilla") = IIf(IsDBNull(txt_ppantorrilla.Text), "", txt_ppantorrilla.Text)
            sNew.Item("cc") = IIf(IsDBNull(txt_cc.Text), "", txt_cc.Text)
            sNew.Item("cex") = IIf(IsDBNull(txt_cex.Text), "", txt_cex.Text)
            sNew.Item("cp") = IIf(IsDBNull(txt_cp.Text), "", txt_cp.Text)
            sNew.Item("ci") = IIf(IsDBNull(txt_ci.Text), "", txt_ci.Text)
            sNew.Item("global") = IIf(IsDBNull(txt_global.Text), "", txt_global.Text)
            sNew.Item("TBP") = IIf(IsDBNull(txt_tbasal.Text), "", txt_tbasal.Text)
            sNew.Item("vfat") = IIf(IsDBNull(txt_vfat.Text), "", txt_vfat.Text)
            sNew.Item("ph") = IIf(IsDBNull(txt_ph.Text), "", txt_ph.Text)
            sNew.Item("ppierna") = IIf(IsDBNull(txt_ppierna.Text), "", txt_ppierna.Text)
            sNew.Item("valc") = IIf(IsDBNull(txt_valc.Text), "", txt_valc.Text)
            sNew.Item("pmuscular") = IIf(IsDBNull(txt_pmuscular.Text), "", txt_pmuscular.Text)
            sNew.Item("altura_silla") = IIf(IsDBNull(txt_altura_silla.Text), "", txt_altura_silla.Text)
            sNew.Item("t_mes") = IIf(IsDBNull(txt_tmes.Text), "", txt_tmes.Text)
            sNew.Item("t_m_agua") = IIf(IsDBNull(txt_t_mes_agua.Text), "", txt_t_mes_agua.Text)
            sNew.Item("t_m_proteinas") = IIf(IsDBNull(txt_t_mes_pro.Text), "", txt_t_mes_pro.Text)
            sNew.Item("t_m_minerales") = IIf(IsDBNull(txt_t_mes_min.Text), "", txt_t_mes_min.Text)
            sNew.Item("edad_metabolica_exacta") = IIf(IsDBNull(txt_edad_metabolica_exacta.Text), "", txt_edad_metabolica_exacta.Text)
            sNew.Item("grasa_visceral") = IIf(IsDBNull(txt_grasa_visceral.Text), "", txt_grasa_visceral.Text)
            sNew.Item("dieta_equilibrada") = c_dieta_equilibrada.Checked
            sNew.Item("explicado_uso") = c_explicadouso.Checked
            sNew.Item("ck_platoh") = ck_platoh.Checked
            sNew.Item("ck_platosf") = ck_platosf.Checked
            sNew.Item("ck_platoproteina") = ck_platoproteina.Checked
            sNew.Item("ck_fruta") = ck_fruta.Checked
            sNew.Item("ck_picar") = ck_picar.Checked
            sNew.Item("ck_bocadillo") = ck_bocadillo.Checked
            sNew.Item("ck_aceite") = ck_aceite.Checked
            sNew.Item("ck_pfecha") = c_pfecha.Checked
            sNew.Item("ck_pgramos") = c_pgramos.Checked
            sNew.Item("fa_proteinas") = c_fap.Checked
            sNew.Item("fa_cabohidratos") = c_faC.Checked
            ' The analysis date is set only on insert, so an update keeps the date the row was
            ' created with. ToShortDateString follows the current culture's format.
            sNew.Item("fecha_analisis") = Date.Now.ToShortDateString
            sNew.Item("fecha_visita") = c_fechaviista.Text
            sNew.Item("e_metabolica") = c_emetabolica.Checked
            sNew.Item("m_adiposa") = c_msaturada.Checked
            sNew.Item("sarcopenica") = c_sarcopenica.Checked
            sNew.Item("m_subcutanea") = c_msubcutanea.Checked
            sNew.Item("t_corta") = c_tcortas.Text
            sNew.Item("t_larga") = c_tlargas.Text
            ' Only this row is in the Added state, so Update sends it alone through the
            ' InsertCommand. The rows loaded by Fill are unchanged and are not written.
            Me.Tabla.Rows.Add(sNew)
            Dim Recs As Integer = Me.dataAdapter.Update(Me.Tabla)
        Else
            ' OleDb binds ? by position, so the order of values must match the order of
            ' placeholders in SqlOrden exactly.
            Dim valores As New List(Of Object)

            SqlOrden = ""
            ' Each statement appends a column's placeholder and its value together, which keeps
            ' the two lists in step when a column is added or removed.
            SqlOrden = SqlOrden & " peso=?," : valores.Add(txtPeso.Text)
            SqlOrden = SqlOrden & " talla=?," : valores.Add(txttalla.Text)
            SqlOrden = SqlOrden & " IMC=?," : valores.Add(txt_imc.Text)
            SqlOrden = SqlOrden & " PG=?," : valores.Add(txt_pgrasa.Text)
            SqlOrden = SqlOrden & " GV=?," : valores.Add(txtgv.Text)
            SqlOrden = SqlOrden & " PAMD=?," : valores.Add(txtpamd.Text)
            SqlOrden = SqlOrden & " pams=?," : valores.Add(txtpams.Text)
            SqlOrden = SqlOrden & " PASI=?," : valores.Add(txtpasi.Text)
            SqlOrden = SqlOrden & " PASD=?," : valores.Add(txtpasd.Text)
            SqlOrden = SqlOrden & " gd=?," : valores.Add(txt_gd.Text)
            SqlOrden = SqlOrden & " gi=?," : valores.Add(txt_gi.Text)
            SqlOrden = SqlOrden & " bd=?," : valores.Add(txt_bd.Text)
            SqlOrden = SqlOrden & " bi=?," : valores.Add(txt_bi.Text)
            SqlOrden = SqlOrden & " ppantorrilla=?," : valores.Add(txt_ppantorrilla.Text)
            SqlOrden = SqlOrden & " cc=?," : valores.Add(txt_cc.Text)
            SqlOrden = SqlOrden & " cex=?," : valores.Add(txt_cex.Text)
            SqlOrden = SqlOrden & " cp=?," : valores.Add(txt_cp.Text)
            SqlOrden = SqlOrden & " ci=?," : valores.Add(txt_ci.Text)
            SqlOrden = SqlOrden & " global=?," : valores.Add(txt_global.Text)
            SqlOrden = SqlOrden & " TBP=?," : valores.Add(txt_tbasal.Text)
            SqlOrden = SqlOrden & " vfat=?," : valores.Add(txt_vfat.Text)
            SqlOrden = SqlOrden & " ph=?," : valores.Add(txt_ph.Text)
            SqlOrden = SqlOrden & " ppierna=?," : valores.Add(txt_ppierna.Text)
            SqlOrden = SqlOrden & " valc=?," : valores.Add(txt_valc.Text)
            SqlOrden = SqlOrden & " pmuscular=?," : valores.Add(txt_pmuscular.Text)
            SqlOrden = SqlOrden & " altura_silla=?," : valores.Add(txt_altura_silla.Text)
            SqlOrden = SqlOrden & " t_mes=?," : valores.Add(txt_tmes.Text)
            SqlOrden = SqlOrden & " t_M_agua=?," : valores.Add(txt_t_mes_agua.Text)
            SqlOrden = SqlOrden & " t_M_proteinas=?," : valores.Add(txt_t_mes_pro.Text)
            SqlOrden = SqlOrden & " t_M_minerales=?," : valores.Add(txt_t_mes_min.Text)
            SqlOrden = SqlOrden & " edad_metabolica_exacta=?," : valores.Add(txt_edad_metabolica_exacta.Text)
            SqlOrden = SqlOrden & " grasa_visceral=?," : valores.Add(txt_grasa_visceral.Text)
            ' Check boxes are passed as Boolean values, while text fields go as their raw text. An
            ' empty box becomes an empty string here and is not turned into 0.
            SqlOrden = SqlOrden & " dieta_equilibrada=?," : valores.Add(c_dieta_equilibrada.Checked)
            SqlOrden = SqlOrden & " explicado_uso=?," : valores.Add(c_explicadouso.Checked)
            SqlOrden = SqlOrden & " ck_platoh=?," : valores.Add(ck_platoh.Checked)
            SqlOrden = SqlOrden & " ck_platosf=?," : valores.Add(ck_platosf.Checked)
            SqlOrden = SqlOrden & " ck_platoproteina=?," : valores.Add(ck_platoproteina.Checked)
            SqlOrden = SqlOrden & " ck_fruta=?," : valores.Add(ck_fruta.Checked)
            SqlOrden = SqlOrden & " ck_picar=?," : valores.Add(ck_picar.Checked)
            SqlOrden = SqlOrden & " ck_bocadillo=?," : valores.Add(ck_bocadillo.Checked)
            SqlOrden = SqlOrden & " ck_aceite=?," : valores.Add(ck_aceite.Checked)
            SqlOrden = SqlOrden & " ck_pfecha=?," : valores.Add(c_pfecha.Checked)
            SqlOrden = SqlOrden & " ck_pgramos=?," : valores.Add(c_pgramos.Checked)
            SqlOrden = SqlOrden & " fa_proteinas=?," : valores.Add(c_fap.Checked)
            SqlOrden = SqlOrden & " fa_cabohidratos=?," : valores.Add(c_faC.Checked)
            SqlOrden = SqlOrden & " fecha_visita=?," : valores.Add(c_fechaviista.Text)
            SqlOrden = SqlOrden & " e_metabolica=?," : valores.Add(c_emetabolica.Checked)
            SqlOrden = SqlOrden & " m_adiposa=?," : valores.Add(c_msaturada.Checked)
            SqlOrden = SqlOrden & " sarcopenica=?," : valores.Add(c_sarcopenica.Checked)
            SqlOrden = SqlOrden & " m_subcutanea=?," : valores.Add(c_msubcutanea.Checked)
            SqlOrden = SqlOrden & " t_corta=?," : valores.Add(c_tcortas.Text)
            ' The last assignment has no trailing comma, so the SET list ends cleanly before
            ' WHERE.
            SqlOrden = SqlOrden & " t_larga=?" : valores.Add(c_tlargas.Text)

            ' The analysis id is added last because the WHERE placeholder comes after every SET
            ' placeholder.
            valores.Add(cn_trans.Exploracion)
            ' Only column names and ? placeholders go into the SQL text; every form value travels
            ' in the parameter array.
            cn_trans.GrabacionBD("UPDATE analisi SET" & SqlOrden & " WHERE idanalisi=?;", valores.ToArray())

        End If

    End Sub

#End Region

End Class
