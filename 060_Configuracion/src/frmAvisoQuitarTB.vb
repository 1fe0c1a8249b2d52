' Builds a small notice form that is colored, resized and, when needed, translated, and that
' closes on its exit button. The constructor stores the connection and settings, creates the
' coloring helper, then calls lanzarPrincipal and comprobarIdioma in that order. At Load the
' form's back color is set again from the same helper.
Option Strict Off
Option Explicit On
Public Class frmAvisoQuitarTB
    Private clsColorear As Utilidades.Colorear

    Private ConexionBD As OleDb.OleDbConnection

    Private conexionAux As OleDb.OleDbConnection
    Private redimensionar As Utilidades.Redimensionar
    Private VariablesIniciales As New Utilidades.VariablesIniciales
    Dim Nemp, Discoh As String
    Dim ProcActual As String
    Dim ban, NumCuos As Double
    Dim Netiq, IdiomaTraduccion As String
    Dim clasTraduce As Utilidades.Idiomas

    Public Sub New(conexion As OleDb.OleDbConnection, _
                   disco As String, _
                   proc As String, _
                   tamaño As Utilidades.Redimensionar, _
                   idiomaTrad As String, _
                   posicion As System.Drawing.Point, _
                   tamañofORM As System.Drawing.Size)

        ConexionBD = conexion

        Nemp = disco
        ProcActual = proc
        ' Discoh is Nemp followed directly by ProcActual, with no separator.
        Discoh = Nemp + ProcActual
        IdiomaTraduccion = idiomaTrad
        redimensionar = tamaño

        ' Created before lanzarPrincipal, which uses it; the last argument is the assembly name, a
        ' dot and this form's full type name.
        clsColorear = _
            New Utilidades.Colorear(ConexionBD, _
                                    Nemp, _
                                    ProcActual, _
                                    System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + "." + Me.GetType().ToString)
        lanzarPrincipal(tamañofORM, posicion)

        ' Runs after lanzarPrincipal, so the controls from InitializeComponent exist when the form
        ' is handed to TraducirFormulario.
        comprobarIdioma()

    End Sub

    Private Sub comprobarIdioma()
        ' clasTraduce is created only for a language other than IDIOMA_ORIGEN and otherwise stays
        ' Nothing.
        If IdiomaTraduccion <> ayudas.Constantes.IDIOMA_ORIGEN Then
            clasTraduce = New Utilidades.Idiomas
            clasTraduce.TraducirFormulario(ConexionBD, Me)
        End If
    End Sub

    Public Sub lanzarPrincipal(ByVal tamaño As System.Drawing.Size, _
                               ByVal posicion As System.Drawing.Point)

        InitializeComponent()

        clsColorear.ColorearFormulario(Me)

        ' The final argument is True only when TamañoFormularios equals PANTALLA_COMPLETA.
        redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, _
                                    tamaño.Height, (ayudas.Constantes.TamañoFormularios = ayudas.Constantes.PANTALLA_COMPLETA))

    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

    Private Sub colorearFormulario(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load fires after the constructor, so this overrides any back color set earlier.
        Me.BackColor = clsColorear.ObtenerColor_Barras

    End Sub
End Class
