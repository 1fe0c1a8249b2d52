' Scales a form and all its nested controls by the ratio between an old and a new size, and keeps
' the form's size in the Pantallas row whose disco column equals rutaDisco joined to rutaProcesos.
' CambiarTamaño works out the width and height ratios and resizes the form. It then scales the
' size, position and font of each control, recursing through CambiarTamañoHijos, and by default
' saves the result through GrabarTamañoFormulario. ObtenerDimensiones reads that saved size back.
' ReducirResolucion builds a 1% smaller size and passes it to CambiarTamaño. AbrirAyuda opens a
' help video or a local help file.
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Windows.Forms

Public Class Redimensionar
  Private cda As OleDbConnection
  Private rutaDisco, rutaProcesos As String

  Sub New(Conexion As OleDbConnection, disco As String, proc As String)
    cda = Conexion
    rutaDisco = disco
    rutaProcesos = proc
  End Sub

#Region "Redimensionar"

  ''' <summary>
  ''' Example: anchoAnt 1000 and anchoNuevo 800 give a ratio of 0.8, so a control 200 wide at Left
  ''' 50 becomes 160 wide at Left 40. A zero old size keeps a ratio of 1 instead of dividing by
  ''' zero.
  ''' </summary>
  Sub CambiarTamaño(form As Form, anchoAnt As Double, altoAnt As Double, anchoNuevo As Double, altoNuevo As Double, Optional grabarNuevoTamaño As Boolean = True)
    'pasamos el alto ya recalculado y se hace el redimensionar
    Dim proporcionAlto, proporcionAncho, proporcionFuente As Double
    If anchoAnt = 0 Then
      proporcionAncho = 1
    Else
      proporcionAncho = anchoNuevo / anchoAnt
    End If

    If altoAnt = 0 Then
      proporcionAlto = 1
    Else
      proporcionAlto = altoNuevo / altoAnt
    End If

    form.Width = form.Width * proporcionAncho
    form.Height = form.Height * proporcionAlto
    ' A form as large as the working area goes to its corner, so none of it is off the screen.
    If form.Size = Screen.PrimaryScreen.WorkingArea.Size Then form.StartPosition = FormStartPosition.Manual : form.Location = Screen.PrimaryScreen.WorkingArea.Location

    For Each c As Control In form.Controls
      ' The font ratio is the mean of both ratios, capped at 1, so text can shrink but never
      ' grows. Ratios 0.8 and 0.9 give 0.85, while 1.2 and 1.1 give 1.15, which is capped to 1.
      proporcionFuente = (proporcionAlto + proporcionAncho) / 2
      If proporcionFuente > 1 Then proporcionFuente = 1
      On Error Resume Next
      ' A control tagged UserControl is skipped entirely here, together with its children.
      If Not IsNothing(c.Tag) AndAlso c.Tag.ToString.Contains("UserControl") Then Continue For
      If c.HasChildren Then
        ' An Excel_Desktop.UCH control that has children is neither recursed into nor scaled.
        If c.GetType.ToString = "Excel_Desktop.UCH" Then Continue For
        ' Children are scaled before their parent. Their positions are relative to the parent, so
        ' scaling both by the same ratios keeps the layout proportional.
        CambiarTamañoHijos(c, proporcionAncho, proporcionAlto, proporcionFuente)
      End If

      c.Width = c.Width * proporcionAncho
      c.Height = c.Height * proporcionAlto
      c.Left = c.Left * proporcionAncho
      c.Top = c.Top * proporcionAlto

      CambiarFuente(c, proporcionFuente)

      On Error GoTo 0
    Next

    If grabarNuevoTamaño Then GrabarTamañoFormulario(form.Width, form.Height)
  End Sub

  Sub CambiarTamañoHijos(form As Control, proporcionAncho As Double, proporcionAlto As Double, proporcionFuente As Double)
    For Each c As Control In form.Controls
      On Error Resume Next
      If c.HasChildren Then
        If c.GetType.ToString = "Excel_Desktop.UCH" Then Continue For
        CambiarTamañoHijos(c, proporcionAncho, proporcionAlto, proporcionFuente)
      End If
      ' Unlike the top-level loop, this check comes after the recursion, so the children of a
      ' tagged control are still scaled.
      If Not IsNothing(c.Tag) AndAlso c.Tag.ToString.Contains("UserControl") Then Continue For
      c.Width = c.Width * proporcionAncho
      c.Height = c.Height * proporcionAlto
      c.Left = c.Left * proporcionAncho
      c.Top = c.Top * proporcionAlto

      CambiarFuente(c, proporcionFuente)

      On Error GoTo 0
    Next
  End Sub

  ''' <summary>
  ''' Panels and UCH controls keep their font. Labels, check boxes, buttons and radio buttons keep
  ''' their font style. Grids scale their header and cell fonts separately. Any other control gets a
  ''' new font built from its name and size only, which leaves it in the regular style.
  ''' </summary>
  Private Sub CambiarFuente(c As Control, proporcion As Double)
    If c.GetType.ToString = "Excel_Desktop.UCH" Then Exit Sub
    If TypeOf c Is Panel Then Exit Sub
    If TypeOf c Is Label Then
      Dim labe As Label = c
      Dim nom As String = labe.Font.Name
      Dim tam As Single = labe.Font.Size * proporcion
      Dim styl As FontStyle = labe.Font.Style
      labe.Font = New Font(nom, tam, styl)
    ElseIf TypeOf c Is CheckBox Then
      Dim chk As CheckBox = c
      Dim nom As String = chk.Font.Name
      Dim tam As Single = chk.Font.Size * proporcion
      Dim styl As FontStyle = chk.Font.Style
      chk.Font = New Font(nom, tam, styl)
    ElseIf TypeOf c Is Button Then
      Dim bton As Button = c
      Dim nom As String = bton.Font.Name
      Dim tam As Single = bton.Font.Size * proporcion
      Dim styl As FontStyle = bton.Font.Style
      bton.Font = New Font(nom, tam, styl)
    ElseIf TypeOf c Is RadioButton Then
      Dim rdb As RadioButton = c
      Dim nom As String = rdb.Font.Name
      Dim tam As Single = rdb.Font.Size * proporcion
      Dim styl As FontStyle = rdb.Font.Style
      rdb.Font = New Font(nom, tam, styl)
    ElseIf TypeOf c Is DataGridView Then
      Dim dtg As DataGridView = c
      Dim nom As String = dtg.ColumnHeadersDefaultCellStyle.Font.Name
      Dim nom2 As String = dtg.DefaultCellStyle.Font.Name
      Dim tam As Single = dtg.ColumnHeadersDefaultCellStyle.Font.Size
      Dim tam2 As Single = dtg.DefaultCellStyle.Font.Size
      dtg.ColumnHeadersDefaultCellStyle.Font = New Font(nom, tam * proporcion)
      dtg.DefaultCellStyle.Font = New Font(nom2, tam2 * proporcion)
    ElseIf TypeOf c Is System.Windows.Forms.MonthCalendar Then
      Dim mc As MonthCalendar = c
      Dim nom As String = mc.Font.Name
      Dim tam As Single = mc.Font.Size
      mc.Font = New Font(nom, tam * proporcion)
    Else
      Dim nom As String = c.Font.Name
      Dim tam As Single = c.Font.Size
      c.Font = New Font(nom, tam * proporcion)
    End If
  End Sub

  Private Sub GrabarTamañoFormulario(ancho As Integer, alto As Integer)
    Dim sqlCmd As String
    Dim oledbComm As New OleDbCommand
    Try
      ' Width and height are concatenated as integers, while the key is sent as a positional OleDb
      ' parameter. Errors are swallowed, and when no row matches, nothing is saved.
      sqlCmd = "update Pantallas set ancho=" & ancho & ", alto=" & alto & " where disco=?"
      oledbComm = New OleDbCommand(sqlCmd, cda)
      oledbComm.Parameters.AddWithValue("@disco", rutaDisco & rutaProcesos)
      Dim numCampos As Integer = oledbComm.ExecuteNonQuery
    Catch ex As Exception
    End Try
    oledbComm.Dispose()
  End Sub

  ''' <summary>
  ''' If no row matches or the query fails, ancho and alto keep the values the caller passed in. A
  ''' null column falls back to the primary screen's working area.
  ''' </summary>
  Sub ObtenerDimensiones(ByRef ancho As Integer, ByRef alto As Integer)
    Dim dr As DataTableReader = Nothing
    Dim sqlquery As String
    Try
      sqlquery = "SELECT * FROM Pantallas WHERE disco=?"
      Dim oleDataAdapter As OleDbDataAdapter = New OleDbDataAdapter(sqlquery, cda)
      oleDataAdapter.SelectCommand.Parameters.AddWithValue("@disco", rutaDisco & rutaProcesos)
      Dim dTable As DataTable = New DataTable()
      oleDataAdapter.Fill(dTable)
      dr = dTable.CreateDataReader
      If dr.Read Then
        ancho = IIf(IsDBNull(dr("ancho")), Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width, dr("ancho"))
        alto = IIf(IsDBNull(dr("alto")), Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height, dr("alto"))
      End If
    Catch ex As Exception
    End Try
    If dr IsNot Nothing Then dr.Close()
  End Sub

