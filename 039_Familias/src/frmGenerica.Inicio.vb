' Sets up a generic Windows form around an OleDb connection and hands that connection, with a disk
' path and a processor path, to ColorearNet and RedimensionarNet helpers. Both constructors end in
' lanzarPrincipal, which creates the controls and then applies colors, sizing and translation. The
' parameterless constructor first reads the two paths from the EMPRESAS table of ATLAS.MDB and
' opens its own connection through ConexionNet. The shared Instance property keeps one form alive.
' anchoAnterior and altoAnterior carry the last known size between ResizeBegin, ResizeEnd and
' CambiarTamaño.
Imports System.Data.OleDb
Imports UtilidadesNet
Partial Public Class frmGenerica

    Inherits System.Windows.Forms.Form

#Region "Declaraciones"


    ''' <summary>
    ''' Main connection, used by ConexionNet, both helpers, the translator and obtenerNombreBD.
    ''' </summary>
    Dim c16ddb025bab8dd7bed06e7bc6ff5b905 As OleDbConnection
    ''' <summary>
    ''' Built by AbroConexionInformes on ATLAS.MDB in the startup folder but not opened here.
    ''' </summary>
    Dim conexionInformes As OleDbConnection
    Dim c010df4054a3440f976116b4e82a67aac As RedimensionarNet
    Dim cd2965f9587991264464a2c52eaa7cb7d As ColorearNet

    'Traducir
    Dim c15b4880dfa85a9a37665ac210beea30f As String
    ''' <summary>
    ''' Filled either from the constructor arguments or by reference from ObtenerDisco_Procesador,
    ''' before either helper is built.
    ''' </summary>
    Dim c11f2a664e08cfb0fc71385b86c2bdddf As String

    ''' <summary>
    ''' Last settled form size, used as the old size on the next CambiarTamaño call.
    ''' </summary>
    Dim anchoAnterior As Double
    Dim altoAnterior As Double

    ''' <summary>
    ''' Language passed by the caller. The parameterless constructor leaves it unset, which doesn't
    ''' equal "SinTraduccion", so that form is translated.
    ''' </summary>
    Dim c1f0f05b2cad43004687908cb6a642499 As String
    ''' <summary>
    ''' Plain concatenation of the disk and processor strings, e.g. "C:" and "P1" give "C:P1".
    ''' </summary>
    Dim cb0bd2ff60802cf34b86b1f16b6823ac1 As String
    Dim nombreBD As String

    Dim traductor As IdiomasNet

    Dim colorLetra As System.Drawing.Color

    '   Propiedades para los datos del padre

#End Region

