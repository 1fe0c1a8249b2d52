' Builds a fixed dialog that shows the linea1 text from the first row of ACTUALIZACION, with
' Cerrar closing it with OK. The caller supplies the connection, a resize helper, and the size and
' position to apply. The label is filled before any resizing, and the location is set last because
' StartPosition is Manual.
Imports Npgsql

Namespace CodPromociones_PG
    ''' <summary>
    ''' El aviso de actualización que abre ComprobarActualizacion.MostrarActualizcion: el texto (Linea1) de la primera
    ''' fila de ACTUALIZACION, con un botón Cerrar.
    ''' </summary>
    Public Class frmActualizacion
        Inherits Form

        Friend lblLinea1 As New Label With {.Name = "lblLinea1", .Location = New Point(12, 12), .Size = New Size(476, 110), .Font = New Font("Arial", 11)}
        Friend WithEvents cmdCerrar As New Button With {.Text = "Cerrar", .Location = New Point(386, 130), .Size = New Size(100, 36), .DialogResult = DialogResult.OK}

        Public Sub New(con As NpgsqlConnection, disco As String, procAzure As String, fc As Global.Utilidades.Redimensionar, pos As Point, tamaño As Size, texto As String)
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.Manual
            ClientSize = New Size(502, 180)
            Text = "Actualización " & texto
            Controls.AddRange({lblLinea1, cmdCerrar})
            AcceptButton = cmdCerrar

            Dim dr As DataTableReader = New ConexionBD(con, -1, -1).ConsultaBD_DataTableReader("SELECT * FROM ACTUALIZACION;")
            ' With no reader or no row, the label stays empty. Appending "" turns a DBNull value
            ' into an empty string.
            If dr IsNot Nothing AndAlso dr.Read Then lblLinea1.Text = dr("linea1") & ""

            ' An empty size skips the resize, so the dialog keeps its 502 by 180 client area.
            If Not tamaño.IsEmpty Then fc.CambiarTamaño(Me, Width, Height, tamaño.Width, tamaño.Height, False)
            Location = pos
        End Sub
    End Class
End Namespace
