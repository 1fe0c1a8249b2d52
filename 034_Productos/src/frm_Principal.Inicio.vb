' Sets up the main products form. Both constructors work out the machine identity from disk and
' processor strings, get the main and report connections and the database name, then run
' lanzarPrincipal and CargarIdiomaSeleccionado. On Load the form wraps the connection in a
' ConexionBD and builds the utilities object. PantallaInicial then adjusts the layout by database
' name, loads system settings, fills the grids and combos and shows a product. The fields
' conexion, nombreBD and objConexionBD are shared by every step. objConexionBD must exist before
' PantallaInicial runs, because the settings load and estaEnCR query through it.
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.CompilerServices
Imports PanelTactil
Imports Utilidades
Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    Dim CRPrimeraApertura As Boolean = False
    Dim deBusquedaVueltasVarias As Boolean = False
    Dim deModificacion As Boolean = False
    Dim SegundoImpuesto As Boolean
    Dim descuento_categoria As String
    ''' <summary>
    ''' Starts at 2; PantallaInicial passes it to CargarDatosIniciales together with
    ''' SegundoImpuesto, descuento_categoria and codigoAccionAdicion.
    ''' </summary>
    Dim nr_decimales As Integer = 2
    Dim objConexionBD As ConexionBD
    Dim dsGrid As New DataSet
    Dim modificandocodigoagregado As Boolean = False
    Dim codigoAgregadoSeleccionado As String = ""
    Dim cod_ref_funcion As String = ""
    Dim PrimeraVezNoTopeCeros As Boolean = True
    Dim codigo_ref_actualizacion As String = ""
    Dim modificamosproducto As String = -1
    Dim modificamoscodigo As String = -1
    Dim codigoAccionAdicion As Long = -1
    ''' <summary>
    ''' Variable para el color del Marco del Boton
    ''' y los bordes del form (picImagen, label ...)
    ''' </summary>
    Dim ColorMarcoBoton As Color
    ''' <summary>
    ''' Set by estaEnCR during PantallaInicial; when True, panelCR is shown and the products grid is
    ''' shortened to make room.
    ''' </summary>
    Dim CR As Boolean = False
    Dim BS_producto As New BindingSource
    ''' <summary>
    ''' Set to True only by CambiosPrograma, when the database name matches its list.
    ''' </summary>
    Dim PrimeraPaginaCargada As Boolean = False
    Dim objPrincp As New Principal
    Dim conexion, cnInformes As OleDbConnection
    Dim objRedimen As Utilidades.Redimensionar
    Dim objColores As Utilidades.Colorear
    Dim objTools As New Utilidades.VariablesIniciales
    ''' <summary>
    ''' Concatenated into IdentificaPC, which identifies the machine when CargarDatosIniciales is
    ''' called.
    ''' </summary>
    Dim DiscoPC, ProcPC As String
    Dim PantallaPC As String
    Dim IdentificaPC As String
    Dim nombreBD As String
    ''' <summary>
    ''' Shared across instances; cmd_Salir_Click resets it to Nothing before closing.
    ''' </summary>
    Private Shared frPrinc As frm_Principal

    ''' <summary>
    ''' Standalone start: reads the disk and processor itself, opens its own connection through
    ''' ObtenerConexionManual and builds the Redimensionar from it. PantallaPC stays unset on this
    ''' path.
    ''' </summary>
    Public Sub New()
        objPrincp.ObtenerDisco_Procesador(DiscoPC, ProcPC)

        IdentificaPC = DiscoPC & ProcPC

        cnInformes = objPrincp.AbroConexionInformes

        conexion = objPrincp.ObtenerConexionManual()
        nombreBD = objPrincp.obtenerNombreBD(conexion)
        objRedimen = New Redimensionar(conexion, DiscoPC, ProcPC)

        lanzarPrincipal()
        'iniciamos los valors  o idioma
        CargarIdiomaSeleccionado()
    End Sub

    ''' <summary>
    ''' Start from a caller that already has a connection, machine strings and a Redimensionar;
    ''' those are reused rather than rebuilt, and idiomaTrad is kept in PantallaPC.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)
        Me.conexion = conexion
        DiscoPC = disco
        ProcPC = proc
        objRedimen = tamaño
        PantallaPC = idiomaTrad
        IdentificaPC = DiscoPC & ProcPC
        cnInformes = objPrincp.AbroConexionInformes
        nombreBD = objPrincp.obtenerNombreBD(conexion)

        lanzarPrincipal()
        'iniciamos los valors  o idioma
        CargarIdiomaSeleccionado()

    End Sub

    ''' <summary>
    ''' The shared reference is cleared first, so it no longer points at the form being closed.
    ''' </summary>
    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        frPrinc = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' objConexionBD is created here, before PantallaInicial, because the settings load, estaEnCR
    ''' and the grid fill all query through it.
    ''' </summary>
    Private Sub Prod_Before_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        objConexionBD = New ConexionBD(conexion)
        objUtilidades = New Utilidades1(objConexionBD, DiscoPC, ProcPC, nombreBD, Application.StartupPath)
        UnirNombres()
        PantallaInicial()
    End Sub


    ''' <summary>
    ''' CambiosPrograma runs first so the layout matches the database before data is loaded. The
    ''' settings from CargarDatosIniciales are loaded before GenerarCodigo and the grids that
    ''' follow.
    ''' </summary>
    Public Sub PantallaInicial()
        CambiosPrograma()
        ColorMarcoBoton = objColores.ObtenerColor_MarcoBoton

        'Cargamos datos del sistema para saber el nr de decimales con el que va a trabajar
        objPrincp.CargarDatosMigracion(objConexionBD, codigoAgregadoSeleccionado, modificandocodigoagregado)
        objPrincp.CargarDatosIniciales(objConexionBD, IdentificaPC, nr_decimales, SegundoImpuesto, descuento_categoria, codigoAccionAdicion)
        CargarGridProductosAgregados() ' Rellenamos el Grid de Productos Agregados

        GenerarCodigo()
        objPrincp.CargarComboSecciones(conexion, cbSeccion, PrimeraVezNoTopeCeros)    ' Cargamos Combo Secciones

        'traemos el combo de proveedor
        objPrincp.CargarComboProveedores(conexion, cbProveedor, PrimeraVezNoTopeCeros)
        ' The fifth argument is True when nombreBD equals any one of three values taken from A;
        ' the other flags are fixed.
        objPrincp.cargarGridProductos(conexion, grid_Productos, BS_producto, False, True, nombreBD = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(777) Or nombreBD = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(796) Or nombreBD = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(825), False, False)

        MostrarProducto()

        ' The second-tax caption, textbox and label are shown or hidden together, following the
        ' SegundoImpuesto setting loaded above.
        If SegundoImpuesto = True Then 'recargo de equivalencia 
            Label8.Visible = True
            txtSegundoImpuesto.Visible = True
            Label7.Visible = True
        Else
            Label8.Visible = False
            txtSegundoImpuesto.Visible = False
            Label7.Visible = False

        End If

        RestriccionModificaciones = objColores.ObtenerRestriccionModificar(Me.Name)
        '160120 aqui porque sino machaca el color del marco
        objPrincp.QuitarBotonesConfiguracion(nombreBD, Frame4)
        CR = estaEnCR()
        If CR = True Then
            'hacemos huevos y tenemos el grid más abajo
            panelCR.Visible = True
            ' The grid loses exactly the panel's height. For example, a 400-pixel grid and a
            ' 60-pixel panel leave a 340-pixel grid.
            grid_Productos.Height = grid_Productos.Height - panelCR.Height
        End If
    End Sub

    ''' <summary>
    ''' Only the first row of the query result is read. It returns True only when that row exists,
    ''' the column is not DBNull and the converted value matches. No row or a null column gives
    ''' False.
    ''' </summary>
    Public Function estaEnCR() As Boolean
        Dim CR As Boolean
        Dim dtr As DataTableReader

        dtr = objConexionBD.ConsultaBD_DataTableReader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(850))
        If dtr.Read Then
            If Not IsDBNull(dtr.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(931))) Then
                ' Calls a Microsoft.VisualBasic.Strings member by name through
                ' NewLateBinding.LateGet on the column value, then compares the result.
                If NewLateBinding.LateGet(Nothing, GetType(Strings), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(944), New Object() {dtr.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(931))}, Nothing, Nothing, Nothing) = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(955) Then
                    CR = True
                End If
            End If
        End If
        Return CR
    End Function

    ''' <summary>
    ''' The first test is exact equality on nombreBD, while the rest match when nombreBD merely
    ''' contains the text. A name containing any of those values therefore gets the alternate
    ''' layout.
    ''' </summary>
    Public Sub CambiosPrograma()
        If nombreBD = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(976) Or nombreBD.Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(983)) Or nombreBD.Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1000)) Or
           nombreBD.Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1021)) Or nombreBD.Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(777)) Or nombreBD.Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1046)) Or nombreBD.Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1067)) Or nombreBD.Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1084)) Then
            picImagen.Top = 0
            picImagen.Left = 0
            picImagen.Visible = True

            ' Only an exact match on this name hides the new-code button; names matched by
            ' substring keep it.
            If nombreBD = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(976) Then
                cmdNuevoCodigo.Visible = False
            End If
            Panel5.Visible = True
            Panel2.Visible = False

            Label15.Visible = False
            txtCI.Visible = False
            Panel3.Visible = False
            ' frTPV is moved to where the now hidden Panel3 sat, so it takes that panel's place on
            ' screen.
            frTPV.Location = Panel3.Location
            frTPV.Visible = True
            frUnidadMedida.Visible = True
            PrimeraPaginaCargada = True
        End If
        If nombreBD = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1101) Then
        End If

    End Sub
End Class
