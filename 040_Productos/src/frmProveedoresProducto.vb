' Manages the additional suppliers of one product, stored as rows of productosproveedores whose
' PP_Orden gives each supplier's position. On load the form fills a combo with candidate suppliers
' and a list with the product's current additional suppliers. Adding checks that the chosen
' supplier is neither the main one nor already linked, then inserts it after the highest existing
' order. Removing deletes the link and renumbers the rest from 1. Moving up or down swaps the
' order values of two neighbouring list rows. After each successful change the list is reloaded
' from the database, so what is shown comes from the stored PP_Orden.
Imports System.Data.OleDb

Public Class frmProveedoresProducto

#Region "Atributos"
    Private ReadOnly _conexionBD As Utilidades.ConexionBD
    ''' <summary>
    ''' Fixed at construction; the main supplier code is passed to the list query and is also
    ''' refused when adding.
    ''' </summary>
    Private ReadOnly _codigoProducto, _codigoProveedorPrincipal As Long
    Private ReadOnly _nombreProducto, _nombreProveedorPrincipal As String
#End Region

#Region "Constructor"
    Public Sub New(con As OleDbConnection, codigo As Long, principal As Long, producto As String, proveedor As String)
        MyBase.New
        InitializeComponent()

        ' The adapters below use this wrapper's _conexion directly, so the adapters and the
        ' wrapper's own calls share the caller's connection.
        _conexionBD = New Utilidades.ConexionBD(con)
        _codigoProducto = codigo
        _codigoProveedorPrincipal = principal
        _nombreProducto = producto
        _nombreProveedorPrincipal = proveedor
    End Sub
#End Region

#Region "Controladores de eventos"
    Private Sub frmProveedoresProducto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ProductLabel.Text = _nombreProducto
        ' The label shows message text MSG719 followed by the main supplier's name.
        MainLabel.Text = Utilidades.GetTextoIdioma("MSG719") & _nombreProveedorPrincipal
        CargarProveedores()
        CargarProveedoresAdicionales()
    End Sub

    Private Sub btnAnadir_Click(sender As Object, e As EventArgs) Handles AddButton.Click

        'GESTIÓN DE VALIDACIONES
        If AdditionalSupplierCombo.SelectedIndex < 0 Then
            Exit Sub
        End If

        'PREPARACIÓN DE DATOS
        Dim codigoProveedor As Long = CLng(AdditionalSupplierCombo.SelectedValue)
        If codigoProveedor = _codigoProveedorPrincipal Then
            MessageBox.Show(Utilidades.GetTextoIdioma("MSG722"))
            Exit Sub
        End If

        ' A COUNT query on the product and supplier pair; if no row can be read, the link is
        ' treated as absent.
        Dim reader As DataTableReader
        Dim existeRegistro As Boolean
        reader = _conexionBD.ConsultaBD_DataTableReader(String.Format("SELECT COUNT(*) AS Resultado FROM productosproveedores " & _
                                                                      "WHERE PR_Codigo = {0} AND PP_CodigoProveedor = {1}", _codigoProducto, codigoProveedor))
        If reader.Read Then
            existeRegistro = CLng(reader("Resultado")) > 0
        Else
            existeRegistro = False
        End If
        reader.Close()

        If existeRegistro Then
            MessageBox.Show(Utilidades.GetTextoIdioma("MSG720"))
            Exit Sub
        End If

        'CONSULTA
        reader = _conexionBD.ConsultaBD_DataTableReader(String.Format("SELECT MAX(PP_Orden) FROM productosproveedores WHERE PR_Codigo = {0}", _codigoProducto))
        ' The new supplier goes after the current highest order, e.g. MAX 3 gives 4. With no rows,
        ' MAX is DBNull and orden stays 0.
        Dim orden As Long = 0
        If reader.Read() Then
            If Not IsDBNull(reader(0)) Then
                orden = CLng(reader(0)) + 1
            End If
        End If
        reader.Close()

        'UPDATE
        If _
        _conexionBD.GrabacionBD(String.Format("INSERT INTO productosproveedores(PR_Codigo, PP_CodigoProveedor, PP_Orden) " & _
                                              "VALUES ({0}, {1}, {2})", _codigoProducto, codigoProveedor, orden)) <> 1 Then
            ' The insert counts as successful only if exactly one row was written.
            MessageBox.Show(Utilidades.GetTextoIdioma("MSG477"))
            Exit Sub
        End If

        CargarProveedoresAdicionales()
        ' The combo is reset to its first entry after a successful add.
        AdditionalSupplierCombo.SelectedIndex = 0

    End Sub
    Private Sub btnQuitar_Click(sender As Object, e As EventArgs) Handles RemoveButton.Click

        'GESTION DE VALIDACIONES
        If SupplierList.SelectedIndex < 0 Then
            Exit Sub
        End If

        'PREPARACIÓN DE DATOS
        Dim codigoProveedor As Long = CLng(SupplierList.SelectedValue)

        'UPDATE
        If _
        _conexionBD.GrabacionBD(String.Format("DELETE FROM productosproveedores WHERE PR_Codigo = {0} AND PP_CodigoProveedor = {1}", _codigoProducto, codigoProveedor)) < 1 Then
            ' Fails only if no row was deleted for this product and supplier.
            MessageBox.Show(Utilidades.GetTextoIdioma("MSG476"))
            Exit Sub
        End If

        ' Closes the gap left by the deletion, e.g. orders 1,2,3 with 2 removed become 1,2.
        ReasignaOrden()
        CargarProveedoresAdicionales()

    End Sub
    Private Sub btnSubir_Click(sender As Object, e As EventArgs) Handles MoveUpButton.Click
        ' A negative offset moves the selected supplier one place toward the top of the list.
        CambiaOrden(-1)
    End Sub
    Private Sub btnBajar_Click(sender As Object, e As EventArgs) Handles MoveDownButton.Click
        CambiaOrden(1)
    End Sub
    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub
