' Loads and saves the invoicing (VeriFactu) settings shown in frmDatosVF. Cargar_Datos fills the
' controls from the database and keeps the loaded certificate name, password, identifier number
' and online mode in fields. Guardar_Datos later compares the form against those fields. On save
' it writes the settings, writes the mode record and the machine stamp, and raises incidences when
' the mode changed or when a previously non-empty certificate name, identifier or password was
' edited. Going offline also logs an event through ServicioEventosVF.
Imports System.Security.Cryptography.X509Certificates
Imports FacturacionElectronicaPeru.FuncionesComunes

Partial Public Class frmDatosVF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to False at the start of Cargar_Datos and to True only after every control has been
    ''' filled, so it marks whether a load has completed.
    ''' </summary>
    Dim entro As Boolean
    ''' <summary>
    ''' Snapshots of the values as loaded, filled only when the settings query returns a row;
    ''' Guardar_Datos compares them with the text boxes.
    ''' </summary>
    Dim nombre_certificado As String
    Dim clave_certificado As String
    Dim num_id As String

    ''' <summary>
    ''' The online mode as loaded; ConfiguracionCambiada compares it with rbOnline at save time.
    ''' </summary>
    Dim entroOnline As Boolean

    ''' <summary>
    ''' Stays -1 when the machine column is null and keeps its previous value when the machine query
    ''' returns no row.
    ''' </summary>
    Dim idMaquina As Integer

    Private Sub Cargar_Datos()

        Dim cad As String = Traducir.Textos((223892)) '"select * FROM bd_facturacion;"

        ' Only the first row is read; any further rows are ignored.
        Dim dtr As DataTableReader = Principal.bd.ConsultaBD_DataTableReader(cad)

        entro = False

        If dtr.Read Then

            ' IIf evaluates both arguments, so the column is read even when it is null. A null
            ' value maps to the fallback text.
            txtNombre.Text = IIf(IsDBNull(dtr.Item(Traducir.Textos((12995)))) = True, "", dtr.Item(Traducir.Textos((12995))))  'nombre

            Dim tipoId As String = IIf(IsDBNull(dtr.Item(Traducir.Textos((13008)))) = True, "", dtr.Item(Traducir.Textos((13008))))  'tipo

            ' An empty type leaves both radio buttons as they were. Any non-empty value other than
            ' the autónomo text selects rbEmpresa.
            If tipoId.Length > 0 Then
                If tipoId = Traducir.Textos((176531)) Then
                    rbAutonomo.Checked = True
                Else
                    rbEmpresa.Checked = True
                End If
            End If

            txtNumeroId.Text = IIf(IsDBNull(dtr.Item(Traducir.Textos((13021)))) = True, "", dtr.Item(Traducir.Textos((13021))))  'numero id

            cmbSerie.Text = IIf(IsDBNull(dtr.Item(Traducir.Textos((13113)))) = True, "", dtr.Item(Traducir.Textos((13113))))  'serie

            txtUsuarioHacienda.Text = IIf(IsDBNull(dtr.Item(Traducir.Textos((13167)))) = True, Traducir.Textos((13289)), dtr.Item(Traducir.Textos((13167))))  'ID_usuario_hacienda

            txtNomCertificado.Text = IIf(IsDBNull(dtr.Item(Traducir.Textos((13221)))) = True, "", dtr.Item(Traducir.Textos((13221))))  'nombre_certificado

            txtClaveCert.Text = IIf(IsDBNull(dtr.Item(Traducir.Textos((13256)))) = True, "", dtr.Item(Traducir.Textos((13256))))  'clave_certificado

            ' A null region falls back to the same text that the first branch tests, so a null
            ' value selects rbPeninsula.
            Dim pais As String = IIf(IsDBNull(dtr.Item(Traducir.Textos((13124)))) = True, Traducir.Textos((24168)), dtr.Item(Traducir.Textos((13124))))  'pais 

            If pais = Traducir.Textos((24168)) Then 'PENINSULA
                rbPeninsula.Checked = True
            ElseIf pais = Traducir.Textos((177889)) Then  'MELILLA
                rbMelilla.Checked = True
            Else     'CANARIAS
                rbCanarias.Checked = True
            End If

            nombre_certificado = txtNomCertificado.Text
            clave_certificado = txtClaveCert.Text

            num_id = txtNumeroId.Text

        End If

        dtr.Close()



        ' The query text is built by inserting the disk and processor identifiers of this machine
        ' between two fixed fragments.
        cad = Traducir.Textos((217025)) & Principal.disco_num & Principal.procesador & Traducir.Textos((886))
        dtr = Principal.bd.ConsultaBD_DataTableReader(cad)
        If dtr.Read() Then
            idMaquina = IIf(IsDBNull(dtr.Item(Traducir.Textos((22477)))) = True, -1, dtr.Item(Traducir.Textos((22477))))

        End If

        If VeriFactuModoOnline(Principal.bd) = False Then
            rbOffLine.Checked = True
            entroOnline = False
        Else
            rbOnline.Checked = True
            entroOnline = True
        End If

        ' An empty result means no consent date was found. In that case the label stays hidden and
        ' the checkbox stays editable.
        Dim fechaAceptacion As String = ObtenerFConsentimiento(Principal.bd)
        If fechaAceptacion.Length > 0 Then
            lblFechaAceptacion.Text = Traducir.Textos((223953)) & fechaAceptacion ' "Fecha consentimiento: "
            lblFechaAceptacion.Visible = True
            ' Once consent is recorded, the checkbox is checked and locked so it cannot be
            ' cleared.
            CheckBox1.Checked = True
            CheckBox1.Enabled = False
        End If

        entro = True

    End Sub
    ''' <summary>
    ''' Returns "" when there is no row or the date is null. Otherwise the Date is converted
    ''' implicitly to a String in the current culture.
    ''' </summary>
    Public Function ObtenerFConsentimiento(bd As ConexionNet) As String
        Dim fecha As String = ""
        Dim sql As String = Traducir.Textos((175479))
        Dim dtr As DataTableReader = bd.ConsultaBD_DataTableReader(sql)
        If dtr.Read() Then
            If Not IsDBNull(dtr.Item(Traducir.Textos((18601)))) Then 'fecha consentimiento
                fecha = CType(dtr.Item(Traducir.Textos((18601))), Date)

            End If
        End If
        dtr.Close()
        Return fecha
    End Function

    Private Sub Guardar_Datos()
        Dim cad As String
        Dim id As Integer

        id = Principal.bd.GrabacionBD(Traducir.Textos((224028))) ' "select DISTINCT id from bd_facturacion;

        ' Each entered value is followed by the fragment Traducir.Textos(2307), which closes that
        ' value before the next field fragment.
        cad = Traducir.Textos((166005)) & txtNombre.Text & Traducir.Textos((2307))
        If rbAutonomo.Checked = True Then
            cad = cad + Traducir.Textos((217193)) + Traducir.Textos((176531)) + Traducir.Textos((2307))
        Else
            cad = cad + Traducir.Textos((217193)) + Traducir.Textos((82603)) + Traducir.Textos((2307))
        End If
        cad = cad + Traducir.Textos((217208)) + txtNumeroId.Text + Traducir.Textos((2307))
        cad = cad + Traducir.Textos((224085))
        cad = cad + Traducir.Textos((224122))
        cad = cad + Traducir.Textos((217287)) + cmbSerie.Text + Traducir.Textos((2307))
        cad = cad + Traducir.Textos((224153))
        ' The peninsula text is the default. Canarias and then Melilla override it, so with
        ' neither checked the peninsula value is saved.
        Dim pais As String = Traducir.Textos((24168))
        If rbCanarias.Checked = True Then
            pais = Traducir.Textos((177886))
        ElseIf rbMelilla.Checked = True Then
            pais = Traducir.Textos((177889))
        End If
        cad = cad + Traducir.Textos((224176)) + pais + Traducir.Textos((2307))
        cad = cad + Traducir.Textos((217319)) + txtUsuarioHacienda.Text + Traducir.Textos((2307))
        cad = cad + Traducir.Textos((224193))
        cad = cad + Traducir.Textos((217408)) + txtNomCertificado.Text + Traducir.Textos((2307))
        cad = cad + Traducir.Textos((217445)) + txtClaveCert.Text + Traducir.Textos((2307))

        Principal.bd.Insert_BD_Local(Traducir.Textos((223155)), cad, "", False, "")


        ' Returns True when the mode changed in either direction since the load, not only when the
        ' user switched to offline.
        Dim entroOffline As Boolean = ConfiguracionCambiada(entroOnline, rbOnline, rbOffLine)


        ' In both branches the mode record is written every time. An incidence is raised only when
        ' the mode changed.
        If rbOnline.Checked Then

            Dim idMaquinaGrabada As Integer = Principal.bd.GrabacionBD(Traducir.Textos((224228)))

            'comprobar si hubiera que crear el evento INICIO
            'esto es para crear los eventos.

            Principal.bd.Insert_BD_Local(Traducir.Textos((217480)), Traducir.Textos((224347)), "", False, "")

            If entroOffline = True Then
                ' The program type picks the incidence call. Matching the second group of texts
                ' uses GenerarIncidencia_Facturacion, and every other type uses GenerarIncidencia
                ' with identical arguments.
                If Principal.tipo_programa.ToLower.Contains(Traducir.Textos((82499))) Or Principal.tipo_programa.ToLower.Contains(Traducir.Textos((82520))) Or Principal.tipo_programa.ToLower.Contains(Traducir.Textos((82537))) Then
                    Principal.bd.GenerarIncidencia(Traducir.Textos((217480)), "", "", "", "122", idMaquina, Traducir.Textos((224412)) & Date.Now.ToString(Traducir.Textos((101821))) & Traducir.Textos((224495)) & Date.Now.ToString(Traducir.Textos((24171))))

                ElseIf Principal.tipo_programa.ToLower.Contains(Traducir.Textos((82548))) Or Principal.tipo_programa.ToLower.Contains(Traducir.Textos((82573))) Or Principal.tipo_programa.ToLower.Contains(Traducir.Textos((82590))) Then
                    Principal.bd.GenerarIncidencia_Facturacion(Traducir.Textos((217480)), "", "", "", "122", idMaquina, Traducir.Textos((224412)) & Date.Now.ToString(Traducir.Textos((101821))) & Traducir.Textos((224495)) & Date.Now.ToString(Traducir.Textos((24171))))
                Else
                    Principal.bd.GenerarIncidencia(Traducir.Textos((217480)), "", "", "", "122", idMaquina, Traducir.Textos((224412)) & Date.Now.ToString(Traducir.Textos((101821))) & Traducir.Textos((224495)) & Date.Now.ToString(Traducir.Textos((24171))))
                End If
            End If
        Else
            Dim idMaquinaGrabada As Integer = Principal.bd.GrabacionBD(Traducir.Textos((224228)))
            'comprobar si hubiera que crear el evento INICIO
            'por si esta offline hay que almacenar el evento inicio y guardarlo para mas adelante

            Principal.bd.Insert_BD_Local(Traducir.Textos((217480)), Traducir.Textos((224516)), "", False, "")

            ' Unlike the online branch, saving offline always logs an INICIO_NO_VERIFACTU row in
            ' EventosVF, even when the mode did not change. The returned result is not checked.
            Dim terminal As String = ObtenerTerminal()

            Dim servicio As ServicioEventosVF = New ServicioEventosVF(Principal.bd, Principal.tipo_programa, terminal)
            Dim res As ServicioEventosVF.ResultadoEvento = servicio.Evento_InicioNoVerifactu(Nothing)


            If entroOffline = True Then
                If Principal.tipo_programa.ToLower.Contains(Traducir.Textos((82499))) Or Principal.tipo_programa.ToLower.Contains(Traducir.Textos((82520))) Or Principal.tipo_programa.ToLower.Contains(Traducir.Textos((82537))) Then
                    Principal.bd.GenerarIncidencia(Traducir.Textos((217480)), "", "", "", "122", idMaquina, Traducir.Textos((224581)) & Date.Now.ToString(Traducir.Textos((101821))) & Traducir.Textos((224495)) & Date.Now.ToString(Traducir.Textos((24171))))

                ElseIf Principal.tipo_programa.ToLower.Contains(Traducir.Textos((82548))) Or Principal.tipo_programa.ToLower.Contains(Traducir.Textos((82573))) Or Principal.tipo_programa.ToLower.Contains(Traducir.Textos((82590))) Then
                    Principal.bd.GenerarIncidencia_Facturacion(Traducir.Textos((217480)), "", "", "", "122", idMaquina, Traducir.Textos((224581)) & Date.Now.ToString(Traducir.Textos((101821))) & Traducir.Textos((224495)) & Date.Now.ToString(Traducir.Textos((24171))))
                Else
                    Principal.bd.GenerarIncidencia(Traducir.Textos((217480)), "", "", "", "122", idMaquina, Traducir.Textos((224581)) & Date.Now.ToString(Traducir.Textos((101821))) & Traducir.Textos((224495)) & Date.Now.ToString(Traducir.Textos((24171))))
                End If
            End If
        End If

        Dim dato_anterior As String
        dato_anterior = ""
        ' Stamps the mode record with the current time and the machine id read during the load,
        ' which may be -1.
        cad = Traducir.Textos((224666)) + Date.Now.ToString(Traducir.Textos((12645))) + Traducir.Textos((2307)) 'updated='" & Date.Now & "','
        cad = cad + Traducir.Textos((224679)) + CStr(idMaquina) + Traducir.Textos((2307)) 'Maquina=
        Dim insertados = Principal.bd.Update_BD_Local(Traducir.Textos((217480)), cad, "", False, Traducir.Textos((224692)), False, "", "", "", -1)

        ' Only a value that was non-empty at load time can raise an incidence. For example, a
        ' loaded "a.pfx" changed to "b.pfx" raises one, while a first-time entry over "" raises
        ' none.
        If nombre_certificado.Length > 0 Then
            If nombre_certificado <> txtNomCertificado.Text Then
                Principal.bd.GenerarIncidencia(Traducir.Textos((217480)), "", "", "", "122", idMaquina, Traducir.Textos((224741)) & Date.Now.ToString(Traducir.Textos((101821))))
            End If
        End If

        If num_id.Length > 0 Then
            If num_id <> txtNumeroId.Text Then
                Principal.bd.GenerarIncidencia(Traducir.Textos((217480)), "", "", "", "122", idMaquina, Traducir.Textos((224893)) & Date.Now.ToString(Traducir.Textos((101821))))
            End If
        End If

        If clave_certificado.Length > 0 Then
            If clave_certificado <> txtClaveCert.Text Then
                Principal.bd.GenerarIncidencia(Traducir.Textos((217480)), "", "", "", "122", idMaquina, Traducir.Textos((225012)) & Date.Now.ToString(Traducir.Textos((101821))))
            End If
        End If

    End Sub

    ''' <summary>
    ''' The parameters shadow the form's fields. For example, entroOnline True with rbOnline
    ''' unchecked gives Not (False = True), which is True.
    ''' </summary>
    Function ConfiguracionCambiada(entroOnline As Boolean, rbOnline As RadioButton, rbOffline As RadioButton) As Boolean
        Dim enviarOnline As Boolean = rbOnline.Checked
        Return Not (enviarOnline = entroOnline)
    End Function

End Class
