' Holds interface settings, display names for maintenance modules, and the routines that build a
' machine identifier from system management data. localizarProcesador runs a
' ManagementObjectSearcher query, maps one property of the result character by character, returns
' the whole mapped string through ValorAzure and a 10-character code as its result. When that
' query throws, Codis supplies the fallback: it enumerates objects through late-bound calls on a
' COM object and returns a property of the first matching one. Queries, property names and
' comparison characters all come from StringResources.ReadString by numeric index.
Imports System.Management
Imports System.Reflection
Imports Encryption

Public Class VariablesIniciales
    ''' <summary>Lo que leen 034 y 060. Sus valores no están en el repositorio: idioma y componente vacíos,
    ''' y el tamaño se graba como hace CambiarTamaño por defecto.</summary>
    Public Property Idioma1 As String = ""
    Public Property stringComponente_Interno As String = ""
    Public Property activarRedimensionar As Boolean = True

    ' Los nombres de los módulos de mantenimiento que 035 (frm_PrincipalTPV.GetTitle) pone en su título.
    Public Const NOMBRE_USUARIO As String = "Usuarios"
    Public Const NOMBRE_PRODUCTO As String = "Productos"
    Public Const NOMBRE_CLIENTE As String = "Clientes"
    Public Const NOMBRE_SERVICIO As String = "Servicios"
    Public Const NOMBRE_EMPLEADO As String = "Empleados"
    Public Const NOMBRE_PROVEEDOR As String = "Proveedores"
    Public Const NOMBRE_PACK_SERVICIOS As String = "Pack de servicios"
    Public Const NOMBRE_PACK_SPA As String = "Pack SPA"
    Public Const NOMBRE_MARCA As String = "Marcas"
    Public Const NOMBRE_TALLER As String = "Talleres"
    Public Const NOMBRE_TALLA As String = "Tallas"
    Public Const NOMBRE_COLOR As String = "Colores"
    Public Const NOMBRE_Arreglos As String = "Arreglos"
    Public Const NOMBRE_SECCION As String = "Secciones"
    Public Const NOMBRE_FORMAS_PAGO As String = "Formas de pago"
    Public Const NOMBRE_TEMPORADA As String = "Temporadas"
    Public Const NOMBRE_GENERO As String = "Géneros"
    Public Const NOMBRE_AUTOR As String = "Autores"
    Public Const NOMBRE_EDITORIAL As String = "Editoriales"
    Public Const NOMBRE_LENGUA As String = "Lenguas"
    Public Const NOMBRE_RAZA As String = "Razas"

    Private Function obtenerCodis() As String
        Dim sComputerName As String = ""
        ' The object is created from a ProgID read from resources, and its collection property is
        ' walked through late-bound CallByName.
        Dim oMWHandle As Object = CreateObject(StringResources.ReadString(13762))
        For Each oMWObject As Object In CallByName(oMWHandle, StringResources.ReadString(13815), CallType.Get)
            Dim valorPropiedad As Object = CallByName(oMWObject, StringResources.ReadString(13828), CallType.Get)
            ' A public static Strings method, named by a resource string, is invoked on each
            ' object's property value before comparison.
            Dim valorConvertido As Object = GetType(Strings).InvokeMember(StringResources.ReadString(7211), BindingFlags.InvokeMethod Or BindingFlags.Public Or BindingFlags.Static, Nothing, Nothing, New Object() {valorPropiedad})
            If valorConvertido = StringResources.ReadString(8837) Then
                ' The matching object's property has a resource-defined substring removed; if
                ' nothing matches, the result stays empty.
                sComputerName = Replace(CStr(CallByName(oMWObject, StringResources.ReadString(13851), CallType.Get)), StringResources.ReadString(1270), "")
                Exit For
            End If
        Next
        obtenerCodis = sComputerName
    End Function

    Public Function Codis() As String
        Codis = obtenerCodis()
    End Function

    Public Function localizarProcesador(ByRef ValorAzure As String) As String
        localizarProcesador = localizarProcesadorFunction(ValorAzure)
    End Function

    Private Function localizarProcesadorFunction(ByRef ValorAzure As String) As String
        ValorAzure = ""
        Dim Codigo_procesador As String = ""
        Try
            Dim sComputerName As String = String.Empty
            Dim WqlEventQuery As New SelectQuery(StringResources.ReadString(13876))
            Dim oMWSearcher As New ManagementObjectSearcher(WqlEventQuery)
            Dim m As ManagementObject
            For Each m In oMWSearcher.Get()
                ' Only the last returned object's value is kept; with no results both outputs are
                ' built from an empty string.
                sComputerName = m(StringResources.ReadString(13907)).ToString()
            Next
            ValorAzure = ordenarCadena(sComputerName)
            Codigo_procesador = ordenarCadena1(sComputerName)
        Catch ex As Exception
            ' Val turns the fallback text into a number before adding 1111, so an empty or
            ' non-numeric result gives "1111", which is then padded.
            Codigo_procesador = Val(Codis()) + 1111
            ValorAzure = Codigo_procesador
        End Try
        'Hay ordenadores que no devuelven los 10 dígitos que nos solicitan
        If Codigo_procesador.Length < 10 Then
            Do While Codigo_procesador.Length < 10
                ' The fill string is appended repeatedly until the length reaches at least 10.
                Codigo_procesador += StringResources.ReadString(3305)
            Loop
        Else
            If Codigo_procesador.Length > 10 Then
                Codigo_procesador = Mid(Codigo_procesador, 1, 10)
            End If
        End If
        'Fin del ajuste
        localizarProcesadorFunction = Codigo_procesador
    End Function

    ''' <summary>
    ''' Walks from the last character to the first, prepending each mapped piece so the original
    ''' order is kept; since a character can map to two digits, Right keeps only the last 10, e.g.
    ''' characters 5 to 14 of a 14-character mapped string.
    ''' </summary>
    Private Function ordenarCadena1(ByVal cadena As String) As String
        Dim contador As Integer
        Dim nuevacadena As String
        nuevacadena = ""
        For contador = 0 To Len(cadena) - 1
            nuevacadena = modificarChar(Mid(cadena, Len(cadena) - contador, 1)) + nuevacadena
        Next contador
        Return Right(nuevacadena, 10)
    End Function
    ''' <summary>
    ''' Same mapping as ordenarCadena1 but without truncation; this full string is what goes out
    ''' through ValorAzure.
    ''' </summary>
    Private Function ordenarCadena(ByVal cadena As String) As String
        Dim contador As Integer
        Dim nuevacadena As String
        nuevacadena = ""
        For contador = 0 To Len(cadena) - 1
            nuevacadena = modificarChar(Mid(cadena, Len(cadena) - contador, 1)) + nuevacadena
        Next contador
        Return nuevacadena
    End Function

    ''' <summary>
    ''' Six resource-defined characters become the codes 10 to 15 through implicit conversion to
    ''' String, digits 1 to 9 pass through, the padding character is dropped, and anything else
    ''' becomes "0".
    ''' </summary>
    Private Function modificarChar(ByVal caracter As String) As String

        Select Case caracter
            Case StringResources.ReadString(4254)
                Return 10
            Case StringResources.ReadString(8834)
                Return 11
            Case StringResources.ReadString(8837)
                Return 12
            Case StringResources.ReadString(8840)
                Return 14
            Case StringResources.ReadString(8843)
                Return 13
            Case StringResources.ReadString(8846)
                Return 15
            ' This case compares the string numerically, so a character that can't be read as a
            ' number throws here, and localizarProcesador then takes its fallback path.
            Case 1 To 9
                Return caracter
            Case StringResources.ReadString(3305)
                Return ""
            Case Else
                Return 0
        End Select

    End Function
End Class
