' Translates the visible text of a form's controls by looking each text up in the Idiomas table by
' its Spanish value and putting the Valor column in its place. TraducirFormulario walks the form's
' top-level controls, and for each one with children recurses through TraducirFormularioHijos
' before translating the parent itself. TraducirFormulario or TraducirPrincipalWindows8 must run
' first, because they create the cbd helper that every lookup uses.
Imports System.Data.OleDb
Imports System.Windows.Forms
Public Class Idiomas
  ''' <summary>El idioma de los textos del diseño, que no se traducen (020 frmInfoConsumos).</summary>
  Public Const idiomaEspañol As String = "ESPAÑOL"
  Private cbd As ConexionBD
  Private cda As OleDbConnection
  Sub TraducirFormulario(Conexion As OleDbConnection, ByRef form As Form)
    cda = Conexion
    cbd = New ConexionBD(Conexion)
    For Each c As Control In form.Controls
      ' An error on one control skips only the failing statement, so the loop keeps going to the
      ' remaining controls.
      On Error Resume Next
      If c.HasChildren Then TraducirFormularioHijos(c)
      TraducirControl(c)
      On Error GoTo 0
    Next
  End Sub
  Private Sub TraducirFormularioHijos(ByRef c As Control)
    For Each hijo As Control In c.Controls
      On Error Resume Next
      If hijo.HasChildren Then TraducirFormularioHijos(hijo)
      TraducirControl(hijo)
      On Error GoTo 0
    Next
  End Sub

  Sub TraducirPrincipalWindows8(Conexion As OleDbConnection, ByRef form As Control)
    cbd = New ConexionBD(Conexion)
    TraducirFormularioHijos(form)
  End Sub
  Private Sub TraducirControl(c As Control)
    ' These named labels keep their text untranslated.
    If c.Name = "Label8" Or c.Name = "Label9" Or c.Name = "Label10" Or c.Name = "Label11" Or c.Name = "Label12" Or c.Name = "Label13" Or c.Name = "Label14" Or c.Name = "Label15" Or c.Name = "Label16" Then
      Exit Sub
    End If

    ' A grid's own Text is not touched; only its non-empty column headers are translated.
    If TypeOf c Is DataGridView Then
      Dim dt As DataGridView = New DataGridView
      dt = c
      For Each cl As DataGridViewColumn In dt.Columns
        If cl.HeaderText.Length > 0 Then
          cl.HeaderText = TraducirTexto(cl.HeaderText)
        End If
      Next
    Else
      If c.Text.Length > 0 Then
        c.Text = TraducirTexto(c.Text)
      End If
    End If
  End Sub
  Private Function TraducirTexto(text As String) As String
    Dim trad As String = text
    ' Quotes are doubled so the text stays one SQL literal, for example l'agua is sent as
    ' 'l''agua'.
    Dim drIdi As DataTableReader = cbd.ConsultaBD_DataTableReader("select * from Idiomas where Español='" + Replace(text, "'", "''") + "'")
    ' Only the first matching row is used; with no match the original text is returned unchanged.
    If drIdi.Read Then
      trad = drIdi("Valor")
    End If
    drIdi.Close()

    Return trad
  End Function
End Class
