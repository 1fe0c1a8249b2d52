' Lets the user pick a group of clients by one criterion and opens frmListaClientesPromos with the
' matching rows. The criteria are: clients linked to a promotion, a postal code fragment, spending
' in a range over the last year, spending above a value over the last six months, activity count
' over the last month, and a report loaded by AppGlobals2. Each button builds an OLE DB query on
' Seguimiento_Clientes, fills table "TablaDatos" in a new DataSet and passes it to
' ListaClientesPromos. The constructor picks the date literal format from the connection string
' before lanzarPrincipal builds the controls. The form is kept as one shared instance, and the
' resize handlers keep the last known size in two fields so controls can be scaled from old size
' to new.
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Web
Imports AppGlobals
Public Class frmPromociones
    ''' <summary>
    ''' Hold the form's size before the next resize. They are first filled by the resizer, then
    ''' overwritten with the form size once layout is done.
    ''' </summary>
    Dim _resolucion_ancho_orig, _resolucion_alto_orig As Double
    Dim _color_iconos As String
    Private Shared _Instance As frmPromociones
    Dim SoloNumeros As Boolean = False
    ''' <summary>
    ''' Used inside the #...# date literals of the consumption, purchase and visit queries. For .mdb
    ''' or .accdb connections it becomes month/day/year.
    ''' </summary>
    Dim formatos_fecha As String = "yyyy/MM/dd" 'formato fechas bd

    Public Sub New()
        ' The conn field initializer runs before this constructor body, so conn is already set
        ' here.
        If LCase(conn._conexion.ConnectionString).Contains(".mdb") Or LCase(conn._conexion.ConnectionString).Contains(".accdb") Then
            SoloNumeros = True
            formatos_fecha = "MM/dd/yyyy"
        End If
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' Returns the existing form and activates it. A new one is built only when none exists or the
    ''' previous one was disposed. Showing the form is left to the caller.
    ''' </summary>
    Public Shared ReadOnly Property Instance() As frmPromociones
        Get
            If _Instance Is Nothing OrElse _Instance.IsDisposed Then
                _Instance = New frmPromociones
            Else
                _Instance.Activate()
            End If
            Return _Instance
        End Get
    End Property
    ''' <summary>
    ''' InitializeComponent must run first, because the colouring, resizing and translation calls
    ''' below work on the created controls.
    ''' </summary>
    Public Sub lanzarPrincipal()

        InitializeComponent()
        ' poner nombre formulario
        AppGlobals2.Colorizer = New Utilidades.Colorear(AppGlobals2.Connection, AppGlobals2.MailHost, AppGlobals2.MailUser, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString())
        AppGlobals2.Colorizer.ColorearFormulario(Me)

        AppGlobals2.Resizer.ObtenerDimensiones(_resolucion_ancho_orig, _resolucion_alto_orig)
        'ajustar pantalla según resolución original
        AppGlobals2.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, _resolucion_ancho_orig, _resolucion_alto_orig, False) 'ajustar tamaño y posición de los controles
        ' From here on, the resize handlers measure changes against the size the form has after
        ' initial scaling.
        _resolucion_ancho_orig = Me.Width
        _resolucion_alto_orig = Me.Height

        TraducirFormulario()

        ' PrimaryColor is read from the exit button's border after ColorearFormulario has run, so
        ' it reflects the applied colours.
        AppGlobals2.SecondaryColor = AppGlobals2.Colorizer.Obtenercolorletra
        Dim botonSalir = cmd_Salir
        Dim c As System.Windows.Forms.FlatButtonAppearance
        c = botonSalir.FlatAppearance
        AppGlobals2.PrimaryColor = c.BorderColor

    End Sub

    Private Sub TraducirFormulario()
        ' Translation only runs when AppGlobals2.MailSender is not "es". Otherwise the form keeps
        ' its designed texts.
        If AppGlobals2.MailSender <> "es" Then
            AppGlobals2.Language = New Utilidades.Idiomas()
            AppGlobals2.Language.TraducirFormulario(AppGlobals2.Connection, Me)
        End If

    End Sub

