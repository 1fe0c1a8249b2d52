' Piezas que los ficheros de 020 usan. Cada ventana de la caja lee la conexión, el
' disco, el procesador, el idioma y el redimensionador que le pasa el programa que la abre bajo un nombre propio
' (g_conexion, p01_ConexionPrincipal, A.Variables.conexionPrincipal, AccesoExt.conAccess, cn...): aquí están esos
' nombres, y VariablesCaja.Iniciar los llena todos con los mismos valores.
Imports System.ComponentModel
Imports UtilidadesNet

Namespace A
    ''' <summary>Cadenas ocultas (tabla del ofuscador): los datos están ocultos y no se suministran. Devuelve "".</summary>
    Friend Class c8bc10cb5d25b7161c1a6f181b2f5607a
        Public Shared Function c2116125bdef47f9f4bdc5304693b00c1(ByVal desplazamiento As Integer) As String
            Return ""
        End Function
    End Class

    ''' <summary>Constantes ocultas de frmLupa (un separador y el código del idioma por defecto): no se suministran.</summary>
    Friend Class Constantes
        Public Shared Function Constantes_1(ByVal desplazamiento As Integer) As String
            Return ""
        End Function
    End Class

    ''' <summary>El estado de la caja que lee frmLupa.</summary>
    Friend Class Variables
        Public Shared conexionPrincipal As OleDbConnection
        Public Shared colorSkin As String = ""
        Public Shared tipoSkin As String = ""
        Public Shared cambiaFormulario As Utilidades.Redimensionar
        Public Shared ColorFoco As Color
        Public Shared idiomaPorDefecto As String = ""
        Public Shared traducirForm As IdiomasNet
    End Class
End Namespace

''' <summary>El estado de la caja que lee frmConfirmacionEliminacion.</summary>
Friend Class AccesoExt
    Public Shared conAccess As OleDbConnection
    Public Shared Path As String = ""
    Public Shared conServidor As String = ""
    Public Shared Idioma As String = "ES"
    Public Shared idiomaNet As IdiomasNet
    Public Shared configuracion As Utilidades.Redimensionar
End Class

''' <summary>La conexión, el disco y el procesador con que frmBuscarCliente colorea la ventana.</summary>
Friend Class Cobros
    Public Shared ColorBotonOK As OleDbConnection
    Public Shared ColorBotonCancelar As String = ""
    Public Shared ColorAzulBerry As String = ""
End Class

''' <summary>El separador del nombre de ventana y el redimensionador de frmBuscarCliente.</summary>
Friend Class SolreLor_Varios
    Public Const Separador As String = "."
    Public Shared Sub CambiarTamaño(form As Form, anchoAnt As Double, altoAnt As Double, anchoNuevo As Double, altoNuevo As Double, Optional grabar As Boolean = True)
        VariablesCaja.Tamaño.CambiarTamaño(form, anchoAnt, altoAnt, anchoNuevo, altoNuevo, grabar)
    End Sub
End Class

