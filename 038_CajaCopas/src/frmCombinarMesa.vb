' Moves the open sale of one restaurant table onto another table, then frees the first table. The
' constructor stores the employee and the origin table. Load reads the origin's open sale number
' and total into ListaMesas. Clicking a room lists its tables, and clicking a table fills the
' destination labels and the combined total. Saving runs guardarCuentas, which opens or reuses the
' destination sale, merges line items with CargarCuentaA and header totals with eliminarCabecera
' for each Cuenta in ListaMesas, renumbers the destination lines and releases the origin table.
' Form fields and control Tags carry the state between steps, so a room is picked before a table
' and a table before saving.
Imports PanelTactil2017
Imports UtilidadesNet
Imports System.IO
Imports System.Text
Imports App

Public Class frmCombinarMesa
    ''' <summary>
    ''' ColorearNet is built from the connection, branch, licence serial and a key made of the
    ''' assembly name plus this form's type name. It supplies the frame, focus and highlight colours
    ''' used below.
    ''' </summary>
    Dim obj_colores As ColorearNet = New ColorearNet(Connection, BranchCode, LicenseSerial, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
    Dim nom_empleado As String

    ''' <summary>
    ''' Employee code; it goes to NuevaVenta together with nom_empleado, which is also written as
    ''' the waiter in guardarCuentas.
    ''' </summary>
    Dim numEmpleado As Long
    ''' <summary>
    ''' Origin table code. The table click compares against it to reject the origin itself, and
    ''' LiberarMesa frees it at the end of the merge.
    ''' </summary>
    Dim mesaDesde As Long
    ''' <summary>
    ''' The LinkRecord passed in; its Url is shown as the table's display name in the heading and on
    ''' the accounts panel.
    ''' </summary>
    Dim mesaOrigen As LinkRecord

    ''' <summary>
    ''' Room name of the origin table, used only in the lblMesaCombinar heading.
    ''' </summary>
    Dim salon_nombre As String

    ''' <summary>
    ''' Both objects arrive as Object and are cast directly, so the caller must pass an ItemDetails
    ''' and a LinkRecord or the cast throws InvalidCastException. The layout is built first because
    ''' the labels set here must already exist.
    ''' </summary>
    Public Sub New(posicion As Point, tamaño As Size, empleado As Object, objMesa As Object, _nomSalon As String)

        lanzarPrincipal(tamaño, posicion)
        traducirFormulario()

        Dim emp As ItemDetails = DirectCast(empleado, ItemDetails)
        nom_empleado = emp.Name
        numEmpleado = emp.Code
        lbl_empleado.Tag = emp
        lbl_empleado.Text = emp.Name & " - " & emp.Category

        mesaOrigen = DirectCast(objMesa, LinkRecord)
        mesaDesde = mesaOrigen.Code

        salon_nombre = _nomSalon

    End Sub


    ''' <summary>
    ''' InitializeComponent has to run before colouring and resizing, since both work on the
    ''' controls it creates. Resizer scales from the designer size to the requested size before the
    ''' position is applied.
    ''' </summary>
    Public Sub lanzarPrincipal(tamaño As Size, posicion As Point)
        InitializeComponent()
        obj_colores.ColorearFormulario(Me)
        Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X
        color_foco = obj_colores.ObtenerColor_Foco

    End Sub


    ''' <summary>
    ''' Translation runs only when the application language is not Spanish.
    ''' </summary>
    Private Sub traducirFormulario()
        If idioma_app <> "Español" Then
            traducir = New IdiomasNet()
            traducir.TraducirFormulario(Connection, Me)
        End If
    End Sub

    ''' <summary>
    ''' Builds one touch button per visible room, in ascending orden. The color column holds an ARGB
    ''' integer, and Color.FromArgb(255, ...) keeps its RGB while forcing full opacity: a stored
    ''' 16711680 (0x00FF0000, alpha 0) becomes opaque red. A null or empty color gives white,
    ''' because DBNull.ToString is empty. Colouring and movement are turned off on the panel before
    ''' the list is shown.
    ''' </summary>
    Public Sub cargarsalones()
        Dim lista_cuentas As List(Of Object) = New List(Of Object)()
        Dim sql_cuentas As String = "Select ID,valor,tipoCta,color,descripcion,disponible from  Salones where Visible=True order by orden asc"
        Dim dt = Connection2.ConsultaBD_DataTableReader(sql_cuentas)
        Dim color As Color

        While dt.Read
            If (dt("color").ToString.Length > 0) Then
                color = Color.FromArgb(255, Color.FromArgb(CInt(dt("color"))))
            Else
                color = Color.White
            End If
            Dim salon As New ReportRow(dt("ID"), dt("valor"), "", dt("tipoCta"), dt("color"), dt("descripcion"), dt("disponible"))
            objPanel_salones = CreateLabeledPanel(salon, dt("valor"), "", obj_colores.ObtenerColor_MarcoBoton, LetterColor, color, Color.Transparent, dt("descripcion"), True, 20, FontStyle.Bold, False, False, ContentAlignment.MiddleCenter)
            AddHandler objPanel_salones.ClickBoton, AddressOf objPanel_salones_Click
            lista_cuentas.Add(objPanel_salones)
        End While
        PanelTactilSalones.ColorActivado = False
        PanelTactilSalones.MovimientoActivado = False
        PanelTactilSalones.MostrarLista(lista_cuentas)
    End Sub

    ''' <summary>
    ''' The room code goes into lbl_salon.Tag, which cargarMesas uses as its filter and
    ''' guardarCuentas passes to NuevaVenta. The table panel is only revealed here. salon.Group is
    ''' parsed as a colour integer, like the color column in cargarsalones, and becomes the default
    ''' background of the room's tables.
    ''' </summary>
    Public Sub objPanel_salones_Click(ByVal sender As Object, ByVal contenedor As ObjetoPanel)
        Dim codigo As String = "0"
        Dim obj_panel As New ObjetoPanel
        obj_panel = contenedor
        Dim salon As ReportRow = DirectCast(obj_panel.Valor, ReportRow)

        If (Not contenedor Is Nothing) Then
            codigo = salon.Code

            lbl_salon.Tag = codigo
            salon_name_select = salon.Name
            lbl_salon.Text = salon_name_select
            lblSel.Text = salon.Name
            PanelTactilMesas.Visible = True
            Label2.Visible = True
            If (salon.Group.Length > 0) Then
                cargarMesas(Color.FromArgb(255, Color.FromArgb(CInt(salon.Group))))
            Else
                cargarMesas(Color.White)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Name of the last clicked room, prefixed to the selection label when a table is chosen.
    ''' </summary>
    Dim salon_name_select As String = ""

    ''' <summary>
    ''' Lists the tables of the selected room, or all tables when the Tag is "0", ordered by num.
    ''' The background follows CheckPanelStateByCode: 0 keeps the room colour, 1 gives salmon, 2
    ''' light blue and 3 light yellow. Any other value keeps the room colour as well.
    ''' </summary>
    Public Sub cargarMesas(colorFam As Color)
        Dim color_fuente As String = ""
        Dim para_llevar As String = ""
        Dim lista_botones As List(Of Object) = New List(Of Object)()
        Dim sql_mesas As String = "Select num,nombre,codigo,cuenta,color,numcomensales from numeros"
        If lbl_salon.Tag <> "0" Then
            sql_mesas = sql_mesas & " where Salon=" & lbl_salon.Tag
        End If


        sql_mesas += " Order by num asc"

        Dim dt As DataTableReader = Connection2.ConsultaBD_DataTableReader(sql_mesas)
        While dt.Read
            Dim color As Color = colorFam

            Dim colorText = Color.LightGreen

            Select Case CheckPanelStateByCode(dt("codigo"), para_llevar, ClientAddress)
                Case 0

                    If Not IsDBNull(dt("cuenta")) Then

                        If dt("cuenta") <> "" AndAlso dt("cuenta") <> ClientAddress Then
                            colorText = Color.LightBlue
                            color = colorText
                        End If

                    End If
                    colorText = Color.LightGreen
                    color = colorFam
                Case 1
                    colorText = Color.LightSalmon
                    color = colorText
                Case 2
                    colorText = Color.LightBlue
                    color = colorText
                Case 3
                    colorText = Color.LightYellow
                    color = colorText
            End Select

            ' The LinkRecord stores the table's account, or ClientAddress when that column is
            ' null. The code is what the table click compares with mesaDesde.
            Dim mesa As New LinkRecord(dt("codigo"), dt("nombre"), "", dt("color"), IIf(IsDBNull(dt("cuenta")), ClientAddress, dt("cuenta")))
            objPanel_mesas = CreateLabeledPanel(mesa, dt("nombre"), "", obj_colores.ObtenerColor_MarcoBoton, LetterColor, color, Color.Transparent, dt("nombre"), False, 20, FontStyle.Bold, True, False, ContentAlignment.MiddleCenter)
            AddHandler objPanel_mesas.ClickBoton, AddressOf objPanel_mesas_Click
            lista_botones.Add(objPanel_mesas)
        End While

        PanelTactilMesas.MostrarLista(lista_botones)
        PanelTactilMesas.ColorActivado = False
    End Sub

    ''' <summary>
    ''' Picking the origin table only shows c_Combinar_msg. For any other table, the destination's
    ''' and origin's open sale totals are added for txtTotal: 30.00 on the destination plus 12.50 on
    ''' the origin shows 42.50, formatted with RoundingDigits decimals. btnMesaDestino.Tag keeps the
    ''' destination code that guardarCuentas reads, and the save button becomes visible only here.
    ''' </summary>
    Public Sub objPanel_mesas_Click(ByVal sender As Object, ByVal contenedor As ObjetoPanel)
        Dim obj_panel As New ObjetoPanel
        obj_panel = contenedor
        Dim mesa As LinkRecord = DirectCast(obj_panel.Valor, LinkRecord)

        If (Not contenedor Is Nothing) Then

            If mesaDesde <> mesa.Code Then

                lbl_mesa.Tag = mesa
                lbl_mesa.Text = mesa.Url
                btnMesaDestino.Text = c_Destino + lbl_mesa.Text
                lblSel.Text = salon_name_select + c_Mesa + lbl_mesa.Text
                Dim numventa_mesa As String = ""
                ' The second call also resets numventa_hasta to the origin's sale number through
                ' its ByRef argument.
                Dim total_botonera As Double = ObtenerTotalVenta_x_codMesa(mesa.Code, numventa_mesa) + ObtenerTotalVenta_x_codMesa(mesaDesde, numventa_hasta)


                txtTotal.Text = FormatNumber(total_botonera, RoundingDigits)
                lblSel.Visible = True
                btnMesaDestino.Tag = mesa.Code
                btnMesaDestino.BackColor = Color.Yellow

                btnMesaDestino.Visible = True
                picDestino.Visible = True
                btnGuardarCuentas.Visible = True

            Else

                Dim msg_mesa_Seleccionada = c_Combinar_msg
                Dim result_mesa = MsgBox(msg_mesa_Seleccionada, MsgBoxStyle.Information, c_errores)


            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns, as a boxed Boolean, whether ListaMesas already holds a Cuenta for the given table
    ''' code. The loop keeps scanning after a match.
    ''' </summary>
    Private Function mesaAñadida(mesaUnida As Long) As Object
        Dim mbool As Boolean = False

        If ListaMesas.Count > 0 Then
            For Each m As Cuenta In ListaMesas
                If m.Mesa = mesaUnida Then
                    mbool = True
                End If
            Next
        End If
        Return mbool
    End Function

    Private Sub MostrarMesasSeleccionadas()

        PanelTactilCuentas.MostrarLista(listCuentas)

    End Sub

    ''' <summary>
    ''' listCuentas holds the panel objects shown in PanelTactilCuentas. ListaMesas holds the Cuenta
    ''' entries that guardarCuentas merges, and Load adds exactly one of them, for the origin.
    ''' </summary>
    Private listCuentas As New List(Of Object)
    Private ListaMesas As New List(Of Object)
    ''' <summary>
    ''' The origin's total and open sale number are read before the Cuenta is built, because
    ''' ObtenerTotalVenta_x_codMesa fills numventa_hasta through its ByRef argument. The entry is
    ''' added only while ListaMesas is empty, so the origin is never listed twice. The accounts
    ''' panel is filled and then hidden.
    ''' </summary>
    Private Sub frmCombinarMesa_Load(sender As Object, e As EventArgs) Handles Me.Load

        LoadClientAddress()

        cargarsalones()
        Dim total As Double
        total = ObtenerTotalVenta_x_codMesa(mesaDesde, numventa_hasta)
        Dim mesa As New Cuenta(numventa_hasta, mesaDesde)

        If ListaMesas.Count = 0 Then
            ListaMesas.Add(mesa)

            txtTotal.Text = FormatNumber(total, RoundingDigits)

            objPanel_cuentas = CreateLabeledPanel(numventa_hasta, mesaOrigen.Url, "", obj_colores.ObtenerColor_MarcoBoton, LetterColor, Color.Green, Color.Transparent, total, True, 10, FontStyle.Regular, False, False, ContentAlignment.MiddleCenter)
            listCuentas.Add(objPanel_cuentas)
            MostrarMesasSeleccionadas()
            PanelTactilCuentas.Visible = False
            lblMesaCombinar.Text = c_Unir & salon_nombre & c_Mesa & mesaOrigen.Url

        End If


        ' ruta_tickets is the folder crearArchivo writes into.
        ruta_tickets = obtenerRutaTickets()
        dispositivos = obtenerDispositivos()
        Label1.BackColor = obj_colores.ObtenerColor_Resalto
        Label2.BackColor = obj_colores.ObtenerColor_Resalto

    End Sub

    ''' <summary>
    ''' Returns the Tickets folder beside the executable, or an empty string when that folder does
    ''' not exist.
    ''' </summary>
    Private Function obtenerRutaTickets() As String
        Dim ruta As String = Application.StartupPath() & "\Tickets"
        If Not Directory.Exists(ruta) Then
            ruta = ""
        End If

        Return ruta

    End Function

    ''' <summary>
    ''' Reads Num_Dispositivos from the first row of Ficheros_Configuracion. No rows or a null value
    ''' give 0.
    ''' </summary>
    Private Function obtenerDispositivos() As Integer
        Dim dispositivos As Integer = 0
        Dim sql_Config = "Select * from Ficheros_Configuracion"

        Dim dt = Connection2.ConsultaBD_DataTableReader(sql_Config)
        If dt.Read Then
            If Not IsDBNull(dt("Num_Dispositivos")) Then
                dispositivos = dt("Num_Dispositivos")
            End If
        End If
        dt.Close()

        Return dispositivos
    End Function

    ''' <summary>
    ''' Pairs an open sale number with the table code it belongs to; guardarCuentas merges each
    ''' entry into the destination sale.
    ''' </summary>
    Public Class Cuenta
        Public Property Numventa As Long
        Public Property Mesa As Long
        Public Sub New(numventa As Long, mesa As Long)
            Me.Numventa = numventa
            Me.Mesa = mesa
        End Sub
    End Class

    ''' <summary>
    ''' Sale number filled by ObtenerTotalVenta_x_codMesa through ByRef. After Load it holds the
    ''' origin's sale, and each table click sets it to the origin's again. guardarCuentas overwrites
    ''' it with the destination's sale when that table already has one open.
    ''' </summary>
    Dim numventa_hasta As Long

    ''' <summary>
    ''' Sums base+iva over the table's Ventas rows whose session is still open, and takes the
    ''' invoice number from the first result row. No row or a null sum gives 0, and a null invoice
    ''' gives "". numFac is cleared first so a caller never keeps an earlier number. Because numFac
    ''' is a String, a Long argument such as numventa_hasta is converted when the value is copied
    ''' back.
    ''' </summary>
    Public Function ObtenerTotalVenta_x_codMesa(codMesa As String, ByRef numFac As String) As Double
        Dim total As Double = 0

        numFac = ""
        Dim sql As String = "SELECT numfactura,sum(base+iva) as total FROM Ventas where sesion_abierta=True and numerodemesa=" & codMesa
        Dim dt = Connection2.ConsultaBD_DataTableReader(sql)

        If dt.Read Then
            total = IIf(IsDBNull(dt("total")), 0, dt("total"))
            numFac = If(IsDBNull(dt("numFactura")), "", dt("numFactura").ToString)
        End If

        dt.Close()
        Return total
    End Function


    ''' <summary>
    ''' Cancel tells the caller that nothing was merged.
    ''' </summary>
    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub lbl_mesa_Click(sender As Object, e As EventArgs) Handles lbl_mesa.Click


    End Sub

    ''' <summary>
    ''' Runs the merge, then closes with OK.
    ''' </summary>
    Private Sub btnGuardarCuentas_Click(sender As Object, e As EventArgs) Handles btnGuardarCuentas.Click
        guardarCuentas()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' The destination code comes from btnMesaDestino.Tag and the room from lbl_salon.Tag.
    ''' CheckPanelState picks the path. State 2 stops with a message. State 0 opens a new sale for
    ''' the destination through gFactura.NuevaVenta. State 1 reuses the destination's open sale and
    ''' also stores it in CurrentSaleNumber. Any other state leaves the destination number at 0.
    ''' </summary>
    Public Sub guardarCuentas()
        Dim salon As String = ""
        Dim mesaDestinoName As String = ""
        Dim NumVentaAbierta_Destino As Long

        salon = lbl_salon.Tag
        mesaDestinoName = btnMesaDestino.Tag

        LoadClientAddress()

        Dim estado As String = ""
        Dim numventa_Original As String = ""
        Dim estadoCuenta As String

        estadoCuenta = CheckPanelState(mesaDestinoName, estado, numventa_Original)

        If estadoCuenta = 2 Then

            Call MsgBox("Esta Mesa puede estar siendo cobrada por otro empleado o esta siendo trabajada desde otro dispositivo." & vbNewLine & "No podrá unir su mesa a esta.")
            Exit Sub

        ElseIf (estadoCuenta = 0) Then

            ' State 0 means the destination has no open sale, so one is created and its number is
            ' read back from CurrentSaleNumber.
            Call gFactura.NuevaVenta(Connection2, 0, nom_empleado, numEmpleado, mesaDestinoName, salon)

            ' NuevaVenta does not return the sale number, so it is read from CurrentSaleNumber
            ' right after the call.
            NumVentaAbierta_Destino = CurrentSaleNumber

        ElseIf (estadoCuenta = 1) Then

            ObtenerTotalVenta_x_codMesa(mesaDestinoName, numventa_hasta)

            NumVentaAbierta_Destino = numventa_hasta
            CurrentSaleNumber = numventa_hasta

        End If

        ' Lines are merged before the headers. Each origin header is deleted once its totals have
        ' been added to the destination, so each Cuenta must be processed only once.
        For Each fact As Cuenta In ListaMesas
            CargarCuentaA(fact.Numventa, NumVentaAbierta_Destino)
            eliminarCabecera(fact.Numventa, NumVentaAbierta_Destino)

        Next

        ' Renumbers the destination sale's lines after the merged lines exist.
        LiberarMesasAtendidas(NumVentaAbierta_Destino)

        ' The origin table is freed only after its lines and header have been merged.
        Call LiberarMesa(mesaDesde)

        ' The value given to UpdateLocalValue is the destination table's Nombre followed by
        ' ",numcamarero=" and the employee name.
        Dim sql_nummesa As String = obtenerNummesa(mesaDestinoName)
        Call UpdateLocalValue(mesaDestinoName, sql_nummesa & ",numcamarero=" & nom_empleado)

    End Sub

    Private dispositivos As Integer
    Private ruta_tickets As String

    ''' <summary>
    ''' Reads the table row. When its color matches GetFlagByName or one of the listed codes, the
    ''' colour is reset to c_Verde; otherwise the cuenta column is cleared. Nothing is updated when
    ''' no row matches.
    ''' </summary>
    Public Sub LiberarMesa(codigo As String)
        Dim sql_estadoMesa As String = "Select * From Numeros Where Codigo= " & codigo
        Dim dt As DataTableReader = Connection2.ConsultaBD_DataTableReader(sql_estadoMesa)
        If (codigo <> "") Then
            If dt.Read Then

                If GetFlagByName(dt("color")) Or dt("color") = 100 Or dt("color") = 200 Or dt("color") = 999 Or dt("color") = -1 Then
                    Dim resultado = Connection2.GrabacionBD("UPDATE numeros SET color= " & c_Verde & " where codigo= " & codigo)
                Else
                    Dim resultado = Connection2.Update_BD_Local("numeros", "cuenta", "", False, "Codigo=" & codigo, False, "", "", "", -1)
                End If

            End If
            dt.Close()
        End If

    End Sub
    ''' <summary>
    ''' Returns the table's Nombre, or "" when it is null or no row matches.
    ''' </summary>
    Public Function obtenerNummesa(cod As String) As String
        Dim num As String = ""
        Dim sql As String = "Select Nombre From Numeros Where Codigo= " & cod
        Dim dt As DataTableReader = Connection2.ConsultaBD_DataTableReader(sql)
        If dt.Read Then

            num = IIf(IsDBNull(dt("nombre")), "", dt("nombre"))

        End If

        dt.Close()

        Return num
    End Function

    ''' <summary>
    ''' Walks Teclado_Rapido in ascending ID with a counter starting at 1, so the third row maps to
    ''' Ticket_Impresora3 under ruta_tickets. An existing file gets contenido appended. Otherwise a
    ''' file is created holding the printer name, a comma and contenido in UTF-8, and a row without
    ''' a printer name gets no file.
    ''' </summary>
    Public Sub crearArchivo(contenido As String, numDispositivos As Integer)
        Dim linea As String = ""
        Dim IDFila As Long = 1
        Dim ArchivoEncontrado As Boolean = False
        Dim i As Integer = 1

        Dim sql_c As String = "SELECT ID,Impresora FROM Teclado_Rapido ORDER BY ID ASC"

        Dim dt = Connection2.ConsultaBD_DataTableReader(sql_c)

        While dt.Read

            Dim path As String = ruta_tickets & "\Ticket_Impresora" & i
            If File.Exists(path) Then
                Dim writer As StreamWriter = File.AppendText(path)
                writer.Write(contenido)
                writer.Flush()
                writer.Close()
            Else
                Dim nameImpresora As String = IIf(IsDBNull(dt("Impresora")), "", dt("Impresora"))
                If nameImpresora.Length > 0 Then
                    linea = nameImpresora + "," + contenido
                    Dim fs As FileStream = File.Create(path)
                    Dim info As Byte() = New UTF8Encoding(True).GetBytes(linea)
                    fs.Write(info, 0, info.Length)
                    fs.Close()
                End If
            End If
            i += 1
        End While
        dt.Close()
    End Sub

    ''' <summary>
    ''' Adds the origin header's base, baseI, iva and ivaI to the destination header, with nulls
    ''' counted as 0, then deletes the origin header. With bases of 10 and 15 the destination ends
    ''' at 25. If either header row is missing, nothing is changed.
    ''' </summary>
    Public Sub eliminarCabecera(cuenta_origen As Long, cuenta_destino As Long)

        Dim lineaCabecera As String = ""


        '--Obtenemos los datos con los que actualizaremos la cuenta de destino
        Dim sql_cabecera_origen = "Select * from Cabecera_Ventas where NumFactura=" & cuenta_origen
        Dim sql_cabecera_DESTINO = "Select * from Cabecera_Ventas where NumFactura=" & cuenta_destino

        Dim dt_origen = Connection2.ConsultaBD_DataTableReader(sql_cabecera_origen)
        Dim dt_destino = Connection2.ConsultaBD_DataTableReader(sql_cabecera_DESTINO)


        If (dt_origen.Read) Then
            If (dt_destino.Read) Then
                'Extraemos todo cabecera
                lineaCabecera = "Update Cabecera_Ventas set base=" & (If(IsDBNull(dt_origen("base")), 0, dt_origen("base")) + If(IsDBNull(dt_destino("base")), 0, dt_destino("base"))) & ","
                lineaCabecera += "baseI=" & (If(IsDBNull(dt_origen("BaseI")), 0, dt_origen("BaseI")) + If(IsDBNull(dt_destino("BaseI")), 0, dt_destino("BaseI"))) & ","
                lineaCabecera += "iva=" & (If(IsDBNull(dt_origen("iva")), 0, dt_origen("iva")) + If(IsDBNull(dt_destino("iva")), 0, dt_destino("iva"))) & ","
                lineaCabecera += "ivaI=" & (If(IsDBNull(dt_origen("ivaI")), 0, dt_origen("ivaI")) + If(IsDBNull(dt_destino("ivaI")), 0, dt_destino("ivaI"))) & ","
                Call Connection2.Update_BD_Local("Cabecera_Ventas", lineaCabecera, "", False, "NumFactura=" & cuenta_destino, False, "", "", "", -1)
                Call Connection2.Delete_BD_Local("Cabecera_Ventas", "", False, "NumFactura=" & cuenta_origen)
            End If
        End If

        dt_destino.Close()
        dt_origen.Close()

    End Sub

    ''' <summary>
    ''' The first pass numbers the origin's lines Posicion 9000, 9001 and so on, in descending ID
    ''' order, addressing each line by sale and Posicion_P. The second pass moves each line into the
    ''' destination sale. The origin rows themselves are left in place.
    ''' </summary>
    Public Sub CargarCuentaA(cuenta_Origen As Long, cuenta_destino As Long)


        Dim posicion As Integer = 9000

        Dim dt_origen As DataTableReader = Connection2.ConsultaBD_DataTableReader("Select * from Temporal_Ventas where NumFactura=" & cuenta_Origen & " Order By ID Desc")

        While dt_origen.Read

            Call Connection2.Update_BD_Local("Temporal_Ventas", "Posicion=" & posicion & ",", "", False, "NumFactura=" & cuenta_Origen & " AND Posicion_P= " & dt_origen("Posicion_P"), False, "", "", "", -1)

            posicion += 1
        End While
        dt_origen.Close()

        'Procesamos la copia de las distintas posiciones en la Tabla Temporal_Ventas --para la mesa de destino
        Dim dtOrigen As DataTableReader = Connection2.ConsultaBD_DataTableReader("Select * from Temporal_Ventas where NumFactura=" & cuenta_Origen & " Order By ID Desc")
        Dim dtDestino As DataTableReader


        While dtOrigen.Read

            ' A destination line counts as the same item when both Tecla and Referencia match.
            ' Tecla goes into the SQL unquoted, so it is compared as a number; Referencia is
            ' quoted, with single quotes doubled.
            dtDestino = Connection2.ConsultaBD_DataTableReader("Select ID from Temporal_Ventas where Tecla=" & dtOrigen("Tecla").ToString.Replace("'", "''") & " AND NumFactura=" & cuenta_destino & " AND Referencia ='" & dtOrigen("Referencia").ToString.Replace("'", "''") & "'")

            If dtDestino.Read Then
                ' The origin amounts are added onto the matching line, with nulls counted as 0.
                ' Origin Cantidad 2 and TotalB 5.00 added to 1 and 2.50 give 3 and 7.50.
                Dim linea As String = "Cantidad=Cantidad + " & IIf(IsDBNull(dtOrigen("Cantidad")), 0, dtOrigen("Cantidad")) & ","
                linea += "TotalB=TotalB + " & IIf(IsDBNull(dtOrigen("TotalB")), 0, dtOrigen("TotalB")) & ","
                linea += "TotalL=TotalL + " & IIf(IsDBNull(dtOrigen("TotalL")), 0, dtOrigen("TotalL")) & ","
                linea += "baseI=baseI + " & IIf(IsDBNull(dtOrigen("baseI")), 0, dtOrigen("baseI")) & ","
                linea += "Unidades=Unidades + " & IIf(IsDBNull(dtOrigen("Unidades")), 0, dtOrigen("Unidades")) & ","
                linea += "iva=iva + " & IIf(IsDBNull(dtOrigen("iva")), 0, dtOrigen("iva")) & ","
                Call Connection2.Update_BD_Local("Temporal_Ventas", linea, "", False, "NumFactura=" & cuenta_destino & " AND Referencia ='" & dtOrigen("Referencia").ToString.Replace("'", "''") & "'" & " AND Tecla=" & dtOrigen("Tecla").ToString.Replace("'", "''"), False, "", "", "", -1)


            Else
                'En este caso no existe la posición por lo que la creamos. 

                Dim lineaAP = ""

                ' With no match, the origin line is copied as a new destination row under
                ' cuenta_destino, with Zona looked up from the article.
                lineaAP = "Referencia=" & dtOrigen("Referencia") & ","
                lineaAP += "Nombre=" & dtOrigen("Nombre") & ","
                lineaAP += "Cantidad=" & dtOrigen("Cantidad") & ","
                lineaAP += "NumFactura=" & cuenta_destino & ","
                lineaAP += "PVPBase=" & dtOrigen("PVPBase") & ","
                lineaAP += "Posicion_P=" & dtOrigen("Posicion_P") & ","
                lineaAP += "TotalB=" & dtOrigen("TotalB") & ","
                lineaAP += "TotalL=" & IIf(IsDBNull(dtOrigen("TotalL")), 0, dtOrigen("TotalL")) & ","
                lineaAP += "Tecla=" & dtOrigen("Tecla") & ","
                lineaAP += "baseI=" & dtOrigen("baseI") & ","
                lineaAP += "PVPIva=" & dtOrigen("PVPIva") & ","
                lineaAP += "ivaI=" & dtOrigen("ivaI") & ","
                lineaAP += "iva=" & dtOrigen("iva") & ","
                lineaAP += "TipoIva=" & dtOrigen("TipoIva") & ","
                lineaAP += "Descuento=" & dtOrigen("Descuento") & ","
                lineaAP += "Seccion=" & dtOrigen("Seccion") & ","
                lineaAP += "tarifa=" & dtOrigen("tarifa") & ","
                lineaAP += "Estado=" & dtOrigen("Estado") & ","
                lineaAP += "comensal=" & dtOrigen("comensal") & ","
                lineaAP = lineaAP & "Zona=" & obtenerZonaXcodigo(dtOrigen("Referencia")) & ","

                Call Connection2.Insert_BD_Local("Temporal_Ventas", lineaAP, "", False, "")

            End If

            dtDestino.Close()
        End While

        dtOrigen.Close()

    End Sub

    ''' <summary>
    ''' Returns Familia for the article with this reference, or 4 when Familia is null. It returns 0
    ''' when no article matches, because zona is then never assigned.
    ''' </summary>
    Public Function obtenerZonaXcodigo(cod As String) As Integer
        Dim sql As String = "Select * from Articulos where referencia='" & cod.Replace("'", "''") & "'"
        Dim zona As Integer

        Dim dt = Connection2.ConsultaBD_DataTableReader(sql)
        If dt.Read Then
            zona = IIf(IsDBNull(dt("Familia")), 4, dt("Familia"))
        End If

        Return zona
    End Function

    ''' <summary>
    ''' Called with the destination sale, it renumbers Posicion as 1, 2 and so on in descending ID
    ''' order, addressing each line by Posicion_P.
    ''' </summary>
    Private Sub LiberarMesasAtendidas(Numventa_Original As Long)
        Dim posicion As Integer = 1
        Dim sql As String = "Select * from Temporal_Ventas where NumFactura=" & Numventa_Original & " Order By ID Desc"

        Dim dt As DataTableReader = Connection2.ConsultaBD_DataTableReader(sql)
        While dt.Read
            Call Connection2.Update_BD_Local("Temporal_Ventas", "Posicion=" & posicion & ",", "", False, "NumFactura=" & Numventa_Original & " AND Posicion_P= " & dt("Posicion_P"), False, "", "", "", -1)
            posicion += 1
        End While

    End Sub

End Class
