' Builds the rows for a printed ticket and hands them to the report output. CrearTicket reads data
' in a fixed order: first a standards text, then the voucher header with its optional client
' record, then each detail row of the voucher. It copies the company header values held in the
' class fields onto every row. ObtenerNombreImpuesto supplies the voucher description by looking
' up a name for an id. All queries go through the shared oConexionNet connection, and the
' collected rows are placed in listaResultado before salida is called.
Imports FenlaZa.ConfiguracionPc
Imports FenlaZa.Listados
Imports System.Data.SqlClient

Imports ThoughtWorks.QRCode.Codec
Imports System.IO
Imports System.Drawing.Image
Imports System.Security.Cryptography.X509Certificates
Imports Microsoft.Reporting.WinForms
Imports FirmaXadesNet
Imports FirmaXadesNet.Crypto
Imports FirmaXadesNet.Signature.Parameters

Imports SignatureType = FirmaXadesNet.SignatureType
Imports System.Windows.Forms

Partial Public Class ImprimirFactura_VF_T


    ''' <summary>
    ''' Shared connection used by every query in this class part; it has to be assigned before
    ''' CrearTicket or ObtenerNombreImpuesto runs, since both call it without a check.
    ''' </summary>
    Dim oConexionNet As ConexionNet

    ''' <summary>
    ''' Company and display values copied unchanged onto every detail row. Of these, this class part
    ''' writes only rutaLogoDefecto, and only when the startup-folder logo is chosen.
    ''' </summary>
    Dim rutaLogoDefecto As String
    Dim rutaLogo As String
    Dim tituloFactura As String
    Dim nombreEmpresa As String
    Dim calleEmpresa As String
    Dim provinciaEmpresa As String
    Dim ciudadCliente As String
    Dim caEmpresa As String
    Dim direccionTicket As String
    Dim numeroPais As String
    ''' <summary>
    ''' Chooses both the unit price placed in Numerico2 and the label text placed in Texto29 for
    ''' every row.
    ''' </summary>
    Dim precioConIva As Boolean
    Dim caCliente As String

    ''' <summary>
    ''' Header values must be read before the detail loop, because each detail row copies them.
    ''' numero is appended directly to the query texts.
    ''' </summary>
    Public Sub CrearTicket(numero As Long)

        Dim Lista As New List(Of DatosListados)

        Dim ComprobanteFiscal As String
        ComprobanteFiscal = Principal.ObtenerComprobanteFiscal(oConexionNet)

        Dim SQL As String = ""
        Dim dtr, dtrX As DataTableReader


        Dim Fecha As Date
        Dim Descuento As Double
        Dim NumFacturaManual As String = ""

        ' Norma starts from a resource default. The loop overwrites it for each row whose column
        ' is not null, so the last such row wins and null rows leave the previous value in place.
        Dim Norma As String = My.Resources.fe363e5baf8387558cf443d17c81535e2
        SQL = My.Resources.f93e15c550dfd5244345abc5e569ac93b
        dtr = oConexionNet.ConsultaBD_DataTableReader(SQL)
        While dtr.Read
            Dim datos As DatosListados = New DatosListados
            If Not IsDBNull(dtr(My.Resources.fa08f1b06beb2f54914b50a602d17c2ea)) Then
                Norma = dtr(My.Resources.fa08f1b06beb2f54914b50a602d17c2ea)
            End If
        End While


        'Datos del Comprobante
        Dim SerieClaveHacienda As String = ""
        ' These stay empty strings unless the header leads to a client record, so every row still
        ' carries text rather than Nothing.
        Dim NumeroCliente As String = ""
        Dim CodigoCliente As String = ""
        Dim Nombre1Cliente As String = ""
        Dim Nombre2Cliente As String = ""
        Dim Email1Cliente As String = ""
        Dim Email2Cliente As String = ""
        Dim NombreLocal As String = ""
        Dim DescripcionComprobante As String = ""

        'Datos Comprobante
        SQL = My.Resources.f6b33f45d683458119b6e5a506b36f101 & numero
        dtr = oConexionNet.ConsultaBD_DataTableReader(SQL)
        ' Only the first header row is used. If there is none, Fecha keeps the Date default,
        ' Descuento stays 0 and the client fields stay empty.
        If dtr.Read Then
            DescripcionComprobante = ObtenerNombreImpuesto(dtr(My.Resources.fb91cf28c530fb1dd289e8f2e3c01a7ff), My.Resources.ParametroDescripcionComprobante)
            Fecha = dtr(My.Resources.fab24beb6d670e7356f2b3ef3d9572827)
            ' A null discount becomes 0 so it fits the Double. The same value is later copied to
            ' Numerico21 on every row.
            If IsDBNull(dtr(My.Resources.f8054a1b11422c0a92b41e4dacb73a738)) Then
                Descuento = 0
            Else
                Descuento = dtr(My.Resources.f8054a1b11422c0a92b41e4dacb73a738)
            End If
            If Not IsDBNull(dtr(My.Resources.f3e58f9a438dc0ea92f6fc1e872798698)) Then
                NumFacturaManual = dtr(My.Resources.f3e58f9a438dc0ea92f6fc1e872798698)
                ' Two replacements run in sequence, and the second works on the result of the
                ' first.
                NumFacturaManual = Replace(NumFacturaManual, My.Resources.TextoNumeroManualBuscar, My.Resources.fafe06ba344b181d15604c0a97e6218d3)
                NumFacturaManual = Replace(NumFacturaManual, My.Resources.fc131424e45440e266075b6596e9be831, My.Resources.f3f9ca3491b1e4921a32f30971de868a9)
            End If

            ' The client lookup runs only when this header column is greater than zero. The lookup
            ' key comes from a different column of the same header row.
            If dtr(My.Resources.f08d14b1cf8a0d86336ef9b7b95f08d1c) > 0 Then
                SQL = My.Resources.f7aeab6f2afbbd2003dfb23e347e9e25d & dtr(My.Resources.f6f35df76677ff40ac34640e5cc06ac8a)
                dtrX = oConexionNet.ConsultaBD_DataTableReader(SQL)
                If dtrX.Read Then
                    ' Joins two client columns with the same separator resource that Texto5 and
                    ' Texto11 use.
                    NumeroCliente = dtrX(My.Resources.fca9d0d0e454b1cc1a8fd4cefa5ca89df) & My.Resources.fe363e5baf8387558cf443d17c81535e2 & dtrX(My.Resources.f4c53496edce26678926dfb5737cb4ff4)
                    ' IIf evaluates both branches before choosing, so the column is read even when
                    ' it is null. The null case yields an empty string.
                    CodigoCliente = IIf(IsDBNull(dtrX(My.Resources.f827c8efc2097e6f6d6335e45df63c320)), "", dtrX(My.Resources.f827c8efc2097e6f6d6335e45df63c320))
                    Nombre1Cliente = IIf(IsDBNull(dtrX(My.Resources.f763fd972e0b3ff2dc8115d2d16351193)), "", dtrX(My.Resources.f763fd972e0b3ff2dc8115d2d16351193))
                    Nombre2Cliente = IIf(IsDBNull(dtrX(My.Resources.f1c9db0ae6c2f63c1ec2af8649cdf1c37)), "", dtrX(My.Resources.f1c9db0ae6c2f63c1ec2af8649cdf1c37))
                    Email1Cliente = IIf(IsDBNull(dtrX(My.Resources.fe842a3903838567faeb2fa9a99427ed7)), "", dtrX(My.Resources.fe842a3903838567faeb2fa9a99427ed7))
                    Email2Cliente = IIf(IsDBNull(dtrX(My.Resources.f59a6401dc55f84888393b84b43894f43)), "", dtrX(My.Resources.f59a6401dc55f84888393b84b43894f43))
                    SerieClaveHacienda = IIf(IsDBNull(dtrX(My.Resources.CampoSerieClaveHacienda)), "", dtrX(My.Resources.CampoSerieClaveHacienda))
                    NombreLocal = IIf(IsDBNull(dtrX(My.Resources.CampoNombreLocal)), "", dtrX(My.Resources.CampoNombreLocal))
                End If
            End If
        End If

        SQL = My.Resources.f8de8cd201b41839105e77a143ea828eb & numero
        dtr = oConexionNet.ConsultaBD_DataTableReader(SQL)
        ' Creates one DatosListados per detail row. Header and client values repeat on each row,
        ' while Texto9, Texto8 and the Numerico values come from the row itself.
        While dtr.Read
            Dim datos As DatosListados = New DatosListados
            datos.Texto1 = tituloFactura
            datos.Texto2 = nombreEmpresa

            ' When numeroPais is empty, a fixed resource text is used
            ' instead of the suffixed value.
            datos.Texto20 = IIf(Not numeroPais = "", numeroPais & My.Resources.f0beccf7b4f49321d42f75cec308a8e2e, My.Resources.ff5808bf4b5c895683e4b80792f75e8ef)
            datos.Texto3 = calleEmpresa
            datos.Texto4 = caEmpresa

            datos.Texto5 = provinciaEmpresa & My.Resources.fe363e5baf8387558cf443d17c81535e2 & caEmpresa
            datos.Texto6 = NumeroCliente
            datos.Texto11 = My.Resources.fe8310e9b131138a077ac7953c6f841f5 & direccionTicket & My.Resources.fe363e5baf8387558cf443d17c81535e2 & ciudadCliente

            datos.Texto12 = CodigoCliente
            datos.Texto13 = caCliente
            datos.Texto14 = Nombre1Cliente
            datos.Texto15 = Email1Cliente
            datos.Texto16 = Nombre2Cliente
            datos.Texto17 = Email2Cliente

            datos.Fecha1 = Fecha
            datos.Numerico1 = numero
            datos.Texto9 = dtr(My.Resources.fcdaa7d7a763949a53eb5b82646ab28b1)
            datos.Numerico4 = dtr(My.Resources.f37b8fe55632aeea83ea9b569ca29f970)
            datos.Numerico5 = dtr(My.Resources.f8054a1b11422c0a92b41e4dacb73a738)
            datos.Numerico20 = dtr(My.Resources.f782a9b0d157c6a3c911c8b673b4560df) ' t-preciobruto
            datos.Numerico21 = Descuento ' t-monto-descuento

            datos.Numerico2 = dtr(My.Resources.f89b0460f230fbde39066d4a721cc50ef) 'Precio unitario con impuestos incluidos 
            ' When precioConIva is False, the tax column is added to the
            ' price column. For example, 100 + 13 shows 113.
            If Not precioConIva Then 'para ver el precio sin impuestos y el precio con impuestos
                datos.Numerico2 = dtr(My.Resources.f89b0460f230fbde39066d4a721cc50ef) + dtr(My.Resources.ff67f98811e18e9e11b5f99253e9d5b04)
            End If
            ' Numerico3 always holds the tax column alone, whatever precioConIva is, so the report
            ' can show the tax apart from the price in Numerico2.
            datos.Numerico3 = dtr(My.Resources.ff67f98811e18e9e11b5f99253e9d5b04) 'Impuestos sin el descuento
            If precioConIva Then       'para ver el precio sin impuestos
                datos.Texto29 = My.Resources.ff786006e5fe3c5ce1e95040bcb9f05e2
            Else        'para ver el precio con impuestos
                datos.Texto29 = My.Resources.f1749b844f8c02b1da24f135528294174
            End If
            datos.Numerico6 = dtr(My.Resources.f7618da4601b6cad65bc9daef7341c2d4)  'importe total

            ' Logo order: the path in rutaLogo first, then the file under
            ' the startup folder. If neither exists, Texto35 stays unset and the ticket has no
            ' logo.
            If IO.File.Exists(rutaLogo) Then
                datos.Texto35 = rutaLogo
            Else
                If IO.File.Exists(Application.StartupPath & My.Resources.fd048eac87397612b54eb833feaec5f85) Then
                    ' The fallback path is kept in rutaLogoDefecto as well as on
                    ' the row.
                    rutaLogoDefecto = Application.StartupPath & My.Resources.fd048eac87397612b54eb833feaec5f85
                    datos.Texto35 = rutaLogoDefecto
                End If
            End If

            datos.Texto7 = ComprobanteFiscal

            ' ObtenerTextoImpuesto builds Texto8 from two columns of the current row, so each row
            ' can carry its own tax text.
            datos.Texto8 = ObtenerTextoImpuesto(dtr(My.Resources.fddfcb7ba32ace4353d8a1db21b26203d), dtr(My.Resources.f95117a09948d8f773edb7c6ad1a80fb3))
            datos.Texto10 = SerieClaveHacienda
            datos.Texto18 = NombreLocal
            datos.Texto19 = NumFacturaManual
            datos.Texto30 = DescripcionComprobante
            datos.Texto34 = Norma
            Lista.Add(datos)
        End While
        dtr.Close()

        ' The list is assigned before salida is called, so anything salida reads from
        ' listaResultado sees this ticket's rows. When the detail query returns nothing, the list
        ' is empty.
        listaResultado = Lista

        salida(My.Resources.fb2b64438bf9f9d51a4a44b0aa10bb50d)


    End Sub

    ''' <summary>
    ''' Returns the name found for id, or an empty string when the query returns no row. Descripcion
    ''' is inserted three times into the query text, followed by the id.
    ''' </summary>
    Private Function ObtenerNombreImpuesto(ByVal id As Long, ByVal Descripcion As String) As String

        Dim NombreImpuesto As String = ""
        Dim SQL As String

        SQL = My.Resources.f6c199b915fbb952bcafd301a235445f0 & Descripcion & My.Resources.f05427f4ea060e81d255410efe84c2854 & Descripcion & My.Resources.fb3dcffc2a3c50c0f9d28dfca90efaae2 & Descripcion & My.Resources.f95dd62e1bdcf3e4cddfcd01a464866e8 & id

        Dim dtr As DataTableReader = oConexionNet.ConsultaBD_DataTableReader(SQL)

        If dtr.Read Then

            NombreImpuesto = dtr(My.Resources.fca9d0d0e454b1cc1a8fd4cefa5ca89df)

            ' Only the name is lowercased before the Contains test, so the match depends on the
            ' case of the resource fragment. A match replaces the whole name with a fixed resource
            ' text rather than editing part of it.
            If LCase(NombreImpuesto).Contains(My.Resources.f2fb2138a461658ee9584c36dcc6a1f5b) Then
                NombreImpuesto = My.Resources.f3c44455d727518638900c6c514a54465
            End If

            ' The reader is closed inside the branch, after the name has been taken from the first
            ' row.
            dtr.Close()
        End If

        Return NombreImpuesto

    End Function


End Class
