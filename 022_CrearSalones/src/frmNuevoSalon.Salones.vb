' Keeps the rows of the sala table, either rooms or bars depending on esBarra, through a touch
' panel of buttons and an edit area. On load the form labels itself for the chosen kind and calls
' PantallaInicial, which clears the fields, fills the panel with one button per matching row and
' loads the first row into locked fields. Clicking a panel button stores its code in pk_salon and
' reloads the fields. Nuevo and Modificar unlock the fields, swap the button set and set modo,
' while Cancelar and Eliminar go back to the initial screen. pk_salon is shared state that delete
' and table-image loading both read.
Imports UtilidadesNet
Imports PanelTactil2017

Partial Public Class frmNuevoSalon
    Inherits System.Windows.Forms.Form

    Private Sub frmNuevoSalon_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The connection must exist before PantallaInicial runs, because filling the panel queries
        ' it.
        con = New ConexionNet(keyBD)
        ' In bar mode the table-count and table-picture controls are hidden, and habilitardatos
        ' later forces the count to zero.
        If esBarra Then
            lblTitulo.Text = "Nueva barra"
            lb_proveedores.Text = "Tipo barras"
            Label7.Text = "Nombre de barra"

            RadioBarra.Checked = True
            Label1.Visible = False
            selNroMesas.Visible = False
            pic_foto_mesa.Visible = False
            Label6.Visible = False
        Else
            lblTitulo.Text = "Nuevo salón"
            lb_proveedores.Text = "Tipo salones "

            RadioSalon.Checked = True
            RadioBarra.Checked = False
        End If
        ' This runs after the radio buttons are preset, so the record it loads can override them
        ' with its own tipoSalon.
        PantallaInicial()
        PanelTactilSalones.ColorLabelAccionPanel = color_hijo
        PanelTeclado.BackColor = PanelFondo.BackColor

        LineaHorizontal1.ColorLinea = UtilidadesNet.CNet.ObtenerColor_Barras
    End Sub
    Sub PantallaInicial()
        limpiarcajas()
        CargarSalones()
        bt_aceptar.Visible = False
        bt_cancelar.Visible = False
        bt_eliminar.Visible = True
        bt_modificar.Visible = True
        bt_nuevo.Visible = True
        bt_salir.Visible = True
        deshabilitardatos()
        colorcajatexto()
        ' Keeps the bottom separator 20 pixels above the bottom of the primary screen's working
        ' area at any resolution.
        SeparacionInferior.Top = Screen.PrimaryScreen.WorkingArea.Height - SeparacionInferior.Size.Height - 20
        lblTitulo.Left = pic_icono.Left + pic_icono.Width
    End Sub
    Public Sub CargarSalones()
        Dim listapaneles As New List(Of Object)
        Dim sql As String

        ' esBarra.ToString inlines True or False as the tipoSalon filter. Rows sort by orden and
        ' then descripcion, so the panel order follows the position value.
        sql = "SELECT codigo, descripcion, foto_ambiente, color, tipoSalon, ruta_foto from sala where tipoSalon = " + Me.esBarra.ToString + " order by orden, descripcion"
        Dim Dr As DataTableReader = con.ConsultaBD_DataTableReader(sql)

        Do While Dr.Read
            Dim objetopanel = New ObjetoPanel
            objetopanel.Valor = Dr("codigo")
            objetopanel.TextoLabel = Dr("descripcion")
            objetopanel.AlineacionTextoLabel = ContentAlignment.TopCenter
            objetopanel.FuenteLabel = New Font("Tahoma", 8)
            ' A null foto_ambiente becomes 0 as the button text.
            objetopanel.TextoBoton = IIf(IsDBNull(dr("foto_ambiente")), 0, dr("foto_ambiente"))
            objetopanel.ColorBoton = color_boton

            If Dr("color").ToString.Length > 0 Then
                ' The stored color is an integer ARGB value and its alpha is forced to 255. For
                ' example, a stored 255 (alpha 0, blue 255) becomes opaque blue.
                objetopanel.ColorBoton = Color.FromArgb(255, Color.FromArgb(dr("color")))
                objetopanel.ColorLetraBoton = color_letra
            End If
            If Not IsDBNull(dr("ruta_foto")) Then
                If dr("ruta_foto").ToString.Length > 0 Then
                    ' Pictures are resolved under the "icono salones" folder beside the
                    ' executable. A missing file just leaves the button without an image.
                    If System.IO.File.Exists(Application.StartupPath & "\icono salones\" & dr("ruta_foto")) Then
                        objetopanel.ImagenPictureBox = Image.FromFile(Application.StartupPath & "\icono salones\" & dr("ruta_foto"))
                    End If
                End If
            End If
            ' Every button sends its clicks to one handler, which receives the clicked ObjetoPanel
            ' as the event argument.
            AddHandler objetopanel.ClickBoton, AddressOf PanelTactilSalones_ClickBoton
            listapaneles.Add(objetopanel)
        Loop
        PanelTactilSalones.MostrarLista(listapaneles)

        ' With rows present, the first one, which has the lowest orden, is loaded into the fields.
        ' With none, the fields stay as cleared.
        If listapaneles.Count > 0 Then
            Dim codigo As Integer = CType(listapaneles(0), ObjetoPanel).Valor
            CargarDatosSalon(codigo)
        End If
    End Sub

    Private Sub PanelTactilSalones_ClickBoton(sender As Object, e As ObjetoPanel)
        Dim descripcion As String = e.TextoLabel
        Dim codigo As Integer = e.Valor
        ' pk_salon is set before loading so that it follows the click even if the row query
        ' returns nothing.
        pk_salon = codigo
        CargarDatosSalon(codigo)
    End Sub
    Public Sub colorcajatexto()
        txt_nombre.BackColor = color_cajatexto
    End Sub
    ''' <summary>
    ''' Locks the editing fields for browse mode. habilitardatos is its mirror for edit mode.
    ''' </summary>
    Public Sub deshabilitardatos()

        txt_nombre.Enabled = False
        pic_foto_mesa.Enabled = False
        pic_foto.Enabled = False
        btnColor.Enabled = False
        SelcPosicion.Enabled = False
        selNroMesas.Enabled = False
        selRecargo.Enabled = False
        chkActivo.Enabled = False
        RadioBarra.Enabled = False
        RadioSalon.Enabled = False
        txtNombreRecargo.Enabled = False

    End Sub
    Public Sub habilitardatos()
        txt_nombre.Enabled = True
        pic_foto_mesa.Enabled = True
        pic_foto.Enabled = True
        btnColor.Enabled = True
        SelcPosicion.Enabled = True
        selNroMesas.Enabled = True
        selRecargo.Enabled = True
        chkActivo.Enabled = True
        RadioBarra.Enabled = True
        RadioSalon.Enabled = True
        txtNombreRecargo.Enabled = True
        ' The general enabling above comes first, and this branch then overrides it. For bars the
        ' table count goes back to 0 and stays locked, along with the table picture.
        If esBarra Then
            selNroMesas.Value = 0
            selNroMesas.Enabled = False
            pic_foto_mesa.Enabled = False
        Else
            selNroMesas.Enabled = True
            pic_foto_mesa.Enabled = True
        End If

    End Sub


    Private Sub bt_salir_Click(sender As System.Object, e As System.EventArgs) Handles bt_salir.Click

        ' instancia is cleared before Close, so nothing reaches the closed form through it.
        instancia = Nothing
        Me.Close()
    End Sub
    Public Sub CargarDatosSalon(codigoSalon As Integer)
        limpiarcajas()
        Dim sql As String = "SELECT codigo, descripcion, foto_ambiente, recargo, nombre_recargo, color, orden, numeroMetros,nromesas, ruta_foto, ruta_foto_mesa, color, activo, tipoSalon, codEmpresa, foto_sin_recargo_efectivo from sala where codigo = " & codigoSalon
        ' The value -1 loads the row with the lowest codigo. pk_salon is set to 1 only for now,
        ' and the read row later replaces it.
        If codigoSalon = -1 Then
            codigoSalon = 1
            pk_salon = 1
            sql = "SELECT top 1 codigo, descripcion, foto_ambiente, recargo, nombre_recargo, color, orden, numeroMetros,nromesas, ruta_foto, ruta_foto_mesa, color, activo, tipoSalon, codEmpresa, foto_sin_recargo_efectivo from sala order by codigo"
        End If
        Dim Dr As DataTableReader = con.ConsultaBD_DataTableReader(sql)
        If Dr.Read Then
            txt_nombre.Text = IIf(IsDBNull(Dr("descripcion")), "", Dr("descripcion"))
            txtNombreRecargo.Text = IIf(IsDBNull(Dr("nombre_recargo")), "", Dr("nombre_recargo"))
            ' Null columns fall back to 0 for the numeric selectors and to checked for activo.
            SelcPosicion.Value = IIf(IsDBNull(Dr("orden")), 0, Dr("orden"))
            selNroMesas.Value = IIf(IsDBNull(Dr("nroMesas")), 0, Dr("nroMesas"))
            ' cant_mesas keeps the table count as it was when the record was loaded.
            cant_mesas = Convert.ToInt32(selNroMesas.Value)
            selRecargo.Value = IIf(IsDBNull(Dr("recargo")), 0, Dr("recargo"))
            chkActivo.Checked = IIf(IsDBNull(Dr("activo")), True, Dr("activo"))


            If Not IsDBNull(Dr("ruta_foto")) Then
                If Dr("ruta_foto").ToString.Length > 0 Then
                    If System.IO.File.Exists(Application.StartupPath & "\icono salones\" & Dr("ruta_foto")) Then
                        pic_foto.Image = Image.FromFile(Application.StartupPath & "\icono salones\" & Dr("ruta_foto"))
                        ' Tag holds the full path of the picture shown.
                        pic_foto.Tag = Application.StartupPath & "\icono salones\" & Dr("ruta_foto")
                    End If
                End If
            End If
            btnColor.BackColor = color_boton
            If Not IsDBNull(Dr("color")) Then
                If Dr("color").ToString.Length > 0 Then
                    btnColor.BackColor = Color.FromArgb(255, Color.FromArgb(Dr("color")))
                End If
            End If

            ' pk_salon comes from the row itself, so after the -1 case it holds the real lowest
            ' code, not the provisional 1.
            pk_salon = IIf(IsDBNull(Dr("codigo")), 1, Dr("codigo"))
            ' A true tipoSalon marks a bar, the same meaning CargarSalones filters on through
            ' esBarra.
            If Dr("tipoSalon") = True Then
                RadioBarra.Checked = True
            Else
                RadioSalon.Checked = True
            End If

        End If

        Dr.Close()
        ' If no row was read, pk_salon keeps its earlier value and the table picture is looked up
        ' for that code.
        CargarImagenMesa(pk_salon)
        txt_nombre.Focus()
        txt_nombre.BackColor = color_resalto

    End Sub
    ''' <summary>
    ''' Shows the picture of only the first mesa row returned for the area. Codes below 1 are raised
    ''' to 1.
    ''' </summary>
    Public Sub CargarImagenMesa(codigoSalon As Integer)
        If codigoSalon < 1 Then
            codigoSalon = 1
        End If
        Dim sql As String = "SELECT  codigo, ruta_foto from mesa where idSalon = " & codigoSalon
        Dim Dr As DataTableReader = con.ConsultaBD_DataTableReader(sql)
        If Dr.Read Then
            If Not IsDBNull(Dr("ruta_foto")) Then
                If Dr("ruta_foto").ToString.Length > 0 Then
                    If System.IO.File.Exists(Application.StartupPath & "\icono salones\" & Dr("ruta_foto")) Then
                        pic_foto_mesa.Image = Image.FromFile(Application.StartupPath & "\icono salones\" & Dr("ruta_foto"))
                        pic_foto_mesa.Tag = Application.StartupPath & "\icono salones\" & Dr("ruta_foto")
                    End If
                End If
            End If
        End If
        Dr.Close()
        txt_nombre.Focus()
        txt_nombre.BackColor = color_resalto
    End Sub




    Private Sub bt_nuevo_Click(sender As System.Object, e As System.EventArgs) Handles bt_nuevo.Click

        ' The fields are cleared first, so the new record starts from defaults: checked activo,
        ' the default color and zeros.
        limpiarcajas()

        habilitardatos()
        bt_aceptar.Visible = True
        bt_cancelar.Visible = True
        bt_nuevo.Visible = False
        bt_eliminar.Visible = False
        bt_modificar.Visible = False
        bt_salir.Visible = False
        ' Aceptar and Cancelar move into the slots of the hidden Salir and Eliminar buttons.
        bt_aceptar.Top = bt_salir.Top
        bt_cancelar.Top = bt_eliminar.Top
        bt_cancelar.Left = bt_eliminar.Left
        bt_aceptar.Left = bt_salir.Left

        ' modo records which action is pending while the fields are unlocked.
        modo = "NUEVO"
        colorcajatexto()
        txt_nombre.Focus()
        txt_nombre.BackColor = color_foco
    End Sub
    Public Sub limpiarcajas()
        txt_nombre.Text = ""
        selNroMesas.Value = 0
        selRecargo.Value = 0
        SelcPosicion.Value = 0

        ' The old images are disposed before being dropped, which releases what Image.FromFile
        ' holds. Tag is reset so no stale path remains.
        If pic_foto.Image IsNot Nothing Then
            pic_foto.Image.Dispose()
        End If
        pic_foto.Image = Nothing
        pic_foto.Tag = ""

        If pic_foto_mesa.Image IsNot Nothing Then
            pic_foto_mesa.Image.Dispose()
        End If
        pic_foto_mesa.Image = Nothing
        pic_foto_mesa.Tag = ""
        chkActivo.Checked = True
        btnColor.BackColor = color_boton
        txtNombreRecargo.Text = ""
    End Sub
    Private Sub bt_cancelar_Click(sender As System.Object, e As System.EventArgs) Handles bt_cancelar.Click
        ' PantallaInicial already locks the fields, so the edits are discarded by reloading the
        ' panel and the first record.
        PantallaInicial()
        deshabilitardatos()
    End Sub
    ''' <summary>
    ''' Gives the next sala code as the highest existing code plus one. For example, codes 3, 7 and
    ''' 12 give 13. An empty table yields a null maximum, so the result stays 1.
    ''' </summary>
    Private Function ObtenerNumeroMaximoSala() As Integer
        Dim maximoNumero As Integer = 1
        Dim sql As String = "select max(cast(codigo as long)) from sala"
        Dim Dr As DataTableReader = con.ConsultaBD_DataTableReader(sql)
        If Dr.Read Then
            If Not IsDBNull(Dr.Item(0)) Then
                maximoNumero = Integer.Parse(Dr.Item(0)) + 1
            End If
        Else
            maximoNumero = 1
        End If
        Dr.Close()

        Return maximoNumero
    End Function
    ''' <summary>
    ''' Works the same way as the sala version but over mesa codes. For example, a highest code of
    ''' 40 gives 41.
    ''' </summary>
    Private Function ObtenerNumeroMaximoMesa() As Integer
        Dim maximoNumero As Integer = 1
        Dim sql As String = "select max(cast(codigo as long)) from mesa"
        Dim Dr As DataTableReader = con.ConsultaBD_DataTableReader(sql)
        If Dr.Read Then
            If Not IsDBNull(Dr.Item(0)) Then
                maximoNumero = Integer.Parse(Dr.Item(0)) + 1
            End If
        Else
            maximoNumero = 1
        End If
        Dr.Close()

        Return maximoNumero
    End Function
    ''' <summary>
    ''' Works on the mesa numero column instead of codigo. A null or non-numeric maximum gives 1.
    ''' </summary>
    Function ObtenerNumMaximoMesa() As Long
        Dim numero As Long = 1
        Dim sql As String = "select max(numero) from mesa"
        Dim dr As DataTableReader = con.ConsultaBD_DataTableReader(sql)
        If dr.Read Then
            If Not IsNumeric(dr.Item(0)) Then
                numero = 1
            Else
                numero = CLng(dr.Item(0) + 1)
            End If
        Else
            numero = 1
        End If
        Return numero
    End Function
    ''' <summary>
    ''' Walks the area's tables in ascending codigo order and removes at most nroMesas of them. For
    ''' example, codes 4, 5 and 9 with nroMesas 2 remove 4 and 5 and stop at 9. Each delete combines
    ''' pk_salon with the codigo read.
    ''' </summary>
    Public Sub eliminarMesas(codSalon As Integer, nroMesas As Integer)
        Dim sql As String = "SELECT  codigo, ruta_foto from mesa where idSalon = " & codSalon & " order by codigo"
        Dim DR As DataTableReader = con.ConsultaBD_DataTableReader(sql)
        Dim indice As Integer = 1
        While DR.Read
            If indice <= nroMesas Then
                con.Delete_BD_Local("mesa", "", False, "idSalon = " & pk_salon & " and codigo = " & DR("codigo"))
                indice = indice + 1
            Else
                Exit While
            End If
        End While
        DR.Close()
    End Sub
    ''' <summary>
    ''' Returns True when a problem was found, an empty name, and False when the data passes. After
    ''' the message the name box gets focus.
    ''' </summary>
    Private Function RevisionDatos() As Boolean
        Dim resultado As Boolean = False

        If txt_nombre.Text.Length > 0 Then
        Else

            Dim Respuesta As MsgBoxResult = MsgBox("Por favor ingrese el nombre de la sala.", MsgBoxStyle.Information, "Nombre de la sala")
            resultado = True
            txt_nombre.Focus()
            txt_nombre.BackColor = color_foco
        End If

        Return resultado
    End Function

    Private Sub bt_eliminar_Click(sender As System.Object, e As System.EventArgs) Handles bt_eliminar.Click
        If pk_salon > 0 Then

            ' Only OK goes on to delete.
            Dim resp As String = MsgBox("Está seguro de eliminar el salón seleccionado?", MsgBoxStyle.OkCancel)
            If resp = MsgBoxResult.Ok Then
                ' The area, its tables and its b_tiene_salon links are removed; the screen reloads
                ' whether or not the user confirmed.
                con.Delete_BD_Local("b_tiene_salon", "", False, "idSalon =" & pk_salon)
                ' Tables and links are removed before the sala row itself.
                con.Delete_BD_Local("mesa", "", False, "idSalon = " & pk_salon)
                con.GrabacionBD("DELETE FROM sala WHERE codigo = ?", pk_salon)
            End If

            PantallaInicial()
        Else
            ' With no area selected (pk_salon not above 0), a message is shown and nothing
            ' changes.
            Dim resp As MsgBoxResult = MsgBox("Seleccione un salón para eliminar", MsgBoxStyle.OkOnly)
        End If

    End Sub

    Private Sub bt_modificar_Click(sender As System.Object, e As System.EventArgs) Handles bt_modificar.Click

        ' Unlike Nuevo, the fields are not cleared, so the loaded record stays in place for
        ' editing.
        habilitardatos()
        bt_aceptar.Visible = True
        bt_cancelar.Visible = True
        bt_nuevo.Visible = False
        bt_eliminar.Visible = False
        bt_modificar.Visible = False
        bt_salir.Visible = False
        bt_aceptar.Top = bt_salir.Top
        bt_cancelar.Top = bt_eliminar.Top
        bt_cancelar.Left = bt_eliminar.Left
        bt_aceptar.Left = bt_salir.Left
        ' The current color is saved as ARGB before editing, so the earlier color stays available.
        backcolor_antigua_boton = btnColor.BackColor.ToArgb
        modo = "MODIFICAR"
        colorcajatexto()
        txt_nombre.Focus()
        txt_nombre.BackColor = color_resalto
    End Sub
    Private Sub bt_salir_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles bt_salir.MouseMove
        ' The hover color is reapplied on every mouse move over Salir.
        bt_salir.FlatAppearance.MouseOverBackColor = color_resalto
    End Sub

End Class
