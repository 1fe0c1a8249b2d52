Imports System.ComponentModel
Imports Utilidades

''' <summary>
''' Raises SolicitudDocumento with one code per option: "Imprimir" sends "L", "Enviar Boleta" "M",
''' "Enviar Credito" "C" and "Enviar Guia" "E". These buttons do not close the form, so the caller
''' decides when to close it.
''' </summary>
Public Class frmMenuSinli
    
    'Preparar variables para evento
    Public Event SolicitudDocumento(documento As String)
    'Control de dimensiones
    Private ReadOnly _redimensionar As Redimensionar
    'Control de colores
    Private ReadOnly _colorear As Colorear
    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="redimensionarActual">Objeto para el control de dimensiones</param>
    ''' <param name="colorearActual">Objeto para el control de colores</param>
    ''' <remarks></remarks>
    Public Sub New(redimensionarActual As Redimensionar, colorearActual As Colorear)

        InitializeComponent()
        ColocarBotones()

        'Cargar Redimensionar
        _redimensionar = redimensionarActual
        'Cargar Colorear
        _colorear = colorearActual

        ' Images come from frmMenuTactil's resources, keyed by that form's button names. Renaming
        ' those resources there leaves these buttons without an image.
        Dim resources As New ComponentResourceManager(GetType(frmMenuTactil))
        BrandButton.Image = CType(resources.GetObject("btnPrefacturas.Image"), Image)
        BooksButton.Image = CType(resources.GetObject("btnPagares.Image"), Image)
        LibraryModButton.Image = CType(resources.GetObject("btnFacturas.Image"), Image)
        DocumentRequestButton.Image = CType(resources.GetObject("btnFacturas.Image"), Image)
        ShippingButton.Image = CType(resources.GetObject("btnPagares.Image"), Image)
        CloseButton.Image = CType(resources.GetObject("btnCancelar.Image"), Image)

        _colorear.ColorearFormulario(Me)

        Dim alto As Double = 0
        Dim ancho As Double = 0

        'Preparar dimensiones
        _redimensionar.ObtenerDimensiones(ancho, alto)
        'Redimensionar formulario
        _redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto)

    End Sub

#Region "Eventos de formulario"
    ''' <summary>
    ''' Seleccionar Libros Digitales
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnLibros_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BooksButton.Click

        'Lanzar evento de selección de documento
        RaiseEvent SolicitudDocumento("L")
        
    End Sub

    ''' <summary>
    ''' Seleccionar Libros Modificacion
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnLibmod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LibraryModButton.Click
        'Lanzar evento de selección de documento
        RaiseEvent SolicitudDocumento("M")
    End Sub

    ''' <summary>
    ''' Seleccionar Libros Credito
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCampre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DocumentRequestButton.Click
        'Lanzar evento de selección de documento
        RaiseEvent SolicitudDocumento("C")
    End Sub

    ''' <summary>
    ''' Seleccionar Libros Envio
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnEnvio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShippingButton.Click
        'Lanzar evento de selección de documento
        RaiseEvent SolicitudDocumento("E")
    End Sub

    ''' <summary>
    ''' Escape also lands here because this is the CancelButton. Calling Close is needed when the
    ''' form is shown modelessly, where setting DialogResult alone does not close it.
    ''' </summary>
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

#End Region

End Class