Namespace Global.Utilidades
    ''' <summary>Utilidades.CambiarTamaño (FrmConsumoBono): el redimensionador de la caja.</summary>
    Friend Module CambioTamañoCaja
        Friend Sub CambiarTamaño(form As Form, anchoAnt As Double, altoAnt As Double, anchoNuevo As Double, altoNuevo As Double, Optional grabar As Boolean = True)
            Global.Caja.VariablesCaja.Tamaño.CambiarTamaño(form, anchoAnt, altoAnt, anchoNuevo, altoNuevo, grabar)
        End Sub
    End Module
End Namespace

Public Module VariablesCaja
    ''' <summary>El redimensionador que el programa pasa a la caja.</summary>
    Public Tamaño As Utilidades.Redimensionar

    ' frmCajaTpv
    Public g_conexion As OleDbConnection
    Public g_conexionLocal As ConexionNet
    Public g_Disco_Principal As String = ""
    Public nombre_procesador As String = ""
    Public reajusta As RedimensionarNet
    Public traductor As IdiomasNet
    Public conexInf As OleDbConnection
    Public color_fondo As Color
    Public g_ABRIR_CAJON As Boolean
    Public g_ABRIR_CAJON_TICKET As String = ""
    Public g_Restaurante_Sin_Proceso As Boolean

    ' FrmObservacionesCocina
    Public p01_ConexionPrincipal As OleDbConnection
    Public p04_ColorFormulario As String = ""
    Public p05_ColorGrid As String = ""
    Public p015_NombreIdioma As String = "ESPAÑOL"
    Public p016_Propiedades As Utilidades.Redimensionar
    Public p017_Idiomas As IdiomasNet
    Public p019_ColorBoton As Color

    ' FrmConsumoBono
    Public cn As OleDbConnection
    Public cadConBDConsulta As String = ""
    Public rutaInforme As String = ""
    Public idioma As String = "esp"

    ' frmVentasActivas
    Public conn As OleDbConnection
    Public idEmp As String = ""
    Public idTpv As String = ""
    Public idIdioma As String = "ESP"
    Public oIdiomas As Utilidades.Idiomas
    Public oResolucion As Utilidades.Redimensionar
    Public oBD As ConexionNet
    Public oVentas As Venta
    Public Compartido As Boolean
    Public gblTerminal As String = "0"
    Public gblNombreBD As String = ""
    Public gblColorTexto As Color = Color.Black
    Public decimalesMostrar As Integer = 2
    Public sTextoTitulo As String = ""

    ' frmCobrar_Estetica
    Public idiomaCaja As String = ""

    ''' <summary>
    ''' Lo que hace el programa que abre la caja: da a cada nombre la conexión, el disco, el procesador, el
    ''' redimensionador y el idioma con que se abre.
    ''' </summary>
    Public Sub Iniciar(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal redimensionar As Utilidades.Redimensionar, ByVal idiomaTrad As String)
        Tamaño = redimensionar
        g_conexion = conexion : g_conexionLocal = New ConexionNet(conexion) : g_Disco_Principal = disco : nombre_procesador = proc
        p01_ConexionPrincipal = conexion : p04_ColorFormulario = disco : p05_ColorGrid = proc : p016_Propiedades = redimensionar
        A.Variables.conexionPrincipal = conexion : A.Variables.colorSkin = disco : A.Variables.tipoSkin = proc : A.Variables.cambiaFormulario = redimensionar
        AccesoExt.conAccess = conexion : AccesoExt.Path = disco : AccesoExt.conServidor = proc : AccesoExt.configuracion = redimensionar
        Cobros.ColorBotonOK = conexion : Cobros.ColorBotonCancelar = disco : Cobros.ColorAzulBerry = proc
        cn = conexion : cadConBDConsulta = disco : rutaInforme = proc
        conn = conexion : idEmp = disco : idTpv = proc : oResolucion = redimensionar : oBD = g_conexionLocal : oVentas = New Venta(g_conexionLocal)
        gblNombreBD = conexion.Database
        idiomaCaja = idiomaTrad
    End Sub

    ''' <summary>El botón táctil de una venta abierta (frmVentasActivas): valor, texto y colores.</summary>
    Public Function GeneraObjPanel(ByVal valor As Object, ByVal texto As String, ByVal imagen As String, ByVal nombreBD As String, ByVal colorLetra As Color,
                                   ByVal colorBoton As Color, ByVal colorLetraLabel As Color, ByVal textoLabel As String, ByVal mostrarImagen As Boolean) As PanelTactil.ObjetoPanel
        Dim objeto As New PanelTactil.ObjetoPanel
        objeto.Valor = valor
        objeto.TextoBoton = texto
        objeto.ColorLetraBoton = colorLetra
        objeto.ColorBoton = colorBoton
        objeto.ColorLetraLabel = colorLetraLabel
        objeto.TextoLabel = textoLabel
        objeto.MostrarImagen = mostrarImagen
        If imagen <> "" AndAlso IO.File.Exists(imagen) Then objeto.ImagenBoton = Image.FromFile(imagen)
        Return objeto
    End Function

    ''' <summary>El color de cada terminal en la lista de ventas abiertas (0 a 3).</summary>
    Public Function NumeroAColor(ByVal numero As Integer) As Color
        Select Case numero
            Case 0 : Return Color.LightSkyBlue
            Case 1 : Return Color.LightGreen
            Case 2 : Return Color.Khaki
            Case Else : Return Color.LightSalmon
        End Select
    End Function
End Module


Partial Public Class frmLupa
    Private filaLupa As DataGridViewRow

    ''' <summary>Pasa la línea de la venta elegida a las cajas de la lupa y a las etiquetas que la muestran.</summary>
    Private Sub TragetGrid(ByVal fila As DataGridViewRow)
        filaLupa = fila
        If fila Is Nothing Then Return
        For Each celda As DataGridViewCell In fila.Cells
            Dim valor As String = If(celda.Value Is Nothing OrElse IsDBNull(celda.Value), "", celda.Value.ToString)
            Select Case LCase(celda.OwningColumn.Name)
                Case "descripcion", "nombre", "producto", "nombre_item" : txtNomProducto.Text = valor : lblNomProducto.Text = valor
                Case "cantidad", "unidades", "unidades_item" : txtCantidad.Text = valor : lblCantidad.Text = valor
                Case "descuento", "dto", "descuento_item" : txtDescuento.Text = valor
                Case "precio_unit_item" : lblPrecioUnit.Text = valor
                Case "total", "importe", "precio" : txtTotal.Text = valor : lblTotal.Text = valor
            End Select
        Next
    End Sub
End Class

Partial Public Class frmBuscarCliente
    ''' <summary>La ventana de búsqueda se abre del tamaño de su diseño, en el centro.</summary>
    Private Sub cargarPropiedades()
        Me.StartPosition = FormStartPosition.Manual
    End Sub