#End Region

#Region "Métodos"
    Private Sub CargarProveedores()

        Dim data As New DataTable
        ' The query text is the message MSG723, and its result must supply the PV_Nombre and
        ' PV_Codigo columns bound below.
        Dim adapter As New OleDbDataAdapter(Utilidades.GetTextoIdioma("MSG723"), _conexionBD._conexion)
        adapter.Fill(data)
        AdditionalSupplierCombo.DataSource = data
        AdditionalSupplierCombo.DisplayMember = "PV_Nombre"
        AdditionalSupplierCombo.ValueMember = "PV_Codigo"
        ' Nothing is preselected, so Add does nothing until the user picks a supplier.
        AdditionalSupplierCombo.SelectedIndex = -1

        adapter.Dispose()

    End Sub
    Private Sub CargarProveedoresAdicionales()

        ' MSG721 is a format string: {0} is the product code and {1} the main supplier code. Its
        ' rows need PP_Orden, PV_Nombre and PV_Codigo.
        Dim sql As String = String.Format(Utilidades.GetTextoIdioma("MSG721"), _codigoProducto, _codigoProveedorPrincipal)
        Dim data As New DataTable
        Dim adapter As New OleDbDataAdapter(sql, _conexionBD._conexion)
        adapter.Fill(data)
        ' The added display column joins order and name, e.g. order 2 and "Acme" give "2 Acme".
        Dim columnaTexto As DataColumn = data.Columns.Add("Texto", GetType(String))
        For Each fila As DataRow In data.Rows
            fila("Texto") = fila("PP_Orden").ToString & " " & fila.Item("PV_Nombre").ToString
        Next

        SupplierList.DataSource = data
        SupplierList.DisplayMember = "Texto"
        SupplierList.ValueMember = "PV_Codigo"
        SupplierList.SelectedIndex = -1

        adapter.Dispose()

    End Sub
    ''' <summary>
    ''' Reads the product's links ordered by PP_Orden and rewrites their orders as 1..n in that
    ''' sequence. The results of the updates are not checked.
    ''' </summary>
    Private Sub ReasignaOrden()

        Dim reader As DataTableReader = _conexionBD.ConsultaBD_DataTableReader(String.Format("SELECT PP_CodigoProveedor FROM productosproveedores " & _
                                                                                            "WHERE PR_Codigo = {0} ORDER BY PP_Orden", _codigoProducto))
        Dim codigosProveedores As New List(Of Long)
        Do While reader.Read
            codigosProveedores.Add(CLng(reader("PP_CodigoProveedor")))
        Loop
        reader.Close()

        For i As Integer = 0 To codigosProveedores.Count - 1
            _conexionBD.GrabacionBD(String.Format("UPDATE productosproveedores SET PP_Orden = {0} WHERE PR_Codigo = {1} AND PP_CodigoProveedor = {2}", i + 1, _codigoProducto, codigosProveedores(i)))
        Next

    End Sub
    Private Sub CambiaOrden(desplazamiento As Integer)

        Dim indice As Integer = SupplierList.SelectedIndex
        Dim indiceDestino As Integer = indice + desplazamiento
        ' Exits when nothing is selected or when the move would go past the first or last item.
        If indice < 0 OrElse indiceDestino < 0 OrElse indiceDestino >= SupplierList.Items.Count Then
            Exit Sub
        End If

        Dim fila, filaDestino As DataRowView
        fila = SupplierList.Items(indice)
        filaDestino = SupplierList.Items(indiceDestino)

        ' The orders and codes are read from the bound rows as last loaded, not fresh from the
        ' database.
        Dim orden As Long = fila("PP_Orden")
        Dim ordenDestino As Long = filaDestino("PP_Orden")
        Dim codigoProveedorOrigen As Long = fila("PV_Codigo")
        ' The swap sends the origin supplier to the destination's order and the destination
        ' supplier to the origin's, e.g. orders 2 and 3 exchange. Each update must touch at least
        ' one row.
        Dim codigoProveedor As Long = filaDestino("PV_Codigo")

        'UPDATE
        If _conexionBD.GrabacionBD(String.Format("UPDATE productosproveedores SET PP_Orden = {0} " & _
                                                  "WHERE PR_Codigo = {1} AND PP_CodigoProveedor = {2}", ordenDestino, _codigoProducto, codigoProveedorOrigen)) < 1 Then
            MessageBox.Show(Utilidades.GetTextoIdioma("MSG477"))
            Exit Sub
        End If

        If _conexionBD.GrabacionBD(String.Format("UPDATE productosproveedores SET PP_Orden = {0} " & _
                                                  "WHERE PR_Codigo = {1} AND PP_CodigoProveedor = {2}", orden, _codigoProducto, codigoProveedor)) < 1 Then
            MessageBox.Show(Utilidades.GetTextoIdioma("MSG477"))
            Exit Sub
        End If

        CargarProveedoresAdicionales()
        ' After the reload, the selection moves to the destination index.
        SupplierList.SelectedIndex = indiceDestino

    End Sub
#End Region

End Class
