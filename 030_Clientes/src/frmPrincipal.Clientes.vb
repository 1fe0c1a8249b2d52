' Keeps the Clientes table through one form: the list shows clients by name, choosing a row loads
' its record into the text boxes that Campos maps to columns, and Editar with the modo field
' switches between viewing and editing. Aceptar builds an INSERT or UPDATE from that same map with
' positional parameters, and a search panel builds a LIKE filter from its filled boxes into a
' second grid. frmClientes and frm_Principal add Instance properties that reuse the one open
' window kept in the shared field behind Abierta, which FormClosed clears.
Imports System.Data.OleDb

Namespace Clientes
''' <summary>
''' La ficha de clientes: lista, búsqueda por cualquiera de los datos, alta, modificación y baja en la tabla Clientes.
''' </summary>
Partial Public Class frmPrincipal

    ''' <summary>"Nuevo" o "Modificar" mientras se editan los datos; "" cuando solo se consultan.</summary>
    Private modo As String = ""

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)
        cnVTDesktop = conexion
        ConexionNet = New UtilidadesNet.ConexionNet(conexion)
        InitializeComponent()
        ' Colouring and resizing come after InitializeComponent because they work on the controls
        ' it creates.
        Colorear = New UtilidadesNet.ColorearNet(conexion, disco, proc, Me.Name)
        Colorear.ColorearFormulario(Me)
        REDIMENSIONAR = New UtilidadesNet.RedimensionarNet(conexion, disco, proc)
        Dim ancho As Integer = Me.Width, alto As Integer = Me.Height
        REDIMENSIONAR.ObtenerDimensiones(ancho, alto)
        REDIMENSIONAR.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, False)
        ' frmClientes always passes "Spanish", so a window opened through it is never translated.
        If idiomaTrad <> "Spanish" Then
            ARRAY_IDIOMA = New UtilidadesNet.IdiomasNet
            ARRAY_IDIOMA.TraducirFormulario(conexion, Me)
        End If
        ' Filling the list can fire SelectionChanged and load a client into lblCod; Editar(False)
        ' afterwards enables Modificar and Eliminar only if that happened.
        CargarClientes()
        Editar(False)
    End Sub

    ''' <summary>Los campos de la tabla Clientes y la caja de la ficha que muestra cada uno.</summary>
    Private Function Campos() As Dictionary(Of String, TextBox)
        ' Each key is both a column name and a parameter name; bt_aceptar reads the column list
        ' and the parameters from one instance, so placeholders and values stay in the same order.
        Return New Dictionary(Of String, TextBox) From {
            {"nombre", txt_nombre}, {"apellidos", txt_apellidos}, {"cif", txt_cif}, {"direccion", txt_direccion},
            {"numero", txt_numero}, {"piso", txt_piso}, {"puerta", txt_puerta}, {"cp", txt_cp}, {"poblacion", txt_poblacion},
            {"provincia", txt_provincia}, {"telefono", txt_telefono}, {"movil", txt_movil}, {"mail", txt_mail},
            {"descuento", txt_descuento}, {"observaciones", txt_observaciones}}
    End Function

    ''' <summary>Llena una rejilla con nombre y apellidos; el código del cliente va en el Tag de cada fila.</summary>
    Private Sub Llenar(rejilla As DataGridView, orden As OleDbCommand)
        rejilla.Rows.Clear()
        ' The counter follows whichever grid was filled last, so after a search it holds the
        ' number of results.
        Contador_registros = 0
        Using lector = orden.ExecuteReader()
            While lector.Read()
                Dim fila = rejilla.Rows(rejilla.Rows.Add(lector("nombre").ToString(), lector("apellidos").ToString()))
                ' The code is kept as read in the Tag; Seleccionar and MostrarCliente use it to
                ' find the record again.
                fila.Tag = lector("CODIGO")
                Contador_registros += 1
            End While
        End Using
    End Sub

    Public Sub CargarClientes()
        ' The result grid gets its two columns only on the first call, before any search adds
        ' two-cell rows to it.
        If grid_resultado.Columns.Count = 0 Then grid_resultado.Columns.AddRange(New DataGridViewColumn() {
            New DataGridViewTextBoxColumn With {.HeaderText = "Nombre"}, New DataGridViewTextBoxColumn With {.HeaderText = "Apellidos"}})
        ' Rows without a code are left out, since the Tag and every later lookup depend on it.
        Llenar(grid_Clientes, New OleDbCommand("SELECT CODIGO, nombre, apellidos FROM Clientes WHERE CODIGO IS NOT NULL ORDER BY nombre, apellidos", cnVTDesktop))
    End Sub

    ''' <summary>Muestra en la ficha el cliente de ese código.</summary>
    Private Sub MostrarCliente(codigo As Object)
        Dim orden As New OleDbCommand("SELECT * FROM Clientes WHERE CODIGO = ?", cnVTDesktop)
        orden.Parameters.AddWithValue("@codigo", codigo)
        Using lector = orden.ExecuteReader()
            ' With no matching row the boxes keep whatever they showed before.
            If Not lector.Read() Then Exit Sub
            lblCod.Text = lector("CODIGO").ToString()
            For Each campo In Campos()
                ' A DBNull column shows as an empty box because its ToString is "".
                campo.Value.Text = lector(campo.Key).ToString()
            Next
        End Using
    End Sub

    ''' <summary>Con edición, la ficha se puede escribir y solo Aceptar y Cancelar valen; sin ella, al revés.</summary>
    Private Sub Editar(activa As Boolean)
        For Each caja In Campos().Values
            caja.ReadOnly = Not activa
        Next
        cmdnuevo.Enabled = Not activa
        ' Modificar and Eliminar need a loaded client, which a non-empty lblCod marks.
        cmdmodificar.Enabled = Not activa AndAlso lblCod.Text <> ""
        cmdeliminar.Enabled = Not activa AndAlso lblCod.Text <> ""
        bt_busquedacliente.Enabled = Not activa
        grid_Clientes.Enabled = Not activa
        bt_aceptar.Enabled = activa
        bt_cancelar.Enabled = activa
        ' modo is cleared only on leaving edit mode; the buttons set it after Editar(True).
        If Not activa Then modo = ""
    End Sub

    Private Sub grid_Clientes_SelectionChanged(sender As Object, e As EventArgs) Handles grid_Clientes.SelectionChanged
        ' While editing, selection changes (for example from a list refill) must not overwrite
        ' what is being typed.
        If modo <> "" OrElse grid_Clientes.CurrentRow Is Nothing Then Exit Sub
        MostrarCliente(grid_Clientes.CurrentRow.Tag)
        Editar(False)
    End Sub

    Private Sub cmdnuevo_Click(sender As Object, e As EventArgs) Handles cmdnuevo.Click
        lblCod.Text = ""
        For Each caja In Campos().Values
            caja.Text = ""
        Next
        Editar(True)
        modo = "Nuevo"
        txt_nombre.Focus()
    End Sub

    Private Sub cmdmodificar_Click(sender As Object, e As EventArgs) Handles cmdmodificar.Click
        Editar(True)
        modo = "Modificar"
    End Sub

    ''' <summary>Graba la ficha: un cliente nuevo toma el código siguiente al mayor.</summary>
    Private Sub bt_aceptar_Click(sender As Object, e As EventArgs) Handles bt_aceptar.Click
        If Trim(txt_nombre.Text) = "" Then
            MsgBox("Escriba el nombre del cliente.", MsgBoxStyle.Information, "Clientes")
            Exit Sub
        End If
        ' An empty discount is allowed and is stored as 0, since Val of "" gives 0.
        If txt_descuento.Text <> "" AndAlso Not IsNumeric(txt_descuento.Text) Then
            MsgBox("El descuento debe ser un número.", MsgBoxStyle.Information, "Clientes")
            Exit Sub
        End If
        Dim lista = Campos()
        Dim orden As New OleDbCommand("", cnVTDesktop)
        For Each campo In lista
            orden.Parameters.AddWithValue("@" & campo.Key, If(campo.Key = "descuento", CObj(Val(campo.Value.Text)), Trim(campo.Value.Text)))
        Next
        If modo = "Nuevo" Then
            Dim mayor = New OleDbCommand("SELECT MAX(CODIGO) FROM Clientes", cnVTDesktop).ExecuteScalar()
            ' The new code is one past the largest; an empty table returns DBNull and gives 1, a
            ' maximum of 41 gives 42.
            lblCod.Text = (If(IsDBNull(mayor) OrElse mayor Is Nothing, 0, CLng(mayor)) + 1).ToString()
            ' With the 15 mapped columns plus CODIGO this yields 16 placeholders, matching the 15
            ' parameters above and the code added next.
            orden.CommandText = "INSERT INTO Clientes (" & String.Join(", ", lista.Keys) & ", CODIGO) VALUES (" & String.Join(", ", lista.Keys.Select(Function(c) "?")) & ", ?)"
        Else
            orden.CommandText = "UPDATE Clientes SET " & String.Join(", ", lista.Keys.Select(Function(c) c & " = ?")) & " WHERE CODIGO = ?"
        End If
        ' The code goes last because both statements end with its placeholder: the last VALUES
        ' slot or the WHERE.
        orden.Parameters.AddWithValue("@codigo", CLng(lblCod.Text))
        orden.ExecuteNonQuery()
        ' Copied before Editar(False) clears modo, because the refill that follows lets
        ' SelectionChanged load the first row into lblCod.
        Dim codigo = lblCod.Text
        Editar(False)
        CargarClientes()
        Seleccionar(codigo)
    End Sub

    Private Sub bt_cancelar_Click(sender As Object, e As EventArgs) Handles bt_cancelar.Click
        ' Clearing modo first lets the list and MostrarCliente update the boxes again.
        Editar(False)
        If grid_Clientes.CurrentRow IsNot Nothing Then
            MostrarCliente(grid_Clientes.CurrentRow.Tag)
        Else
            lblCod.Text = ""
            For Each caja In Campos().Values
                caja.Text = ""
            Next
        End If
        ' Called again so Modificar and Eliminar follow the lblCod just restored or cleared.
        Editar(False)
    End Sub

    Private Sub cmdeliminar_Click(sender As Object, e As EventArgs) Handles cmdeliminar.Click
        ' Nothing loaded means nothing to delete.
        If lblCod.Text = "" Then Exit Sub
        If MsgBox("¿Eliminar el cliente " & txt_nombre.Text & " " & txt_apellidos.Text & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Clientes") <> MsgBoxResult.Yes Then Exit Sub
        Dim orden As New OleDbCommand("DELETE FROM Clientes WHERE CODIGO = ?", cnVTDesktop)
        orden.Parameters.AddWithValue("@codigo", CLng(lblCod.Text))
        orden.ExecuteNonQuery()
        lblCod.Text = ""
        For Each caja In Campos().Values
            caja.Text = ""
        Next
        ' The refill may load the first remaining client, and Editar then sets the buttons from
        ' it.
        CargarClientes()
        Editar(False)
    End Sub

    ''' <summary>Sitúa la lista en el cliente de ese código y lo muestra.</summary>
    Private Sub Seleccionar(codigo As String)
        For Each fila As DataGridViewRow In grid_Clientes.Rows
            If fila.Tag.ToString() = codigo Then
                ' Moving the current cell also fires SelectionChanged, which loads the same client
                ' when not editing.
                grid_Clientes.CurrentCell = fila.Cells(0)
                MostrarCliente(fila.Tag)
            End If
        Next
    End Sub

    Private Sub bt_busquedacliente_Click(sender As Object, e As EventArgs) Handles bt_busquedacliente.Click
        Panel_datosbusqueda.Visible = True
        Panel_datosbusqueda.BringToFront()
        txt_nombre1.Focus()
    End Sub

    ''' <summary>Busca los clientes que contienen cada dato escrito en el panel de búsqueda.</summary>
    Private Sub bt_buscar_Click(sender As Object, e As EventArgs) Handles bt_buscar.Click
        Dim filtros As New Dictionary(Of String, TextBox) From {
            {"nombre", txt_nombre1}, {"apellidos", txt_apellidos1}, {"cif", txt_cif1}, {"telefono", txt_telefono1},
            {"movil", txt_movil1}, {"mail", txt_mail1}, {"poblacion", txt_poblacion1}, {"provincia", txt_provincia1}}
        Dim orden As New OleDbCommand("", cnVTDesktop)
        ' The fixed condition lets every filter be added with AND; with all boxes empty every
        ' client is listed.
        CadenaSQL = "SELECT CODIGO, nombre, apellidos FROM Clientes WHERE CODIGO IS NOT NULL"
        For Each filtro In filtros
            If Trim(filtro.Value.Text) <> "" Then
                CadenaSQL &= " AND " & filtro.Key & " LIKE ?"
                ' Values are wrapped for a contains match: "ana" in nombre and "vigo" in poblacion
                ' give two LIKE placeholders with "%ana%" and "%vigo%", added in the same order as
                ' the text.
                orden.Parameters.AddWithValue("@" & filtro.Key, "%" & Trim(filtro.Value.Text) & "%")
            End If
        Next
        orden.CommandText = CadenaSQL & " ORDER BY nombre, apellidos"
        Llenar(grid_resultado, orden)
    End Sub

    Private Sub bt_cancelarbusqueda_Click(sender As Object, e As EventArgs) Handles bt_cancelarbusqueda.Click
        For Each caja In Panel_datosbusqueda.Controls.OfType(Of TextBox)()
            caja.Text = ""
        Next
        grid_resultado.Rows.Clear()
    End Sub

    Private Sub bt_salirbusqueda_Click(sender As Object, e As EventArgs) Handles bt_salirbusqueda.Click
        Panel_datosbusqueda.Visible = False
    End Sub

    ''' <summary>El cliente elegido en el resultado pasa a la ficha.</summary>
    Private Sub grid_resultado_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_resultado.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        ' Only the main list is searched; a result absent from it leaves the form as it was.
        Seleccionar(grid_resultado.Rows(e.RowIndex).Tag.ToString())
        Panel_datosbusqueda.Visible = False
    End Sub

    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        Me.Close()
    End Sub

    Private Sub frmPrincipal_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Clearing the shared reference makes the next Instance create a new window.
        instance = Nothing
    End Sub

    ''' <summary>
    ''' One field serves both subclasses, so only one of them is held at a time.
    ''' </summary>
    Protected Shared Property Abierta As frmPrincipal
        Get
            Return instance
        End Get
        Set(value As frmPrincipal)
            instance = value
        End Set
    End Property
End Class

''' <summary>
''' frmClientes: el nombre con que 014_Mantenimiento abre esta ficha (Instance, con la conexión y las utilidades de
''' 012). Es frmPrincipal; con la ventana ya abierta Instance activa esa.
''' </summary>
Public Class frmClientes
    Inherits frmPrincipal

    ''' <param name="empAcceso">Los permisos del empleado (PermisosEmpleado); esta ficha no los mira.</param>
    ''' <param name="pedTelefonico">Se abre para un pedido telefónico (bPedTelefonico).</param>
    ''' <param name="busqueda">datobusqueda.</param>
    Public Sub New(ByVal bd As ConexionBD.ConexionBD, ByVal ut As Utilidades.Utilidades1, ByVal empAcceso As Object, ByVal pedTelefonico As Boolean, ByVal busqueda As Integer, ByVal texto As String)
        ' empAcceso and texto are accepted but not stored.
        MyBase.New(bd.conexion, ut.disco_num, ut.proc, "Spanish")
        bPedTelefonico = pedTelefonico
        datobusqueda = busqueda
    End Sub

    Public Shared ReadOnly Property Instance(ByVal bd As ConexionBD.ConexionBD, ByVal ut As Utilidades.Utilidades1, ByVal empAcceso As Object, ByVal pedTelefonico As Boolean, ByVal busqueda As Integer, ByVal texto As String) As frmClientes
        Get
            ' The held window is reused only if it is of this subclass and not disposed; otherwise
            ' a new one replaces it in the shared field.
            If TypeOf Abierta Is frmClientes AndAlso Not Abierta.IsDisposed Then
                Abierta.Activate()
            Else
                Abierta = New frmClientes(bd, ut, empAcceso, pedTelefonico, busqueda, texto)
            End If
            Return CType(Abierta, frmClientes)
        End Get
    End Property
End Class

''' <summary>
''' frm_Principal: el nombre con que 035_PrincipalMantenimiento abre esta ficha (Instance, con la conexión, el disco, el
''' procesador, el Redimensionar y el idioma). Es frmPrincipal; con la ventana ya abierta Instance activa esa.
''' </summary>
Public Class frm_Principal
    Inherits frmPrincipal

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)
        ' tamaño is not passed on; the base builds its own resizer from the connection.
        MyBase.New(conexion, disco, proc, idiomaTrad)
    End Sub

    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String) As frm_Principal
        Get
            ' Same reuse rule as frmClientes.Instance, checked against this subclass.
            If TypeOf Abierta Is frm_Principal AndAlso Not Abierta.IsDisposed Then
                Abierta.Activate()
            Else
                Abierta = New frm_Principal(conexion, disco, proc, tamaño, idiomaTrad)
            End If
            Return CType(Abierta, frm_Principal)
        End Get
    End Property
End Class
End Namespace