#Region "Redimensionar "
    ' cambiar tamaño y reposición
    Private Sub Form1_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        ' Remembers the size at drag start, which ResizeEnd uses as the "from" size.
        _resolucion_ancho_orig = Me.Width
        _resolucion_alto_orig = Me.Height
    End Sub
    ''' <summary>
    ''' The form is set back to its old size and then scaled to the new one. For example, a drag
    ''' from 800x600 to 1000x750 calls CambiarTamaño with (800, 600, 1000, 750).
    ''' </summary>
    Private Sub Form1_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim auxAncho_Ventana As Double = Me.Width
        Dim auxAlto_Ventana As Double = Me.Height

        Me.Width = _resolucion_ancho_orig
        Me.Height = _resolucion_alto_orig
        AppGlobals2.Resizer.CambiarTamaño(Me, _resolucion_ancho_orig, _resolucion_alto_orig, auxAncho_Ventana, auxAlto_Ventana, False)
        _resolucion_ancho_orig = Me.Width
        _resolucion_alto_orig = Me.Height
    End Sub

    ' cambiar tamaño y reposición
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Only the maximize case is handled here; ordinary drags go through ResizeEnd.
        If Me.WindowState = FormWindowState.Maximized Then
            Dim auxAncho_Ventana As Double = Me.Width
            Dim auxAlto_Ventana As Double = Me.Height

            Me.Width = _resolucion_ancho_orig
            Me.Height = _resolucion_alto_orig
            AppGlobals2.Resizer.CambiarTamaño(Me, _resolucion_ancho_orig, _resolucion_alto_orig, auxAncho_Ventana, auxAlto_Ventana, False)
            _resolucion_ancho_orig = Me.Width
            _resolucion_alto_orig = Me.Height
        End If
    End Sub

    ' reducir resolución pantalla
    Private Sub ReducirResolucion(sender As Object, e As EventArgs) Handles fr_Zoom1.Click
        AppGlobals2.Resizer.ReducirResolucion(Me)
    End Sub

    'aumentar resolucion pantalla
    Private Sub AumentarResolucion(sender As Object, e As EventArgs) Handles fr_Zoom2.Click
        ' This handler changes colours rather than size: it advances the colourizer's index and
        ' recolours the whole form.
        AppGlobals2.Colorizer.AumentarIndicecol()
        AppGlobals2.Colorizer.ColorearFormulario(Me)
    End Sub
    Private Sub AumentarResolucion_mediana(sender As Object, e As EventArgs) Handles fr_Zoom3.Click
    End Sub
