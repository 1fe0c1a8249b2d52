' Loads one employee record into this form's detail controls and handles the New and Cancel
' buttons. cargardatosempleadoseleccionado builds a query from a resource string plus idempleado,
' then copies each row's values into the text boxes, checkboxes, colour button and photo box. It
' also keeps the photo file name, the button's Tag and the delivery flag in the fields
' fotopriginal, colortemp and REPARTIDORTEMP. New clears and enables the controls and swaps the
' visible buttons, but only when the item limit check passes. Cancel returns to the initial screen
' and disables the data controls.
Imports System.Data.OleDb
Imports System.IO
Imports UtilidadesNet

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private conexion As ConexionNet
    Private utilidades As Utilidades1Net
    Private idempleado As String
    Private accion As String
    Private REPARTIDORTEMP As Boolean
    ''' <summary>
    ''' Photo file name of the last loaded record; it is only set when that record's archivo_foto
    ''' column is not null.
    ''' </summary>
    Private fotopriginal As String
    Private colortemp As String
    Private conexionOleDb As OleDbConnection
    Private RedimensionarNet1 As RedimensionarNet
    Private rutaimagenes As String
    Private titulo As String
    Private idioma As String

    'Controles

    ''*************** PROOCEDIMIENTOS DE INICIO,CARGA, Y SELECCION DE REGISTROS EN LA LISTVIEW *************
    Public Sub cargardatosempleadoseleccionado()
        Dim l_dtr_dataTableReader As DataTableReader
        Dim l_tabla As String

        ' An empty id falls back to employee 1. The Integer 1 is stored in the String field as
        ' "1".
        If idempleado = "" Then
            idempleado = 1
        End If

        ' The id is appended straight after the TXT0013 resource text, so that text must end
        ' exactly where the id belongs.
        l_tabla = rm.GetString("TXT0013") & idempleado

        l_dtr_dataTableReader = cnNet.ConsultaBD_DataTableReader(l_tabla)
        ' Each row read overwrites the same controls, so with several rows the last one wins. With
        ' no rows, the controls keep whatever they showed before.
        Do While l_dtr_dataTableReader.Read

            If l_dtr_dataTableReader("color_boton_fondo").ToString.Length > 0 Then
                ' The stored value is read as a packed ARGB integer, and its alpha is then forced
                ' to 255 so the button colour is always opaque.
                bt_color_empleado.BackColor = Color.FromArgb(255, Color.FromArgb(l_dtr_dataTableReader("color_boton_fondo")))
                ' colortemp copies the button's Tag, not the colour read from the database; this
                ' method never sets that Tag.
                colortemp = bt_color_empleado.Tag
            Else
                bt_color_empleado.BackColor = color_boton
                colortemp = bt_color_empleado.Tag
            End If

            ' When archivo_foto is null, both pic_foto and fotopriginal keep their previous
            ' values.
            If Not IsDBNull(l_dtr_dataTableReader("archivo_foto")) Then
                If l_dtr_dataTableReader("archivo_foto").ToString.Length > 0 Then
                    ' The photo is shown only when the file exists under f_empleados in the
                    ' startup folder.
                    If File.Exists(Path.Combine(Application.StartupPath, "f_empleados", l_dtr_dataTableReader("archivo_foto"))) Then
                        pic_foto.Image = Image.FromFile(Path.Combine(Application.StartupPath, "f_empleados", l_dtr_dataTableReader("archivo_foto")))
                    End If
                End If
                ' The name is recorded even when the file was not found, in which case the picture
                ' box still shows the previous image.
                fotopriginal = l_dtr_dataTableReader("archivo_foto")

            Else

            End If

            ' The repartidor column must convert to Boolean, because a null value here cannot be
            ' assigned.
            REPARTIDORTEMP = l_dtr_dataTableReader("repartidor")


            If REPARTIDORTEMP = True Then
                chek_repartidor.Checked = True
            Else
                chek_repartidor.Checked = False
            End If
            ' Null text columns display the TXT0014 resource string instead of being left blank.
            txt_nombre.Text = IIf(IsDBNull(l_dtr_dataTableReader("nombre_empleado")), rm.GetString("TXT0014"), l_dtr_dataTableReader("nombre_empleado"))
            txt_apellido.Text = IIf(IsDBNull(l_dtr_dataTableReader("apellido_empleado")), rm.GetString("TXT0014"), l_dtr_dataTableReader("apellido_empleado"))
            txt_direccion.Text = IIf(IsDBNull(l_dtr_dataTableReader("direccion")), rm.GetString("TXT0014"), l_dtr_dataTableReader("direccion"))
            txt_poblacion.Text = IIf(IsDBNull(l_dtr_dataTableReader("poblacion")), rm.GetString("TXT0014"), l_dtr_dataTableReader("poblacion"))
            txt_provincia.Text = IIf(IsDBNull(l_dtr_dataTableReader("provincia")), rm.GetString("TXT0014"), l_dtr_dataTableReader("provincia"))
            txt_cp.Text = IIf(IsDBNull(l_dtr_dataTableReader("cod_postal")), rm.GetString("TXT0014"), l_dtr_dataTableReader("cod_postal"))
            txt_nif.Text = IIf(IsDBNull(l_dtr_dataTableReader("nif")), rm.GetString("TXT0014"), l_dtr_dataTableReader("nif"))
            txt_mail.Text = IIf(IsDBNull(l_dtr_dataTableReader("mail")), rm.GetString("TXT0014"), l_dtr_dataTableReader("mail"))
            txt_telefono.Text = IIf(IsDBNull(l_dtr_dataTableReader("telefono")), rm.GetString("TXT0014"), l_dtr_dataTableReader("telefono"))
            txt_movil.Text = IIf(IsDBNull(l_dtr_dataTableReader("movil")), rm.GetString("TXT0014"), l_dtr_dataTableReader("movil"))
            txt_ss.Text = IIf(IsDBNull(l_dtr_dataTableReader("ss")), rm.GetString("TXT0014"), l_dtr_dataTableReader("ss"))
            txt_observaciones.Text = IIf(IsDBNull(l_dtr_dataTableReader("observaciones")), rm.GetString("TXT0014"), l_dtr_dataTableReader("observaciones"))
            txt_banco.Text = IIf(IsDBNull(l_dtr_dataTableReader("banco")), rm.GetString("TXT0014"), l_dtr_dataTableReader("banco"))
            txt_cuenta.Text = IIf(IsDBNull(l_dtr_dataTableReader("cuenta")), rm.GetString("TXT0014"), l_dtr_dataTableReader("cuenta"))
            ' Only a stored value of exactly 1 checks these boxes; any other number leaves them
            ' unchecked.
            chkControlHorario.Checked = IIf(l_dtr_dataTableReader("control_horario") = 1, True, False)
            chkNivelAcceso.Checked = IIf(l_dtr_dataTableReader("acceso_total") = 1, True, False)

        Loop

        txt_nombre.Focus()
        txt_nombre.BackColor = color_resalto

    End Sub
    ''*********   FIN DE PROCEDIMIENTOS DE INICIO,CARGA Y SELECCION DE REGISTROS EN LA LISTVIEW ******


    'parto los botones nuevo, borrar, modificar, cancelar, aceptar'

    Private Sub cmdnuevo_Click(sender As Object, e As EventArgs) Handles cmdnuevo.Click

        ' The form enters new-record mode only when the limit check returns False. Otherwise the
        ' limit notice is shown and the form stays as it was.
        If utilidades.ComprobarLimiteItems(rm.GetString("TXT0097")) = False Then

            limpiarcajas()
            habilitardatos()
            bt_aceptar.Visible = True
            bt_cancelar.Visible = True
            cmdnuevo.Visible = False
            cmdeliminar.Visible = False
            cmdmodificar.Visible = False
            ' Aceptar takes Salir's position and Cancelar takes the hidden Eliminar's position, so
            ' the two new buttons occupy existing slots.
            bt_aceptar.Top = bt_salir.Top
            bt_cancelar.Top = cmdeliminar.Top
            bt_cancelar.Left = cmdeliminar.Left
            bt_aceptar.Left = bt_salir.Left
            ' accion holds the TXT0112 resource text, which marks the form as adding a record.
            accion = rm.GetString("TXT0112")
            colorcajatexto()
            txt_nombre.Focus()
            txt_nombre.BackColor = color_foco
            chek_repartidor.ForeColor = Color.Black

        Else

            ' The notice is shown modally with the same TXT0097 key that was used for the limit
            ' check.
            Dim formaviso As New Avisos.frmAvisoLimite(cn, Disco, InstallDir, marcasRedimensionar, idiomaTraduccion, rm.GetString("TXT0097"))
            Dim result As DialogResult = formaviso.ShowDialog

        End If


    End Sub

    ''' <summary>
    ''' Resets every field to a blank record. Both access checkboxes default to checked, while the
    ''' delivery box defaults to unchecked, and the photo and colour Tags are emptied.
    ''' </summary>
    Public Sub limpiarcajas()
        txt_nombre.Text = ""
        txt_nif.Text = ""
        txt_direccion.Text = ""
        txt_poblacion.Text = ""
        txt_provincia.Text = ""
        txt_cp.Text = ""
        txt_telefono.Text = ""
        txt_movil.Text = ""
        txt_mail.Text = ""
        txt_observaciones.Text = ""
        txt_banco.Text = ""
        txt_cuenta.Text = ""
        txt_apellido.Text = ""
        txt_ss.Text = ""
        chek_repartidor.Checked = False
        pic_foto.Image = Nothing
        pic_foto.Tag = ""
        bt_color_empleado.Tag = ""
        bt_color_empleado.BackColor = color_boton
        bt_color_empleado.FlatAppearance.BorderSize = 0

        chkControlHorario.Checked = True
        chkNivelAcceso.Checked = True

    End Sub

    Private Sub cmdcancelar_Click(sender As Object, e As EventArgs) Handles bt_cancelar.Click
        ' The initial screen is restored first, and only then are the data controls disabled.
        PantallaInicial()
        deshabilitardatos()

    End Sub

End Class
