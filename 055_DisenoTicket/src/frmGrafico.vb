' Fills the Informes and SubInformes tables into the form's dataset and binds Informes to the
' report viewer as DataSet1. Subreports get their data through the SubreportProcessing handler.
' When nomArchivo holds a name, the form shrinks and hides itself, renders the report to a PDF at
' that path, then closes.
Imports Microsoft.Reporting.WinForms
Imports System.IO

Public Class frmGrafico

    ''' <summary>
    ''' Set this before the form loads; an empty string keeps the report on screen instead of
    ''' exporting it.
    ''' </summary>
    Public nomArchivo As String

    Private Sub frmGrafico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dataSource As ReportDataSource
        Dim h As Integer


        Me.InformesTableAdapter.Fill(Me.InformesDataSet.Informes)
        h = Me.SubInformesTableAdapter.Fill(Me.InformesDataSet.SubInformes)

        ' The handler is attached before the report is processed because subreports ask for their
        ' data only during processing.
        AddHandler Me.ReportViewer1.LocalReport.SubreportProcessing, AddressOf infoParametros

        dataSource = New ReportDataSource()
        dataSource.Name = "DataSet1"
        dataSource.Value = InformesDataSet.Informes
        ReportViewer1.LocalReport.DataSources.Add(dataSource)

        Me.ReportViewer1.RefreshReport()
        Me.ReportViewer1.LocalReport.EnableExternalImages = True
        Me.ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)

        If nomArchivo.Length > 0 Then
            Me.Size = New Size(0, 0)
            Me.Visible = False
            Me.TopMost = False

            Exportar_PDF(nomArchivo)
        End If


    End Sub

    Public Sub infoParametros(ByVal sender As Object, ByVal e As SubreportProcessingEventArgs)

        Dim dataSource As ReportDataSource
        dataSource = New ReportDataSource()
        dataSource.Name = "DataSet1"
        ' Every subreport receives the whole SubInformes table under the name DataSet1, whichever
        ' subreport raised the event.
        dataSource.Value = Me.InformesDataSet.SubInformes
        e.DataSources.Add(dataSource)

    End Sub

    Private Sub Exportar_PDF(nomArchivo As String)

        If File.Exists(nomArchivo) Then
            File.Delete(nomArchivo)
        End If

        Dim warnings As Warning() = Nothing
        Dim streamIds As String() = Nothing
        Dim mimeType As String = Nothing
        Dim encoding As String = Nothing
        Dim extension As String = Nothing

        Dim bytes As Byte()
        ' Passing "PDF" with no device info returns the complete report as one byte array, while
        ' the out parameters receive its MIME type, encoding, extension and warnings.
        bytes = Me.ReportViewer1.LocalReport.Render("PDF", Nothing, mimeType,
                encoding, extension, streamIds, warnings)

        Dim fs As New FileStream(nomArchivo, FileMode.Create)
        fs.Write(bytes, 0, bytes.Length)
        fs.Close()
        fs.Dispose()

        While Not File.Exists(nomArchivo)

        End While

        ' Closing after the write means a caller that passes a file name gets only the PDF and no
        ' visible form.
        Me.Close()

    End Sub

End Class
