' Manages a patient's photo records in the Fotos table and the image files behind them, keyed by
' Id_Paciente_En_Proceso. The grid lists the patient's rows by descending id_foto, and clicking
' one stores it in Row_INI. The new, edit and view buttons then fill the editing panel and set
' Label44's visibility. On the final save, Guardar inserts, updates or deletes based on Row_INI
' and Label44, and the grid is reloaded. GuardarFoto works on its own, writing the picture's file
' name to the table and copying the file into Ruta_Fotos.
Imports System.Data.OleDb
Imports Utilidades.ConexionBD_Estatica
Imports System.IO
Imports Utilidades
Imports Utilidades.Comunicacion


Partial Public Class frmSeguimientoFotografico
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel5 As Panel
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents DataGridView_FOTOS_PACIENTE_CAB As DataGridView
    Friend WithEvents DateTimePicker4 As DateTimePicker
    Friend WithEvents txt_PuntEye As TextBox
    Friend WithEvents txt_InputUser As TextBox
    Friend WithEvents txt_AntPersPatol As TextBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents id_foto As DataGridViewTextBoxColumn
    Friend WithEvents Label44 As Label

    Dim objConexion As ConexionBD

    ''' <summary>
    ''' Last clicked grid row. Nothing makes the next save an insert, and CargarDatos needs it set.
    ''' </summary>
    Private Row_INI As DataGridViewRow

    ''' <summary>
    ''' Record GuardarFoto last updated. While Nothing, GuardarFoto inserts instead of updating.
    ''' </summary>
    Private Comunicacion_Ini As foto_paciente_cab
    ''' <summary>
    ''' Joined to file names by plain concatenation, so it must end with a path separator for the
    ''' copy target and path_foto to be right.
    ''' </summary>
    Dim Ruta_Fotos As String

    Private Class foto_paciente_cab
        Public txt_titulo As String
        Public txt_comentarios As String
        Public id_foto As String
        Public fec_foto As Date
        ''' <summary>
        ''' The second argument goes to txt_comentarios and the third to txt_titulo. The numeric ID
        ''' is kept as text.
        ''' </summary>
        Public Sub New(ByVal ID_DB As Long, ByVal txt_img As String, ByVal txt_path As String, ByVal fec As Date)
            Me.txt_titulo = txt_path
            Me.txt_comentarios = txt_img
            Me.fec_foto = fec
            id_foto = ID_DB
        End Sub

    End Class
    ''' <summary>
    ''' Does nothing when PictureBox1.Tag, the source file path, is empty. The table is written
    ''' first, and the file is copied only when GrabacionBD returns 1.
    ''' </summary>
    Public Sub GuardarFoto()
        Dim ComprGuardado As Boolean = False


        Dim NombreArchivo As String = ""
        If PictureBox1.Tag.ToString.Length > 0 Then
            NombreArchivo = FileIO.FileSystem.GetName(PictureBox1.Tag)

            If Comunicacion_Ini Is Nothing Then
                Dim ID_Paciente As Long = 0
                ' Descending order puts the highest id_foto first, so a single Read yields the
                ' current maximum.
                Dim str_id_paciente As String = "SELECT Fotos.id_foto,Fotos.titulo_foto,Fotos.path_foto,Fotos.comentarios_foto,  Fotos.fec_foto FROM Fotos WHERE Fotos.id_paciente=" & Id_Paciente_En_Proceso & " ORDER BY  Fotos.id_foto DESC;"
                Dim r As System.Data.DataTableReader = objConexion.ConsultaBD_DataTableReader(str_id_paciente)

                If r.Read Then
                    ID_Paciente = IIf(IsDBNull(r.Item("id_foto")), "0", r.Item("id_foto"))
                End If

                ' Next id is the maximum plus one: ids 3 and 7 give 8, and a patient with no
                ' photos gets 1.
                ID_Paciente += 1

                Dim str As String = "INSERT INTO Fotos (id_paciente,id_foto,fec_foto,titulo_foto,path_foto) " & _
                  "VALUES (" & Id_Paciente_En_Proceso & "," & ID_Paciente & "," & "'" & Date.Now.ToShortDateString() & "'" & "," & "'" & Replace(NombreArchivo, "'", "''") & "'" & "," & "'" & Replace(Ruta_Fotos & NombreArchivo, "'", "''") & "'" & ")"


                If objConexion.GrabacionBD(str) = 1 Then

                    'LA CREA
                    FileIO.FileSystem.CreateDirectory(Ruta_Fotos)

                    ' CopyFile with the overwrite flag replaces a file with the same name that is
                    ' already in the folder.
                    FileIO.FileSystem.CopyFile(PictureBox1.Tag, Ruta_Fotos & NombreArchivo, True)

                End If
            Else
                ' Overwrites the row held in Comunicacion_Ini and sets fec_foto to today.
                Dim str As String = "UPDATE Fotos SET fec_foto='" & Date.Now.ToShortDateString() & "', titulo_foto='" & Replace(NombreArchivo, "'", "''") & "', path_foto='" & Replace(Ruta_Fotos & NombreArchivo, "'", "''") & "' WHERE id_paciente=" & Id_Paciente_En_Proceso & " AND id_foto=" & Comunicacion_Ini.id_foto

                If objConexion.GrabacionBD(str) = 1 Then

                    'LA CREA
                    FileIO.FileSystem.CreateDirectory(Ruta_Fotos)

                    FileIO.FileSystem.CopyFile(PictureBox1.Tag, Ruta_Fotos & NombreArchivo, True)

                    ' Refreshes the cached record so later calls keep updating this same row.
                    Comunicacion_Ini = New foto_paciente_cab(Comunicacion_Ini.id_foto, NombreArchivo, Ruta_Fotos & NombreArchivo, System.DateTime.Now)
                End If


            End If

        End If
    End Sub
    Private Sub cargarDGV()

        Dim sql As String = "SELECT Fotos.id_foto,Fotos.titulo_foto,Fotos.path_foto,Fotos.comentarios_foto, " & _
             " Fotos.fec_foto FROM Fotos WHERE Fotos.id_paciente=" & Id_Paciente_En_Proceso & " ORDER BY  Fotos.id_foto DESC;"

        ' Reads through conn_access rather than objConexion, then rebinds the grid, replacing the
        ' rows it showed.
        Dim da As New OleDb.OleDbDataAdapter(sql, conn_access)
        Dim dt As New DataTable
        Dim items As Integer
        dt.Reset()
        items = da.Fill(dt)
        DataGridView_FOTOS_PACIENTE_CAB.DataSource = dt

    End Sub


    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_FOTOS_PACIENTE_CAB.CellClick
        ' RowIndex -1 is the header row, which holds no record.
        If (e.RowIndex > -1) Then
            Row_INI = DataGridView_FOTOS_PACIENTE_CAB.Rows(e.RowIndex)
            TextBox3.Text = DataGridView_FOTOS_PACIENTE_CAB.Rows(e.RowIndex).Cells("path_foto").Value.ToString
        End If
    End Sub

    Private Sub btn_new_Click(sender As Object, e As EventArgs) Handles btn_new.Click
        ' Clearing the selection makes Guardar insert.
        Row_INI = Nothing
        limpiar()
        ' A hidden Label44 marks edit mode, while a visible one makes Guardar delete.
        Label44.Visible = False
        Panel5.Visible = True
        Panel4.Visible = False

    End Sub

    Private Sub CargarDatos()
        ' CDate throws on a null date. comentarios_foto goes through ToString, so a null comment
        ' becomes an empty string.
        DateTimePicker4.Value = CDate(Row_INI.Cells("fec_foto").Value)

        txt_AntPersPatol.Text = Row_INI.Cells("titulo_foto").Value
        txt_InputUser.Text = Row_INI.Cells("path_foto").Value
        txt_PuntEye.Text = Row_INI.Cells("comentarios_foto").Value.ToString

        Panel5.Visible = True
        Panel4.Visible = False
    End Sub
    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click
        If Row_INI IsNot Nothing Then
            CargarDatos()
            DateTimePicker4.Enabled = True
            Me.txt_AntPersPatol.ReadOnly = False
            Me.txt_InputUser.ReadOnly = False
            Me.txt_PuntEye.ReadOnly = False
            Me.Label44.Visible = False

        Else
            MsgBox("DEBE SELECCIONAR UN REGISTRO", vbInformation, "INFORMACION")
        End If

    End Sub

    Private Sub btn_View_Click(sender As Object, e As EventArgs) Handles btn_View.Click
        If Row_INI IsNot Nothing Then
            CargarDatos()
            DateTimePicker4.Enabled = False
            Me.txt_AntPersPatol.ReadOnly = True
            Me.txt_InputUser.ReadOnly = True
            Me.txt_PuntEye.ReadOnly = True
            ' Shows Label44, so pressing btn_save2 after viewing deletes the viewed record.
            Me.Label44.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Unlocks the editors and sets today's date but leaves Row_INI unchanged.
    ''' </summary>
    Private Sub Limpiar()

        DateTimePicker4.Enabled = True
        Me.txt_AntPersPatol.ReadOnly = False
        Me.txt_InputUser.ReadOnly = False
        Me.txt_PuntEye.ReadOnly = False
        DateTimePicker4.Value = Date.Now


        txt_AntPersPatol.Text = ""
        txt_InputUser.Text = ""
        txt_PuntEye.Text = ""

    End Sub
    ''' <summary>
    ''' Only returns to the list panel. Nothing is written.
    ''' </summary>
    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        Panel5.Visible = False
        Panel4.Visible = True

    End Sub
    Private Sub btn_save2_Click(sender As Object, e As EventArgs) Handles btn_save2.Click

        ' Saves first, so the reload shows the inserted, changed or deleted row.
        Guardar()
        CargarDGV()
        Panel5.Visible = False
        Panel4.Visible = True

    End Sub
    ''' <summary>
    ''' With no selected row it inserts. With a selected row it updates if Label44 is hidden and
    ''' deletes if it is visible. The stored date is always today's, not DateTimePicker4's.
    ''' </summary>
    Private Sub Guardar()
        Dim str As String
        Dim v As Integer

        Dim mens As String

        If Row_INI Is Nothing Then


            ' id_foto is not supplied here, unlike GuardarFoto, which computes it.
            str = "INSERT INTO Fotos (id_paciente,fec_foto,titulo_foto,path_foto,comentarios_foto) " & _
               "VALUES (" & Id_Paciente_En_Proceso & "," & "'" & Date.Now.ToShortDateString() & "'" & "," & "'" & Replace(txt_AntPersPatol.Text, "'", "''") & "'" & "," & "'" & Replace(txt_InputUser.Text, "'", "''") & "'" & "," & "'" & Replace(txt_PuntEye.Text, "'", "''") & "'" & ")"

            v = objConexion.GrabacionBD(str)


        Else
            If Not Label44.Visible Then
                mens = " UPDATE Fotos SET fec_foto='" & Date.Now.ToShortDateString() & "'"

                mens += "," & " titulo_foto='" & Replace(txt_AntPersPatol.Text, "'", "''") & "'"

                mens += "," & " path_foto='" & Replace(txt_InputUser.Text, "'", "''") & "'"

                mens += "," & " comentarios_foto='" & Replace(txt_PuntEye.Text, "'", "''") & "'"

                ' mens already holds the UPDATE and SET parts. The row is chosen by patient and by
                ' the selected row's id_foto.
                objConexion.Update_BD_Local("Fotos", mens, "", False, "id_paciente=" & Id_Paciente_En_Proceso & " " & "AND id_foto=" & Row_INI.Cells("id_foto").Value, False, "", "", "", -1)

            Else
                str = "DELETE FROM Fotos WHERE id_paciente=" & Id_Paciente_En_Proceso & " " & "AND id_foto = " & Row_INI.Cells("id_foto").Value
                v = objConexion.GrabacionBD(str)
            End If
        End If

    End Sub
    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Dim Formulario As Clientes.frmHistorial
        ' Opens the history form for the same patient with the shared connection settings. This
        ' form stays open.
        Formulario = New Clientes.frmHistorial(conn_access, Nom_Bd_Access, objConn, servidor_DB, NOM_BD_SQL, NOMBRE_BD, txt_passw, -1, Id_Paciente_En_Proceso)
        Formulario.Show()
    End Sub
    Private Sub btn_img_Click(sender As Object, e As EventArgs) Handles btn_img.Click
        Process.Start("c:\EYES_ZENVEVIO\FOTOS\")
    End Sub


End Class
