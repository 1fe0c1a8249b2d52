' Shows one promotion for a company-plus-article key. The constructor runs two parameterised
' lookups through Promocion, one on PromoDesc and one on PromoHoraInicio, and fills the price and
' date labels from the first row of each. Aceptar returns OK and answers Enter; Cerrar returns
' Cancel and answers Escape. The caller's size and position are applied only after the labels are
' filled.
Imports Npgsql

Namespace CodPromociones_PG
    ''' <summary>
    ''' La ventana de la promoción de fin de mes que abre ComprobarPromocion.MostrarPromocion: su precio (PromoDesc) y
    ''' su fecha (PromoHoraInicio) para la clave empresa+artículo. Aceptar la acepta (OK); Cerrar la descarta.
    ''' </summary>
    Public Class frmPromocion
        Inherits Form

        Friend lblTitulo As New Label With {.Location = New Point(12, 12), .Size = New Size(476, 28), .Font = New Font("Arial", 14, FontStyle.Bold)}
        Friend lblPrecio As New Label With {.Name = "lblPrecio", .Location = New Point(12, 52), .Size = New Size(476, 24), .Font = New Font("Arial", 11)}
        Friend lblFecha As New Label With {.Name = "lblFecha", .Location = New Point(12, 82), .Size = New Size(476, 24), .Font = New Font("Arial", 11)}
        Friend WithEvents cmdAceptar As New Button With {.Text = "Aceptar", .Location = New Point(272, 130), .Size = New Size(100, 36), .DialogResult = DialogResult.OK}
        Friend WithEvents cmdCerrar As New Button With {.Text = "Cerrar", .Location = New Point(386, 130), .Size = New Size(100, 36), .DialogResult = DialogResult.Cancel}

        Public Sub New(con As NpgsqlConnection, empresa As String, articulo As String, fc As Global.Utilidades.Redimensionar, pos As Point, tamaño As Size, texto As String, codPromo As String)
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.Manual
            ClientSize = New Size(502, 180)
            Text = "Promoción " & codPromo
            lblTitulo.Text = "Promoción " & codPromo & " " & texto
            Controls.AddRange({lblTitulo, lblPrecio, lblFecha, cmdAceptar, cmdCerrar})
            AcceptButton = cmdAceptar
            CancelButton = cmdCerrar

            ' La clave se graba con el SQL que 003 pasa a minúsculas.
            Dim dr As DataTableReader = Promocion(con, "select * from PromoDesc where empresa = @clave", LCase(empresa & articulo))
            ' The key is the company and article joined, then lower-cased: for example, "EMP" and
            ' "A1" look up "empa1". Only the first row is read, and with no match the label keeps
            ' its empty text.
            If dr.Read Then lblPrecio.Text = "Precio: " & dr("fecha_desde")
            dr = Promocion(con, "select * from PromoHoraInicio where empresa = @clave", LCase(empresa & articulo))
            ' The same key is used against the second table. CDate turns fecha_desde into a date,
            ' and only its short date part is shown.
            If dr.Read Then lblFecha.Text = "Hasta: " & CDate(dr("fecha_desde")).ToShortDateString & " (" & dr("codpromo") & " h)"

            ' Unlike frmActualizacion, this has no empty-size check, so the resize helper is
            ' always called with the caller's size.
            fc.CambiarTamaño(Me, Width, Height, tamaño.Width, tamaño.Height, False)
            Location = pos
        End Sub

        ''' <summary>
        ''' Binds the key as the single clave parameter and fills an in-memory DataTable through the
        ''' adapter. The adapter opens a closed connection and closes it again. It returns a reader
        ''' over that copy, so rows can still be read after the command is disposed.
        ''' </summary>
        Private Shared Function Promocion(con As NpgsqlConnection, consulta As String, clave As String) As DataTableReader
            Dim filas As New DataTable
            Using orden As New NpgsqlCommand(consulta, con)
                orden.Parameters.AddWithValue("clave", clave)
                Call New NpgsqlDataAdapter(orden).Fill(filas)
            End Using
            Return filas.CreateDataReader()
        End Function
    End Class
End Namespace
