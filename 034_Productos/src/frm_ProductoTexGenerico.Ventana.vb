' A partial form class that keeps its controls scaled to the window size and shows hint labels on
' mouse events. It also recolors itself, and its Load handler fills the product screen from the
' database. ResizeBegin, ResizeEnd and Resize share _AnchoAnterior and _AltoAnterior as the size
' before the current change. The Load handler must create _ConBase and _Utilidades2 before
' PantallaInicial runs, because PantallaInicial passes _ConBase to the data-loading calls. Cancel
' sets _Producto to Nothing and then closes the form.
Imports Utilidades
Imports Utilidades.Utilidades
Imports Utilidades.Varios
Imports Utilidades.Colorear

Imports System.Data.OleDb

Imports PanelTactil.PanelTouch
Imports Buscar
Imports Recuperar
Partial Public Class frm_ProductoTexGenerico
    Inherits System.Windows.Forms.Form

#Region "Propiedades"

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Stores the size at the start of a drag, so ResizeEnd has both the old and the new
    ''' dimensions.
    ''' </summary>
    Private Sub frm_ProductoTexGenerico_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        _AnchoAnterior = Me.Width
        _AltoAnterior = Me.Height
    End Sub

    Private Sub frm_ProductoTexGenerico_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim anchoActual As Double = Me.Width
        Dim altoActual As Double = Me.Height
        ' The form goes back to its old size and then passes both sizes to
        ' _Resolucion.CambiarTamaño. For example, dragging from 800x600 to 1000x600 passes old
        ' 800x600 and new 1000x600. The stored size is then taken from whatever size the form has
        ' after that call.
        Me.Width = CInt(_AnchoAnterior)
        Me.Height = CInt(_AltoAnterior)
        _Resolucion.CambiarTamaño(Me, _AnchoAnterior, _AltoAnterior, anchoActual, altoActual, True)
        _AnchoAnterior = Me.Width
        _AltoAnterior = Me.Height
    End Sub

    ''' <summary>
    ''' True after a Maximized resize has been handled, so the next Normal state is treated as a
    ''' restore.
    ''' </summary>
    Private _estabaMaximizada As Boolean

    ''' <summary>
    ''' Maximizing does not raise ResizeBegin or ResizeEnd, so this handler repeats the ResizeEnd
    ''' steps only for the Maximized state and the restore from it.
    ''' </summary>
    Private Sub frm_ProductoTexGenerico_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If WindowState = FormWindowState.Maximized Or (WindowState = FormWindowState.Normal And _estabaMaximizada) Then
            ' Resetting the flag on restore means later Normal-state Resize events, such as those
            ' during a drag, skip this branch and are handled by ResizeEnd.
            _estabaMaximizada = (WindowState = FormWindowState.Maximized)
            Dim anchoActual As Double = Me.Width
            Dim altoActual As Double = Me.Height
            Me.Width = CInt(_AnchoAnterior)
            Me.Height = CInt(_AltoAnterior)
            _Resolucion.CambiarTamaño(Me, _AnchoAnterior, _AltoAnterior, anchoActual, altoActual, True)
            _AnchoAnterior = Me.Width
            _AltoAnterior = Me.Height
        End If
    End Sub

    Private Sub ReducirPantalla(sender As Object, e As EventArgs)
        _Resolucion.ReducirResolucion(Me)
    End Sub

    Private Sub MostrarInfoZoom1(sender As Object, e As MouseEventArgs)
        LblInfo_Zoom1.Visible = True
    End Sub

    Private Sub OcultarInfoZoom1(sender As Object, e As EventArgs)
        LblInfo_Zoom1.Visible = False
    End Sub

    Private Sub MostrarInfoZoom2(sender As Object, e As MouseEventArgs)
        LblInfo_Zoom2.Visible = True
    End Sub

    Private Sub OcultarInfoZoom2(sender As Object, e As EventArgs)
        LblInfo_Zoom2.Visible = False
    End Sub

    Private Sub MostrarInfoZoom3(sender As Object, e As MouseEventArgs)
        LblInfo_Zoom3.Visible = True
    End Sub

    Private Sub OcultarInfoZoom3(sender As Object, e As EventArgs)
        LblInfo_Zoom3.Visible = False
    End Sub

    Private Sub MostrarInfoZoom4(sender As Object, e As MouseEventArgs)
        LblInfo_Zoom4.Visible = True
    End Sub

    Private Sub OcultarInfoZoom4(sender As Object, e As EventArgs)
        LblInfo_Zoom4.Visible = False
    End Sub

    Private Sub EventoSinAccion1(sender As Object, e As EventArgs)
    End Sub

    Private Sub MostrarInfoBandera(sender As Object, e As MouseEventArgs)
        lblInfo_bandera.Visible = True
    End Sub

    Private Sub OcultarInfoBandera(sender As Object, e As EventArgs)
        lblInfo_bandera.Visible = False
    End Sub

    Private Sub CambiarColorFormulario(sender As Object, e As EventArgs)
        ' The color index is advanced before recoloring, so each call colors the form with the
        ' next index.
        _Colorear.AumentarIndicecol()
        _Colorear.ColorearFormulario(Me)
    End Sub

    Private Sub EventoSinAccion2(sender As Object, e As EventArgs)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs)
        ' The form closes with _Producto cleared, so cancelling leaves no product set.
        _Producto = Nothing
        Me.Close()
    End Sub


    Private Sub frm_ProductoTexGenerico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' _ConBase is built from _ConGeneral first, because both _Utilidades2 and PantallaInicial
        ' receive it.
        _ConBase = New ConexionBD(_ConGeneral)
        _Utilidades2 = New Utilidades1(_ConBase, _StringConBase, _conFacturacionElectronica, _PassGeneral, Application.StartupPath)
        UnirNombres()

        PantallaInicial()

    End Sub

