Imports System.Data.SqlClient
Imports UtilidadesNet
Partial Public Class frmBuscarCliente
    Inherits System.Windows.Forms.Form

    Private cp As ColorearNet
    Private components As System.ComponentModel.IContainer
    Private compronet As New ComprobacionesNet


    ''' <summary>
    ''' -1 means no customer selected yet.
    ''' </summary>
    Dim IdClienteSeleccionado As Long = -1

    ''' <summary>
    ''' -1 means no sales group selected yet.
    ''' </summary>
    Dim IdVentaGrupoSeleccionado As Long = -1


    Sub New(posicion As Point, tamaño As Size)

        ' Must be created before lanzarPrincipal, which colours the form through it. The last
        ' argument joins the assembly name and this form's full type name with
        ' SolreLor_Varios.Separador.
        cp = New ColorearNet(Cobros.ColorBotonOK, Cobros.ColorBotonCancelar, Cobros.ColorAzulBerry, Reflection.Assembly.GetExecutingAssembly().GetName().Name + SolreLor_Varios.Separador + Me.GetType().ToString())

        lanzarPrincipal(tamaño, posicion)

    End Sub


    Private Sub InitializeComponent()

    End Sub
    ''' <summary>
    ''' Libera los recursos que usa el formulario
    ''' </summary>
    ''' <param name="disposing"></param>
    ''' <remarks></remarks>
    <Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Procedimiento principal del formulario
    ''' </summary>
    ''' <param name="tamaño"></param>
    ''' <param name="posicion"></param>
    ''' <remarks></remarks>
    Public Sub lanzarPrincipal(tamaño As Size, posicion As Point)
        cargarPropiedades()
        cp.ColorearFormulario(Me)
        SolreLor_Varios.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X
    End Sub
End Class
