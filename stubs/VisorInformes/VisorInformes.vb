' Sustituto del visor de informes de Microsoft (Microsoft.Reporting.WinForms): el visor y su motor de RDLC no están
' aquí ni en NuGet. Sólo los miembros que llaman las partes; no dibuja el informe: RefreshReport muestra en una rejilla
' las filas del primer origen de datos, para que el código de la parte corra y se vea qué datos recibiría el informe.
Namespace Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits UserControl
        Public ReadOnly Property LocalReport As New LocalReport
        Private ReadOnly _rejilla As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

        Public Sub New()
            Controls.Add(_rejilla)
        End Sub

        Public Sub RefreshReport()
            _rejilla.DataSource = If(LocalReport.DataSources.Count > 0, LocalReport.DataSources(0).Value, Nothing)
        End Sub

        ''' <summary>La impresora del informe y el modo de vista (008): la rejilla no cambia con ellos.</summary>
        Public ReadOnly Property PrinterSettings As New Drawing.Printing.PrinterSettings
        Public Sub SetDisplayMode(modo As DisplayMode)
        End Sub
    End Class

    Public Enum DisplayMode
        Normal
        PrintLayout
    End Enum

    Public Class LocalReport
        Public Property ReportEmbeddedResource As String
        Public ReadOnly Property DataSources As New ReportDataSourceCollection
        ''' <summary>Imágenes de fichero en el informe (008); la rejilla no las muestra.</summary>
        Public Property EnableExternalImages As Boolean
        Public Event SubreportProcessing As SubreportProcessingEventHandler

        ''' <summary>Exportar el informe (055: a PDF) es trabajo del motor de RDLC, que no está: no se exporta nada.</summary>
        Public Function Render(format As String, deviceInfo As String, ByRef mimeType As String, ByRef encoding As String,
                               ByRef fileNameExtension As String, ByRef streams As String(), ByRef warnings As Warning()) As Byte()
            Throw New NotSupportedException("El visor de informes sustituto no dibuja informes: no exporta a " & format & ".")
        End Function
    End Class

    ''' <summary>Los avisos de Render (055 los recibe; Render no llega a darlos).</summary>
    Public Class Warning
    End Class

    Public Delegate Sub SubreportProcessingEventHandler(sender As Object, e As SubreportProcessingEventArgs)

    Public Class SubreportProcessingEventArgs
        Inherits EventArgs
        Public ReadOnly Property DataSources As New ReportDataSourceCollection
    End Class

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class ReportDataSourceCollection
        Inherits Collections.ObjectModel.Collection(Of ReportDataSource)
    End Class

End Namespace
