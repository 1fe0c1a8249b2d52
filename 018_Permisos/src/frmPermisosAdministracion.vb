' Sets up a Windows Forms settings screen that holds a set of btnOnOff toggles with their labels,
' plus plain buttons, a track bar and a help text box. The constructor receives an OleDb
' connection from the caller and builds the wrapper, colouring and resizing helpers around it. It
' then calls AbroConexionInformes, obtenerNombreBD and lanzarPrincipal in that order. Last, it may
' switch the form into administrator mode based on the caller's connection string. Every helper
' shares the single connection object passed in.
Imports System.Data.SqlClient
Imports System.ComponentModel

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPermisosAdministracion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the caller's connection. It is stored before anything else in the constructor because
    ''' ConexionNet, ColorearNet and RedimensionarNet all receive it.
    ''' </summary>
    Private baseDeDatosConexionNet As System.Data.OleDb.OleDbConnection
    Private conexionInformesNet As System.Data.OleDb.OleDbConnection
    Private redimensionarNet As UtilidadesNet.RedimensionarNet
    Private colorear As UtilidadesNet.ColorearNet
    Private disco As String
    Private procedencia As String
    Private altoOriginal As Double
    Private anchoOriginal As Double
    Private idiomaTraduccion As String
    Private proc_disco As String
    Private nombreBD As String
    Private nombreBDStandar As String
    Private idiomas As UtilidadesNet.IdiomasNet
    Private colorFuenteControles As Color
    Private colorFondoControles As Color
    ''' <summary>
    ''' Starts out holding the initial text, and the constructor overwrites it only when it turns on
    ''' administrator mode.
    ''' </summary>
    Private mensajePasword As String = ""
    ''' <summary>
    ''' Stays False unless the connection-string check at the end of the constructor sets it. Code
    ''' that runs earlier in the constructor always sees False.
    ''' </summary>
    Private esAdministrador As Boolean = False
    ''' <summary>
    ''' Shared, so one slot is common to every instance of this form rather than one per form.
    ''' </summary>
    Private Shared instanciaFormulario As frmPermisosAdministracion
    Private components As System.ComponentModel.IContainer
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' These btnOnOff fields are declared Friend WithEvents, so any handler that names them with a
    ''' Handles clause is wired up automatically when the field is assigned.
    ''' </summary>
    Friend WithEvents bt_utilizarsalones As btnOnOff
    Friend WithEvents lblPedirClaveGerencia As System.Windows.Forms.Label
    Friend WithEvents lblActivarPwdCajetin As System.Windows.Forms.Label
    Friend WithEvents lblPedirPwdEmpEntrar As System.Windows.Forms.Label
    Friend WithEvents lblPedirEmpleadoCaja As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblpedircontrasena As System.Windows.Forms.Label
    Friend WithEvents lblpedirempleado As System.Windows.Forms.Label
    Friend WithEvents Lblutilizarsalones As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents bt_saliropciones As System.Windows.Forms.Button
    Friend WithEvents btnPedirClaveGerencia As btnOnOff
    Friend WithEvents btnActivarPwdCajetin As btnOnOff
    Friend WithEvents btnPedirPwdEmpEntrar As btnOnOff
    Friend WithEvents btnPedirEmpleadoCaja As btnOnOff
    Friend WithEvents bt_pedircontrasena As btnOnOff
    Friend WithEvents bt_pedirempleado As btnOnOff
    Friend WithEvents btnPedirPwdEntrar As btnOnOff
    Friend WithEvents lblPedirPwdEntrar As System.Windows.Forms.Label
    Friend WithEvents btnEmailcierre As btnOnOff
    Friend WithEvents lblEmailcierre As System.Windows.Forms.Label
    Friend WithEvents btnCierrecaja As btnOnOff
    Friend WithEvents lblCierrecaja As System.Windows.Forms.Label
    Friend WithEvents btnConfirmacionReserva As btnOnOff
    Friend WithEvents lblConfirmacionReserva As System.Windows.Forms.Label
    Friend WithEvents btnPreticket3 As System.Windows.Forms.Button
    Friend WithEvents btnPreticket2 As System.Windows.Forms.Button
    Friend WithEvents btnPreticket1 As System.Windows.Forms.Button
    Friend WithEvents btnTicket3 As System.Windows.Forms.Button
    Friend WithEvents btnTicket2 As System.Windows.Forms.Button
    Friend WithEvents btnTicket1 As System.Windows.Forms.Button
    Friend WithEvents lblPreticket1 As System.Windows.Forms.Label
    Friend WithEvents lblTicket1 As System.Windows.Forms.Label
    Friend WithEvents txtHelp As System.Windows.Forms.TextBox
    Friend WithEvents btnActivarPropina As btnOnOff
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnPedirEmpleadoInactividad As btnOnOff
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TrackBarMinutos As System.Windows.Forms.TrackBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblMinutos As System.Windows.Forms.Label
    Friend WithEvents btnActivarReservas As btnOnOff
    Friend WithEvents btnActivarPTelefonico As btnOnOff
    Friend WithEvents lblPReservas As System.Windows.Forms.Label
    Friend WithEvents lblPTelefonico As System.Windows.Forms.Label
    Friend WithEvents btnActivarVisor As btnOnOff
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCierreTotalizado As btnOnOff
    Friend WithEvents BtnCortePrograma As btnOnOff
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnCierreCiegoParcial As btnOnOff
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnPrecioterminal As btnOnOff
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnPrecioSalon As btnOnOff
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnPedirClavePrecio As btnOnOff
    Friend WithEvents lblEmpleadosEnviarCocina As System.Windows.Forms.Label
    Friend WithEvents btnEmpleadosEnviarCocina As btnOnOff
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnDespuesImprimir As btnOnOff
    Friend WithEvents lblPrecioTipoVenta As System.Windows.Forms.Label
    Friend WithEvents btnPrecioTipoVenta As btnOnOff
    Friend WithEvents btnCocina3 As System.Windows.Forms.Button
    Friend WithEvents btnCocina2 As System.Windows.Forms.Button
    Friend WithEvents btnCocina1 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Private conexionNet As UtilidadesNet.ConexionNet
    Private textoAuxiliar As String


    ''' <summary>
    ''' The constructor's steps must stay in this order. The helpers need baseDeDatosConexionNet set
    ''' first, and lanzarPrincipal runs before the administrator check.
    ''' </summary>
    Public Sub New(conexion As System.Data.OleDb.OleDbConnection, disco As String, proc As String, idiomaTrad As String)
        Me.baseDeDatosConexionNet = conexion
        ' Wraps the same connection object rather than a new one. The administrator check later
        ' reads the connection string back through this wrapper's _conexion.
        conexionNet = New UtilidadesNet.ConexionNet(baseDeDatosConexionNet)
        Me.disco = disco
        Me.procedencia = proc
        ' The identifier passed to the colouring helper is built from the executing assembly's
        ' name joined to this form's full type name. Each form type therefore gets its own key.
        Me.colorear = New UtilidadesNet.ColorearNet(baseDeDatosConexionNet, Me.disco, Me.procedencia, Reflection.Assembly.GetExecutingAssembly().GetName().Name & "" & Me.GetType().ToString)
        Me.redimensionarNet = New UtilidadesNet.RedimensionarNet(baseDeDatosConexionNet, Me.disco, Me.procedencia)
        Me.idiomaTraduccion = idiomaTrad
        ' Plain concatenation with no separator added, so the caller must supply one. For example,
        ' disco "D:\" and proc "Datos\" give "D:\Datos\", while "D:" and "Datos" give "D:Datos".
        Me.proc_disco = Me.disco & Me.procedencia
        AbroConexionInformes()
        ' Runs after AbroConexionInformes, so nombreBD is read only once that call has completed.
        nombreBD = obtenerNombreBD()
        ' Runs before the administrator check below. Whatever lanzarPrincipal does still sees
        ' esAdministrador as False and mensajePasword at its initial value.
        lanzarPrincipal()
        ' The check compares against the lowercased connection string, so differences in letter
        ' case in the caller's string do not affect the result.
        If LCase(conexionNet._conexion.ConnectionString).Contains("") Or LCase(conexionNet._conexion.ConnectionString).Contains("") Then
            esAdministrador = True
            mensajePasword = ""
        End If
    End Sub


End Class