#End Region

  Sub ReducirResolucion(form As Control)
    'Función que hada reducir un poco las dimensiones del formulario
    Dim anchoAntiguo, altoAntiguo As Integer
    Dim anchoNuevo, altoNuevo As Integer

    anchoAntiguo = form.Width
    altoAntiguo = form.Height
    ' Once either side has reached the minimum size, the next call jumps back to the full working
    ' area, so repeated calls cycle. Otherwise, for example, 1000x700 becomes 990x693, but no side
    ' goes below the minimum.
    If anchoAntiguo = form.MinimumSize.Width Or altoAntiguo = form.MinimumSize.Height Then
      anchoNuevo = Screen.PrimaryScreen.WorkingArea.Width
      altoNuevo = Screen.PrimaryScreen.WorkingArea.Height
    Else
      anchoNuevo = anchoAntiguo * 0.99
      altoNuevo = altoAntiguo * 0.99
      If anchoNuevo < form.MinimumSize.Width Then anchoNuevo = form.MinimumSize.Width
      If altoNuevo < form.MinimumSize.Height Then altoNuevo = form.MinimumSize.Height
    End If
    ' The new size is also saved to Pantallas, because grabarNuevoTamaño defaults to True.
    CambiarTamaño(form, anchoAntiguo, altoAntiguo, anchoNuevo, altoNuevo)
  End Sub

  Sub AbrirAyuda(urlVideo As String, AyudaHtml As String)
    ' The video is opened only when its URL is non-empty and the internet check succeeds.
    ' Otherwise the local HTML file is opened if it exists, and if neither is available a message
    ' is shown.
    If urlVideo.Length > 0 AndAlso ExisteConexionInternet() Then
      Process.Start(urlVideo)
    ElseIf AyudaHtml.Length > 0 AndAlso System.IO.File.Exists(AyudaHtml) Then
      Process.Start(AyudaHtml)
    Else
      Dim res As MsgBoxResult = MsgBox("No existe el fichero de ayuda o vídeo", MsgBoxStyle.Information, "Video")
    End If
  End Sub

  ''' <summary>
  ''' Connectivity is judged by whether a request to google.com returns any response. Any exception,
  ''' including an HTTP error status, counts as no connection.
  ''' </summary>
  Function ExisteConexionInternet() As Boolean
    Dim uri As New Uri("http://www.google.com")
    Dim webR As Net.WebRequest
    webR = Net.WebRequest.Create(uri)
    Try
      Dim webr2 As Net.WebResponse
      webr2 = webR.GetResponse()
      webr2.Close()
      webR = Nothing
      Return True
    Catch ex As Exception
      webR = Nothing
      Return False
    End Try
  End Function
End Class