End Class

''' <summary>El interruptor ON/OFF de la caja: el de 001 (Controles), con el tipo de línea que le da el diseño.</summary>
Public Class btnOnOff
    Inherits VisorCocina.btnOnOff
    Public Enum DibujarLinea
        Ninguna = 0
        Linea = 1
    End Enum
End Class

Namespace BD
    ''' <summary>
    ''' El empleado de la venta (lbl_Empleado.Tag de la caja): la lista de ventas abiertas lo guarda como BD.Empleados, la
    ''' caja (Dependiente) y el cobro (Empleado) con su nombre, y las ventanas de 059 que abre la caja como su empleado
    ''' (Billing.GlobalState.PanelItem): es ese mismo empleado.
    ''' </summary>
    Friend Class Empleados
        Inherits Billing.GlobalState.PanelItem
        Friend Sub New(ByVal id As Long, ByVal nombre As String, ByVal usuario As String)
            MyBase.New(id.ToString, nombre, "", "", "", usuario, "", 0)
        End Sub
    End Class
End Namespace

''' <summary>
''' El teclado en pantalla de las ventanas de la caja (frmCobrar lo declara): cada tecla escribe su letra o cifra (la de
''' su nombre en bt_0 a bt_9, la de su Tag en las demás) en la caja de texto; C.E la vacía y BORRAR quita la última.
''' </summary>
Public Class Teclado
    Public Shared Sub Escribir(ByVal caja As TextBox, ByVal tecla As Button)
        If caja Is Nothing OrElse caja.ReadOnly Then Exit Sub
        Dim valor As String = If(tecla.Name Like "bt_#", tecla.Name.Substring(3), CStr(tecla.Tag))
        Select Case valor
            Case "C.E"
                caja.Text = ""
            Case "BORRAR"
                If caja.TextLength > 0 Then caja.Text = caja.Text.Substring(0, caja.TextLength - 1)
            Case Else
                If valor.Length <> 1 Then Exit Sub
                If caja.SelectionLength > 0 AndAlso caja.SelectionLength = caja.TextLength Then caja.Text = ""
                caja.Text &= valor
        End Select
    End Sub
End Class

''' <summary>La configuración del cobro (frmCobrar la declara y no la usa).</summary>
Public Class Configuracion
End Class

''' <summary>El cliente que la caja pasa al cobro de estética.</summary>
Public Class Cliente
    Public Property Id As Long
    Public Property Nombre As String = ""
    Public Property Apellido As String = ""
End Class

''' <summary>Una impresora elegida para el ticket del cobro de estética (la lista se declara y no se llena).</summary>
Public Class ImpresorasSeleccionar
End Class

''' <summary>Un vale de descuento aplicado al cobro: número, importe del vale y totales sin él.</summary>
Public Class arrValeaCobrar
    Public Property numVale As String
    Public Property importeVale As Double
    Public Property totalSinVale As Double
    Public Property importeSinVale As Double
    Public Property importeAplicado As Double
    Public Sub New(numVale As String, importeVale As Double, totalSinVale As Double, importeSinVale As Double, importeAplicado As Double)
        Me.numVale = numVale : Me.importeVale = importeVale : Me.totalSinVale = totalSinVale
        Me.importeSinVale = importeSinVale : Me.importeAplicado = importeAplicado
    End Sub
End Class

''' <summary>La cabecera de la venta que mira la ventana de bonos: el NIF del cliente y el bono que consume.</summary>
Public Class VentaHead
    Public Property nif_cliente As String = ""
    Public Property ConsumirBonoJunto As String = ""
End Class

''' <summary>La conexión propia de frm_Caja (se declara y no se usa).</summary>
Public Class Conexion
End Class

''' <summary>El panel con doble búfer del diseño de frmCaja y frmCajaPellarix: el de 056.</summary>
Public Class DblBufferedPanel
    Inherits PanelTactil2017.DblBufferedPanel
End Class
