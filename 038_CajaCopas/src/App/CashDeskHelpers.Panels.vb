' Builds touch-panel tiles from Salones rows, answers single-row queries on Salones and Ordenes,
' and classifies a scanned code. LoadPanels walks the Salones rows for ClientAddress, picks a
' colour, wraps each row in ItemDetails and passes it to CreateLabeledPanel. CreateLabeledPanel
' loads an optional image from the Imagenes folder under the startup path. CheckPanelState and
' CheckPanelStateByCode call TryFindPanel or TryFindPanelByCode first and fall back to
' HasRecentEntry from the lookup helpers. Some helpers use the shared Connection2, while others
' take a ConexionNet argument.
Imports Caja_Copas
Imports System.IO
Imports System.Globalization
Imports UtilidadesNet
Imports PanelTactil2017

Namespace Global.App
Partial Module CashDeskHelpers


    ''' <summary>
    ''' Returns one ObjetoPanel per Salones row whose Tpv equals ClientAddress, in Nombre order, as
    ''' a List(Of Object). The list is empty when no row matches.
    ''' </summary>
    Public Function LoadPanels(ByVal connection As ConexionNet) As List(Of Object)
        Dim index As Integer = 0
        Dim colorIndex As Integer
        Dim panels As New List(Of Object)
        Dim sql As String = "SELECT * FROM Salones WHERE Tpv=" & ClientAddress & " ORDER BY Nombre"
        Dim reader As DataTableReader = connection.ConsultaBD_DataTableReader(sql)
        ' A non-empty color column is read as an ARGB integer with its alpha forced to 255, so a
        ' stored transparent value still paints opaque. An empty one takes a rotating default
        ' instead.
        While (reader.Read = True)
            Dim panelColor As Color
            'creamos una lista de salones -> objetos
            If (reader("color").ToString.Length > 0) Then
                'asignamos color al salon
                panelColor = Color.FromArgb(255, Color.FromArgb(reader("color")))
            Else
                'asignamos uno de los 4 colores permitidos al salon
                colorIndex = index Mod 4
                ' Rows without a stored colour cycle through four fixed colours by their position
                ' in the result. Rows 0, 4 and 8 get the first colour, row 1 the second, and so
                ' on. index advances on every row, so a row with its own colour still uses up a
                ' slot.
                panelColor = GetColorForIndex(colorIndex)
            End If

            ' Only the first character of Alias is shown. Example: Nombre Terraza with Alias VIP
            ' gives the label "Terraza - V". A DBNull or empty alias leaves the label ending in "
            ' - ".
            Dim aliasInitial As String = IIf(IsDBNull(reader("Alias")), "", reader("Alias"))
            If (aliasInitial.Length > 0) Then
                aliasInitial = reader("Alias").ToString.Substring(0, 1)
            End If

            ' ItemDetails holds the row's raw values and becomes the panel's Valor, so each panel
            ' carries its own Salones data.
            Dim item As New ItemDetails(reader("ID").ToString, reader("Nombre").ToString, aliasInitial, reader("Imagen").ToString, reader("Tpv").ToString, reader("Color").ToString)
            Dim panel As ObjetoPanel = CreateLabeledPanel(value:=item, buttonText:="",
                                                          imageName:=IIf(IsDBNull(reader("Imagen")), "", reader("Imagen")),
                                                          frameColor:=BorderColor,
                                                          foreColor:=LetterColor,
                                                          buttonColor:=panelColor,
                                                          labelBackColor:=Color.Transparent,
                                                          labelText:=reader("Nombre") & " - " & aliasInitial & "",
                                                          showLabel:=True, fontSize:=9, textAlignment:=ContentAlignment.MiddleCenter)
            panels.Add(panel)

            index += 1
        End While
        Return (panels)
    End Function
    ''' <summary>
    ''' Maps 0 to 3 to four fixed ARGB colours. Any other index leaves result at the Color default,
    ''' which IsEmpty reports as empty, and CreateLabeledPanel then turns it into Transparent.
    ''' </summary>
    Public Function GetColorForIndex(ByVal colorIndex) As Color
        Dim result As Color

        Select Case colorIndex
            Case 0
                result = Color.FromArgb(-32768)
            Case 1
                result = Color.FromArgb(-16744448) ' color verde
            Case 2
                result = Color.FromArgb(-65408)
            Case 3
                result = Color.FromArgb(-16744193) ' color azul
            Case Else
        End Select
        Return (result)
    End Function
    ''' <summary>
    ''' Returns "Nombre - Alias" for the Salones row with this id, or "?" when there is no such row.
    ''' </summary>
    Public Function GetPanelLabel(ByVal connection As ConexionNet, ByVal id As Long) As String
        Dim label As String = "?"
        Dim sql As String = "SELECT * FROM Salones WHERE ID=" & id
        Dim reader As DataTableReader = connection.ConsultaBD_DataTableReader(sql)
        If (reader.Read = True) Then
            label = reader("Nombre") & " - " & reader("Alias")
        End If
        Return (label)
    End Function
    ''' <summary>
    ''' Returns the Imagen file name of the Salones row, or an empty string when there is no row or
    ''' the value is DBNull.
    ''' </summary>
    Public Function GetTextById(ByVal connection As ConexionNet, ByVal id As Long) As String
        Dim imageName As String = ""
        Dim reader As DataTableReader = connection.ConsultaBD_DataTableReader("SELECT * FROM Salones WHERE ID=" & id)
        If (reader.Read = True) Then
            If (Not IsDBNull(reader("Imagen"))) Then
                imageName = reader("Imagen")
            End If
        End If
        Return (imageName)
    End Function
    ''' <summary>
    ''' Despite sharing its name with the Id-only lookup, this overload reads the Posicion column of
    ''' Salones. It returns 0 when there is no row or the value is DBNull.
    ''' </summary>
    Public Function GetAmountById(ByVal connection As ConexionNet, ByVal id As Long) As Double
        Dim position As Double = 0
        Dim reader As DataTableReader = connection.ConsultaBD_DataTableReader("SELECT * FROM Salones WHERE ID=" & id)
        If (reader.Read = True) Then
            If (Not IsDBNull(reader("Posicion"))) Then
                position = reader("Posicion")
            End If
        End If
        reader.Close()
        Return (position)
    End Function
    'imageName: imagen, frameColor: borde, foreColor: color de letra, labelBackColor: color de fondo de la etiqueta
    Public Function CreateLabeledPanel(ByVal value As Object, ByVal buttonText As String, ByVal imageName As String,
                                       ByVal frameColor As Color, ByVal foreColor As Color,
                                       ByVal buttonColor As Color, ByVal labelBackColor As Color,
                                       Optional ByVal labelText As String = "", Optional ByVal showLabel As Boolean = False, Optional ByVal fontSize As Single = 9,
                                       Optional ByVal textStyle As FontStyle = FontStyle.Regular, Optional ByVal setLabelBackColor As Boolean = False,
                                       Optional ByVal compact As Boolean = False,
                                       Optional ByVal textAlignment As ContentAlignment = ContentAlignment.MiddleCenter) As ObjetoPanel
        ' Applies defaults for empty colours: a Transparent button, black letters and a black
        ' frame. The image is loaded only when the named file exists under Imagenes next to the
        ' executable, and only then is MostrarImagen set. Label text is always centred, while
        ' textAlignment affects the button text only. labelBackColor is applied without any
        ' condition.
        Dim panel As New ObjetoPanel
        panel.VisibleLabel = showLabel
        If imageName.Length > 0 Then
            If System.IO.File.Exists(Application.StartupPath & "\Imagenes\" & imageName) Then
                Dim imagePath As String = Application.StartupPath & "\Imagenes\" & imageName
                panel.ImagenPictureBox = Image.FromFile(imagePath)
                panel.MostrarImagen = True
            End If
        End If
        If (buttonColor.IsEmpty) Then
            panel.ColorBoton = Color.Transparent
        Else
            panel.ColorBoton = buttonColor
        End If
        panel.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        If (foreColor.IsEmpty) Then
            panel.ColorLetraLabel = Color.Black
        Else
            panel.ColorLetraLabel = foreColor
        End If
        ' Button text takes the label's letter colour after the black default has been applied, so
        ' both always match.
        panel.ColorLetraBoton = panel.ColorLetraLabel
        panel.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        If (frameColor.IsEmpty) Then
            panel.ColorMarcoBoton = Color.Black
        Else
            panel.ColorMarcoBoton = frameColor
        End If
        panel.TextoLabel = labelText
        panel.ColorFondoLabel = labelBackColor
        panel.FuenteTextoBoton = New System.Drawing.Font("Microsoft Sans Serif", fontSize, textStyle)
        panel.TextoBoton = buttonText
        panel.AlineacionTextoBoton = textAlignment
        panel.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Right
        ' compact adds a 25-pixel right margin and a 20-pixel label height. Other sizes keep the
        ' panel's own defaults.
        If (compact) Then
            panel.Margin = New Padding(0, 0, 25, 0)
            panel.AltoLabel = 20
        End If

        ' Valor carries the caller's object, so it can be read back from the panel later.
        panel.Valor = value
        Return (panel)
    End Function
    Public Function CreateSizedPanel(ByVal value As Object, ByVal buttonText As String, ByVal imageName As String,
                                     ByVal frameColor As Color, ByVal foreColor As Color,
                                     ByVal buttonColor As Color, ByVal labelBackColor As Color,
                                     Optional ByVal labelText As String = "", Optional ByVal showLabel As Boolean = False, Optional ByVal fontSize As Single = 9,
                                     Optional ByVal textStyle As FontStyle = FontStyle.Regular, Optional ByVal setLabelBackColor As Boolean = False,
                                     Optional ByVal compact As Boolean = False) As ObjetoPanel
        ' A variant of CreateLabeledPanel with these differences: Arial fonts with a fixed 9-point
        ' bold label, and labelBackColor applied only when setLabelBackColor is True. It sets
        ' neither MostrarImagen nor the button text alignment. In compact mode it also fixes the
        ' button and image heights at 120.
        Dim panel As New ObjetoPanel
        panel.VisibleLabel = showLabel
        If imageName.Length > 0 Then
            If System.IO.File.Exists(Application.StartupPath & "\Imagenes\" & imageName) Then
                Dim imagePath As String = Application.StartupPath & "\Imagenes\" & imageName
                panel.ImagenPictureBox = Image.FromFile(imagePath)
            End If
        End If
        If (buttonColor.IsEmpty) Then
            panel.ColorBoton = Color.Transparent
        Else
            panel.ColorBoton = buttonColor
        End If
        panel.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        If (foreColor.IsEmpty) Then
            panel.ColorLetraLabel = Color.Black
        Else
            panel.ColorLetraLabel = foreColor
        End If
        panel.ColorLetraBoton = panel.ColorLetraLabel
        panel.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        If (frameColor.IsEmpty) Then
            panel.ColorMarcoBoton = Color.Black
        Else
            panel.ColorMarcoBoton = frameColor
        End If
        panel.TextoLabel = labelText
        panel.FuenteLabel = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        If (setLabelBackColor) Then
            panel.ColorFondoLabel = labelBackColor
        End If
        panel.FuenteTextoBoton = New System.Drawing.Font("Arial", fontSize, textStyle)
        panel.TextoBoton = buttonText
        panel.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Right
        If (compact) Then
            panel.Margin = New Padding(0, 0, 25, 0)
            panel.AltoBoton = 120
            panel.AltoImagen = 120
            panel.AltoLabel = 20
        End If

        panel.Valor = value
        Return (panel)
    End Function
    'CheckPanelState: para saber si el valor lo puede emplear el usuario
    'Devuelve: 1 - usar el vale, 2: valor invalido, 3: validacion de usuario
    'amount: importe del elemento a aplicar
    'invoiceId: Id_Factura del cliente
    Public Function CheckPanelState(ByVal code As String, ByRef amount As String, ByRef invoiceId As String) As String
        amount = ""
        ' state is a String initialised from 0, so a code that neither matches nor counts as a
        ' recent entry returns the text "0".
        Dim state As String = 0


        ' Example trace: a Vales row whose Id_Factura is empty or equals ClientAddress gives "1".
        ' A Vales row bound to another Id_Factura, or a Cliente_Saldos fallback match, gives "2".
        ' The fallback only matches a different target. Otherwise the result is "3" when
        ' HasRecentEntry finds the code, else "0".
        If (TryFindPanel(code, invoiceId, amount)) Then
            ' Codigo pertenece a vale
            If (invoiceId = ClientAddress Or invoiceId = "") Then
                'usar el vale por que ya hereda el cliente
                state = 1
            Else
                'valor invalidado. tengo estos clientes, se valida en el procedimiento principal si este cliente
                state = 2
            End If
        Else
            ' The code is passed to HasRecentEntry as a Cajero value. Under the SKIP LOGIN profile
            ' that call always returns False, so this branch never yields 3 there.
            If (HasRecentEntry(code) = True) Then
                'activa validacion de usuario.
                state = 3
            End If
        End If
        Return (state)
    End Function
    'CheckPanelStateByCode: para saber si el valor lo puede emplear el usuario
    'Devuelve: 1 - usar el vale, 2: valor invalido, 3: validacion de usuario
    'amount: importe del elemento a aplicar
    'invoiceId: Id_Factura del cliente
    Public Function CheckPanelStateByCode(ByVal code As String, ByRef amount As String, ByRef invoiceId As String) As String
        amount = ""
        Dim state As String = 0


        ' Same decision as CheckPanelState, but through TryFindPanelByCode, which has no
        ' Cliente_Saldos fallback. Here "2" comes only from a Vales row bound to a different
        ' Id_Factura.
        If (TryFindPanelByCode(code, invoiceId, amount)) Then
            ' Codigo pertenece a vale
            If (invoiceId = ClientAddress Or invoiceId = "") Then
                'usar el vale por que ya hereda el cliente
                state = 1
            Else
                'valor invalidado. tengo estos clientes, se valida en el procedimiento principal si este cliente
                state = 2
            End If
        Else
            If (HasRecentEntry(code) = True) Then
                'activa validacion de usuario.
                state = 3
            End If
        End If
        Return (state)
    End Function
    ''' <summary>
    ''' Whatever is passed is concatenated as an ID filter on Salones. Returns the Varios column as
    ''' a Boolean, or False when there is no row.
    ''' </summary>
    Public Function GetFlagByName(ByVal id As String) As Boolean
        Dim flag As Boolean = False
        Dim sql As String = "SELECT * FROM Salones WHERE ID=" & id
        Dim reader As DataTableReader = Connection2.ConsultaBD_DataTableReader(sql)
        If (reader.Read = True) Then
            flag = reader("Varios")
        End If
        reader.Close()
        Return (flag)
    End Function
    ''' <summary>
    ''' True when the row exists and its Radio column is empty or DBNull, since DBNull converts to
    ''' an empty string. False when Radio holds a value or there is no row.
    ''' </summary>
    Public Function GetFlagForPanel(ByVal connection As ConexionNet, ByVal id As String) As Boolean
        Dim flag As Boolean = False
        Dim reader As DataTableReader = connection.ConsultaBD_DataTableReader("SELECT * FROM Salones WHERE ID=" & id)
        If (reader.Read = True) Then
            Dim isEmpty As Boolean = IIf(reader("Radio").ToString = "", True, False)
            flag = isEmpty
        End If
        reader.Close()
        Return (flag)
    End Function
    ''' <summary>
    ''' Returns the ID of the first Ordenes row with exactly this Nombre plus one, or 1 when there
    ''' is none. Example: a row with ID 7 gives 8. Single quotes are doubled to keep the name inside
    ''' the literal.
    ''' </summary>
    Public Function GetNextIdByCode(ByVal name As String) As Long
        Dim id As Long = 1
        Dim reader As DataTableReader = Connection2.ConsultaBD_DataTableReader("SELECT * FROM Ordenes WHERE Nombre='" & name.Replace("'", "''") & "'")
        If (reader.Read = True) Then
            If (Not IsDBNull(reader("ID"))) Then
                id = reader("ID") + 1
            End If
        End If
        reader.Close()
        Return (id)
    End Function
    ''' <summary>
    ''' Returns one above the largest Ordenes ID. An empty table makes Max return DBNull, so the
    ''' result is 1.
    ''' </summary>
    Public Function GetNextId() As Long
        Dim id As Long = 1
        Dim reader As DataTableReader = Connection2.ConsultaBD_DataTableReader("SELECT Max(ID) AS ID FROM Ordenes")
        If (reader.Read = True) Then
            If (Not IsDBNull(reader("ID"))) Then
                id = reader("ID") + 1
            End If
        End If
        reader.Close()
        Return (id)
    End Function

    'TryFindPanel: para saber si el codigo pertenece a un vale
    'code: entrada
    'invoiceId, amount: salida
    'Devuelve importe, Id_Factura
    Public Function TryFindPanel(ByVal code As String, ByRef invoiceId As String, ByRef amount As String) As Boolean
        ' Both outputs are cleared first, so a miss always leaves them empty.
        Dim found As Boolean = False
        amount = ""
        invoiceId = ""

        Dim codeId As Long
        ' Codes that are not integers return False before any query runs. Parsing and reformatting
        ' with InvariantCulture means only a plain integer reaches the SQL. Example: " 0042"
        ' becomes 42.
        If (Not Long.TryParse(code, NumberStyles.Integer, CultureInfo.InvariantCulture, codeId)) Then
            Return (found)
        End If
        Dim codeText As String = codeId.ToString(CultureInfo.InvariantCulture)

        Dim reader As DataTableReader
        Dim sql As String = "SELECT Importe,Id_Factura FROM Vales WHERE ID=" & codeText

        reader = Connection2.ConsultaBD_DataTableReader(sql)
        If (reader.Read) Then
            found = True
            ' Importe is converted to String for the ByRef output.
            amount = reader("Importe")
            invoiceId = IIf(IsDBNull(reader("Id_Factura")), "", reader("Id_Factura"))
        End If
        reader.Close()
        If (found = False) Then
            ' The Cliente_Saldos fallback runs only when no Vales row matched and
            ' SkipFallbackQuery is False. It reports found only for a type D row whose target is
            ' non-null, non-empty and different from ClientAddress. In that case amount is left
            ' empty.
            If (SkipFallbackQuery = False) Then
                sql = "SELECT Saldo,Id_Target_Factura FROM Cliente_Saldos WHERE Tipo_Operacion='D' AND ID=" & codeText
                reader = Connection2.ConsultaBD_DataTableReader(sql)
                If (reader.Read) Then
                    If (Not IsDBNull(reader("Id_Target_Factura"))) Then
                        If (reader("Id_Target_Factura") <> "") Then
                            If (reader("Id_Target_Factura") <> ClientAddress) Then
                                found = True
                                invoiceId = reader("Id_Target_Factura")
                            End If
                        End If
                    End If
                End If
                reader.Close()
            End If
        End If

        Return (found)
    End Function


    'TryFindPanelByCode: para saber si el codigo pertenece a un vale
    'code: entrada
    'invoiceId, amount: salida
    'Devuelve importe, Id_Factura
    Public Function TryFindPanelByCode(ByVal code As String, ByRef invoiceId As String, ByRef amount As String) As Boolean
        ' Same Vales lookup as TryFindPanel but without the Cliente_Saldos fallback. False means
        ' the code is not an integer or no Vales row has that ID.
        Dim found As Boolean = False
        amount = ""
        invoiceId = ""

        Dim codeId As Long
        If (Not Long.TryParse(code, NumberStyles.Integer, CultureInfo.InvariantCulture, codeId)) Then
            Return (found)
        End If

        Dim reader As DataTableReader
        Dim sql As String = "SELECT Importe,Id_Factura FROM Vales WHERE ID=" & codeId.ToString(CultureInfo.InvariantCulture)

        reader = Connection2.ConsultaBD_DataTableReader(sql)
        If (reader.Read) Then
            found = True
            amount = reader("Importe")
            invoiceId = IIf(IsDBNull(reader("Id_Factura")), "", reader("Id_Factura"))
        End If
        reader.Close()

        Return (found)
    End Function
End Module
End Namespace
