' Shows the open sales stored in MovimAbiertos as touch-panel buttons, one per row. The caller
' learns the chosen sale through Valor when the form closes with DialogResult OK. On load,
' GeneraVentasActivas builds the buttons and counts how many sales VentaYaCerrada reports as not
' closed. The delete button shows that count when asking for confirmation. In shared mode
' (Compartido) every terminal's rows are listed, and a click is refused when the sale is linked to
' another terminal.
Imports System.Data.OleDb

Public Class frmVentasActivas
    Private oColores As Utilidades.Colorear
    Dim Empleado As BD.Empleados

    ''' <summary>
    ''' Set by GeneraVentasActivas and read only by the delete confirmation, so it holds the count
    ''' from the most recent listing.
    ''' </summary>
    Dim contadorVentasActivas As Integer
    ''' <summary>
    ''' Holds only the last panel created; each panel reaches the click handler through its own
    ''' argument.
    ''' </summary>
    Friend WithEvents objPanel_Venta As PanelTactil.ObjetoPanel
    ''' <summary>
    ''' Stays 0 until a panel is clicked.
    ''' </summary>
    Public Property Valor As Long = 0

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal _empleado As Object)
        MyBase.New()

        Empleado = _empleado
        ' Must be created before lanzarPrincipal, which colours the form with it; the key is the
        ' assembly name, a dot and the full type name.
        oColores = New Utilidades.Colorear(conn, idEmp, idTpv, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType.ToString)

        lanzarPrincipal(tamaño, posicion)
        TraducirControles()
    End Sub

    Private Sub TraducirControles()
        ' Forms are translated only when the language differs from ESP.
        If idIdioma <> "ESP" Then
            oIdiomas = New Utilidades.Idiomas
            oIdiomas.TraducirFormulario(conn, Me)
        End If
    End Sub

    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        InitializeComponent()
        oColores.ColorearFormulario(Me)

        'Redimensiono el formulario acorde a la resolucion de pantalla
        oResolucion.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        'Cambio la posicion del formulario acorde con el punto pasado como parametro
        Me.Top = posicion.Y
        Me.Left = posicion.X

    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        ' Cancel lets the caller ignore Valor.
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmVentasActivas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GeneraVentasActivas()
    End Sub
    Private Sub GeneraVentasActivas()

        Dim contador As Integer = 0
        Dim listaVentas As New List(Of Object)
        Dim tpvZ As Integer

        contadorVentasActivas = 0

        Dim sql As String = "select * from MovimAbiertos"
        ' Outside shared mode only rows whose codAlmacen equals this terminal are listed.
        If Not Compartido Then sql = sql & " where codAlmacen=" & gblTerminal & ""
        sql &= ""

        Dim dr As DataTableReader
        dr = oBD.ConsultaBD_DataTableReader(sql)

        Do While dr.Read

            ' Colours cycle over four slots: rows 0 to 3 get slots 0 to 3 and row 4 returns to
            ' slot 0.
            tpvZ = contador Mod 4
            'color del tpv
            Dim colorTpv As Color
            colorTpv = NumeroAColor(tpvZ)
            Dim texto As String
            'Nombre de la venta e importe total
            texto = dr.Item("NumVenta") & vbCrLf & dr.Item("Intro") & vbCrLf & dr.Item("Nombre")
            Dim NumVentaTemp As Long = 0
            ' Closed sales are formatted with a leading digit and open ones without, so with two
            ' decimals 0.5 shows as "0.50" or ".50"; only open ones are counted.
            If oVentas.VentaYaCerrada(oBD, dr.Item("NumVenta"), NumVentaTemp, False) Then
                texto = texto & vbCrLf & FormatNumber(dr.Item("baseImp"), decimalesMostrar, TriState.True, TriState.False, TriState.True) & ""
            Else
                texto = texto & vbCrLf & FormatNumber(dr.Item("baseImp"), decimalesMostrar, TriState.False, TriState.False, TriState.True) & ""

                contadorVentasActivas += 1
            End If

            objPanel_Venta = GeneraObjPanel(dr.Item("NumVenta"), texto, "", gblNombreBD, gblColorTexto, colorTpv, gblColorTexto, dr.Item("Nombre"), False)

            ' Every panel shares one handler.
            AddHandler objPanel_Venta.ClickBoton, AddressOf objPanel_Venta_ClickBoton

            listaVentas.Add(objPanel_Venta)

            contador += 1

        Loop
        dr.Close()

        panelVentasActivas.MostrarLista(listaVentas)

    End Sub

    Private Sub objPanel_Venta_ClickBoton(sender As System.Object, objenvio As PanelTactil.ObjetoPanel)

        Dim objTemp As New PanelTactil.ObjetoPanel

        Dim cerrarVentana As Boolean = True
        Dim Terminal As String


        objTemp = objenvio
        Valor = objTemp.Valor

        ' Outside shared mode a click always closes the form with OK.
        If Compartido Then
            'Lo primero es comprobar si la venta esta abierta

            'No se debe permitir coger esta venta
            Terminal = ""
            ' An empty Terminal is passed in, and TieneVentaActiva overwrites it through ByRef.
            If TieneVentaActiva(Terminal, CStr(Valor)) Then
                If Terminal <> gblTerminal Then
                    ' Keeps the form open so the user can pick another sale.
                    cerrarVentana = False
                    MsgBox("Operación cancelada. La venta está en el terminal: " & Terminal, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "")
                End If
            End If

        End If
        If cerrarVentana Then
            DialogResult = DialogResult.OK
            Me.Close()
        End If

    End Sub

    Public Function TieneVentaActiva(ByRef terActivo As String, ByVal numventa As String) As Boolean
        Dim tieneVenta As Boolean = False
        terActivo = ""

        Dim lista As DataTableReader
        Dim sql As String

        ' Val keeps the leading number of the text and CLng rounds it, so "12" searches
        ' Venta_Multiple=12.
        sql = "select * from movimabiertos where Venta_Multiple=" & CLng(Val(numventa))
        lista = oBD.ConsultaBD_DataTableReader(sql)

        ' Only the first matching row is read; a null Terminal becomes an empty string.
        If lista.Read Then
            tieneVenta = True
            terActivo = IIf(IsDBNull(lista("Terminal")), "", lista("Terminal"))
        End If
        lista.Close()

        Return tieneVenta
    End Function

    Private Sub cmdEliminarVentasNoCobradas_Click(sender As System.Object, e As System.EventArgs) Handles cmdEliminarVentasNoCobradas.Click
        'Preguntar si quiere eliminar todas las ventas que no se han cobrado
        Dim intChoice As Microsoft.VisualBasic.MsgBoxResult
        intChoice = MsgBox("Seguro que deseas eliminar TODAS las ventas INACTIVAS que no tienen factura hasta la fecha actual?" & vbCrLf &
                            "Tendrás que eliminar además las reservas de mesa." & vbCrLf &
                            "El nº de ventas a eliminar es: " & contadorVentasActivas & "", MsgBoxStyle.YesNo + MsgBoxStyle.Question, sTextoTitulo)
        If intChoice = vbYes Then
            EliminarVentasNoCobradas()
        End If

    End Sub


    ''' <summary>
    ''' Eliminar todas las ventas que no se han cobrado hasta la fecha actual
    ''' </summary>
    Public Sub EliminarVentasNoCobradas()
        ' Records whether any row was deleted, so the list is rebuilt only then.
        Dim hayModif As Boolean = False
        Dim lista As DataTableReader
        Dim sql As String

        sql = "select * from movimabiertos"
        ' Same filter as GeneraVentasActivas, so the sales deleted are those that were counted.
        If Not Compartido Then sql = sql & " where codAlmacen=" & gblTerminal & ""
        sql &= ""
        lista = oBD.ConsultaBD_DataTableReader(sql)

        ' The reader walks a DataTable that is already filled, so deleting rows in the database
        ' does not disturb the loop.
        Do While lista.Read
            Dim numventa As Long = 0
            ' Sales reported as closed are left untouched; numventa only receives the output of
            ' the call.
            If oVentas.VentaYaCerrada(oBD, lista("NumVenta"), numventa, False) Then 'se utiliza como número temporal

            Else
                'Si no ha sido cerrada la eliminamos teniendo en cuenta las reservas

                oVentas.BorrarVentaTemporal(oBD, lista("NumVenta"), idEmp, True)
                hayModif = True
            End If
        Loop
        lista.Close()

        ' Rebuilding also refreshes contadorVentasActivas for any later confirmation.
        If hayModif Then
            'regenerar tpv abiertos
            GeneraVentasActivas()
        End If
    End Sub
End Class
