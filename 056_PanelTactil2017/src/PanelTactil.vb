''' <summary>
''' Shows a list of controls as pages that the user flips left and right, using three
''' TableLayoutPanels inside panelMovimiento as a rotating set of pages. MostrarLista splits the
''' list into pages of rows times columns items and fills the first, second and last pages. The
''' arrow buttons call MovimientoDerecha or MovimientoIzquierda, which either snap the neighbouring
''' page into place or start a timer that slides it in 10 pixels per tick. Once the active page
''' changes, the first and last item indices move along the list, and with more than three pages the
''' panel on the far side is refilled so the three panels hold the previous, current and next pages.
''' Two labels toggle sliding and the item buttons, and each raises an event.
''' </summary>
Public Class PanelTactil


    ''' <summary>
    ''' When True, page changes slide in through the timers; when False the new page is placed at
    ''' once and the indices are updated in the same call.
    ''' </summary>
    Private _MovimientoActivado As Boolean = True
    Private _ColorActivado As Boolean = True

    ''' <summary>
    ''' Items per page, kept equal to rows times columns by both grid-size setters; the default 4 is
    ''' used until one of them is set.
    ''' </summary>
    Private _FactorParaMostrarBotones As Integer = 4

    ''' <summary>
    ''' Page count as a fraction, list count divided by items per page, e.g. 10 items at 4 per page
    ''' gives 2.5. Up to 1 means a single page with no arrows, above 1 up to 2 only Panel_2 and
    ''' Panel_3 alternate, above 2 all three rotate, and above 3 panels are refilled as the user
    ''' moves.
    ''' </summary>
    Private _ControlesEnPanel1_2_3 As Double


    ''' <summary>
    ''' The list last passed to MostrarLista, held by reference; the two indices below are positions
    ''' in it.
    ''' </summary>
    Private objectos As List(Of Object)
    ''' <summary>
    ''' Index in objectos of the first item on the active page; starts at 0 and wraps back to 0
    ''' after the last page.
    ''' </summary>
    Private indiceSiguienteElementoAMostrarPanel2 As Long
    ''' <summary>
    ''' Index in objectos of the last item on the active page, e.g. 3 after a list of at least 4
    ''' items is shown at 4 per page.
    ''' </summary>
    Private indiceSiguienteElementoAMostrarPanel1 As Long
    ''' <summary>
    ''' Number (1, 2 or 3) of the panel currently in view; during a slide it still names the
    ''' outgoing panel until the timer finishes. Moving right goes 1 to 2 to 3 to 1, moving left the
    ''' reverse.
    ''' </summary>
    Private _IndiceSiguientePanel As Integer


    Public Sub New()
        InitializeComponent()
        ' IniciarPanels must follow InitializeComponent because it positions and sizes the
        ' designer-created panels.
        IniciarPanels()
    End Sub


    Public Property ColorLabelAccionPanel As Color
        Get
            ' The getter reads lbl_SelColor only; the setter keeps both labels the same color.
            Return lbl_SelColor.BackColor
        End Get
        Set(value As Color)
            lbl_SelColor.BackColor = value
            lbl_SelMovimiento.BackColor = value
        End Set
    End Property

    Public Property ColorFondoPanel As Color
        Get
            Return BackColor
        End Get
        Set(value As Color)
            BackColor = value
            panelMovimiento.BackColor = value

            Panel_1.BackColor = value
            Panel_2.BackColor = value
            Panel_3.BackColor = value

        End Set
    End Property


    Public Property MovimientoActivado As Boolean
        Get
            Return _MovimientoActivado
        End Get
        Set(value As Boolean)
            _MovimientoActivado = value
            ' The label text mirrors the state, and the click handlers read it back to decide
            ' which way to toggle.
            If value Then
                lbl_SelMovimiento.Text = "SI"
            Else
                lbl_SelMovimiento.Text = "NO"
            End If

        End Set
    End Property

    Public Property ColorActivado As Boolean
        Get
            Return _ColorActivado
        End Get
        Set(value As Boolean)

            _ColorActivado = value

            ' Showing or hiding reaches only the items currently placed in the three panels.
            If value Then
                lbl_SelColor.Text = "SI"
                MostrarOcultarBotonesPanel(True)
            Else
                lbl_SelColor.Text = "NO"
                MostrarOcultarBotonesPanel(False)
            End If

        End Set
    End Property


    ''' <summary>
    ''' Hides only the toggle label; MovimientoActivado keeps its value.
    ''' </summary>
    Public Property MovimientoVisible As Boolean
        Get
            Return lbl_SelMovimiento.Visible
        End Get
        Set(value As Boolean)
            lbl_SelMovimiento.Visible = value
        End Set
    End Property


    Public Property ColorVisible As Boolean
        Get
            Return lbl_SelColor.Visible
        End Get
        Set(value As Boolean)
            lbl_SelColor.Visible = value
        End Set
    End Property


    ''' <summary>
    ''' MostrarLista sets both arrows' visibility again from the page count, overriding what was set
    ''' here.
    ''' </summary>
    Public Property FlechaIzqVisible As Boolean
        Get
            Return cmd_Izq.Visible
        End Get
        Set(value As Boolean)
            cmd_Izq.Visible = value
        End Set
    End Property

    Public Property FlechaDerVisible As Boolean
        Get
            Return cmd_Der.Visible
        End Get
        Set(value As Boolean)
            cmd_Der.Visible = value
        End Set
    End Property


    ''' <summary>
    ''' Setting the row count also rebuilds equal percentage row styles in all three pages and
    ''' recomputes items per page; e.g. 3 rows with 4 columns gives rows of about 33.3 percent and
    ''' 12 items per page. The page count only uses the new value on the next MostrarLista.
    ''' </summary>
    Public Property NumFilasPanelInterno As Integer
        Get
            Return Panel_1.RowCount
        End Get
        Set(value As Integer)
            ' RowCount must be set before SetFila, which reads Panel_1.RowCount through
            ' NumFilasPanelInterno to know how many styles to add.
            Panel_1.RowCount = value
            Panel_2.RowCount = value
            Panel_3.RowCount = value

            ' Expects a positive count; e.g. 4 rows gives 25 percent each.
            Dim altoF = CSng(100 / value)
            SetFila(Panel_1, altoF)
            SetFila(Panel_2, altoF)
            SetFila(Panel_3, altoF)

            _FactorParaMostrarBotones = value * NumColumnasPanelInterno

        End Set
    End Property

    ''' <summary>
    ''' Clears every existing row style first so repeated calls do not stack styles beyond the row
    ''' count, then adds one percent style per row.
    ''' </summary>
    Private Sub SetFila(ByVal tlp As TableLayoutPanel, altoF As Single)
        Do While tlp.RowStyles.Count > 0
            tlp.RowStyles.RemoveAt(0)
        Loop


        For i = 0 To NumFilasPanelInterno - 1
            tlp.RowStyles.Add(New RowStyle(SizeType.Percent, altoF))
        Next
    End Sub


    Public Property NumColumnasPanelInterno As Integer
        Get
            Return Panel_1.ColumnCount
        End Get
        Set(value As Integer)
            Panel_1.ColumnCount = value
            Panel_2.ColumnCount = value
            Panel_3.ColumnCount = value

            ' Each column gets an equal share of the width, e.g. 5 columns gives 20 percent each.
            Dim altoC = CSng(100 / value)
            SetColumna(Panel_1, altoC)
            SetColumna(Panel_2, altoC)
            SetColumna(Panel_3, altoC)

            _FactorParaMostrarBotones = value * NumFilasPanelInterno


        End Set
    End Property

    ''' <summary>
    ''' Same rebuild as SetFila for columns; the count comes from Panel_1.ColumnCount, so it must be
    ''' set before this runs.
    ''' </summary>
    Private Sub SetColumna(ByVal tlp As TableLayoutPanel, anchoC As Single)
        Do While tlp.ColumnStyles.Count > 0
            tlp.ColumnStyles.RemoveAt(0)
        Loop


        For i = 0 To NumColumnasPanelInterno - 1
            tlp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, anchoC))
        Next
    End Sub



    ''' <summary>
    ''' Toggles by reading the label text, then the property setter rewrites the same text; the
    ''' event is raised after the state changes, with the label as sender, so handlers read the new
    ''' value.
    ''' </summary>
    Private Sub lbl_SelMovimiento_Click(sender As Object, e As EventArgs) Handles lbl_SelMovimiento.Click
        If lbl_SelMovimiento.Text = "SI" Then
            lbl_SelMovimiento.Text = "NO"
            MovimientoActivado = False
        Else
            lbl_SelMovimiento.Text = "SI"
            MovimientoActivado = True

        End If
        RaiseEvent MovimientoActivadoChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Same toggle for the color label; setting ColorActivado also shows or hides the item buttons
    ''' before ColorActivadoChanged is raised.
    ''' </summary>
    Private Sub lbl_SelColor_Click(sender As Object, e As EventArgs) Handles lbl_SelColor.Click
        If lbl_SelColor.Text = "SI" Then
            lbl_SelColor.Text = "NO"
            ColorActivado = False

        Else
            lbl_SelColor.Text = "SI"
            ColorActivado = True

        End If
        RaiseEvent ColorActivadoChanged(sender, e)
    End Sub

    Private Sub MostrarOcultarBotonesPanel(mostrar As Boolean)
        MostrarOcultarBoton(Panel_1, mostrar)
        MostrarOcultarBoton(Panel_2, mostrar)
        MostrarOcultarBoton(Panel_3, mostrar)
    End Sub

    ''' <summary>
    ''' The typed For Each casts each child to ObjetoPanel, so every control placed in a page must
    ''' be an ObjetoPanel or the cast fails.
    ''' </summary>
    Private Sub MostrarOcultarBoton(ByVal p As TableLayoutPanel, mostrar As Boolean)
        For Each c As ObjetoPanel In p.Controls
            c.MostrarBoton = mostrar
        Next
    End Sub

    ''' <summary>
    ''' Each item must be a Control; adding it to a panel's Controls reparents it, so an item can
    ''' sit on only one page at a time.
    ''' </summary>
    Private Sub AddElement(ByVal p As TableLayoutPanel, i As Object)
        p.Controls.Add(CType(i, Control))
    End Sub

    ''' <summary>
    ''' Empties the page, then adds up to items-per-page items starting at desde_indice, stopping
    ''' early at the list end; e.g. 10 items from index 8 at 4 per page adds items 8 and 9.
    ''' </summary>
    Private Sub MostrarElementosPanel(ByVal p As TableLayoutPanel, desde_indice As Integer)
        Dim contador = 0
        Dim indice = desde_indice

        ' Removing from the front until the collection is empty detaches every item of the
        ' previous page.
        Do While p.Controls.Count > 0
            p.Controls.RemoveAt(0)
        Loop


        While contador < _FactorParaMostrarBotones And indice < objectos.Count

            AddElement(p, (objectos(indice)))

            indice += 1
            contador += 1
        End While


    End Sub


    Public Sub MostrarLista(lista As List(Of Object))
        ' The control is hidden while the pages are refilled and shown again once they are in
        ' place.
        Me.Visible = False

        ' Stopping both timers first keeps an unfinished slide from moving panels or changing the
        ' active panel after IniciarPanels resets them.
        tmrMovDerecha.Enabled = False
        tmrMovIzquierda.Enabled = False
        IniciarPanels()

        Dim cantidadObjetivo As Long = lista.Count
        Dim indice As Long = 0

        ' E.g. 10 items at 4 per page gives 2.5; the comparisons with 1, 2 and 3 here and in the
        ' move methods choose the mode from this value.
        _ControlesEnPanel1_2_3 = CDbl(cantidadObjetivo / _FactorParaMostrarBotones)

        objectos = lista

        ' Panel_2 is the first visible page and gets the first items.
        MostrarElementosPanel(Panel_2, CInt(indice))
        If _ControlesEnPanel1_2_3 > 1 Then


            ' The second page starts right after the first full page, so Panel_3, to the right,
            ' holds the next page.
            indice = _FactorParaMostrarBotones
            MostrarElementosPanel(Panel_3, CInt(indice))


            ' With more than two pages, Panel_1 to the left holds the last page so moving left
            ' from the first page wraps around.
            If _ControlesEnPanel1_2_3 > 2 Then
                ' E.g. 10 items at 4 per page leaves 2, so the last page starts at 8; with 12
                ' items the remainder is 0 and it starts at 12 - 4 = 8.
                Dim elementosRestantes As Long = cantidadObjetivo Mod _FactorParaMostrarBotones
                If elementosRestantes > 0 Then
                    indice = cantidadObjetivo - elementosRestantes

                Else
                    indice = cantidadObjetivo - _FactorParaMostrarBotones

                End If

                MostrarElementosPanel(Panel_1, CInt(indice))

            End If


            cmd_Izq.Visible = True
            cmd_Der.Visible = True
        Else
            ' A single page, including an empty list, needs no arrows; only Panel_2 is shown, at
            ' the left edge.
            cmd_Izq.Visible = False
            cmd_Der.Visible = False

            Panel_1.Visible = False
            Panel_3.Visible = False

            Panel_2.Visible = True
            Panel_2.Left = 0

        End If



        Me.Visible = True


        ' The active page starts as Panel_2, covering items 0 to its item count minus one.
        indiceSiguienteElementoAMostrarPanel1 = Panel_2.Controls.Count - 1
        indiceSiguienteElementoAMostrarPanel2 = 0

    End Sub


    Private Sub cmd_Der_Click(sender As Object, e As EventArgs) Handles cmd_Der.Click
        MovimientoDerecha()
    End Sub

    ''' <summary>
    ''' Advances the first and last indices to the page that has just become active after a move to
    ''' the right, then with more than three pages refills the panel to its right.
    ''' </summary>
    Private Sub MovimientoDerechaDeAcuerdoPanelActivo()
        If _ControlesEnPanel1_2_3 <= 1 Then
            Exit Sub
        End If

        ' The new page starts right after the old last index, and the last index grows by the item
        ' count of the now active panel; e.g. last 3 with 4 items on the new page gives first 4,
        ' last 7.
        indiceSiguienteElementoAMostrarPanel2 = indiceSiguienteElementoAMostrarPanel1 + 1
        indiceSiguienteElementoAMostrarPanel1 += NumeroElementosPanelActivo()

        ' Past the list end the move wrapped to the first page: first 0, last its item count minus
        ' 1.
        If indiceSiguienteElementoAMostrarPanel2 > objectos.Count - 1 Then
            indiceSiguienteElementoAMostrarPanel2 = 0
            indiceSiguienteElementoAMostrarPanel1 = NumeroElementosPanelActivo() - 1
        End If

        ' Up to three pages the panels already hold every page, so nothing is refilled.
        If _ControlesEnPanel1_2_3 > 3 Then
            MostrarSiguientePanel()
        Else

        End If

    End Sub

    ''' <summary>
    ''' Item count of the panel named by _IndiceSiguientePanel, or 0 for any other value.
    ''' </summary>
    Private Function NumeroElementosPanelActivo() As Integer
        Select Case _IndiceSiguientePanel
            Case 1
                Return Panel_1.Controls.Count
            Case 2
                Return Panel_2.Controls.Count
            Case 3
                Return Panel_3.Controls.Count
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' Fills the panel to the right of the active one with the page after the last index, wrapping
    ''' to item 0 after the list end; e.g. with 20 items, 4 per page and last index 7, that panel
    ''' gets items 8 to 11.
    ''' </summary>
    Private Sub MostrarSiguientePanel()
        Dim indice = CInt(indiceSiguienteElementoAMostrarPanel1 + 1)
        If indice > objectos.Count - 1 Then
            indice = 0
        End If

        ' Right neighbour in the cycle: 1 to 2, 2 to 3, 3 to 1.
        Select Case _IndiceSiguientePanel
            Case 1
                MostrarElementosPanel(Panel_2, indice)
            Case 2
                MostrarElementosPanel(Panel_3, indice)
            Case 3
                MostrarElementosPanel(Panel_1, indice)
        End Select


    End Sub


    ''' <summary>
    ''' Fills the panel to the left of the active one with the page before the first index; before
    ''' the first page it wraps to the last page, partial or full.
    ''' </summary>
    Private Sub MostrarAnteriorPanel()
        ' E.g. first index 8 at 4 per page gives 4; first index 0 gives -4, which wraps.
        Dim indice = CInt(indiceSiguienteElementoAMostrarPanel2 - _FactorParaMostrarBotones)
        If indice < 0 Then
            Dim totalElement As Long = objectos.Count
            Dim elementoRestantes = CInt(totalElement Mod _FactorParaMostrarBotones)
            ' E.g. 18 items leaves 2, so the wrapped page starts at 16; 20 items leaves 0 and the
            ' page also starts at 16.
            If elementoRestantes > 0 Then
                indice = CInt(totalElement - elementoRestantes)
            Else
                indice = CInt(totalElement - _FactorParaMostrarBotones)
            End If

        End If

        ' Left neighbour in the cycle: 1 to 3, 2 to 1, 3 to 2.
        Select Case _IndiceSiguientePanel
            Case 1
                MostrarElementosPanel(Panel_3, indice)
            Case 2
                MostrarElementosPanel(Panel_1, indice)
            Case 3
                MostrarElementosPanel(Panel_2, indice)
        End Select
    End Sub


    ''' <summary>
    ''' Lays the three pages side by side, Panel_1 just off the left edge, Panel_2 in view and
    ''' Panel_3 just off the right edge, all sized to panelMovimiento, and makes Panel_2 active.
    ''' </summary>
    Private Sub IniciarPanels()
        Panel_1.Top = 0
        Panel_2.Top = 0
        Panel_3.Top = 0

        Panel_1.Left = -Panel_1.Width
        Panel_2.Left = 0
        Panel_3.Left = panelMovimiento.Width

        Panel_1.Height = panelMovimiento.Height
        Panel_2.Height = panelMovimiento.Height
        Panel_3.Height = panelMovimiento.Height

        Panel_1.Width = panelMovimiento.Width
        Panel_2.Width = panelMovimiento.Width
        Panel_3.Width = panelMovimiento.Width

        Panel_1.Visible = False
        Panel_2.Visible = True
        Panel_3.Visible = False

        _IndiceSiguientePanel = 2

    End Sub

    Private Sub cmd_Izq_Click(sender As Object, e As EventArgs) Handles cmd_Izq.Click
        MovimientoIzquierda()
    End Sub

    Public Event ColorActivadoChanged(sender As Object, e As EventArgs)
    Public Event MovimientoActivadoChanged(sender As Object, e As EventArgs)

    ''' <summary>
    ''' Starts a move to the right-hand neighbour page; does nothing with one page or less.
    ''' </summary>
    Private Sub MovimientoDerecha()


        If _ControlesEnPanel1_2_3 > 2 Then

            Select Case _IndiceSiguientePanel
                Case 1

                    ' The panel not taking part is hidden, and the incoming one is placed at the
                    ' right edge for the tick handler to slide in.
                    If MovimientoActivado Then
                        Panel_3.Visible = False

                        Panel_2.Left = panelMovimiento.Width

                        Panel_2.Visible = True
                        tmrMovDerecha.Enabled = True
                    Else

                        ' Without sliding, the incoming page is put in place at once, the outgoing
                        ' one hidden and the active number updated here.
                        Panel_2.Left = 0

                        Panel_2.Visible = True
                        Panel_1.Visible = False

                        _IndiceSiguientePanel = 2
                    End If


                Case 2


                    If MovimientoActivado Then
                        Panel_1.Visible = False

                        Panel_3.Left = panelMovimiento.Width

                        Panel_3.Visible = True
                        tmrMovDerecha.Enabled = True
                    Else
                        Panel_3.Left = 0

                        Panel_3.Visible = True
                        Panel_2.Visible = False

                        _IndiceSiguientePanel = 3
                    End If


                Case 3

                    If MovimientoActivado Then
                        Panel_2.Visible = False

                        Panel_1.Left = panelMovimiento.Width

                        Panel_1.Visible = True
                        tmrMovDerecha.Enabled = True
                    Else
                        Panel_1.Left = 0

                        Panel_1.Visible = True
                        Panel_3.Visible = False

                        _IndiceSiguientePanel = 1
                    End If

            End Select

        ElseIf _ControlesEnPanel1_2_3 > 1 Then

            ' In two-page mode Panel_1 is not used, so it is kept hidden and Panel_2 and Panel_3
            ' swap roles in both directions.
            Panel_1.Visible = False

            Select Case _IndiceSiguientePanel
                Case 2
                    If MovimientoActivado Then

                        Panel_3.Left = panelMovimiento.Width

                        Panel_3.Visible = True
                        tmrMovDerecha.Enabled = True
                    Else
                        Panel_3.Left = 0

                        Panel_3.Visible = True
                        Panel_2.Visible = False

                        _IndiceSiguientePanel = 3
                    End If


                Case 3

                    If MovimientoActivado Then
                        Panel_2.Left = panelMovimiento.Width

                        Panel_2.Visible = True
                        tmrMovDerecha.Enabled = True
                    Else
                        Panel_2.Left = 0

                        Panel_2.Visible = True
                        Panel_3.Visible = False

                        _IndiceSiguientePanel = 2
                    End If
            End Select
        Else
            Exit Sub

        End If


        ' With sliding, the tick handler updates the indices when the slide ends; without it they
        ' are updated now.
        If Not MovimientoActivado Then
            MovimientoDerechaDeAcuerdoPanelActivo()
        End If


    End Sub

    ''' <summary>
    ''' Mirror of MovimientoDerecha: the incoming page is the left neighbour, placed one width
    ''' beyond the left edge, and tmrMovIzquierda slides it right.
    ''' </summary>
    Private Sub MovimientoIzquierda()


        If _ControlesEnPanel1_2_3 > 2 Then

            Select Case _IndiceSiguientePanel
                Case 1
                    If MovimientoActivado Then
                        Panel_2.Visible = False

                        Panel_3.Left = -Panel_3.Width

                        Panel_3.Visible = True
                        tmrMovIzquierda.Enabled = True

                    Else

                        Panel_3.Left = 0

                        Panel_3.Visible = True
                        Panel_1.Visible = False

                        _IndiceSiguientePanel = 3

                    End If

                Case 2

                    If MovimientoActivado Then
                        Panel_3.Visible = False

                        Panel_1.Left = -Panel_1.Width

                        Panel_1.Visible = True
                        tmrMovIzquierda.Enabled = True
                    Else
                        Panel_1.Left = 0

                        Panel_1.Visible = True
                        Panel_2.Visible = False

                        _IndiceSiguientePanel = 1

                    End If
                Case 3

                    If MovimientoActivado Then
                        Panel_1.Visible = False

                        Panel_2.Left = -Panel_2.Width

                        Panel_2.Visible = True
                        tmrMovIzquierda.Enabled = True
                    Else
                        Panel_2.Left = 0

                        Panel_2.Visible = True
                        Panel_3.Visible = False

                        _IndiceSiguientePanel = 2
                    End If


            End Select


        ElseIf _ControlesEnPanel1_2_3 > 1 Then

            Panel_1.Visible = False
            Select Case _IndiceSiguientePanel
                Case 2
                    If MovimientoActivado Then
                        Panel_3.Left = -Panel_1.Width

                        Panel_3.Visible = True
                        tmrMovIzquierda.Enabled = True
                    Else
                        Panel_3.Left = 0

                        Panel_3.Visible = True
                        Panel_2.Visible = False

                        _IndiceSiguientePanel = 3

                    End If


                Case 3
                    If MovimientoActivado Then
                        Panel_2.Left = -Panel_2.Width

                        Panel_2.Visible = True
                        tmrMovIzquierda.Enabled = True
                    Else
                        Panel_2.Left = 0

                        Panel_2.Visible = True
                        Panel_3.Visible = False

                        _IndiceSiguientePanel = 2
                    End If


            End Select

        Else
            Exit Sub
        End If

        If Not MovimientoActivado Then
            MovimientoIzquierdaDeAcuerdoPanelActivo()
        End If


    End Sub

    ''' <summary>
    ''' Moves the first and last indices back to the page that has just become active after a move
    ''' to the left, then with more than three pages refills the panel to its left.
    ''' </summary>
    Private Sub MovimientoIzquierdaDeAcuerdoPanelActivo()
        If _ControlesEnPanel1_2_3 <= 1 Then
            Exit Sub
        End If


        ' From the first page the move wrapped to the last one: e.g. 10 items with 2 on the last
        ' page gives last 9, first 9 - 2 + 1 = 8.
        If indiceSiguienteElementoAMostrarPanel2 = 0 Then
            indiceSiguienteElementoAMostrarPanel1 = objectos.Count - 1
            indiceSiguienteElementoAMostrarPanel2 = indiceSiguienteElementoAMostrarPanel1 - NumeroElementosPanelActivo() + 1
        Else
            ' Otherwise the new page ends just before the old first index and starts its item
            ' count earlier; e.g. first 8 with 4 items gives last 7, first 4.
            indiceSiguienteElementoAMostrarPanel1 = indiceSiguienteElementoAMostrarPanel2 - 1
            indiceSiguienteElementoAMostrarPanel2 = indiceSiguienteElementoAMostrarPanel1 - NumeroElementosPanelActivo() + 1
        End If

        If _ControlesEnPanel1_2_3 > 3 Then
            MostrarAnteriorPanel()
        Else

        End If

    End Sub

    ''' <summary>
    ''' Each tick moves the outgoing and incoming pages 10 pixels left; when the incoming page
    ''' reaches the left edge it is clamped to 0, the timer stops, the active number changes and the
    ''' indices are advanced.
    ''' </summary>
    Private Sub TimerMovimientoDerecha(sender As Object, e As EventArgs) Handles tmrMovDerecha.Tick

        Dim terminado = False

        If _ControlesEnPanel1_2_3 > 2 Then


            Select Case _IndiceSiguientePanel
                Case 1
                    Panel_1.Left -= 10
                    Panel_2.Left -= 10

                    ' E.g. with a 300 pixel wide area the incoming page starts at 300 and arrives
                    ' after 30 ticks; a width that is not a multiple of 10 overshoots and is
                    ' clamped back to 0.
                    If Panel_2.Left <= 0 Then
                        Panel_2.Left = 0
                        tmrMovDerecha.Enabled = False

                        _IndiceSiguientePanel = 2

                        terminado = True
                    End If
                Case 2

                    Panel_2.Left -= 10
                    Panel_3.Left -= 10

                    If Panel_3.Left <= 0 Then
                        Panel_3.Left = 0
                        tmrMovDerecha.Enabled = False

                        _IndiceSiguientePanel = 3

                        terminado = True
                    End If
                Case 3
                    Panel_3.Left -= 10
                    Panel_1.Left -= 10

                    If Panel_1.Left <= 0 Then
                        Panel_1.Left = 0
                        tmrMovDerecha.Enabled = False

                        _IndiceSiguientePanel = 1

                        terminado = True
                    End If
            End Select

        ElseIf _ControlesEnPanel1_2_3 > 1 Then

            ' In two-page mode Panel_2 and Panel_3 both move on every tick, whichever of them is
            ' incoming.
            Panel_2.Left -= 10
            Panel_3.Left -= 10


            Select Case _IndiceSiguientePanel
                Case 2
                    If Panel_3.Left <= 0 Then
                        Panel_3.Left = 0

                        tmrMovDerecha.Enabled = False

                        _IndiceSiguientePanel = 3


                        terminado = True

                    End If


                Case 3
                    If Panel_2.Left <= 0 Then
                        Panel_2.Left = 0
                        tmrMovDerecha.Enabled = False

                        _IndiceSiguientePanel = 2

                        terminado = True
                    End If
            End Select

        Else
            Exit Sub
        End If

        If terminado Then
            MovimientoDerechaDeAcuerdoPanelActivo()
        End If


    End Sub

    ''' <summary>
    ''' Mirror of the right-hand tick, moving both pages 10 pixels right until the incoming page,
    ''' started at minus the width, reaches 0.
    ''' </summary>
    Private Sub TimerMovimientoIzquierda(sender As Object, e As EventArgs) Handles tmrMovIzquierda.Tick

        Dim terminado = False


        If _ControlesEnPanel1_2_3 > 2 Then
            Select Case _IndiceSiguientePanel
                Case 1
                    Panel_1.Left += 10
                    Panel_3.Left += 10

                    If Panel_3.Left >= 0 Then
                        Panel_3.Left = 0
                        tmrMovIzquierda.Enabled = False

                        _IndiceSiguientePanel = 3
                        terminado = True
                    End If
                Case 2
                    Panel_2.Left += 10
                    Panel_1.Left += 10

                    If Panel_1.Left >= 0 Then
                        Panel_1.Left = 0
                        tmrMovIzquierda.Enabled = False

                        _IndiceSiguientePanel = 1
                        terminado = True
                    End If
                Case 3
                    Panel_3.Left += 10
                    Panel_2.Left += 10

                    If Panel_2.Left >= 0 Then
                        Panel_2.Left = 0
                        tmrMovIzquierda.Enabled = False

                        _IndiceSiguientePanel = 2
                        terminado = True
                    End If
            End Select

        ElseIf _ControlesEnPanel1_2_3 > 1 Then

            Panel_3.Left += 10
            Panel_2.Left += 10


            Select Case _IndiceSiguientePanel
                Case 2
                    If Panel_3.Left >= 0 Then
                        Panel_3.Left = 0
                        tmrMovIzquierda.Enabled = False

                        _IndiceSiguientePanel = 3
                        terminado = True

                    End If
                Case 3
                    If Panel_2.Left >= 0 Then
                        Panel_2.Left = 0
                        tmrMovIzquierda.Enabled = False

                        _IndiceSiguientePanel = 2
                        terminado = True
                    End If

            End Select
        End If

        ' The index update runs only once, on the tick that ends the slide.
        If terminado Then
            MovimientoIzquierdaDeAcuerdoPanelActivo()
        End If

    End Sub

    ''' <summary>
    ''' Keeps all three pages the same size as panelMovimiento whenever it changes size (under Mono the
    ''' control's own Resize comes before panelMovimiento is laid out). The sliding offsets rely on these equal widths.
    ''' </summary>
    Private Sub panelMovimiento_SizeChanged(sender As Object, e As EventArgs) Handles Me.Resize, panelMovimiento.SizeChanged
        ' Only sizes change here; each move sets the incoming page's Left from the current width
        ' before sliding.
        Panel_1.Height = panelMovimiento.Height
        Panel_2.Height = panelMovimiento.Height
        Panel_3.Height = panelMovimiento.Height

        Panel_1.Width = panelMovimiento.Width
        Panel_2.Width = panelMovimiento.Width
        Panel_3.Width = panelMovimiento.Width


    End Sub
End Class
