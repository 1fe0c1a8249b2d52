' Prints receipts on a named printer by two routes at once: raw byte strings go through a spooler
' handle opened with ColaImpresion, while text, lines and images are drawn on a VB6-compatible
' Printer object chosen by the same device name. InicioImpresion must run first, because it opens
' the spooler document and selects Prn. Only then do ImprimirComando and AbrirGaveta send bytes.
' The layout helpers position Prn.CurrentX as a fraction of the page width, and alignment state
' persists between calls. FinImpresion closes the raw document and then ends the Prn document so
' the drawn page is sent.
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Runtime.InteropServices
Imports System.Globalization
Imports System.Text

Public Class impresionTicket




    ''' <summary>
    ''' Starts as the default Printer and is replaced in GetPrinter by the installed printer whose
    ''' DeviceName matches; every drawing, font and position call goes through it.
    ''' </summary>
    Dim Prn As New Printer                  ' Our Printer

    Dim p_sName As String                   ' Printer Name

    ''' <summary>
    ''' Set by InicioImpresion and reused by ImprimirComando for each raw command.
    ''' </summary>
    Public nombreImpresora As String                ' Shared name variable for printer


    ' LAS ESCRITURAS ES EN TWIPS UNIDAD DE MEDIDA NO DEBE USARSE CMS SINO LAS UNIDDADES ANTERIORES


    Enum TextAlignment As Byte              ' Align Text Enum
        ''' <summary>
        ''' Default leaves CurrentX wherever the previous write left it; the other three values
        ''' recompute it in EscribirLinea.
        ''' </summary>
        [Default] = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum

    ''' <summary>
    ''' Persists across lines, so one AlignLeft/AlignCenter/AlignRight call affects every later
    ''' EscribirLinea until changed.
    ''' </summary>
    Private m_align As TextAlignment = TextAlignment.[Default] ' Predeterminado alineamiento

    Private useCustomFontName As Boolean = True ' Flag

    ' Global Variables For Openprinter function
    Private hPrinter As IntPtr = New IntPtr(0)

    ' Used to Begin Document
    Dim di As New DOCINFOA
    ''' <summary>
    ''' True only between a fully successful StartPrinting and EndPrinting, and while true hPrinter
    ''' holds an open handle; EnviarComando refuses to write when it is false.
    ''' </summary>
    Dim printing As Boolean = False

    ' Variables que determina el diseño a imprimir
    Dim tipoTicket As Integer = 1

    Public Const eInicio As String = Chr(27) & Chr(64)
    Public Const eGaveta As String = Chr(27) & Chr(64) & Chr(27) & Chr(112) & Chr(0) & Chr(46) & Chr(125)

    ' Estructura del documento para la cola de impresion
    <StructLayout(LayoutKind.Sequential)>
    Public Class DOCINFOA
        ''' <summary>
        ''' The three fields are laid out in declaration order onto the native document-info
        ''' structure, so their order must not change; pOutputFile is never set here, so output is
        ''' not redirected to a file.
        ''' </summary>
        <MarshalAs(UnmanagedType.LPStr)>
        Public pDocName As String
        <MarshalAs(UnmanagedType.LPStr)>
        Public pOutputFile As String
        <MarshalAs(UnmanagedType.LPStr)>
        Public pDataType As String
    End Class

    <DllImport("winspool.Drv", EntryPoint:="OpenPrinterA", SetLastError:=True, CharSet:=CharSet.Ansi, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function OpenPrinter(<MarshalAs(UnmanagedType.LPStr)> szPrinter As String, ByRef hPrinter As IntPtr, pd As IntPtr) As Boolean
    End Function

    <DllImport("winspool.Drv", EntryPoint:="ClosePrinter", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function ClosePrinter(hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.Drv", EntryPoint:="StartDocPrinterA", SetLastError:=True, CharSet:=CharSet.Ansi, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function StartDocPrinter(hPrinter As IntPtr, level As Int32, <[In](), MarshalAs(UnmanagedType.LPStruct)> di As DOCINFOA) As Boolean
    End Function

    <DllImport("winspool.Drv", EntryPoint:="EndDocPrinter", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function EndDocPrinter(hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.Drv", EntryPoint:="StartPagePrinter", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function StartPagePrinter(hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.Drv", EntryPoint:="EndPagePrinter", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function EndPagePrinter(hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.Drv", EntryPoint:="WritePrinter", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function WritePrinter(hPrinter As IntPtr, pBytes As IntPtr, dwCount As Int32, ByRef dwWritten As Int32) As Boolean
    End Function


    Private ReadOnly Property IsPrinting() As Boolean
        Get
            Return printing
        End Get
    End Property

    Private Function StartPrinting(p_Name As String) As Boolean

        ' Funcion que inicia la impresion, para ejecutar comando
        If printing = False Then

            di.pDocName = "Mi Document"
            ' Tipo de dato RAW nuestro buffer no necesita un driver para ser imprimido
            di.pDataType = "RAW"

            ' Each of the three steps must succeed before the next runs; if any fails, printing
            ' stays False and raw commands are rejected, but on a failure after OpenPrinter the
            ' handle is not released by this code.
            If ColaImpresion.OpenPrinter(p_Name.Normalize(), hPrinter, IntPtr.Zero) Then


                If ColaImpresion.StartDocPrinter(hPrinter, 1, di) Then

                    If ColaImpresion.StartPagePrinter(hPrinter) Then

                        printing = True

                    End If

                End If

            End If

        End If


        ' When already printing, the open steps are skipped and True is returned, so a second
        ' InicioImpresion reuses the existing raw document.
        Dim Start As Boolean = printing

        ' Advanced Settings
        GetPrinter(p_Name)

        ' Return
        Return Start

    End Function

    ' Inicializar impresora
    Private Sub GetPrinter(ByVal deviceName As String)

        ' Set Advanced Settings
        On Error Resume Next ' On error skip
        ' Matching is an exact string comparison. With no match, Prn keeps its previous printer,
        ' and On Error Resume Next hides enumeration errors.
        For Each Prt As Printer In Printers ' All Printers

            If Prt.DeviceName = deviceName Then ' Find Printer
                Prn = Prt ' Change Printer
                Exit For
            End If

        Next
        On Error GoTo 0

        ' Advanced Settings
        Prn.PrintAction = PrintAction.PrintToPrinter
    End Sub


    ' Terminar impresion
    Private Sub EndPrinting()

        ' Guarded so a call without a successful start does nothing; resetting printing lets the
        ' next StartPrinting open a fresh document.
        If printing Then

            ColaImpresion.EndPagePrinter(hPrinter)
            Dim Finish As Boolean = ColaImpresion.EndDocPrinter(hPrinter) ' Finish
            ColaImpresion.ClosePrinter(hPrinter)
            printing = False
        End If

    End Sub

    ' Eliminar caracteres especiales
    Private Shared Function RemoveDiacritics(stIn As String) As String
        ' FormD splits accented letters into base letter plus combining mark, and the marks
        ' (NonSpacingMark) are dropped, e.g. "ñ" becomes "n" and "á" becomes "a"; FormC then
        ' recomposes whatever remains.
        Dim stFormD As String = stIn.Normalize(NormalizationForm.FormD)
        Dim sb As New StringBuilder()

        For ich As Integer = 0 To stFormD.Length - 1

            Dim uc As UnicodeCategory = CharUnicodeInfo.GetUnicodeCategory(stFormD(ich))

            If uc <> UnicodeCategory.NonSpacingMark Then
                sb.Append(stFormD(ich))
            End If
        Next

        Return (sb.ToString().Normalize(NormalizationForm.FormC))
    End Function

    ' ESC P(
    Public Function EnviarComando(ByVal szPrinterName As String, ByVal szString As String) As Boolean

        Dim dwCount As Int32
        Dim pBytes As IntPtr

        Dim dwWritten As Int32
        Dim bSuccess As Boolean


        If printing = True Then
            dwWritten = 0
            ' The count passed is the string's character count, which is the number of bytes
            ' written from the ANSI buffer when each character converts to one byte.
            dwCount = szString.Length

            ' The unmanaged copy is freed right after WritePrinter, so the buffer exists only for
            ' this one call.
            pBytes = Marshal.StringToCoTaskMemAnsi(szString)
            bSuccess = ColaImpresion.WritePrinter(hPrinter, pBytes, dwCount, dwWritten)
            Marshal.FreeCoTaskMem(pBytes)

        Else
            bSuccess = False

        End If

        Return bSuccess

    End Function

    ' Imprimir por roll de papel

    Public Sub NuevaPagina()
        Prn.NewPage()
    End Sub

    Public Sub FeedPaper(Optional nSalto As Integer = 1)
        For i As Integer = 1 To nSalto
            ' Each blank line advances Prn by one line height in the current font, so the gap
            ' grows with FontSize.
            EscribirLinea("")
        Next
    End Sub

    ' Inicio imprimir por col

    Public Sub IrColum(Optional NumColum As Integer = 0)
        'COLUMNA
        Dim newX As Single = Prn.Width / 100
        ' Columns are hundredths of the page width: with Width 4000 twips, column 58 puts CurrentX
        ' at 40 × 58 = 2320.
        Prn.CurrentX = newX * NumColum
    End Sub


    'Posicion de tabulacion
    Public Sub IrTabs(nTab As Integer)
        Dim newX As System.Single = Prn.Width / 10
        ' Tabs are tenths of the width, counted from 1: tab 1 is 0, tab 4 is 3/10 and tab 7 is
        ' 6/10 of the width.
        Prn.CurrentX = newX * (nTab - 1)
    End Sub

    'Funciones subrayado de caracteres
    Public Sub SubrayadoOn()
        Prn.FontUnderline = True
    End Sub

    Public Sub SubrayadoOff()
        Prn.FontUnderline = False
    End Sub
    Public Sub Copias(copias As String)
        Dim numeroCopias As Short
        ' Convert.ToInt16 throws for non-numeric text or values outside the Short range, so
        ' callers must pass a valid number.
        numeroCopias = System.Convert.ToInt16(copias)
        Prn.Copies = numeroCopias
    End Sub

    Public Sub EndDoc()
        Prn.EndDoc()
    End Sub

    Public Sub EndJob()
        ' Only ends the Prn document; the raw spooler document stays open until EndPrinting.
        EndDoc()
    End Sub

    ' Abrir gaveta de dinero
    Public Sub AbrirGaveta()
        ' Sent over the raw channel, so it has an effect only after InicioImpresion opened the
        ' spooler document successfully.
        ImprimirComando(Chr(27) + "p" + Chr(0) + Chr(45) + Chr(125))

    End Sub

    ' Propieadades de textalignment
    Public Property Alignment() As TextAlignment
        Get
            Return m_align
        End Get
        Set(value As TextAlignment)
            m_align = value
        End Set
    End Property

    ' Metodos que implementan textalignment
    Public Sub AlignLeft()
        m_align = TextAlignment.Left
    End Sub

    Public Sub AlignCenter()
        m_align = TextAlignment.Center
    End Sub

    Public Sub AlignRight()
        m_align = TextAlignment.Right
    End Sub


    ' Get/set font name 
    Public Property FontName() As String
        Get
            Return Prn.FontName
        End Get
        Set(value As String)
            Prn.FontName = value
        End Set
    End Property

    ' Get/set font size 
    Public Property FontSize() As Single
        Get
            Return Prn.FontSize
        End Get
        Set(value As Single)
            Prn.FontSize = value
        End Set
    End Property

    ' Get/set Bold 
    Public Property Bold() As Boolean
        Get
            Return Prn.FontBold
        End Get
        Set(value As Boolean)
            Prn.FontBold = value
        End Set
    End Property

    ' Draw line 
    Public Sub DrawLine()

        Prn.DrawWidth = 1S
        ' Draws from the current position to the right edge at the same height, then moves down 70
        ' twips so following text does not overlap the line.
        Prn.Line((Prn.Width), (Prn.CurrentY))
        Prn.CurrentY += 70
    End Sub

    ' Estilos de letras
    Public Sub FuenteNormal()
        ' These presets only change size; name and bold stay as last set, e.g. by SetFont.
        FontSize = 8.75
    End Sub
    Public Sub FuenteGrande()
        FontSize = 11.5
    End Sub

    Public Sub FuenteMediana()
        FontSize = 7.2
    End Sub

    Public Sub FuentePequena()
        FontSize = 5.5
    End Sub

    Public Sub AsignarTamFuente(Optional Tam As Single = 7.2)
        FontSize = Tam
    End Sub

    ' Setear a la letra  valores predeterminados si no se introduce valor
    Public Sub SetFont(Optional FontTamano As Single = 9.5, Optional FontNombre As String = "Arial", Optional BoldEstado As Boolean = False)
        FontSize = FontTamano
        FontName = FontNombre
        Bold = BoldEstado
    End Sub

    ' Scribir linea La diagramacion configura la alineacion a la deerecha e izquierda
    Public Sub EscribirLinea(ByVal Text As String)

        ' Width is measured on the original text, before diacritics are stripped, and is used only
        ' for positioning.
        Dim length As System.Single = Prn.TextWidth(Text)
        Select Case m_align
            Case TextAlignment.Default
                Exit Select
            Case TextAlignment.Left
                Prn.CurrentX = 0S
                Exit Select
            Case TextAlignment.Center
                ' The extra 500 twips shift centered text left by 250: with Width 4000 and text
                ' 1000 wide, CurrentX = 2000 − 750 = 1250 instead of 1500.
                Prn.CurrentX = CSng(Prn.Width / 2 - (length + 500) / 2)
                Exit Select
            Case TextAlignment.Right
                Prn.CurrentX = (Prn.Width) - length
                Exit Select
        End Select

        Prn.Print(RemoveDiacritics(Text))
    End Sub

    ' Imprimir imagen redimensiona
    Public Sub ImprimirImagen(imagen As Image, anchoImagen As Integer, altoImagen As Integer, posimagen As Integer)

        ' A size of 0 for either dimension falls back to 3386 twips.
        If anchoImagen = 0 Then
            anchoImagen = 3386
        End If

        If altoImagen = 0 Then
            altoImagen = 3386
        End If

        ' The image is drawn at Y = 0, the top of the page, whatever the current position, and
        ' CurrentY is then set 300 twips below its bottom edge.
        Prn.PaintPicture(imagen, posimagen, 0.0!, anchoImagen, altoImagen, 0.0!, 0.0!, Single.NaN, Single.NaN)
        Prn.CurrentY = altoImagen + 300
    End Sub

    ' Imprimir Codigo de barra
    Public Sub ImprimirCodBarras(numeroCodBarras As String)

        Dim length As System.Single = Prn.TextWidth(numeroCodBarras)
        ' Uses the same offset centering as EscribirLinea but prints the string unchanged, without
        ' removing diacritics, in the current font.
        Prn.CurrentX = CSng(Prn.Width / 2 - (length + 500) / 2)
        Prn.Print(numeroCodBarras)
    End Sub

    ' Cabecera de productos
    Public Sub CabeceraProdutos(txtcantidad As String, txtdetalle As String, txtPU As String, txtptotal As String)
        ' The column positions 0, 11, 58 and 72 match disenoAntiguo, so header and old-style rows
        ' line up.
        IrColum()
        EscribirLetras(txtcantidad)

        IrColum(11)
        EscribirLetras(txtdetalle)

        IrColum(58)
        EscribirLetras(txtPU)

        IrColum(72)
        EscribirLetras(txtptotal)
        EscribirLinea("")

        ' EscribirLinea("") ends the row first, so the rule is drawn on the line below the header
        ' text.
        DrawLine()
    End Sub

    ' Escribir letras sin salto de linea
    Public Sub EscribirLetras(ByVal Text As String)
        Prn.Write(RemoveDiacritics(Text))

    End Sub

    ' Ayudara a escribir en la diresccion 
    Public Sub Escribirdireccion(ByVal Text As String)
        Dim longitud As Integer = Text.Length
        Dim textdireccion As String = Text
        Dim textdireccion2 As String = Text
        ' Only the first 40 characters are split off; the rest goes on one line, so 55 characters
        ' give 40 + 15, and 100 give 40 + 60.
        Dim longitudValoraquitar As Integer = longitud - 40

        If longitud > 40 Then

            textdireccion = Text.Substring(0, 40)
            textdireccion2 = Text.Substring(40, longitudValoraquitar)

            EscribirLinea(textdireccion)
            EscribirLinea(textdireccion2)

        Else
            EscribirLinea(Text)
        End If
    End Sub

    ' Impression de impuestos compuesto
    Public Sub CabeceraImpuestos(txttipoIva As String, txtbase As String, txtcuota As String)
        ' Tabs 1, 4 and 7 are the same positions DetalleImpuestos uses, keeping tax rows under
        ' this header.
        IrTabs(1)
        EscribirLetras(txttipoIva)
        IrTabs(4)
        EscribirLetras(txtbase)

        IrTabs(7)
        EscribirLetras(txtcuota)
        EscribirLinea("")
        DrawLine()
    End Sub

    ' Impresion de impuestos compuesto
    Public Sub DetalleImpuestos(tipoIva As String, base As String, cuota As String)
        IrTabs(1)
        EscribirLetras(tipoIva)
        IrTabs(4)
        EscribirLetras(base)
        IrTabs(7)
        EscribirLetras(cuota)
        EscribirLinea("")
    End Sub

    ' Nueva linea de impresion
    Public Sub InicioImpresion(impresora As String)
        nombreImpresora = impresora
        ' The start result is discarded; if opening fails, later raw commands quietly return
        ' False.
        Dim estadoImpresion As Boolean = StartPrinting(nombreImpresora)
    End Sub

    ' Fin de la impresion
    Public Sub FinImpresion()
        ' The raw spooler document is closed before Prn.EndDoc sends the drawn page.
        EndPrinting()
        EndDoc()
    End Sub


    Public Sub ImprimirComando(Line As String)
        Dim estadoComando As Boolean = EnviarComando(nombreImpresora, Line)
    End Sub

    ' Dependiendo el tipo de diseño se imprime de diferente manera dentro de esta pagina de impression de ticket
    Public Sub EscogerDiseno(_tipoTicket As Integer)
        ' Only 1 or 2 are accepted; any other value leaves the current design unchanged.
        If (_tipoTicket = 1) Then
            tipoTicket = _tipoTicket
        ElseIf (_tipoTicket = 2) Then
            tipoTicket = _tipoTicket
        End If


    End Sub
    ' Informacion adicional
    Public Sub DetalleProductos(cantidad As String, detalle As String, precioUnitarioSubtotal As String, cantidadXprecioUnitario As String)

        ' 1 selects the two-line layout and 2 the single-line column layout; other values cannot
        ' reach here through EscogerDiseno.
        Select Case tipoTicket
            Case 1
                disenoNuevo(cantidad, detalle, precioUnitarioSubtotal, cantidadXprecioUnitario)
            Case 2
                disenoAntiguo(cantidad, detalle, precioUnitarioSubtotal, cantidadXprecioUnitario)

        End Select


    End Sub

    Private Sub disenoNuevo(cantidad As String, detalle As String, precioUnitarioSubtotal As String, cantidadXprecioUnitario As String)

        ' The loop runs exactly twice: the first pass writes the description on its own line, the
        ' second writes units, unit price at column 53 and total at column 70.
        For i As Integer = 1 To 2

            If i = 1 Then
                ' Leaves alignment set to Left for every later EscribirLinea call, not just this
                ' product.
                AlignLeft()
                EscribirLinea(detalle)
            Else
                IrColum()
                EscribirLetras("Uni:" + cantidad)
                IrColum(53)
                EscribirLetras(precioUnitarioSubtotal)
                IrColum(70)
                EscribirLetras(cantidadXprecioUnitario)
                EscribirLinea("")
            End If


        Next
    End Sub
    Private Sub disenoAntiguo(cantidad As String, detalle As String, precioUnitarioSubtotal As String, cantidadXprecioUnitario As String)

        AlignLeft()
        IrColum(0)
        EscribirLetras(cantidad)
        IrColum(11)
        ' Descriptions longer than 20 characters are cut to 21, e.g. a 30-character text prints
        ' its first 21 characters, so it stays clear of the price column at 58.
        If detalle.Length > 20 Then
            EscribirLetras(detalle.Substring(0, 21))
        Else

            EscribirLetras(detalle)
        End If

        IrColum(58)
        EscribirLetras(precioUnitarioSubtotal)
        IrColum(72)
        EscribirLetras(cantidadXprecioUnitario)
        EscribirLinea("")


    End Sub


End Class
