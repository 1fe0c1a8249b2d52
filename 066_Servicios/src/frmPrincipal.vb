' Sets up the main form from a supplied database connection and utilities object, and records
' whether the caller asked for the clients-only view. The constructor loads the form, rescales it
' to the primary screen, colours it, and then picks the exe value from the connection string.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO.Directory
Imports Redimensionar
Imports PermisosEmpleado
Imports Utilidades
Imports System.ComponentModel
Imports System.Drawing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Dim DistribuidoraBD As Boolean = True

    Dim _bd As ConexionBD.ConexionBD
    Dim dtServicios As New BindingSource

    Dim esSuperUsuario As Boolean = False
    Dim _PermisosE As PermisosEmpleado.PermisosEmpleado
    Dim EsVisualizacionSoloClientes As Boolean = False
    Dim _ut As Utilidades1
    Dim exe As String = dm.Cadena(371)
    Dim _colorear As Utilidades.Colorear

    Shared ventana As frmPrincipal

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Public Sub New(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1, ByVal _vieneCaja As Boolean)

        Me._bd = _bd
        Me._ut = _ut
        EsVisualizacionSoloClientes = _vieneCaja
        CargarFormulario()
        Dim NuevaAncho As Integer
        Dim NuevaAlto As Double
        NuevaAncho = Screen.PrimaryScreen.WorkingArea.Width
        NuevaAlto = Screen.PrimaryScreen.WorkingArea.Height
        Dim _redimensionar As New Redimensionar.Redimensionar
        ' Scales from the form's current Width and Height to the primary screen's working area.
        _redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, NuevaAncho, NuevaAlto)
        _colorear = New Utilidades.Colorear(_bd.conexion, _ut.disco_num, _ut.proc, Me.Name)
        _colorear.ColorearFormulario(Me)
        Colorear = _colorear

        ' The first match wins; if neither string is found, exe keeps its field initializer.
        If UCase(_bd.conexion.ConnectionString).Contains(dm.Cadena(6252)) Then
            exe = dm.Cadena(323)
        ElseIf UCase(_bd.conexion.ConnectionString).Contains(dm.Cadena(6293)) Then
            exe = dm.Cadena(6340)
        End If
    End Sub

End Class
