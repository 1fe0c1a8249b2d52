' Lo que frmInfoConsumos usa. La ventana es de la caja de la clínica veterinaria: su
' programa (glb, la venta de los consumos, la ficha de empleados) no está en el repositorio; aquí hay un sustituto
' sencillo que deja correr el código de la ventana (consumos de internación sobre Items, ItemsPresupuesto y
' CargosConsumosInternados) sin hacer la venta.
Partial Public Class frmInfoConsumos
    Private Valor As Long
    Private ModoConsumo As String = ""

    Private ReadOnly Property db As Utilidades.ConexionBD
        Get
            Return VariablesCaja.g_conexionLocal
        End Get
    End Property

    ' Conexión, disco y procesador con que se colorea la ventana.
    Private ReadOnly Property colorClaro As OleDbConnection
        Get
            Return VariablesCaja.g_conexion
        End Get
    End Property
    Private ReadOnly Property colorOscuro As String
        Get
            Return VariablesCaja.g_Disco_Principal
        End Get
    End Property
    Private ReadOnly Property colorGris As String
        Get
            Return VariablesCaja.nombre_procesador
        End Get
    End Property

    Private Sub InitializeComponent()
        Disposicion.CrearControles(Me, components)
    End Sub

    ''' <summary>El colorador que el constructor guarda en colores es el que usa lanzarPrincipal.</summary>
    Private Sub inicio()
        colorear = colores
    End Sub

    ''' <summary>Los bonos del cliente: la tabla de bonos de la clínica no está en el repositorio.</summary>
    Private Sub rellenarGridBonos()
    End Sub

    ''' <summary>Los paquetes del cliente: la tabla de paquetes de la clínica no está en el repositorio.</summary>
    Private Sub rellenarGridPack()
    End Sub

    ''' <summary>Los adicionales que faltan por facturar: sin la lista de adicionales de la clínica, ninguno.</summary>
    Private Function ListaAdicionales(ByVal soloFaltan As Boolean) As List(Of Object)
        Return New List(Of Object)
    End Function

    ''' <summary>Marca el consumo de internación como facturado.</summary>
    Private Sub GuardarItemConsumo(ByVal item As Item, ByVal adicionales As List(Of Object), ByVal itemId As Long, ByVal id As Long, ByVal orden As Integer)
        Dim comando As New OleDbCommand("INSERT INTO CargosConsumosInternados (ItemId, Facturado) VALUES (?, ?)", VariablesCaja.g_conexion)
        comando.Parameters.AddWithValue("ItemId", itemId)
        comando.Parameters.AddWithValue("Facturado", True)
        comando.ExecuteNonQuery()
    End Sub
End Class

''' <summary>Un artículo de Items.</summary>
Public Class Item
    Public Property Id As Long
    Public Property Codigo As String = ""
    Public Property Nombre As String = ""
    Public Property Plazo As Object
End Class

''' <summary>Un adicional de un consumo: código y descripción.</summary>
Public Class Adicional
    Public Property Codigo As String = ""
    Public Property Descripcion As String = ""
End Class

''' <summary>Un consumo veterinario: fecha, ticket y profesional.</summary>
Public Class objConsumoVeterinario
    Public Property Fecha As Date
    Public Property Ticket As String = ""
    Public Property Profesional As Object
End Class

Friend Class Consultas
    ''' <summary>El artículo de Items con ese código (Nothing si no está).</summary>
    Friend Shared Function ObtenerItemXCodigo(ByVal bd As Utilidades.ConexionBD, ByVal codigo As String, ByVal filtro As String) As Item
        Dim comando As New OleDbCommand("SELECT Id, Codigo, Nombre, Plazo FROM Items WHERE Codigo = ?", bd._conexion)
        comando.Parameters.AddWithValue("Codigo", codigo)
        Using lector = comando.ExecuteReader()
            If Not lector.Read() Then Return Nothing
            Return New Item With {.Id = CLng(lector("Id")), .Codigo = lector("Codigo").ToString, .Nombre = lector("Nombre").ToString, .Plazo = lector("Plazo")}
        End Using
    End Function
End Class

''' <summary>La conexión del programa de la clínica.</summary>
Friend Class Class1
    Friend Shared ReadOnly Property _conexion As OleDbConnection
        Get
            Return VariablesCaja.g_conexion
        End Get
    End Property
End Class

''' <summary>Lo que la ventana lee del programa de la clínica: idioma, traductor, tamaño y conexión de la caja.</summary>
Friend Class Principal
    Friend Shared idioma As String = Utilidades.Idiomas.idiomaEspañol
    Friend Shared idiomas As New Utilidades.Idiomas
    Friend Shared ReadOnly Property cambiarTamaño As Utilidades.Redimensionar
        Get
            Return VariablesCaja.Tamaño
        End Get
    End Property
    Friend Shared ReadOnly Property dbCarritoCompraConection As OleDbConnection
        Get
            Return VariablesCaja.g_conexion
        End Get
    End Property
End Class

''' <summary>El máximo de consumos que se imprimen juntos.</summary>
Friend Class frmConsumosVet
    Friend Const CantMaxConsumosAImp As Integer = 0
End Class

''' <summary>
''' Sustituto del programa de la clínica veterinaria (su venta no está en el repositorio): guarda el estado que la
''' ventana lee y no hace la venta.
''' </summary>
Friend Class glb
    Friend Shared IgnorarFlujoDeCajaParaNuevaVenta As Boolean
    Friend Shared NumeroTicket As Long
    Friend Shared EsTutor As Integer
    Friend Shared NoDarVuelta As Boolean
    Friend Shared BuscarProfesional As Boolean
    Friend Shared Sub NuevaVenta(ByVal ventana As Form, ByVal cliente As Long, ByVal texto As String, ByVal profesional As Object)
    End Sub
    Friend Shared Sub VentaItem(ByVal ventana As Form, ByVal fila As DataGridViewRow, ByVal consumos As List(Of Object), ByVal ticket As Long, ByVal servicios As DataGridView,
                                ByVal cantidad As TextBox, ByVal ignorarFlujo As Boolean, ByVal cliente As Long, ByVal mascota As Long, ByVal codVenta As Integer, ByVal noDarVuelta As Boolean)
    End Sub
End Class

''' <summary>La ficha de empleados de la clínica, que no está en el repositorio: dice que no está y se cierra.</summary>
Public Class frmEmpleados
    Inherits ModuloAusente
    Public Property Valor As New List(Of Object)
    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal filtro As Object)
        MyBase.New("Empleados")
    End Sub
End Class
