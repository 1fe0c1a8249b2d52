' Rescales the form's controls when a drag-resize ends or the window is maximised or restored, and
' handles the zoom and colour buttons and the language timer; it also reads disk and processor
' values from a local Access database. _anchoOriginal and _altoOriginal carry the size from
' ResizeBegin to ResizeEnd or Resize, and are refreshed after each rescale.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math
Imports Utilidades.General
Imports Utilidades.GenerarPDF
Imports Utilidades.Funciones_Excel
Imports Utilidades

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private Sub StoreFormSize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        ' Captures the size before the drag starts so that ResizeEnd knows the starting
        ' dimensions.
        _anchoOriginal = Me.Width
        _altoOriginal = Me.Height
    End Sub

    Private Sub ScaleFormOnResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim altura, anchura As Double

        anchura = Me.Width
        altura = Me.Height

        ' The form goes back to its stored size and the new size is passed separately, so dragging
        ' 800x600 to 1000x600 calls CambiarTamaño with 800, 600, 1000, 600.
        Me.Width = CInt(_anchoOriginal)
        Me.Height = CInt(_altoOriginal)
        _imageResizer.CambiarTamaño(Me, _anchoOriginal, _altoOriginal, anchura, altura, True)
        ' The resulting size becomes the baseline for the next resize.
        _anchoOriginal = Me.Width
        _altoOriginal = Me.Height

    End Sub

    Private _estabaMaximizado As Boolean

    Private Sub ScaleFormWhenMaximized(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim altura, anchura As Double

        ' Only maximising and restoring from maximised are handled here; other Resize events,
        ' including those during a drag, are left to ResizeEnd.
        If Me.WindowState = FormWindowState.Maximized OrElse (Me.WindowState = FormWindowState.Normal AndAlso _estabaMaximizado) Then
            ' The flag marks a later Normal-state Resize as a restore, and it is cleared
            ' afterwards so ordinary Resize events are skipped.
            _estabaMaximizado = (Me.WindowState = FormWindowState.Maximized)
            anchura = Me.Width
            altura = Me.Height

            Me.Width = CInt(_anchoOriginal)
            Me.Height = CInt(_altoOriginal)
            _imageResizer.CambiarTamaño(Me, _anchoOriginal, _altoOriginal, anchura, altura, True)
            _anchoOriginal = Me.Width
            _altoOriginal = Me.Height
        End If
    End Sub

    Private Sub OnZoom1Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fr_Zoom1.Click
        _imageResizer.ReducirResolucion(Me)
    End Sub

    Private Sub OnZoom4Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fr_Zoom4.Click
    End Sub

    Private Sub OnZoom2Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fr_Zoom2.Click
        _colorHelper.AumentarIndicecol()
        _colorHelper.ColorearFormulario(Me)
    End Sub

    Private Sub OnZoom3Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fr_Zoom3.Click
    End Sub

    Private Sub OnLanguageTimerTick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrIdiomas.Tick
        ' The timer disables itself so it runs once, ending Frame4 one pixel above lbIdiomas.
        tmrIdiomas.Enabled = False
        Frame4.Height = lbIdiomas.Top - 1
    End Sub

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        Dim DbConn As OleDb.OleDbConnection
        Dim db As Utilidades.ConexionBD
        Dim strConn As String
        Dim RsTemp As DataTableReader
        ' Both outputs stay empty if TINFORMACION has no rows; only the first row is read.
        disco = ""
        procesador = ""
        strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=BD_DatosPersonales.mdb"
        DbConn = New OleDb.OleDbConnection(strConn)
        DbConn.Open()
        Try
            db = New Utilidades.ConexionBD(DbConn)
            RsTemp = db.ConsultaBD_DataTableReader("SELECT * FROM TINFORMACION")
            If RsTemp.Read Then
                disco = CStr(RsTemp("Disco"))
                procesador = CStr(RsTemp("Procesador"))
            End If
        Finally
            ' Closing in Finally releases the connection even when the query throws.
            DbConn.Close()
        End Try
    End Sub

End Class