#End Region

#Region "Procedimientos"

    Sub PantallaInicial()
        ' Migration data and initial settings load first. _PrecioConImpuesto is passed to
        ' CargarDatosIniciales here and is tested further down.
        _Principal.CargarDatosMigracion(_ConBase, _DataBaseGeneral, _AppMigrada)
        _Principal.CargarDatosIniciales(_ConBase, _AlmacenPorFamilias, _UnidadesPack, _PrecioConImpuesto, _OcultarArticulos, _OpcionAdicional)

        _ColorBoton = _Colorear.ObtenerColor_MarcoBoton()

        CargarProveedores()
        CargarSecciones()

        _Principal.CargarComboSecciones(_ConGeneral, cbSeccion, _ErrorCarga)
        _Principal.CargarComboProveedores(_ConGeneral, cbProveedor, _ErrorCarga)

        _Principal.CargarComboMarcas(_ConGeneral, cbMarca, _ErrorCarga)

        ' The grid loads with the first and fourth flags swapped, depending on whether the
        ' upper-cased _PassGeneral contains the _Encript.GetOculto(11147) value.
        If _PassGeneral.ToUpper.Contains(_Encript.GetOculto(11147)) Then
            _Principal.cargarGridProductos(_ConGeneral, grid_Productos, _DBGridProveedores, False, True, False, True, False)
        Else
            _Principal.cargarGridProductos(_ConGeneral, grid_Productos, _DBGridProveedores, True, True, False, False, False)
        End If


        ' The season label and combo are shown and filled only when _PassGeneral matches one of
        ' these four GetOculto values. Otherwise they stay as the designer set them.
        If _PassGeneral.ToUpper.Contains(_Encript.GetOculto(18896)) Or _PassGeneral.ToUpper.Contains(_Encript.GetOculto(18917)) Or _PassGeneral.ToUpper.Contains(_Encript.GetOculto(18932)) Or _PassGeneral.ToUpper.Contains(_Encript.GetOculto(11147)) Then
            lblTemporada.Visible = True
            cbTemporada.Visible = True
            _Principal.CargarComboTemporadas(_ConGeneral, cbTemporada, _ErrorCarga)
        End If


        ' MostrarProducto runs only after all combos and the product grid have been loaded.
        MostrarProducto()

        ' The second tax field and its labels are shown only when prices include tax.
        If _PrecioConImpuesto = True Then
            lblImpuesto2.Visible = True
            txtSegundoImpuesto.Visible = True
            lblPorcentajeImpuesto2.Visible = True

        Else
            lblImpuesto2.Visible = False
            txtSegundoImpuesto.Visible = False
            lblPorcentajeImpuesto2.Visible = False
        End If

        ' The modify permission is looked up by the form's Name, so renaming the form changes the
        ' lookup key.
        _PermisoModificar = _Colorear.ObtenerRestriccionModificar(Me.Name)
        _Principal.QuitarBotonesConfiguracion(_PassGeneral, Frame4)
    End Sub

#End Region

End Class