#End Region

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        ' Clearing the shared reference makes the next Instance call build a fresh form. Other
        ' close paths rely on the IsDisposed check instead.
        _Instance = Nothing
        Me.Close()
    End Sub

    Private conn As New Utilidades.ConexionBD(AppGlobals2.Connection)
    ''' <summary>
    ''' Default used when Parámetros has no rows. It is passed to the numeric KeyPress check.
    ''' </summary>
    Private NumDigitosCodPostal As Integer = 5

    Private Sub frmPromociones_Load(sender As Object, e As EventArgs) Handles Me.Load

        'cargar algunos valores que no pueden estar en evento resize
        Dim dbReader As DataTableReader

        ' Takes the largest NumDigitosCodPostal in Parámetros. A null value gives 0, and no row
        ' keeps the default of 5.
        dbReader = conn.ConsultaBD_DataTableReader("SELECT DISTINCT TOP 1 NumDigitosCodPostal  FROM Parámetros  ORDER BY NumDigitosCodPostal DESC")
        If dbReader.Read Then
            NumDigitosCodPostal = CInt(IIf(IsDBNull(dbReader.Item("NumDigitosCodPostal")), 0, dbReader.Item("NumDigitosCodPostal")))
        End If

        AppGlobals2.ShowPanelIfEnabled(Frame4)

    End Sub
    'Promociones a todos los comerciales
    Private Sub btnOKTodos_Click(sender As Object, e As EventArgs) Handles btnOKTodos.Click
        'comprobar si está asociada la promoción
        Dim sql As String = "SELECT * FROM Seguimiento_Clientes where clientId in(SELECT clientId FROM SeguimientoClientes_PromosClientes)"
        Dim adapTabla As OleDbDataAdapter = New OleDbDataAdapter(sql, AppGlobals2.Connection)
        Dim dbTabla As New DataSet
        Dim filasObtenidas As Integer = adapTabla.Fill(dbTabla, "TablaDatos")
        ListaClientesPromos(lblTodos.Text, dbTabla, lblTodos.Text)
    End Sub
    ''' <summary>
    ''' Opens the list as a modal dialog and disposes it once closed. Callers pass the label text
    ''' both as heading and as idpromo.
    ''' </summary>
    Private Sub ListaClientesPromos(texto As String, dbTabla As DataSet, idpromo As String)
        Dim vscvfrmClientesCumpleaños = New frmListaClientesPromos(texto, dbTabla, idpromo, False)
        Dim result = vscvfrmClientesCumpleaños.ShowDialog()
        vscvfrmClientesCumpleaños.Dispose()
    End Sub

    Private Sub btnOKCodPostal_Click(sender As Object, e As EventArgs) Handles btnOKCodPostal.Click
        ' Requires at least 5 characters. The value is wrapped in % on both sides, so "2800"
        ' matches any postal code containing it.
        If (txtCodPostal.Text.Length > 4) Then
            'comprobar si está asociada la promoción
            Dim sql As String = "SELECT * FROM Seguimiento_Clientes where Código_Postal like ?"

            Dim adapTabla As OleDbDataAdapter = New OleDbDataAdapter(sql, AppGlobals2.Connection)
            ' OLE DB binds parameters by position to the ?, so the name "@CodPostal" only labels
            ' it.
            adapTabla.SelectCommand.Parameters.AddWithValue("@CodPostal", "%" & txtCodPostal.Text & "%")
            Dim dbTabla As New DataSet
            Dim filasObtenidas As Integer = adapTabla.Fill(dbTabla, "TablaDatos")
            ListaClientesPromos(lblCodPostal.Text, dbTabla, lblCodPostal.Text)
        Else
            Dim result As MsgBoxResult = MsgBox("Escribir al menos 5 dígitos del código postal.", MsgBoxStyle.OkOnly, "Sólo puede escribir números")
            txtCodPostal.Focus()

        End If

    End Sub
    ''' <summary>
    ''' Keeps clients whose Albaranes total since one year ago falls inclusively between the two
    ''' boxes; for example, 100 and 500 keep totals from 100 to 500. CDbl reads the text in the
    ''' current culture, and InvariantCulture writes a dot decimal into the SQL, so "12,5" typed
    ''' under a comma culture becomes 12.5.
    ''' </summary>
    Private Sub btnOKConsumo_Click(sender As Object, e As EventArgs) Handles btnOKConsumo.Click
        ' The case where either box is empty is stopped here. The query below converts each
        ' box with CDbl.
        If txtConsumoDesde.Text.Length = 0 Or txtConsumoHasta.Text.Length = 0 Then
            Dim result As MsgBoxResult = MsgBox("Escriba el rango del historial de consumo.", MsgBoxStyle.OkOnly, "Sólo puede escribir números")
            txtConsumoDesde.Focus()

        Else
            'comprobar si está asociada la promoción
            Dim sql As String = "SELECT * FROM Seguimiento_Clientes where clientId in( select clientId from Albaranes where FechaAlbaran>#" & Format(DateTime.Now.AddYears(-1), formatos_fecha) & "# group by clientId having sum(totalPedido) >= " & CDbl(txtConsumoDesde.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & " and sum(totalPedido) <= " & CDbl(txtConsumoHasta.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"


            Dim adapTabla As OleDbDataAdapter = New OleDbDataAdapter(sql, AppGlobals2.Connection)
            Dim dbTabla As New DataSet
            Dim filasObtenidas As Integer = adapTabla.Fill(dbTabla, "TablaDatos")
            ' The heading reads like "label: 100-500)".
            ListaClientesPromos(lblConsumo.Text & ": " & txtConsumoDesde.Text & "-" & txtConsumoHasta.Text & ")", dbTabla, lblConsumo.Text)
        End If
    End Sub

    ''' <summary>
    ''' Shared by all five input boxes. sender is used late-bound to highlight the box and select
    ''' its text, so typing replaces the old value.
    ''' </summary>
    Private Sub txtVisitas_GotFocus(sender As Object, e As EventArgs) Handles txtConsumoHasta.GotFocus, txtConsumoDesde.GotFocus, txtCompras.GotFocus, txtVisitas.GotFocus, txtCodPostal.GotFocus
        sender.BackColor = AppGlobals2.Colorizer.ObtenerColor_Foco
        sender.SelectAll()
    End Sub
    Private Sub txtConsumo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtConsumoHasta.KeyPress, txtConsumoDesde.KeyPress, txtCompras.KeyPress
        Dim comp As New Utilidades.Comprobaciones
        ' Each typed character is replaced by what textoNumerico returns for this box and
        ' NumDigitosCodPostal.
        e.KeyChar = comp.textoNumerico(e.KeyChar, sender, NumDigitosCodPostal)

    End Sub
    Private Sub txtVisitas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtVisitas.KeyPress
        Dim comp As New Utilidades.Comprobaciones
        ' The visits box goes through textoSoloNumeros instead, so its text should reach CInt
        ' below as whole digits.
        e.KeyChar = comp.textoSoloNumeros(e.KeyChar)

    End Sub

    ''' <summary>
    ''' Restores the normal text box colour set on focus.
    ''' </summary>
    Private Sub txtVisitas_LostFocus(sender As Object, e As EventArgs) Handles txtConsumoHasta.LostFocus, txtConsumoDesde.LostFocus, txtCompras.LostFocus, txtVisitas.LostFocus, txtCodPostal.LostFocus
        sender.BackColor = AppGlobals2.Colorizer.ObtenercolorTextBox
    End Sub

    Private Sub btnOKVisitas_Click(sender As Object, e As EventArgs) Handles btnOKVisitas.Click
        If txtVisitas.Text.Length > 0 Then
            ' The window is the last month from now. For example, typing 3 keeps clients with at
            ' least 3 activities in that month.
            Dim sql As String = "SELECT * FROM Seguimiento_Clientes WHERE clientID in (SELECT clientId FROM Seguimiento_Actividades WHERE [fecha]>#" & Format(DateTime.Now.AddMonths(-1), formatos_fecha) & "# group by clientID having count(*) >= ?)"


            Dim adapTabla As OleDbDataAdapter = New OleDbDataAdapter(sql, AppGlobals2.Connection)
            ' Fills the ? in HAVING count(*) >= ?, so typing 3 keeps clients with 3 or more
            ' activities.
            adapTabla.SelectCommand.Parameters.AddWithValue("@Visitas", CInt(txtVisitas.Text))
            Dim dbTabla As New DataSet
            Dim filasObtenidas As Integer = adapTabla.Fill(dbTabla, "TablaDatos")
            ListaClientesPromos(lblVisitas.Text & ": " & txtVisitas.Text & " o más veces al mes", dbTabla, lblVisitas.Text)
        Else
            Dim result As MsgBoxResult = MsgBox("Debe indicar un número de veces al mes.", MsgBoxStyle.OkOnly, "Sólo puede escribir números")
            txtVisitas.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Keeps clients whose Albaranes total since six months ago is at least the entered value; for
    ''' example, 300 keeps totals of 300 and above. Decimals are written with a dot, as in the
    ''' consumption query.
    ''' </summary>
    Private Sub btnOKCompras_Click(sender As Object, e As EventArgs) Handles btnOKCompras.Click
        If txtCompras.Text.Length > 0 Then
            'comprobar si está asociada la promoción
            Dim sql As String = "SELECT * FROM Seguimiento_Clientes where clientId in( select clientId from Albaranes where FechaAlbaran>#" & Format(DateTime.Now.AddMonths(-6), formatos_fecha) & "# group by clientId having sum(totalPedido) >= " & CDbl(txtCompras.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
            Dim adapTabla As OleDbDataAdapter = New OleDbDataAdapter(sql, AppGlobals2.Connection)
            Dim dbTabla As New DataSet
            Dim filasObtenidas As Integer = adapTabla.Fill(dbTabla, "TablaDatos")
            ListaClientesPromos(lblCompras.Text & ": " & txtCompras.Text, dbTabla, lblCompras.Text)
        Else
            Dim result As MsgBoxResult = MsgBox("Indique el valor de los productos comprados.", MsgBoxStyle.OkOnly, "Sólo puede escribir números")
            txtCompras.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Runs the same query as btnOKTodos_Click; only the heading and idpromo come from lblNavidad.
    ''' </summary>
    Private Sub btnOKNavidades_Click(sender As Object, e As EventArgs) Handles btnOKNavidades.Click
        ' listado de los clientes con navidad
        'comprobar si está asociada la promoción
        Dim sql As String = "SELECT * FROM Seguimiento_Clientes where clientId in(SELECT clientId FROM SeguimientoClientes_PromosClientes)"
        Dim adapTabla As OleDbDataAdapter = New OleDbDataAdapter(sql, AppGlobals2.Connection)
        Dim dbTabla As New DataSet
        Dim filasObtenidas As Integer = adapTabla.Fill(dbTabla, "TablaDatos")
        ListaClientesPromos(lblNavidad.Text, dbTabla, lblNavidad.Text)
    End Sub

    Private Sub btnOKCumpleaños_Click(sender As Object, e As EventArgs) Handles btnOKCumpleaños.Click
        'listado de clientes con cumpleaños y comentarios o llamadas el mes actual
        Dim dbTabla As DataSet = AppGlobals2.LoadMonthlyReport()
        ListaClientesPromos(lblCumpleaños.Text, dbTabla, lblCumpleaños.Text)

    End Sub
End Class