#Region "Singleton"
    ''' <summary>
    ''' Holds the single form returned by Instance.
    ''' </summary>
    Private Shared unicaInstancia As frmGenerica
#End Region

#Region "WindowsFormsDesigner "

    Private c90c9111b9432d84dfeecaec381e0accb As System.ComponentModel.IContainer

    Dim c8c325b12392febcfa2a4701dd2b933cf As ConexionNet

    Dim c31df82d1caafe7d4131d84d6ddec2cc0 As String = ""
    Dim c4609e275a537c9120b038f33a5a6ed13 As Long = -1

    'variables que almacena el valor del control de texto txtlista, lblCaption
    Dim c0da5ed1c0220b850c9dc6804efa50993 As Integer = 3
    Dim ce1d0cbd4785a8585240227742e9656f1 As Integer = 2

    'Para la traduccion de la cadena "Asunto de la factura"
    Dim c7c56f4c001e982c8d9c12a83fd3af759 As String = ""
    Dim c6d22812827043769ffda234b82309a15 As String = ""
    Dim c936659394fc49d7a69b2dac5d01f575c As String = ""

    '   Tenemos que controlar si queremos o no utilizar las clases de CrystalReports
    Dim cb547fefc8243f875be5927226a4589db As Integer = 1
    '   Para controlar si aparece el boton de operationes o no
    Dim c241fd666de00d4abe87c8d22cdcf92c7 As Integer = 1
    Dim cc318885e10b380a2189312ee8858792f As Integer = 1
#End Region

#Region "Declaraciones Generico"

    Dim c8b39ef133caf06e67d1ce83a7520c411 As BindingSource = New BindingSource()

#End Region

#Region "constructores"
    'Constructor cuando se llama desde un generico de mantenimiento
    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String)
        MyBase.New()
        ' The connection must be stored before the helpers are built and before obtenerNombreBD
        ' reads its DataSource.
        c16ddb025bab8dd7bed06e7bc6ff5b905 = conexion

        c8c325b12392febcfa2a4701dd2b933cf = New ConexionNet(c16ddb025bab8dd7bed06e7bc6ff5b905)

        c15b4880dfa85a9a37665ac210beea30f = disco
        c11f2a664e08cfb0fc71385b86c2bdddf = proc

        cd2965f9587991264464a2c52eaa7cb7d = New ColorearNet(c16ddb025bab8dd7bed06e7bc6ff5b905, c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        c010df4054a3440f976116b4e82a67aac = New RedimensionarNet(c16ddb025bab8dd7bed06e7bc6ff5b905, c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf)

        c1f0f05b2cad43004687908cb6a642499 = idiomaTrad
        cb0bd2ff60802cf34b86b1f16b6823ac1 = c15b4880dfa85a9a37665ac210beea30f & c11f2a664e08cfb0fc71385b86c2bdddf

        AbroConexionInformes()
        nombreBD = obtenerNombreBD()

        ' Runs last because it calls InitializeComponent and uses both helpers built above.
        lanzarPrincipal()
    End Sub


    'Constructor sin parametros que lanza el generico de manera solitaria
    Public Sub New()
        MyBase.New()
        ' Runs first so the two ByRef fields hold the paths before the helpers receive them.
        ObtenerDisco_Procesador(c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf)
        c8c325b12392febcfa2a4701dd2b933cf = ConexionNet.AbrirConexion
        ' The form shares the connection that ConexionNet.AbrirConexion returns.
        c16ddb025bab8dd7bed06e7bc6ff5b905 = c8c325b12392febcfa2a4701dd2b933cf._conexion
        c010df4054a3440f976116b4e82a67aac = New RedimensionarNet(c16ddb025bab8dd7bed06e7bc6ff5b905, c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf)
        cd2965f9587991264464a2c52eaa7cb7d = New ColorearNet(c16ddb025bab8dd7bed06e7bc6ff5b905, c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)

        cb0bd2ff60802cf34b86b1f16b6823ac1 = c15b4880dfa85a9a37665ac210beea30f & c11f2a664e08cfb0fc71385b86c2bdddf

        AbroConexionInformes()
        nombreBD = obtenerNombreBD()

        lanzarPrincipal()

    End Sub


#End Region

    '**********************************
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String) As frmGenerica
        Get
            ' Only the first call uses the arguments; later calls ignore them and bring the
            ' existing form forward.
            If unicaInstancia Is Nothing Then
                unicaInstancia = New frmGenerica(conexion, disco, proc, idiomaTrad)
            Else
                unicaInstancia.Activate()
            End If
            Return unicaInstancia
        End Get
    End Property
    '**********************************

    Public Sub lanzarPrincipal()
        InitializeComponent()
        ' Controls must exist before the steps below color, resize or translate them.
        Call InicializaVariables()
        Call cd2965f9587991264464a2c52eaa7cb7d.ColorearFormulario(Me)
        Call c010df4054a3440f976116b4e82a67aac.ObtenerDimensiones(anchoAnterior, altoAnterior)
        ' Current size goes first and the stored size second, the reverse of the order used in
        ' ResizeEnd.
        Call c010df4054a3440f976116b4e82a67aac.CambiarTamaño(Me, Me.Width, Me.Height, anchoAnterior, altoAnterior, True)
        ' The resulting size becomes the baseline for the first user resize.
        anchoAnterior = Me.Width
        altoAnterior = Me.Height
        Call Traduccion()

        colorLetra = cd2965f9587991264464a2c52eaa7cb7d.Obtenercolorletra
        color_padre = cd2965f9587991264464a2c52eaa7cb7d.ObtenercolorHijo
        color_resalto = cd2965f9587991264464a2c52eaa7cb7d.ObtenerColor_Resalto
        color_boton = cd2965f9587991264464a2c52eaa7cb7d.ObtenercolorFondoBoton
        color_marcoboton = cd2965f9587991264464a2c52eaa7cb7d.ObtenerColor_MarcoBoton
        color_hijo = cd2965f9587991264464a2c52eaa7cb7d.ObtenercolorHijo
        color_letra = cd2965f9587991264464a2c52eaa7cb7d.Obtenercolorletra
        color_cajatexto = cd2965f9587991264464a2c52eaa7cb7d.ObtenercolorTextBox
        color_foco = cd2965f9587991264464a2c52eaa7cb7d.ObtenerColor_Foco
        color_nieto = cd2965f9587991264464a2c52eaa7cb7d.ObtenercolorNieto
        color_linea = cd2965f9587991264464a2c52eaa7cb7d.ObtenerColor_Barras
    End Sub

    Private Sub Traduccion()
        ' The language "SinTraduccion" skips translation entirely; any other value creates a new
        ' IdiomasNet and translates using the main connection.
        If c1f0f05b2cad43004687908cb6a642499 <> "SinTraduccion" Then
            traductor = New IdiomasNet
            Call traductor.TraducirFormulario(c16ddb025bab8dd7bed06e7bc6ff5b905, Me)

        End If

    End Sub


    Public Sub AbroConexionInformes()

        ' Jet 4.0 connection string to ATLAS.MDB beside the executable, the same path
        ' ObtenerDisco_Procesador uses.
        Dim cad As String = "provider=Microsoft.jet.oledb.4.0;data source=" & System.Windows.Forms.Application.StartupPath & "\ATLAS.MDB"
        conexionInformes = New OleDbConnection(cad)
    End Sub

    Private Sub AbrirFuente()

        Dim ofd = New OpenFileDialog()
        ofd.Title = "Explorer"
        ofd.InitialDirectory = "Desktop"
        ofd.Filter = "All files (*.*)|*.*|All files (*.*)|*.*"
        ' FilterIndex is 1-based, so this picks the second entry of the filter list.
        ofd.FilterIndex = 2
        ofd.RestoreDirectory = True

        If ofd.ShowDialog() = DialogResult.OK Then
            Try
                Dim filename As String = ofd.FileName
                ' An empty file name is skipped without error.
                If filename.Length > 0 Then
                    Dim cad As String = "provider=Microsoft.jet.oledb.4.0;data source=" & filename
                    ' The chosen file replaces the form's main connection once it opens; an open
                    ' error goes to the message below and the connection stays as it was.
                    Dim nueva As New OleDbConnection(cad)
                    nueva.Open()
                    c16ddb025bab8dd7bed06e7bc6ff5b905 = nueva

                End If

            Catch ex As Exception
                ' Any failure shows the exception text after a fixed Spanish message.
                Dim msg As DialogResult = MessageBox.Show("No se ha podido cargar el fichero exportado con los cambios de fuente. " & ex.Message)
            End Try
        Else
        End If

    End Sub


    Function obtenerNombreBD() As String
        Dim nom As String = ""

        'Parcheo si fuera una base acces
        nom = Split(IO.Path.GetFileName(c16ddb025bab8dd7bed06e7bc6ff5b905.DataSource), ".")(0)
        Return UCase(nom)
    End Function

    Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        ' Both outputs start empty and stay so when EMPRESAS has no rows.
        disco = ""
        procesador = ""

        Dim cad As String = "provider=Microsoft.jet.oledb.4.0;data source=" & System.Windows.Forms.Application.StartupPath & "\ATLAS.MDB"
        Dim con = New OleDbConnection(cad)
        ' The connection is opened before the Try, so an open failure propagates without reaching
        ' Finally.
        con.Open()
        Try
            Dim con1 As ConexionNet = New ConexionNet(con)
            Dim dr As DataTableReader = con1.ConsultaBD_DataTableReader("SELECT * FROM EMPRESAS")

            ' Only the first row of EMPRESAS is read.
            If dr.Read = True Then
                disco = dr("RUTADISCO")
                procesador = dr("Rutaprocesador")
            End If
        Finally
            ' Closes the connection whether or not the read succeeds.
            con.Close()
        End Try
    End Sub

    Private Sub frmGenerica_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        ' Records the size before the drag so ResizeEnd knows the starting point.
        anchoAnterior = Me.Width
        altoAnterior = Me.Height
    End Sub

    Private Sub frmGenerica_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim ancho As Double = Me.Width
        Dim alto As Double = Me.Height
        ' Puts the form back to its pre-drag size before CambiarTamaño, which gets old then new:
        ' dragging 800x600 to 1000x700 calls CambiarTamaño(Me, 800, 600, 1000, 700, True).
        Me.Width = CInt(anchoAnterior)
        Me.Height = CInt(altoAnterior)
        c010df4054a3440f976116b4e82a67aac.CambiarTamaño(Me, anchoAnterior, altoAnterior, ancho, alto, True)
        ' Whatever size CambiarTamaño leaves becomes the baseline for the next drag.
        anchoAnterior = Me.Width
        altoAnterior = Me.Height
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Disposes the designer container only on explicit disposal and only when it exists.
            If disposing AndAlso c90c9111b9432d84dfeecaec381e0accb IsNot Nothing Then
                c90c9111b9432d84dfeecaec381e0accb.Dispose()
            End If
        Finally
            ' In Finally, so base disposal still runs if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
