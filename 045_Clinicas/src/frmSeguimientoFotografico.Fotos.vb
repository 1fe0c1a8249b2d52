' Lets the user pick a client, lists that client's stored photos as touch-panel buttons newest
' first, shows a photo when its button is tapped, and adds or deletes photos. On load it opens two
' connections and fills the combos, then either reuses the current client or opens the client
' search. Choosing a client builds its photo folder path from the client's idfichaseg, loads the
' patient header and rebuilds the photo list. The form-level FichaFoto holds the photo last opened
' from the list, which delete acts on, and PictureFoto.Tag carries the path of the picture on
' screen.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Reporting
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports Utilidades
Imports PanelTactil
Imports Buscar
Imports System.Data.SqlClient

Partial Public Class frmSeguimientoFotografico
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblPaciente As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelPrincipal As System.Windows.Forms.Panel
    Friend WithEvents cmdBuscarCliente As System.Windows.Forms.Button
    Friend WithEvents PanelTactil1 As PanelTactil.PanelTactil
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents PictureFoto As System.Windows.Forms.PictureBox
    Friend WithEvents fichaContenedor As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelarFoto As System.Windows.Forms.Button

    ''' <summary>
    ''' Both are created in the Load handler, BD2 from Apli.StrConex and BD from Apli.StrConexLocal;
    ''' every query in this part goes through BD2.
    ''' </summary>
    Dim BD2 As Utilidades.ConexionBD
    Dim BD As Utilidades.ConexionBD
    ''' <summary>
    ''' Set in ClickBoton only when the photo file exists, and cleared by AddFoto_Click.
    ''' </summary>
    Dim FichaFoto As Class_DatosFoto
    ''' <summary>
    ''' Folder path assigned in Seleccionado from the client's idfichaseg.
    ''' </summary>
    Dim RutaFoto2 As String


    ''' <summary>
    ''' A ClientesActual value above -1 means a client is already chosen; otherwise the search
    ''' dialog opens first.
    ''' </summary>
    Public Sub PantallaInicial()

        MuestraPantalla()
        If ClienteActual > -1 Then
            Call Seleccionado()
        Else
            Call cmdBuscarCliente_Click(cmdBuscarCliente, Nothing)
        End If
        Call MuestraPanelW(Me.PanelPrincipal)

    End Sub


    ''' <summary>
    ''' Placing each panel over the control it replaces lets the view switch by toggling visibility
    ''' alone, without moving anything.
    ''' </summary>
    Private Sub MuestraPantalla()
        Me.fichaContenedor.Location = Me.frBotonesFoto.Location
        Me.Panel4.Location = Me.DataGridView1.Location

    End Sub

    ''' <summary>
    ''' The connections must exist before LlenarCombos and PantallaInicial, since both query BD2.
    ''' </summary>
    Private Sub frmSeguimientoFotografico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BD2 = New Utilidades.ConexionBD(Apli.StrConex)
        BD = New Utilidades.ConexionBD(Apli.StrConexLocal)
        Call LlenarCombos(BD2)
        Call PantallaInicial()

    End Sub

    Private Sub cmdVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()

    End Sub

    Private Sub cmdVerDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerDocumento.Click
        ' The path is the startup folder plus Label1's text, lowercased and with SepCriterios
        ' removed, and it is opened only if that file exists.
        If File.Exists(Application.StartupPath & "" & LCase(Replace(Me.Label1.Text, SepCriterios, "")) & "") Then Process.Start(Application.StartupPath & "" & LCase(Replace(Me.Label1.Text, SepCriterios, "")) & "")

    End Sub

    Private Sub cmdConfRegional_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfRegional.Click
        Dim Frm As New ConfRegional.frm_Principal(Apli.StrConex, Apli.IdUsuario, Apli.NombreUsuario, Apli.IdEmpresa, Apli.Idioma)
        Frm.Show()

    End Sub

    Private Sub cmdClientes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClientes.Click
        Using Frm As New Clientes.frm_Principal(Apli.StrConex, Apli.IdUsuario, Apli.NombreUsuario, Apli.IdEmpresa, Apli.Idioma)
            ' Any dialog result other than None leaves the handler, and the Using block disposes
            ' the form either way.
            If Frm.ShowDialog() <> DialogResult.None Then Exit Sub
        End Using

    End Sub

    Private Sub cmdBuscarCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarCliente.Click
        Dim BuscarCli As New Buscar.Clientes
        Dim ValBus As String = BuscarCli.Buscar(Apli.StrConex)
        ' Any result other than "S" is split on SepCriterios, so "42" & SepCriterios & "Name" sets
        ' ClienteActual to 42.
        If ValBus <> "S" Then
            ClienteActual = Split(ValBus, SepCriterios)(0)
            Dim NombreClienteSeleccionado As String = Split(ValBus, SepCriterios)(1)
            Call Seleccionado()
        End If

    End Sub

    Private Sub Seleccionado()

        ' For idfichaseg 7 this gives StartupPath\Datos\FotosSeguimiento\7\.
        RutaFoto2 = Application.StartupPath & "\Datos\FotosSeguimiento\" & LeerCampoNum() & "\"

        Call LeerUsuario(BD2, Me.PictureBox3, Me.lblPaciente)

        CargarFotos()
        CalculaTamañoBoton()
    End Sub

    Private Function LeerCampoNum() As String
        Dim DatosCliente As System.Data.DataTableReader
        Dim RDev, aux As String
        RDev = ""
        aux = ""
        ' Without a matching row RDev stays empty, so the folder segment is blank.
        DatosCliente = BD2.ConsultaBD_DataTableReader("select idfichaseg from  Clientes where idCliente=" & ClienteActual)
        If DatosCliente.Read Then

            ' The client's idfichaseg is used as the folder segment.
            RDev = Convert.ToString(DatosCliente("idfichaseg"))
        End If

        Return RDev

    End Function

    ''' <summary>
    ''' Rebuilds the whole list on every call, so it is rerun after each save or delete to keep the
    ''' buttons in step with clientes_fotos.
    ''' </summary>
    Public Sub CargarFotos()
        Dim Lista As New List(Of Object)
        Dim Listavisita As System.Data.DataTableReader = BD2.ConsultaBD_DataTableReader("select * from clientes_fotos where idcliente=" & ClienteActual & " order by idfoto desc")
        Dim FichaFoto As Class_DatosFoto
        While Listavisita.Read
            objPanel = New ObjetoPanel
            FichaFoto = New Class_DatosFoto(Listavisita("idfoto"), Listavisita("NombreFoto"), Listavisita("Descripcion"), Listavisita("fecha"))
            ' Rows whose file is missing or path is empty still get a button, only without an
            ' image.
            If FichaFoto.RutaFoto.Length > 0 Then
                If File.Exists(FichaFoto.RutaFoto) Then
                    objPanel.ImagenPictureBox = System.Drawing.Image.FromFile(FichaFoto.RutaFoto)
                End If
            End If

            objPanel.AlineacionTextoLabel = ContentAlignment.MiddleCenter
            objPanel.ColorLetraLabel = Me.Label1.ForeColor
            objPanel.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
            objPanel.FuenteTextoBoton = New Font("Arial", 12, FontStyle.Bold)

            objPanel.TextoLabel = FichaFoto.Fecha.ToShortDateString
            objPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            objPanel.MostrarImagen = True
            objPanel.Padding = New Padding(20, 0, 0, 0)

            ' The photo record travels with the button and comes back to ClickBoton as part of the
            ' tapped panel.
            objPanel.Valor = FichaFoto
            AddHandler objPanel.ClickBoton, AddressOf ClickBoton

            Lista.Add(objPanel)
        End While
        Me.PanelTactil1.MostrarLista(Lista)

    End Sub


    ''' <summary>
    ''' If the photo's file no longer exists nothing changes, and the earlier selection stays active
    ''' for delete.
    ''' </summary>
    Private Sub ClickBoton(ByVal sender As Object, ByVal valor As Object)
        Dim objPanel As New ObjetoPanel
        objPanel = valor
        Dim FichaFoto As Class_DatosFoto = objPanel.Valor

        If FileIO.FileSystem.FileExists(FichaFoto.RutaFoto) Then
            Me.PictureFoto.Tag = FichaFoto.RutaFoto
            Me.PictureFoto.Load(FichaFoto.RutaFoto)
            Me.FichaFoto = FichaFoto
        End If
    End Sub


    ''' <summary>
    ''' The preview is cleared before the dialog, so cancelling it leaves the picture empty and the
    ''' button frame showing.
    ''' </summary>
    Private Sub BDefaultFoto()
        Me.PictureFoto.Image = Nothing
        Me.PictureFoto.Tag = ""

        Dim openFileDialog1 As OpenFileDialog
        openFileDialog1 = New OpenFileDialog()

        openFileDialog1.Title = "Selecciones una foto JPG"
        openFileDialog1.InitialDirectory = Apli.PathEscrituraFotosCam
        openFileDialog1.Filter = "Archivos de imagen (*.JPG)|*.JPG"
        openFileDialog1.FilterIndex = 1
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim Foto As String = openFileDialog1.FileName
            If Foto.Length > 0 Then
                Me.PictureFoto.Tag = Foto
                Me.PictureFoto.Load(Foto)

                ' Swapping in fichaContenedor brings up the confirm and cancel buttons for the
                ' chosen picture.
                Me.frBotonesFoto.Visible = False
                Me.fichaContenedor.Visible = True

            End If
        End If

    End Sub


    Private Sub AddFoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFoto.Click
        ' Clearing the selection means delete does nothing until a photo button is tapped again.
        FichaFoto = Nothing
        BDefaultFoto()

    End Sub


    ''' <summary>
    ''' The list is reloaded so the saved photo appears, and the cancel handler runs last to restore
    ''' the button frame and clear the preview and its Tag.
    ''' </summary>
    Private Sub cmdOkFotos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOkFotos.Click
        GuardarFoto()
        CargarFotos()
        cmdCancelarFoto_Click(cmdCancelarFoto, Nothing)

    End Sub

    Private Sub cmdCancelarFoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelarFoto.Click
        Me.frBotonesFoto.Visible = True
        Me.fichaContenedor.Visible = False
        Me.PictureFoto.Image = Nothing
        Me.PictureFoto.Tag = ""

    End Sub


    ''' <summary>
    ''' Deletes only the database row for the current client and selected idfoto, then reloads the
    ''' list and clears the preview; FichaFoto itself keeps its value.
    ''' </summary>
    Private Sub cmdDelFoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelFoto.Click

        If FichaFoto IsNot Nothing Then

            Dim result As MsgBoxResult = MsgBox("¿Desea Borrar Realmente esta Fotografía?", MsgBoxStyle.YesNo, "Borrar un elemento")
            If result = MsgBoxResult.Yes Then
                Dim Scon As Integer
                Scon = BD2.GrabacionBD("Delete from Clientes_fotos where idcliente=" & ClienteActual & " and idfoto=" & FichaFoto.Codigo)
                CargarFotos()
                Me.PictureFoto.Image = Nothing
                Me.PictureFoto.Tag = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the same picker as AddFoto but leaves FichaFoto as it was.
    ''' </summary>
    Private Sub cmdAddFoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddFoto.Click
        Call BDefaultFoto()
    End Sub
End Class
