' Partial class for a Windows Forms dialog. Its constructor creates a ConexionBD from
' gConOdontoLog, calls AbrirConexion, then calls lanzarPrincipal to apply colouring, resizing and
' per-control processing. lanzarPrincipal also writes several program-wide globals (gAnchoP,
' gAltoP, gColorBoton, gRutaCarpeta), so code that reads them after this form is built sees this
' form's values. The fields hold the connection, a photo adapter and table, and a record index and
' flags. Dispose releases the designer component container before the base form is disposed.
Imports System.Data.OleDb
Imports Utilidades.Funciones


Imports System.Data.OleDb.OleDbDataAdapter

Imports System.Data.OleDb.OleDbParameter
Imports Utilidades
Imports Buscar.frmBusqueda
Imports ConfRegionalPrograma.ConfRegional

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAnalisisFacial2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Colouring helper for this form; it stays Nothing until lanzarPrincipal creates it, so
    ''' Obtenercolorletra can only be read after that point.
    ''' </summary>
    Dim ColorP As Utilidades.Colorear

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls are declared WithEvents so event handlers with Handles clauses can attach to them;
    ''' Friend access makes them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents frOKCancel As System.Windows.Forms.Panel
    Friend WithEvents lblBorrar As System.Windows.Forms.Label
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents lblNomCliente As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents imgCliente As System.Windows.Forms.PictureBox
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents lblpagina As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Check44F As System.Windows.Forms.CheckBox
    Friend WithEvents Check47F As System.Windows.Forms.CheckBox
    Friend WithEvents Check45F As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents frCelulitis As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdDiagnostico As System.Windows.Forms.Button
    Friend WithEvents cmdCelulitis As System.Windows.Forms.Button
    Friend WithEvents cmdAdiposa As System.Windows.Forms.Button
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents fr_botones As System.Windows.Forms.Panel
    Friend WithEvents frFlechas As System.Windows.Forms.Panel
    Friend WithEvents lbl_paginas As System.Windows.Forms.Label
    Friend WithEvents btnDerecha As System.Windows.Forms.Button
    Friend WithEvents btnIzquierda As System.Windows.Forms.Button
    Friend WithEvents lbl_Fecha As System.Windows.Forms.Label
    Friend WithEvents cmdEliminar As System.Windows.Forms.Button
    Friend WithEvents cmdObservaciones As System.Windows.Forms.Button
    Friend WithEvents cmdImprimir As System.Windows.Forms.Button
    Friend WithEvents cmdBuscar As System.Windows.Forms.Button
    Friend WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Option116 As System.Windows.Forms.RadioButton
    Friend WithEvents Option115 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Option15 As System.Windows.Forms.RadioButton
    Friend WithEvents Option16 As System.Windows.Forms.RadioButton
    Friend WithEvents Option17 As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Option13 As System.Windows.Forms.RadioButton
    Friend WithEvents Option14 As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Check20 As System.Windows.Forms.CheckBox
    Friend WithEvents Check18 As System.Windows.Forms.CheckBox
    Friend WithEvents Check16 As System.Windows.Forms.CheckBox
    Friend WithEvents Check14 As System.Windows.Forms.CheckBox
    Friend WithEvents Check19 As System.Windows.Forms.CheckBox
    Friend WithEvents Check15 As System.Windows.Forms.CheckBox
    Friend WithEvents Check17 As System.Windows.Forms.CheckBox
    Friend WithEvents Check13 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Option120 As System.Windows.Forms.RadioButton
    Friend WithEvents Option113 As System.Windows.Forms.RadioButton
    Friend WithEvents Option119 As System.Windows.Forms.RadioButton
    Friend WithEvents Option118 As System.Windows.Forms.RadioButton
    Friend WithEvents Option114 As System.Windows.Forms.RadioButton
    Friend WithEvents Option110 As System.Windows.Forms.RadioButton
    Friend WithEvents Option111 As System.Windows.Forms.RadioButton
    Friend WithEvents Option112 As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents Check5 As System.Windows.Forms.CheckBox
    Friend WithEvents Check3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Check12 As System.Windows.Forms.CheckBox
    Friend WithEvents Check11 As System.Windows.Forms.CheckBox
    Friend WithEvents Check10 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Check9 As System.Windows.Forms.CheckBox
    Friend WithEvents Check8 As System.Windows.Forms.CheckBox
    Friend WithEvents Check7 As System.Windows.Forms.CheckBox
    Friend WithEvents Check4 As System.Windows.Forms.CheckBox
    Friend WithEvents Check6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Option117 As System.Windows.Forms.RadioButton
    Friend WithEvents Option19 As System.Windows.Forms.RadioButton
    Friend WithEvents Option18 As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Option12 As System.Windows.Forms.RadioButton
    Friend WithEvents Option11 As System.Windows.Forms.RadioButton
    Friend WithEvents Option10 As System.Windows.Forms.RadioButton
    Friend WithEvents cmd_nuevaficha As System.Windows.Forms.Button

    ''' <summary>
    ''' Of the two ConexionBD fields, only m_Conexion is assigned by the constructor; cConexion
    ''' keeps its default of Nothing here.
    ''' </summary>
    Dim cConexion As ConexionBD
    Private m_Conexion As ConexionBD
    Dim nuevoreg As Boolean
    ''' <summary>
    ''' The OleDb adapter and DataTable start as Nothing and need assigning before any member of
    ''' theirs is used.
    ''' </summary>
    Private m_adFotos As OleDbDataAdapter
    Dim m_tablafotos As DataTable

    ''' <summary>
    ''' The index starts at 0 and both Boolean flags start at False by default.
    ''' </summary>
    Dim m_indice As Integer = 0
    Dim Noseact As Boolean

    Friend WithEvents cmdAceptar2 As System.Windows.Forms.Button

    ''' <summary>
    ''' Friend limits construction to code in the same assembly. The order is fixed: the connection
    ''' object is assigned first, then AbrirConexion runs, then lanzarPrincipal applies the form's
    ''' appearance.
    ''' </summary>
    Friend Sub New()

        m_Conexion = New ConexionBD(gConOdontoLog)
        AbrirConexion()
        lanzarPrincipal()

    End Sub
    Public Sub lanzarPrincipal()

        ' IconoCabecera runs before the colouring helper exists, so it cannot depend on ColorP.
        IconoCabecera()

        ' The last argument joins the running assembly's name and the form's full type name with a
        ' backslash. For assembly "A" and type "N.frmAnalisisFacial2", it is
        ' "A\N.frmAnalisisFacial2". Because Me.GetType() gives the runtime type, a subclass would
        ' pass its own name.
        ColorP = New Utilidades.Colorear(gConOdontoLog, gImagenPrograma, gRutaAplicacion, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + "\" + Me.GetType().ToString)
        ColorP.ColorearFormulario(Me)

        ' The globals gAnchoP and gAltoP go first to ObtenerDimensiones and then to CambiarTamaño
        ' together with the form's current Width and Height.
        gAnchoR.ObtenerDimensiones(gAnchoP, gAltoP)
        gAnchoR.CambiarTamaño(Me, Me.Width, Me.Height, gAnchoP, gAltoP, True)
        ' After the resize, the globals are overwritten with this form's own size. Later readers
        ' get these dimensions, not the values that were passed in.
        gAnchoP = Me.Width
        gAltoP = Me.Height

        ' All_Controls is given the form itself and runs after colouring and resizing.
        All_Controls(Me)

        ' This global comes from the helper built above, so it must be read after ColorP is
        ' assigned.
        gColorBoton = ColorP.Obtenercolorletra

        ' cmdAceptar2 must already exist here. Its border colour is read after ColorearFormulario
        ' and All_Controls have run, so the global gets the value as it stands at that point.
        gRutaCarpeta = Me.cmdAceptar2.FlatAppearance.BorderColor

    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally ensures MyBase.Dispose still runs if disposing the component container
        ' throws.
        Try
            ' Managed components are released only when disposing is True; on the finalizer path
            ' (False) only the base class does its work.
            If disposing Then
                ' The container may be Nothing, so it is checked before Dispose is called.
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            ' The base call always comes last, so the form's own resources are released before the
            ' Form disposes itself.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
