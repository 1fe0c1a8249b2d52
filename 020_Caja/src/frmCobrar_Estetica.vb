' Declares the field-level state for one part of a Windows Forms form: customer identifiers,
' amounts stored as Double, Boolean flags, a list of order lines and several controls. Because the
' class is Partial, every other part of the same class shares these fields and may read or set
' them. Nothing here fixes the order in which they are used.
Imports System.Data.SqlClient
Imports PanelTactil
Imports Utilidades.Ficheros
Imports Utilidades.Conversiones
Imports Utilidades.Contabilidad
Imports Utilidades.GestionProductos
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCobrar_Estetica
    Inherits System.Windows.Forms.Form

    Private codCliente As Long
    Private nom_cliente As String
    Private esEmpresa As Boolean
    Private familia As FacturacionElectronicaPV.Familia
    Private fecha As Date
    Private objColorear As Utilidades.Colorear
    Private cs As FacturacionElectronicaPV.Componente
    ''' <summary>
    ''' Container for designer-created components, following the Windows Forms designer pattern, in
    ''' which it is disposed along with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are declared WithEvents, so handlers elsewhere in the class can bind to them
    ''' with Handles clauses, and assigning a new instance moves those bindings to it.
    ''' </summary>
    Friend WithEvents chkFactura10 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbRepDom As System.Windows.Forms.ComboBox
    Friend WithEvents frEnviandoTicketBai As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents frTicketAviso As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmdBonoDenda As System.Windows.Forms.Button

    ''' <summary>
    ''' Fields in this group start as False, 0 or Nothing until assigned, so any code that reads
    ''' them earlier sees those defaults.
    ''' </summary>
    Private tieneDeuda As Boolean
    Private impuestoDeuda As Double
    Private idClienteDatDeuda As Long
    Private idClienteCliDeuda As Long
    Private pagoEntrada As Double
    Private totalDeuda As Double
    Private cuotaDeuda As Double
    Private fPagoModificando As Boolean

    ''' <summary>
    ''' Held WithEvents like the controls above, so its events can be handled by methods in any part
    ''' of the class.
    ''' </summary>
    Friend WithEvents objFPago As PanelTactil.ObjetoPanel

    Private txtFoco As System.Windows.Forms.TextBox
    Private salto As Boolean
    Private cobroDeudaCompleta As Boolean
    Private revisaCobrosAparcado As Boolean
    Private estadoVenta As Boolean
    Private pagoCaja As Double
    Private nomFPago As String
    Private tieneOrigen As Boolean
    Private impuestoDeudaACalcular As Double
    Private MontoDeOdnTotal As Double
    Private MontoDeFrTotal As Double
    Private iva_devuelto_vuelta As Double
    Private codClientePagoDeuda As Long
    Private aliasCliente As String
    Private ccc As String
    Private observaciones As String
    Private esVentaDeuda As Boolean
    Private esDevolucion As Boolean
    ''' <summary>
    ''' Starts as Nothing, so it needs a New List before Add or a loop over it.
    ''' </summary>
    Private lista_fPago_anterior As List(Of FacturacionElectronicaPV.linPedido)
    Private pagoMixto As Boolean
    Private pagoConVale As Boolean
    Private numVale As String
    Private importeVale As Double
    Private importeTarjetaRegalo As Double
    Private tcFactVuelta As Double
    Private cerrando As Boolean

End Class
