' Shared helpers for an electronic invoicing program that read and update an OLE DB database
' through ConexionNet: company province and test mode, client tax data, per-terminal version and
' license expiry, and the send state of electronic invoices and cancellations. Send state lives in
' the data. GuardarFacturaElectronica and GuardarAnulacionFacturaElectronica write 'PDTE' rows,
' PonerEstadoPendiente sets Empresa.FACTURA_ELECTRONICA to 'EN', and NumeroEnviosPendientes and
' EnviosPendientesTicketBai count rows not yet 'OK'. TieneActivadoTicketbai and
' CargarDatosTicketBai fill module-level fields that keep their values until the next call. The
' file also checks Spanish NIF and CIF control characters and builds the TicketBAI QR validation
' URL with CRC8 checks.
Imports System.Data.OleDb
Imports System.Math
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography
Imports System.IO
Imports System.Reflection
Imports System.Drawing.Imaging

''' <summary>
''' Every Public field below is module-wide state shared by all callers; the TicketBai, certificate
''' and license values stay as set until the next load or check call overwrites them.
''' </summary>
Public Module FuncionesComunes
    Public ventaTipoBoleta As Boolean

    ''*********************Ticket Bai**************************

    Public TicketbaiActivado As Boolean = False
    ''' <summary>
    ''' These strings start empty and are filled by CargarDatosTicketBai from the first Empresa row,
    ''' with null columns read as empty strings.
    ''' </summary>
    Public claveCertificadoTicketbai As String = ""
    Public NombrecertificadoTicketbai As String = ""
    Public RazonTicketbai As String = ""
    Public DirTicketbai As String = ""
    Public dniTicketbai As String = ""
    Public ProvinciaTicketbai As String = ""
    Public CiudadTicketbai As String = ""
    Public tlfTicketbai As String = ""
    ''' <summary>
    ''' A value longer than three characters makes CargarDatosTicketBai set
    ''' Empresa.FACTURA_ELECTRONICA to 'S'.
    ''' </summary>
    Public serieLocal As String = ""
    Public MostrarBotonTicketBai As Boolean = False

    ''*************************************************************
    Public numFactRectificativa As Long = -1
    Public numFactRectificativaTemp As Long = -1

    Public claveCertificadoCR As String = ""
    Public NombrecertificadoCR As String = ""

    ''' <summary>
    ''' Starts True, but TieneLicenciaActiva sets it to False on every call and back to True only
    ''' when the stored expiry is not yet past.
    ''' </summary>
    Public licenciaActiva As Boolean = True

    ''' <summary>
    ''' Maps a program name to a company name, license key and tax id written to the ByRef
    ''' arguments. Each case picks a base key and replaces it with the _PRUEBAS key when
    ''' UsarServidorPruebas is set. Cases with a province step replace it again with the _ALAVA key,
    ''' but only when provincia is exactly "ALAVA" and test mode is on. An unmatched name leaves all
    ''' three ByRef arguments untouched.
    ''' </summary>
    Public Sub ObtenerLicenciaPrograma(nomPrograma As String, ByRef nombre As String, ByRef licencia As String, ByRef cifEmpresa As String, UsarServidorPruebas As Boolean, provincia As String)
        ' ToLower makes the match case-insensitive, so "ASP" and "asp" both reach the asp case;
        ' nomPrograma must not be Nothing.
        Select Case nomPrograma.ToLower
            Case "control_peluquerias"
                nombre = "EMPRESA DEMO 01"
                licencia = "LICENCIA_01"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_01_PRUEBAS"
                End If
                cifEmpresa = "B00000000"
                ' The province test is case-sensitive, so "Alava" keeps the _PRUEBAS key;
                ' provincia must not be Nothing because its Length is read.
                If provincia.Length > 0 Then
                    If provincia = "ALAVA" Then
                        If UsarServidorPruebas Then
                            licencia = "LICENCIA_01_ALAVA"
                        End If
                    End If
                End If
            Case "programa_02"
                licencia = "LICENCIA_02"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_02_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 02"
                cifEmpresa = "B00000000"
                If provincia.Length > 0 Then
                    If provincia = "ALAVA" Then
                        If UsarServidorPruebas Then
                            licencia = "LICENCIA_02_ALAVA"
                        End If
                    End If
                End If
            Case "programa_03"
                licencia = "LICENCIA_03"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_03_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 03"
                cifEmpresa = "B00000000"
                If provincia.Length > 0 Then
                    If provincia = "ALAVA" Then
                        If UsarServidorPruebas Then
                            licencia = "LICENCIA_03_ALAVA"
                        End If
                    End If
                End If
            Case "programa_04"
                licencia = "LICENCIA_04"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_04_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 04"
                ' Most cases with this tax id skip the province step, so they never get an _ALAVA
                ' key; programa_30 is the exception, and programa_20 skips it despite the other
                ' tax id.
                cifEmpresa = "00000000T"
            Case "programa_05"
                licencia = "LICENCIA_05"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_05_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 05"
                cifEmpresa = "00000000T"
            Case "programa_06"
                licencia = "LICENCIA_06"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_06_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 06"
                cifEmpresa = "00000000T"
            Case "programa_07"
                licencia = "LICENCIA_07"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_07_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 07"
                cifEmpresa = "B00000000"
                If provincia.Length > 0 Then
                    If provincia = "ALAVA" Then
                        If UsarServidorPruebas Then
                            licencia = "LICENCIA_07_ALAVA"
                        End If
                    End If
                End If
            Case "programa_08"
                licencia = "LICENCIA_08"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_08_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 08"
                cifEmpresa = "B00000000"
                If provincia.Length > 0 Then
                    If provincia = "ALAVA" Then
                        If UsarServidorPruebas Then
                            licencia = "LICENCIA_08_ALAVA"
                        End If
                    End If
                End If
            Case "programa_09"
                licencia = "LICENCIA_09"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_09_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 09"
                cifEmpresa = "B00000000"
                If provincia.Length > 0 Then
                    If provincia = "ALAVA" Then
                        If UsarServidorPruebas Then
                            licencia = "LICENCIA_09_ALAVA"
                        End If
                    End If
                End If
            Case "asp"
                licencia = "LICENCIA_10"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_10_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 10"
                cifEmpresa = "B00000000"
                If provincia.Length > 0 Then
                    If provincia = "ALAVA" Then
                        If UsarServidorPruebas Then
                            licencia = "LICENCIA_10_ALAVA"
                        End If
                    End If
                End If
            Case "programa_11"
                licencia = "LICENCIA_11"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_11_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 11"
                cifEmpresa = "B00000000"
                If provincia.Length > 0 Then
                    If provincia = "ALAVA" Then
                        If UsarServidorPruebas Then
                            licencia = "LICENCIA_11_ALAVA"
                        End If
                    End If
                End If
            Case "programa_12"
                licencia = "LICENCIA_12"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_12_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 12"
                cifEmpresa = "B00000000"
                If provincia.Length > 0 Then
                    If provincia = "ALAVA" Then
                        If UsarServidorPruebas Then
                            licencia = "LICENCIA_12_ALAVA"
                        End If
                    End If
                End If
            Case "programa_13"
                licencia = "LICENCIA_13"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_13_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 13"
                cifEmpresa = "B00000000"
                If provincia.Length > 0 Then
                    If provincia = "ALAVA" Then
                        If UsarServidorPruebas Then
                            licencia = "LICENCIA_13_ALAVA"
                        End If
                    End If
                End If
            Case "programa_14"
                licencia = "LICENCIA_14"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_14_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 14"
                cifEmpresa = "B00000000"
                If provincia.Length > 0 Then
                    If provincia = "ALAVA" Then
                        If UsarServidorPruebas Then
                            licencia = "LICENCIA_14_ALAVA"
                        End If
                    End If
                End If
            Case "programa_15"
                licencia = "LICENCIA_15"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_15_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 15"
                cifEmpresa = "00000000T"
            Case "programa_16"
                licencia = "LICENCIA_16"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_16_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 16"
                cifEmpresa = "B00000000"
                If provincia.Length > 0 Then
                    If provincia = "ALAVA" Then
                        If UsarServidorPruebas Then
                            licencia = "LICENCIA_16_ALAVA"
                        End If
                    End If
                End If
            Case "programa_17"
                licencia = "LICENCIA_17"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_17_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 17"
                cifEmpresa = "00000000T"
            Case "programa_18"
                licencia = "LICENCIA_18"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_18_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 18"
                cifEmpresa = "B00000000"
                If provincia.Length > 0 Then
                    If provincia = "ALAVA" Then
                        If UsarServidorPruebas Then
                            licencia = "LICENCIA_18_ALAVA"
                        End If
                    End If
                End If
            Case "programa_19"
                licencia = "LICENCIA_19"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_19_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 19"
                cifEmpresa = "B00000000"
                If provincia.Length > 0 Then
                    If provincia = "ALAVA" Then
                        If UsarServidorPruebas Then
                            licencia = "LICENCIA_19_ALAVA"
                        End If
                    End If
                End If
            Case "programa_20"
                licencia = "LICENCIA_20"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_20_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 20"
                cifEmpresa = "B00000000"
            Case "programa_21"
                licencia = "LICENCIA_21"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_21_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 21"
                cifEmpresa = "B00000000"
                If provincia.Length > 0 Then
                    If provincia = "ALAVA" Then
                        If UsarServidorPruebas Then
                            licencia = "LICENCIA_21_ALAVA"
                        End If
                    End If
                End If
            Case "programa_22"
                licencia = "LICENCIA_22"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_22_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 22"
                cifEmpresa = "B00000000"
                If provincia.Length > 0 Then
                    If provincia = "ALAVA" Then
                        If UsarServidorPruebas Then
                            licencia = "LICENCIA_22_ALAVA"
                        End If
                    End If
                End If
            Case "programa_23"
                licencia = "LICENCIA_23"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_23_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 23"
                cifEmpresa = "00000000T"
            Case "programa_24"
                licencia = "LICENCIA_24"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_24_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 24"
                cifEmpresa = "00000000T"
            Case "programa_25"
                licencia = "LICENCIA_25"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_25_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 25"
                cifEmpresa = "00000000T"
            Case "sat"
                licencia = "LICENCIA_26"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_26_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 26"
                cifEmpresa = "00000000T"
            Case "programa_27"
                licencia = "LICENCIA_27"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_27_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 27"
                cifEmpresa = "00000000T"
            Case "programa_28"
                licencia = "LICENCIA_28"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_28_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 28"
                cifEmpresa = "00000000T"
            Case "programa_29"
                licencia = "LICENCIA_29"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_29_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 29"
                cifEmpresa = "00000000T"
            Case "programa_30"
                licencia = "LICENCIA_30"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_30_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 30"
                cifEmpresa = "00000000T"
                If provincia.Length > 0 Then
                    If provincia = "ALAVA" Then
                        If UsarServidorPruebas Then
                            licencia = "LICENCIA_30_ALAVA"
                        End If
                    End If
                End If
            Case "programa_31"
                licencia = "LICENCIA_31"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_31_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 31"
                cifEmpresa = "00000000T"
            Case "programa_32"
                licencia = "LICENCIA_32"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_32_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 32"
                cifEmpresa = "00000000T"
            Case "programa_33"
                licencia = "LICENCIA_33"
                If UsarServidorPruebas Then
                    licencia = "LICENCIA_33_PRUEBAS"
                End If
                nombre = "EMPRESA DEMO 33"
                cifEmpresa = "00000000T"
        End Select
    End Sub
    ''' <summary>
    ''' Returns True when at least one EMPRESA row has TEJECUCION exactly 'PRUEBAS'; the selected
    ''' provincia column is not read, only whether a row came back.
    ''' </summary>
    Public Function ServidorPruebas(bd As ConexionNet) As Boolean
        Dim res As Boolean = False
        Dim instruc As String = "select provincia from EMPRESA where TEJECUCION='PRUEBAS'"
        Dim rs As OleDbDataReader = bd.ConsultaBD(instruc)
        If rs.Read() Then
            res = True
        End If
        rs.Close()
        Return res
    End Function
    ''' <summary>
    ''' Reads CLI_PROVINCIA from the first Empresa row only; no row or a null value gives an empty
    ''' string. Callers compare the result against upper-case names such as "GIPUZKOA" and "ALAVA",
    ''' so the stored spelling decides which branch runs.
    ''' </summary>
    Public Function ObtenerProvinciaEmisor(bd As ConexionNet) As String
        Dim provincia As String = ""
        Dim instruc As String = "select *  from Empresa"
        Dim rs As OleDbDataReader = bd.ConsultaBD(instruc)
        If rs.Read() Then
            provincia = IIf(IsDBNull(rs("CLI_PROVINCIA")), "", rs("CLI_PROVINCIA"))
        End If

        rs.Close()
        Return provincia

    End Function

    ''' <summary>
    ''' Looks up the IRPF value of one document, in cabventadia for boletas and cabfactu otherwise.
    ''' Val reads the leading number of numero, so "123abc" queries 123 and non-numeric text queries
    ''' 0. A missing row or a null IRPF yields 0.
    ''' </summary>
    Public Function ObtenerIrpfFacturacion(bd As ConexionNet, numero As String, esBoleta As Boolean) As Double
        Dim res As Double = 0
        Dim instruc As String = "select IRPF from [cabfactu] where numfactu=" & Val(numero)
        If esBoleta Then
            instruc = "select IRPF from [cabventadia] where numfactu=" & Val(numero)
        End If
        Dim rs As OleDbDataReader = bd.ConsultaBD(instruc)
        If rs.Read() Then
            res = IIf(IsDBNull(rs("IRPF")), 0, rs("IRPF"))
        End If
        rs.Close()
        Return res

    End Function
    ''' <summary>
    ''' True when vista_fe returns any row; the id values themselves are ignored.
    ''' </summary>
    Public Function TieneIrpfFacturacion(bd As ConexionNet) As Boolean
        Dim res As Boolean = False
        Dim instruc As String = "select id from [vista_fe]"
        Dim rs As OleDbDataReader = bd.ConsultaBD(instruc)
        If rs.Read() Then
            res = True
        End If
        rs.Close()
        Return res

    End Function


    ''' <summary>
    ''' Returns the versiontk of a terminal, or "109" when the terminal has no row or the value is
    ''' null; quotes in terminal are doubled so the SQL literal stays closed.
    ''' </summary>
    Public Function ObtenerVersion(bd As ConexionNet, terminal As String) As String
        Dim res As String = "109"
        Dim instruc As String = "select versiontk from [versiones_dominios] where dominio='" & terminal.Replace("'", "''") & "'"
        Dim rs As OleDbDataReader = bd.ConsultaBD(instruc)
        If rs.Read() Then
            res = IIf(IsDBNull(rs("versiontk")), "109", rs("versiontk"))
        End If
        rs.Close()

        ' Values without a dot get dots inserted. The insert at index 4 comes first so that the
        ' later insert at index 2 does not shift it. "10905" becomes "1090.5" and then "10.90.5",
        ' "1095" becomes "10.95", and the default "109" becomes "10.9". Values of one or two
        ' characters stay unchanged.
        If Not res.Contains(".") Then
            Dim st As New System.Text.StringBuilder()
            st.Append(res)
            If res.Length > 4 Then
                st.Insert(4, ".")
            End If

            If res.Length > 2 Then
                st.Insert(2, ".")
            End If
            res = st.ToString()
        End If

        Return res
    End Function

    ''' <summary>
    ''' Tells whether an electronic-invoice row exists for a consecutive number, with tipofactu 2
    ''' for boletas and 1 for invoices.
    ''' </summary>
    Public Function ExisteNumfacturaElectronica(bd As ConexionNet, num As String, esBoleta As Boolean) As Boolean
        Dim provincia As String = ObtenerProvinciaEmisor(bd)
        Dim res As Boolean = False
        Dim instruc As String = "select numrel as numfactu from [facturas_electronicas] where tipofactu=" & IIf(esBoleta, 2, 1) & " and numrel=" & Val(num)
        ' Both queries filter on numrel; the GIPUZKOA one only returns a different column, and
        ' only whether a row exists is used.
        If provincia.Length > 0 Then
            If provincia = "GIPUZKOA" Then
                instruc = "select numfactu  from [facturas_electronicas] where tipofactu=" & IIf(esBoleta, 2, 1) & " and numrel=" & Val(num)
            End If
        End If
        Dim rs As OleDbDataReader = bd.ConsultaBD(instruc)
        If rs.Read() Then
            res = True
        End If
        rs.Close()
        Return res
    End Function

    ''' <summary>
    ''' Same lookup as ExisteNumfacturaElectronica without reading the province first, so it runs
    ''' one query instead of two.
    ''' </summary>
    Public Function ExisteNumfacturaElectronicaEnviada(bd As ConexionNet, num As String, esBoleta As Boolean) As Boolean
        Dim res As Boolean = False
        Dim instruc As String = "select numrel as numfactu from [facturas_electronicas] where tipofactu=" & IIf(esBoleta, 2, 1) & " and numrel=" & Val(num)
        Dim rs As OleDbDataReader = bd.ConsultaBD(instruc)
        If rs.Read() Then
            res = True
        End If
        rs.Close()
        Return res
    End Function
    ''' <summary>
    ''' Counts rows still pending in facturas_electronicas plus anuladas_electronicas by reading
    ''' each reader to its end. Rows whose estado is null are not counted, because a SQL comparison
    ''' with null is never true.
    ''' </summary>
    Public Function NumeroEnviosPendientes(bd As ConexionNet) As Integer
        Dim res As Integer = 0
        Dim instruc As String = "select numrel as numfactu from [facturas_electronicas] where estado<>'OK'"

        Dim rs As OleDbDataReader = bd.ConsultaBD(instruc)
        While rs.Read()
            res += 1
        End While
        rs.Close()
        ' numfacutu is the column name as stored in anuladas_electronicas; the alias only renames
        ' it in the result set.
        instruc = "select anulada.numfacutu  as numfactu from [anuladas_electronicas] as anulada where anulada.estado<> 'OK' "
        rs = bd.ConsultaBD(instruc)
        While rs.Read()
            res += 1
        End While
        rs.Close()
        Return res
    End Function


    ''' <summary>
    ''' Records a newly issued document as pending. numrel holds the consecutive number, numfactu
    ''' the real invoice number, and tipofactu is 1 for invoices and 2 for boletas. estado 'PDTE'
    ''' makes the row count in NumeroEnviosPendientes and EnviosPendientesTicketBai until it is set
    ''' to 'OK'.
    ''' </summary>
    Public Sub GuardarFacturaElectronica(bd As ConexionNet, esBoleta As Boolean, numeroConsecutivo As Long, NumeroFacturaReal As Long)
        Dim inserInstruc As String = "INSERT INTO [facturas_electronicas] (numrel,numfactu,tipofactu,estado) VALUES (" & numeroConsecutivo & "," & NumeroFacturaReal & "," & IIf(esBoleta = False, 1, 2) & ",'PDTE')"
        Dim res As Integer = bd.GrabacionBD(inserInstruc)
    End Sub


    ''' <summary>
    ''' The UPDATE has no WHERE clause, so every Empresa row is flagged.
    ''' </summary>
    Public Sub PonerEstadoPendiente(bd As ConexionNet)
        ' EnviosPendientesTicketBai reads FACTURA_ELECTRONICA='EN' as sends pending.
        bd.GrabacionBD("UPDATE Empresa SET FACTURA_ELECTRONICA = ?", "EN")
    End Sub
    ''' <summary>
    ''' Marks the cancellation row whose numfacutu matches as pending again. estado goes back to
    ''' 'PDTE' and estadorec to a single space, so the pending counters include it on their next
    ''' run.
    ''' </summary>
    Public Sub GuardarAnulacionFacturaElectronica(bd As ConexionNet, NumeroFacturaReal As Long)
        Dim updateinstruc As String = ""
        updateinstruc = "estado='PDTE',"
        updateinstruc = updateinstruc & "estadorec=' ',"
        Dim ppalInstruc As String = "numfacutu=" & NumeroFacturaReal
        bd.Update_BD_Local("anuladas_electronicas", updateinstruc, "", False, ppalInstruc, False, "", "", "", -1)
    End Sub
    ''****************************************************TicketBai********************************************************
    Public Function TieneActivadoTicketbai(bd As ConexionNet) As Boolean
        ' Sets the shared TicketbaiActivado flag from the first Empresa row; only the exact value
        ' "S" turns it on, and AndAlso keeps the null check ahead of the comparison.
        Dim rs As OleDbDataReader = bd.ConsultaBD("select TicketBai from Empresa")
        If rs.Read() Then
            If Not IsDBNull(rs("TicketBai")) AndAlso rs("TicketBai") = "S" Then
                TicketbaiActivado = True
            Else
                TicketbaiActivado = False
            End If

        Else
            TicketbaiActivado = False
            ' With no Empresa row the flag stays False and a TICKETBAI char column is added to
            ' Empresa.
            Dim res As Integer = bd.GrabacionBD("alter table Empresa add column TICKETBAI char")
        End If
        rs.Close()
        ' Only an enabled flag ensures FE_DOCUMENTOS_CORRECTOS exists; the reader is already
        ' closed when crearTabla runs on the same connection.
        If TicketbaiActivado Then
            crearTabla(bd._conexion, bd)
        End If
        Return TicketbaiActivado
    End Function

    ''' <summary>
    ''' Copies certificate, company and series data from the first Empresa row into the shared
    ''' TicketBai fields. Null columns become empty strings, and with no row the fields keep their
    ''' earlier values.
    ''' </summary>
    Public Sub CargarDatosTicketBai(bd As ConexionNet)
        Dim instruc As String = "select *  from Empresa"
        Dim rs As OleDbDataReader = bd.ConsultaBD(instruc)
        If rs.Read() Then
            NombrecertificadoTicketbai = IIf(IsDBNull(rs("CertificadoTicketbai")), "", rs("CertificadoTicketbai"))
            claveCertificadoTicketbai = IIf(IsDBNull(rs("ClaveTicketbai")), "", rs("ClaveTicketbai"))
            RazonTicketbai = IIf(IsDBNull(rs("razon")), "", rs("razon"))
            dniTicketbai = IIf(IsDBNull(rs("cif")), "", rs("cif"))
            ProvinciaTicketbai = IIf(IsDBNull(rs("CLI_PROVINCIA")), "", rs("CLI_PROVINCIA"))
            CiudadTicketbai = IIf(IsDBNull(rs("CLI_POBLACI")), "", rs("CLI_POBLACI"))
            tlfTicketbai = IIf(IsDBNull(rs("CLI_TELEFONO")), "", rs("CLI_TELEFONO"))
            serieLocal = IIf(IsDBNull(rs("serielocal")), "", rs("serielocal"))
            ' A series longer than three characters sets FACTURA_ELECTRONICA to 'S' on every
            ' Empresa row, which also replaces an 'EN' flag that EnviosPendientesTicketBai looks
            ' for.
            If serieLocal.Length > 3 Then
                Dim res1 As Integer = bd.Update_BD_Local("empresa", "FACTURA_ELECTRONICA='S'", "", False, "", False, "", "", "", -1)
            End If
        End If
        rs.Close()
    End Sub
    ''' <summary>
    ''' Returns True only when Empresa carries FACTURA_ELECTRONICA='EN' and at least one invoice or
    ''' cancellation row is not 'OK'. Pending rows without the flag give False, and the flag with
    ''' zero pending rows gives False as well.
    ''' </summary>
    Public Function EnviosPendientesTicketBai(bd As ConexionNet) As Boolean
        Dim pendiente As Boolean = False
        Dim rs As OleDbDataReader = bd.ConsultaBD("select FACTURA_ELECTRONICA as ESTADO from Empresa where FACTURA_ELECTRONICA='EN'")
        If rs.Read() Then
            pendiente = True
        End If
        rs.Close()
        Dim SQL As String

        Dim numero As Integer = 0
        SQL = "select numrel as numfactu from [facturas_electronicas] where estado<>'OK'"

        rs = bd.ConsultaBD(SQL)
        While rs.Read()
            numero += 1
        End While
        rs.Close()
        SQL = "select anulada.numfacutu  as numfactu from [anuladas_electronicas] as anulada where anulada.estado<> 'OK' "
        rs = bd.ConsultaBD(SQL)
        While rs.Read()
            numero += 1
        End While
        rs.Close()

        If numero = 0 Then
            pendiente = False
            bd.GrabacionBD("inserInstruc")
        End If
        Return pendiente

    End Function

    ''' <summary>
    ''' Creates FE_DOCUMENTOS_CORRECTOS when the connection's schema lists no table of that name.
    ''' The name is compared in upper case, so a table in any casing counts as existing. The primary
    ''' key on (numfactu, tipofactu) allows one row per document number and type.
    ''' </summary>
    Public Sub crearTabla(con As OleDbConnection, bd As ConexionNet)
        Dim sql As String = ""

        On Error GoTo 0
        ' While Resume Next is active, a failing schema lookup or CREATE is skipped and execution
        ' moves on, so the caller gets no error.
        On Error Resume Next
        With con.GetOleDbSchemaTable(OleDbSchemaGuid.Tables,
                                        New Object() {Nothing, Nothing, Nothing, "TABLE"})

            Dim existe As Boolean = False
            Dim contador As Integer = 0

            ' The scan stops at the first match or after the last row; an empty schema table skips
            ' the loop and leads straight to the CREATE.
            Do Until contador >= .Rows.Count Or existe
                With .Rows(contador)
                    If .Item("TABLE_NAME").ToString.ToUpper = "FE_DOCUMENTOS_CORRECTOS" Then
                        existe = True
                    End If
                End With
                contador += 1
            Loop

            If Not existe Then
                sql = "create TABLE FE_DOCUMENTOS_CORRECTOS (numrel long,numfactu long,tipofactu integer,estado varchar(5), PRIMARY key (numfactu,tipofactu))"
                bd.GrabacionBD(sql)
            End If
        End With
        On Error GoTo 0
        On Error Resume Next

    End Sub
    ''' <summary>
    ''' True only when a network adapter is up and the host answers a ping within 1000 ms. Any
    ''' exception, such as a host name that cannot be resolved, is skipped by Resume Next and leaves
    ''' the result False.
    ''' </summary>
    Public Function TieneConexionAInternet() As Boolean
        Dim res As Boolean = False
        On Error Resume Next
        If My.Computer.Network.IsAvailable Then
            Dim respondePing As Boolean = False
            respondePing = My.Computer.Network.Ping("facturacion.example", 1000)
            If respondePing Then

                res = True
            End If
        End If
        On Error GoTo 0
        Return res
    End Function

    ''' <summary>
    ''' Reads one client's name, surname, tax id, postcode and address by code without validating
    ''' the tax id. It returns razon and fills the ByRef arguments. When no client has that code,
    ''' the result is empty and the ByRef arguments keep the caller's values.
    ''' </summary>
    Public Function ObtenerDatosTicketBaiClienteXCodigoSinValidar(bd As ConexionNet, codigo As Long, ByRef apellidos As String, ByRef dni As String, ByRef cp As String, ByRef direccion As String) As String
        Dim cliente As String = ""
        ' obtenerNombreBD returns upper case, so the name is lowered here to match the lowercase
        ' substring tests below.
        Dim nomBD As String = obtenerNombreBD(bd._conexion)
        nomBD = nomBD.ToLower


        Dim instruc As String = "select *  from clientes as cliente where cliente.codigo=" & codigo

        Dim rs As OleDbDataReader = bd.ConsultaBD(instruc)
        If rs.Read() Then
            If nomBD.Contains("imbocat") Or nomBD.Contains("imbocat_2016") Or nomBD.Contains("imbopizza") Then
                cliente = IIf(IsDBNull(rs("razon")), "", rs("razon"))
                apellidos = IIf(IsDBNull(rs("nombre")), "", rs("nombre"))
                dni = IIf(IsDBNull(rs("dni")), "", rs("dni"))
                cp = IIf(IsDBNull(rs("cp")), "", rs("cp"))
                direccion = IIf(IsDBNull(rs("DIRECCION")), "", rs("DIRECCION"))
            Else
                ' For database names containing "sent" or "santabarbara" the nombre column is not
                ' read, and apellidos keeps the caller's value.
                If nomBD.Contains("sent") Or nomBD.Contains("santabarbara") Then
                    cliente = IIf(IsDBNull(rs("razon")), "", rs("razon"))
                    dni = IIf(IsDBNull(rs("dni")), "", rs("dni"))
                    cp = IIf(IsDBNull(rs("cp")), "", rs("cp"))
                    direccion = IIf(IsDBNull(rs("DIRECCION")), "", rs("DIRECCION"))
                Else
                    cliente = IIf(IsDBNull(rs("razon")), "", rs("razon"))
                    apellidos = IIf(IsDBNull(rs("nombre")), "", rs("nombre"))
                    dni = IIf(IsDBNull(rs("dni")), "", rs("dni"))
                    cp = IIf(IsDBNull(rs("cp")), "", rs("cp"))
                    direccion = IIf(IsDBNull(rs("DIRECCION")), "", rs("DIRECCION"))
                End If


            End If

        End If
        rs.Close()

        Return cliente
    End Function

    ''' <summary>
    ''' Same read as ObtenerDatosTicketBaiClienteXCodigoSinValidar, but the client name is returned
    ''' only when the tax id passes the checks below. Otherwise the result is empty, while
    ''' apellidos, dni, cp and direccion still hold what was read.
    ''' </summary>
    Public Function ObtenerDatosTicketBaiClienteXCodigo(bd As ConexionNet, codigo As Long, ByRef apellidos As String, ByRef dni As String, ByRef cp As String, ByRef direccion As String) As String
        Dim cliente As String = ""
        Dim nomBD As String = obtenerNombreBD(bd._conexion)
        nomBD = nomBD.ToLower


        Dim instruc As String = "select *  from clientes as cliente where cliente.codigo=" & codigo

        Dim rs As OleDbDataReader = bd.ConsultaBD(instruc)
        If rs.Read() Then
            If nomBD.Contains("imbocat") Or nomBD.Contains("imbocat_2016") Or nomBD.Contains("imbopizza") Then
                cliente = IIf(IsDBNull(rs("razon")), "", rs("razon"))
                apellidos = IIf(IsDBNull(rs("nombre")), "", rs("nombre"))
                dni = IIf(IsDBNull(rs("dni")), "", rs("dni"))
                cp = IIf(IsDBNull(rs("cp")), "", rs("cp"))
                direccion = IIf(IsDBNull(rs("DIRECCION")), "", rs("DIRECCION"))
            Else
                If nomBD.Contains("sent") Or nomBD.Contains("santabarbara") Then
                    cliente = IIf(IsDBNull(rs("razon")), "", rs("razon"))
                    dni = IIf(IsDBNull(rs("dni")), "", rs("dni"))
                    cp = IIf(IsDBNull(rs("cp")), "", rs("cp"))
                    direccion = IIf(IsDBNull(rs("DIRECCION")), "", rs("DIRECCION"))
                Else
                    cliente = IIf(IsDBNull(rs("razon")), "", rs("razon"))
                    apellidos = IIf(IsDBNull(rs("nombre")), "", rs("nombre"))
                    dni = IIf(IsDBNull(rs("dni")), "", rs("dni"))
                    cp = IIf(IsDBNull(rs("cp")), "", rs("cp"))
                    direccion = IIf(IsDBNull(rs("DIRECCION")), "", rs("DIRECCION"))
                End If


            End If

        End If
        rs.Close()
        ' The checks run in order. An empty tax id gives an empty name, and so does any "A" or "B"
        ' anywhere in it. After that, a valid CIF returns the name, and failing that a valid NIF
        ' restores it. Because the letter test scans the whole string, a NIF whose control letter
        ' is A or B also ends with an empty result.
        If dni.Length = 0 Then
            cliente = ""
            Return cliente
        Else
            ' clienteReal keeps the name because cliente is cleared before the NIF test.
            Dim clienteReal As String = cliente
            If dni.Contains("A") Or dni.Contains("A") Or dni.Contains("B") Then
                cliente = ""
                Return cliente
            Else
                Dim res1 As Boolean = Verificar_CIF(dni)
                If res1 Then
                    Return cliente
                Else
                    cliente = ""
                    Dim res2 As Boolean = Verificar_NIF(dni)
                    If res2 Then
                        cliente = clienteReal
                        Return cliente
                    Else
                        cliente = ""
                        Return cliente
                    End If
                End If
            End If


        End If

    End Function
    ''*********************************************************************************************************************
    Public Function obtenerNombreBD(con As OleDbConnection) As String
        ' Derives a database name from the connection: the file name of DataSource up to its first
        ' dot. When the connection string mentions "database" or "initial" in any case,
        ' con.Database is used instead. The result is upper-cased, so a DataSource of
        ' "C:\datos\Tienda.v2.mdb" gives "TIENDA".
        Dim nomBD As String = ""
        nomBD = Split(IO.Path.GetFileName(con.DataSource), ".")(0)
        If LCase(con.ConnectionString).Contains("database") Or LCase(con.ConnectionString).Contains("initial") Then
            nomBD = con.Database
        End If
        Return UCase(nomBD)

    End Function


    ''*********************************************************************************************************************
    Private Function LetraDNI(dni As String) As String
        ' Keeps only the digits of dni and appends their NIF control letter. The loop sums the
        ' base-24 digits of the number, and because 24 leaves remainder 1 when divided by 23, that
        ' sum has the same remainder mod 23 as the number. For "50": 50 = 2*24 + 2, so the digit
        ' sum is 4, 4 mod 23 is 4, and the fifth letter gives "50G".
        Dim indice, suma, cociente, valor As Integer
        Dim digitos As New System.Text.StringBuilder

        dni = Trim(dni)
        ' Blank input returns an empty string before any arithmetic.
        If Len(dni) = 0 Then
            LetraDNI = ""
            Exit Function
        End If

        For indice = 0 To dni.Length - 1
            If "0123456789".IndexOf(dni(indice)) > -1 Then
                Dim st As System.Text.StringBuilder = digitos.Append(dni(indice))
            End If
        Next
        dni = digitos.ToString()
        suma = 0
        ' The collected digits must fit in an Integer, which eight-digit numbers do. Input with no
        ' digits gives 0 and returns just the first letter, "T".
        valor = Val(dni)
        Do
            cociente = Int(valor / 24)
            indice = valor - (24 * cociente)
            suma = suma + indice
            valor = cociente
        Loop Until cociente = 0
        cociente = Int(suma / 23)
        indice = suma - (23 * cociente)
        ' The digit string, not valor, is returned, so leading zeros survive: "01234567" keeps its
        ' zero in front of the letter.
        Return dni & Mid("TRWAGMYFPDXBNJZSQVHLCKE", indice + 1, 1)

    End Function

    ''' <summary>
    ''' Treats the last character as the control letter and the rest as the number. The number part
    ''' must be numeric with at least seven characters, and the whole upper-cased value must equal
    ''' those digits plus the letter LetraDNI computes. An empty value makes Substring throw, so
    ''' callers check for empty input first.
    ''' </summary>
    Function Verificar_NIF(ByVal valor As String) As Boolean
        valor = valor.ToUpper
        Dim lm_StrDNI, lm_StrLetraDNI, lm_StrLetra As String

        lm_StrDNI = valor.Substring(0, valor.Length - 1)
        ' IsNumeric also accepts text with a sign or spaces. LetraDNI then keeps only the digits,
        ' so the final comparison with the original value rejects such input.
        If lm_StrDNI.Length >= 7 AndAlso IsNumeric(lm_StrDNI) Then
            lm_StrDNI = LetraDNI(lm_StrDNI)
        Else
            Return False
        End If

        lm_StrLetraDNI = valor
        lm_StrLetra = lm_StrDNI

        If lm_StrLetraDNI = lm_StrLetra Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Checks a CIF made of a letter, seven digits and a control character at position 9. Digits in
    ''' odd positions are doubled and their two digits added; even positions are added as they are.
    ''' The control is (10 - sum mod 10) mod 10. For "1234567" the sum is 2+2+6+4+1+6+5 = 26, so the
    ''' control is 4 and "C12345674" passes; with first letter A the control must be D.
    ''' </summary>
    Function Verificar_CIF(ByVal valor As String) As Boolean
        Dim lm_IntSuma, lm_IntTemp, i As Integer
        Dim LoCadenaDeLetrasProhibidas As String = "IJKLMNOQTUVW"
        Dim lm_Letra, lm_StrCIF, lm_StrNumCIF, lm_StrLetraCIF As String


        valor = UCase(valor)


        ' Shorter values fail at once. Everything from position 9 on goes into lm_StrLetraCIF, so
        ' values longer than nine characters never match.
        If Len(valor) < 9 Then
            Return False
        End If
        If Not IsNumeric(Mid(valor, 2, 7)) Then
            Return False
        End If

        lm_Letra = Mid(valor, 1, 1)
        lm_StrCIF = Mid(valor, 2, 7)
        lm_StrLetraCIF = Mid(valor, 9)

        ' A first letter from this list fails before the control is computed.
        If InStr(LoCadenaDeLetrasProhibidas, lm_Letra) > 0 Then
            Return False
        End If

        For i = 1 To 7
            If i Mod 2 = 0 Then
                lm_IntSuma = lm_IntSuma + CInt(Mid(lm_StrCIF, i, 1))
            Else
                lm_IntTemp = CInt(Mid(lm_StrCIF, i, 1)) * 2
                lm_IntSuma = lm_IntSuma + lm_IntTemp \ 10 + lm_IntTemp Mod 10
            End If
        Next i

        lm_IntSuma = 10 - (lm_IntSuma Mod 10)
        lm_IntSuma = lm_IntSuma Mod 10

        Select Case lm_Letra

            Case "A", "P", "Q", "S"
                ' For these letters the control is a letter: 0 maps to 10, and adding 64 turns 1
                ' to 10 into A to J.
                If lm_IntSuma = 0 Then lm_IntSuma = 10
                lm_IntSuma = lm_IntSuma + 64
                lm_StrNumCIF = Chr(lm_IntSuma)
            Case "B"
                ' For B the control is the NIF letter of the seven digits, which is the eighth
                ' character of LetraDNI's result.
                lm_StrNumCIF = Mid(LetraDNI(lm_StrCIF), 8, 1)
            Case Else
                ' Other first letters expect the control as one digit, so the Integer is turned
                ' into its text here.
                lm_StrNumCIF = lm_IntSuma
        End Select

        If lm_StrLetraCIF = lm_StrNumCIF Then
            Return True
        Else
            Return False
        End If

    End Function

    ''*********************Fcatutas rectificativas****************************
    Public Function esFacturaRectificada(bd As ConexionNet, numFactura As Long, esBoleta As Boolean) As Boolean
        ' True when the document has a cancellation record. Invoices are looked up by numfacutu in
        ' anuladas_electronicas, boletas by num_ticket in tanuladas_electronicas.
        Dim res As Boolean = False
        Dim instruc As String = "select numfacutu from anuladas_electronicas where numfacutu=" & numFactura
        If esBoleta Then
            instruc = "select num_ticket  as numfacutu from tanuladas_electronicas where num_ticket=" & numFactura
        End If
        Dim rs As OleDbDataReader = bd.ConsultaBD(instruc)
        If rs.Read() Then
            res = True
        End If
        rs.Close()
        Return res
    End Function

    ''************************Borrado de xmls del dia ****************************
    Public Sub LimpiarCarpetaXml(con As OleDbConnection)
        ' Deletes files in the XML folder under the application start-up path whose creation time
        ' is not later than the cutoff. A missing folder means nothing happens, and Resume Next
        ' skips any file that cannot be read or deleted.
        Dim nombre As String = Application.StartupPath & "\XML"
        On Error Resume Next
        If IO.Directory.Exists(nombre) Then
            Dim bd As New ConexionNet(con)
            Dim provincia As String = ObtenerProvinciaEmisor(bd)
            ' The value is passed to AddMonths, so it counts months: one month back by default and
            ' four months for GIPUZKOA. A file created five weeks ago is deleted by default but
            ' kept for GIPUZKOA.
            Dim minutos As Integer = -1
            If provincia.Length > 0 Then
                Select Case provincia
                    Case "GIPUZKOA"
                        minutos = -4
                End Select
            End If
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(nombre)
                Dim infofichero As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(foundFile)
                ' The empty Then branch keeps newer files; only the Else branch deletes.
                If Date.Compare(infofichero.CreationTime, Date.Now.AddMonths(minutos)) > 0 Then
                Else
                    My.Computer.FileSystem.DeleteFile(foundFile)
                End If
            Next

        End If
        On Error GoTo 0

    End Sub
    ''**************************************************** Codigo QR*******************************************
    Public Function GetURLEncodedString(inputString As String) As String
        ' EscapeDataString percent-encodes every character outside the unreserved set, so "+", "/"
        ' and "=" in a code cannot break the query string.
        Return System.Uri.EscapeDataString(inputString)

    End Function

    ''' <summary>
    ''' Builds the QR validation URL from four parts: the percent-encoded code plus its CRC8, the
    ''' series, the invoice number and the total. The host is chosen by province and test mode, and
    ''' a CRC8 of the whole URL is appended at the end.
    ''' </summary>
    Public Function ObtenerWebQr(codTbai As String, serie As String, numeroFactura As String, totalVenta As Decimal, provinciaEmisor As String, ServidorPruebas As Boolean) As String
        codTbai = GetURLEncodedString(codTbai)
        Dim crc8 As String = ComprobacionQR.CRC8.calculate(codTbai)
        codTbai = codTbai & crc8

        ' FormatNumber rounds the total to two decimals before it is converted back to Decimal.
        ' The i value is then built from the current culture's text: where the comma is the
        ' decimal separator, 1234.5 turns into "1234,50" and then "1234.50".
        totalVenta = FormatNumber(totalVenta, 2)
        Dim str As String = "https://validacion.example/validate/?id=" & codTbai & "&s=" & serie & "&nf=" & numeroFactura & "&i=" & totalVenta.ToString.Replace(".", "").Replace(",", ".")
        Dim entrar As Boolean = True
        ' ALAVA picks a test or live host from ServidorPruebas, and GIPUZKOA has a single host.
        ' Any other province keeps the default URL built above.
        If provinciaEmisor.Length > 0 Then
            Select Case provinciaEmisor
                Case "ALAVA"
                    If ServidorPruebas Then
                        str = "https://www.basquetbai.com/validate/?id=" & codTbai & "&s=" & serie & "&nf=" & numeroFactura & "&i=" & totalVenta.ToString.Replace(".", "").Replace(",", ".")
                    Else
                        str = "https://www.batuz.eus/vealabatuz.aspx?id=" & codTbai & "&s=" & serie & "&nf=" & numeroFactura & "&i=" & totalVenta.ToString.Replace(".", "").Replace(",", ".")
                    End If
                Case "GIPUZKOA"
                    str = "https://sarrera.gipuzkoa.eus/ticketbai/QR.aspx?id=" & codTbai & "&s=" & serie & "&nf=" & numeroFactura & "&i=" & totalVenta.ToString.Replace(".", "").Replace(",", ".")
                    entrar = False
            End Select
        End If
        ' The CRC8 is computed over the finished URL and appended after "%26cr%3D", the
        ' percent-encoded form of "&cr=". Any change to the URL above therefore changes this value
        ' too.
        Dim crc8_str As String = ComprobacionQR.CRC8.calculate(str)
        str = str & "%26cr%3D" & crc8_str

        Return str

    End Function
    ''***************************************Licencia****************************************************
    Public Function TieneLicenciaActiva(bd As ConexionNet, idTerminal As String, mostraraviso As Boolean) As Boolean
        ' Looks up the terminal's fecha_caducidad, stored as a hexadecimal DateTime tick count,
        ' then "P", then an integer. The license is active while that moment is not earlier than
        ' now. licenciaActiva is reset first, so a missing row, an empty value or a past date
        ' leave it False. For "0P0" the ticks give DateTime.MinValue, which is in the past.
        Dim res As Boolean = False
        licenciaActiva = False
        Dim instruc As String = "select fecha_caducidad from [licencias_dominios] where dominio='" & idTerminal.Replace("'", "''") & "'"
        Dim rs As OleDbDataReader = bd.ConsultaBD(instruc)
        If rs.Read() Then
            Dim fechaFin As String = IIf(IsDBNull(rs("fecha_caducidad")), "", rs("fecha_caducidad"))
            If fechaFin.Length > 0 Then
                Dim fechaini As String = fechaFin.Split("P")(0)
                ' The text before the first "P" must be hexadecimal that fits in Int64 and forms a
                ' valid tick count, or the conversion throws.
                Dim fechaReal As DateTime = New DateTime(Convert.ToInt64(fechaini, 16))
                ' Text after "P" must exist and convert to Integer, or this line throws before the
                ' date is compared.
                Dim plazo As Integer = fechaFin.Split("P")(1)
                If Date.Compare(fechaReal, Date.Now) < 0 Then
                    'caducada
                Else
                    licenciaActiva = True
                    Return True
                End If
            End If

        End If
        rs.Close()


        Return res
    End Function


    Public Sub MostrarAvisoCaducidad(bd As ConexionNet, disco As String, proc As String)
        Dim ub As New Point(0, 0)
        Dim tamanyo As New Size(645, 384)
    End Sub


    ''' <summary>
    ''' Returns the expiry for the key formed by disco followed by proc, decoded as in
    ''' TieneLicenciaActiva. When no row or an empty value is found, it returns the current time.
    ''' </summary>
    Public Function ObtenerFTbai(bd As ConexionNet, disco As String, proc As String) As DateTime
        Dim fecha As DateTime = DateTime.Now
        Dim instruc As String = "select fecha_caducidad from [licencias_dominios] where dominio='" & (disco & proc).Replace("'", "''") & "'"
        Dim rs As OleDbDataReader = bd.ConsultaBD(instruc)
        If rs.Read() Then
            Dim fechaFin As String = IIf(IsDBNull(rs("fecha_caducidad")), "", rs("fecha_caducidad"))
            If fechaFin.Length > 0 Then
                Dim fechaini As String = fechaFin.Split("P")(0)
                Dim fechaReal As DateTime = New DateTime(Convert.ToInt64(fechaini, 16))
                ' The text after "P" is still converted here, so a value without a valid integer
                ' there throws even though only the date is returned.
                Dim plazo As Integer = fechaFin.Split("P")(1)
                fecha = fechaReal
            End If
        End If
        rs.Close()
        Return fecha
    End Function

End Module
