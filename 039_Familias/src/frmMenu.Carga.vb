' Sets up the menu form on load and handles clicks on its touch panels. Load builds _conex, then u
' from it, then lays out panels and loads families. A family click shows that family's data; a
' product click asks for confirmation, writes under group 1 or 2, and reloads that list.
Imports System.Math
Imports System
Imports UtilidadesNet

Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    Private Sub frmMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' _conex must exist before the next line, because u is built from it.
        _conex = New ConexionNet(_configuracion)
        u = New Utilidades1Net(_conex, _color_barra, color_texto_barra, logo, Application.StartupPath)
        Lb_familiaseleccionada_menu.Text = ""
        PantallaInicial()
        LineaHorizontal1.ColorLinea = color_barra
    End Sub

    Sub PantallaInicial()
        lb_tipofamilia_1.Text = textoTipoFamilia
        frFamiliaNueva.BackColor = uColores.ObtenercolorHijo
        Panel_datos_menu.Left = 1
        Panel_datos_menu.Top = 1
        ' The product list panel takes the data panel's position, so the two overlap; the products
        ' panel sits 1 pixel to its right, e.g. Left 1 and Width 300 give Left 302.
        Panel_lista_producto.Location = Panel_datos_menu.Location
        Panelproductosmenu.Left = Panel_datos_menu.Left + Panel_datos_menu.Width + 1
        Panel_datos_menu.Top = 1

        CargarFamilias(False)

        tituloFamilia = M(5112)
        deshabilitardatos()
        Label2.Left = pic_icono.Left + pic_icono.Width
        PanelTactil_familias.ColorLabelAccionPanel = uColores.ObtenercolorFondoBoton
        PanelTactilprimerplato_1.ColorLabelAccionPanel = uColores.ObtenercolorFondoBoton
        PanelTactilsegundoplato_1.ColorLabelAccionPanel = uColores.ObtenercolorFondoBoton
        PanelTactiltercerplato_1.ColorLabelAccionPanel = uColores.ObtenercolorFondoBoton
    End Sub

    Sub objPanel_Familias_Click(sender As Object, contenedor As PanelTactil2017.ObjetoPanel) Handles objPanel_Familias.ClickBoton
        ' The clicked panel's value goes into the label's Tag and is passed on to show that
        ' family's data; its text and back colour are kept in fields.
        lblCodFamilia.Tag = contenedor.Valor
        nombre_familia = contenedor.TextoLabel
        ColorFondoboton = contenedor.BackColor
        MostrarDatosFamilia(lblCodFamilia.Tag)
    End Sub


    Sub objPanel_productosprimer_Click(sender As Object, contenedor As PanelTactil2017.ObjetoPanel) Handles objPanel_productosprimer.ClickBoton
        Dim codigoproducto As Long = contenedor.Valor
        Dim nombre_producto As String = contenedor.TextoLabel


        Dim respuesta As String = MsgBox(M(6031), MsgBoxStyle.OkCancel)
        If respuesta = vbOK Then
            Dim familiaproductos As Integer = 1
            ' The string passed to GrabacionBD is built from M entries around the product code,
            ' group number 1 and cantpedidoglob.
            Dim rpt = _conex.GrabacionBD(M(6132) & codigoproducto & M(6223) & CInt(familiaproductos) & M(6252) & cantpedidoglob & M(5964))
            cargarproductosprimer(codigoproducto)
        End If
    End Sub
    Sub objPanel_productossegundo_Click(sender As Object, contenedor As PanelTactil2017.ObjetoPanel) Handles objPanel_productossegundo.ClickBoton
        Dim codigoproducto As Long = contenedor.Valor
        Dim nombre_producto As String = contenedor.TextoLabel


        Dim respuesta As String = MsgBox(M(6031), MsgBoxStyle.OkCancel)
        If respuesta = vbOK Then
            ' Same steps as the handler above, but with group number 2, and the second list is
            ' reloaded.
            Dim familiaproductos As Integer = 2
            Dim rpt = _conex.GrabacionBD(M(6132) & codigoproducto & M(6223) & CInt(familiaproductos) & M(6252) & cantpedidoglob & M(5964))
            cargarproductossegundo(codigoproducto)
        End If
    End Sub
End Class
