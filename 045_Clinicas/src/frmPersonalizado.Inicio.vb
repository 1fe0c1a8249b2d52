' Builds a touch-panel form for an employee: the constructor stores the employee, then
' lanzarPrincipal creates the controls, colors the form, rescales it and registers it.
Imports Utilidades
Imports System.Reflection
Imports System.Data.SqlClient
Partial Public Class frmPersonalizado
    Inherits System.Windows.Forms.Form

    Dim mcolorear As Utilidades.Colorear
    Dim mempleado As Empleado
    Dim conexion As Utilidades.ConexionBD = New Utilidades.ConexionBD(cn_conexion)
    Friend WithEvents btnRegistroLaboral As System.Windows.Forms.Button


    Public Sub New(ByVal _empleado As Empleado)
        MyBase.New()
        mempleado = _empleado
        lanzarPrincipal()
    End Sub

    Sub lanzarPrincipal()
        ConstruyelosControlesPanelTactil()

        ' Colors are looked up by a key joining the assembly name, nv and this form's full type
        ' name.
        mcolorear = New Utilidades.Colorear(cn_conexion, mod_General, ml_lenguaje, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & nv & Me.GetType().ToString)
        mcolorear.ColorearFormulario(Me)
        Rs_dimen.ObtenerDimensiones(nf, na)
        Rs_dimen.CambiarTamaño(Me, Me.Width, Me.Height, nf, na, True)
        nf = Me.Width
        na = Me.Height
        RegistrarForm(Me)
        ColorForeGro = mcolorear.Obtenercolorletra
        ' Needs btnRegistroLaboral set by ConstruyelosControlesPanelTactil; while it is Nothing
        ' this line throws.
        ColorBackGro = btnRegistroLaboral.FlatAppearance.BorderColor
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base disposal run even if disposing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub


End Class
