' Keeps the form's PostgreSQL connection, returns its database name in upper case, translates the
' form through that connection when a module path is set, and frees designer components on
' disposal.
Imports Npgsql

Partial Public Class frmArbol
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"
    Dim f_con As NpgsqlConnection
    Dim f_rutaModulo As String
    Dim objIdio As Idiomas
#End Region

    'Requerido por el Diseñador de Windows Forms

#Region "Metodos Generales"

    Public Function obtenerNombreBD() As String
        Dim strNombreBD As String = ""

        ' f_con must be assigned before this call.
        strNombreBD = f_con.Database

        Return UCase(strNombreBD)
    End Function

    Private Sub pTraducirFormulario()
        ' An empty module path skips translation.
        If Not f_rutaModulo = "" Then
            objIdio = New Idiomas
            objIdio.TraducirFormulario(f_con, Me)
        End If
    End Sub

#End Region

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs even if disposing components fails.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
