Imports System.IO

Public Class BackUpLogger
    Private _logFilePath As String

    ' Constructor que toma la ruta del archivo de log como parámetro
    Public Sub New(logFilePath As String)
        ' The path is only stored here, so a bad path fails on the first write.
        Me._logFilePath = logFilePath
    End Sub

    ' Método para registrar mensajes en el archivo de log
    Public Sub LogMessage(user As String, message As String)
        ' Local time in the current culture's format; the trailing newline puts each entry on its
        ' own line.
        Dim logEntry As String = String.Format("[{0}] Usuario: [{1}] - Se ha realizado: [{2}]{3}", DateTime.Now, user, message, Environment.NewLine)
        ' Escribir el mensaje en el archivo de log
        File.AppendAllText(_logFilePath, logEntry)
    End Sub
End Class
