Public Class PanelTactilPruebas

    ' Los valores de los mosaicos de la página que está a la vista (el panel visible en la posición 0).
    Private Shared Function PaginaVisible(panel As Control) As String
        For Each nombre In {"Panel_1", "Panel_2", "Panel_3"}
            Dim p = panel.Controls.Find(nombre, True)(0)
            If p.Visible AndAlso p.Left = 0 Then
                Return String.Join(",", p.Controls.Cast(Of PanelTactil2017.ObjetoPanel).Select(Function(o) CStr(o.Valor)))
            End If
        Next
        Return ""
    End Function

    ' Pulsa una flecha y espera a que otra página termine de deslizarse a la vista.
    Private Shared Sub Pulsar(panel As Control, flecha As String)
        Dim paneles = {"Panel_1", "Panel_2", "Panel_3"}.Select(Function(n) panel.Controls.Find(n, True)(0)).ToArray()
        Dim anterior = paneles.First(Function(p) p.Visible AndAlso p.Left = 0)
        CType(panel.Controls.Find(flecha, True)(0), Button).PerformClick()
        Dim limite = Now.AddSeconds(10)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop Until paneles.Any(Function(p) p IsNot anterior AndAlso p.Visible AndAlso p.Left = 0) AndAlso
                   paneles.All(Function(p) p.Left = 0 OrElse Not p.Visible OrElse Math.Abs(p.Left) >= p.Width) OrElse Now > limite
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub LaListaSeMuestraEnPaginasQueSePasanConLasFlechas()
        Using formulario As New Form With {.Size = New Drawing.Size(700, 320)}
            Dim panel As New PanelTactil2017.PanelTactil With {.Size = New Drawing.Size(300, 200)}
            formulario.Controls.Add(panel)
            formulario.Show()
            Dim lista As New List(Of Object)
            For i = 0 To 13
                lista.Add(New PanelTactil2017.ObjetoPanel With {.Valor = i, .TextoBoton = "Mosaico " & i})
            Next
            panel.MostrarLista(lista)
            Assert.Equal("0,1,2,3", PaginaVisible(panel))
            ' Las páginas miden lo que la vista, también cuando el anfitrión cambia el tamaño del panel.
            Assert.All({"Panel_1", "Panel_2", "Panel_3"}, Sub(n) Assert.Equal(panel.Controls.Find("panelMovimiento", True)(0).Width, panel.Controls.Find(n, True)(0).Width))
            Assert.True(panel.Controls.Find("cmd_Der", True)(0).Visible)
            Pulsar(panel, "cmd_Der")
            Assert.Equal("4,5,6,7", PaginaVisible(panel))
            Pulsar(panel, "cmd_Der")
            Assert.Equal("8,9,10,11", PaginaVisible(panel))
            Pulsar(panel, "cmd_Der")
            Assert.Equal("12,13", PaginaVisible(panel))
            Pulsar(panel, "cmd_Der")
            Assert.Equal("0,1,2,3", PaginaVisible(panel))
            Pulsar(panel, "cmd_Izq")
            Assert.Equal("12,13", PaginaVisible(panel))
            ' El anfitrión vuelve a dar la lista (el seguimiento fotográfico de 045 tras grabar o borrar una foto) con otra página a la vista: se ve desde su primera página.
            Pulsar(panel, "cmd_Der")
            panel.MostrarLista(lista.Select(Function(o) CObj(New PanelTactil2017.ObjetoPanel With {.Valor = 20 + CInt(CType(o, PanelTactil2017.ObjetoPanel).Valor)})).ToList())
            Assert.Equal("20,21,22,23", PaginaVisible(panel))
            Pulsar(panel, "cmd_Der")
            Assert.Equal("24,25,26,27", PaginaVisible(panel))
        End Using
    End Sub

    ' El nombre antiguo (PanelTactil.*) es la misma compilación: el mosaico pulsado llega a un manejador que lo declara con ese nombre.
    <Fact>
    Public Sub ConElNombreAntiguoElMosaicoPulsadoLlegaASuManejador()
        Using formulario As New Form With {.Size = New Drawing.Size(700, 320)}
            Dim panel As New PanelTactil.PanelTactil()
            formulario.Controls.Add(panel)
            formulario.Show()
            Dim mosaico As New PanelTactil.ObjetoPanel With {.Valor = "Mesa 4"}
            Dim recibido As PanelTactil.ObjetoPanel = Nothing
            AddHandler mosaico.ClickBoton, Sub(sender As Object, contenedor As PanelTactil.ObjetoPanel) recibido = contenedor
            panel.MostrarLista(New List(Of Object) From {mosaico})
            Assert.False(panel.Controls.Find("cmd_Der", True)(0).Visible)
            CType(mosaico.Controls.Find("cmdBoton", True)(0), Button).PerformClick()
            Assert.Same(mosaico, recibido)
            Assert.Equal("Mesa 4", recibido.Valor)
        End Using
    End Sub
End Class
