' Wires the form's search boxes and label-print button to helpers, passing along the connection,
' company, warehouse, user and CveLP values the form holds.
Imports System.Data.OleDb

Partial Public Class frm_ProductoTexTallaColor
    Inherits System.Windows.Forms.Form

    Dim cn As OleDbConnection
    Dim NumCia As String
    Dim NumAlm As String
    Dim Usuario As String
    Dim CveLP As Long

#Region "Eventos Botones"

    ''' <summary>
    ''' Fires on every keystroke, so the search re-runs with the whole current text each time.
    ''' </summary>
    Private Sub txtBuscaNomSeccion_TextChanged(sender As System.Object, e As System.EventArgs)
        Seccion(txtBuscaNomSeccion.Text)
    End Sub

    Private Sub txtBuscaNombreProv_TextChanged(sender As System.Object, e As System.EventArgs)
        CargarProveedores(txtBuscaNombreProv.Text)
    End Sub

    Private Sub cmdImprimirEtiqueta_Click(sender As System.Object, e As System.EventArgs)
        Dim Form As New CodigoBarras.Redimensionar(cn, NumCia, NumAlm)
        ' Point is 10 pixels right of the button, with Y = Me.Height - 354, so the 330-pixel-high
        ' dialog ends 24 pixels above Me.Height; CInt throws OverflowException if CveLP exceeds
        ' the Integer range.
        Using dlgImprimir As New CodigoBarras.frmImprimirProductos(cn, NumCia, NumAlm, Form, Usuario, New System.Drawing.Point(cmdImprimirEtiqueta.Left + cmdImprimirEtiqueta.Width + 10, Me.Height - 24 - 330), New System.Drawing.Size(350, 330), CInt(CveLP), True)
            Dim a = dlgImprimir.ShowDialog
        End Using
    End Sub
#End Region

    ''' <summary>
    ''' Plain field holder for one product by size and color.
    ''' </summary>
    Private Class ProductoTallaColor
        Public Clave As Long
        Public Codigo As String
        Public Descripcion As String
        Public Talla As String
        Public Color As String
        Public Unidad As String
        Public Cantidad As Integer
        Public Costo As Double
        Public Precio As Double
        Public Impuesto As Double
        Public Existencia As Double
    End Class
End Class
