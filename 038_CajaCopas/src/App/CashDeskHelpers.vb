' Holds the cash desk's application-wide shared state as public module fields. This state includes
' the database connections, license and branch identifiers, company and contact details, language,
' colors, and many numbered flags, counters and amounts that other code reads and writes directly.
' It also provides a connectivity check and two routines that read and flip a per-user app-access
' flag in ACCESSOS_APPS. Connection2, BranchCode and LicenseSerial must be assigned before
' LoadAppAccess or ToggleAppAccess runs. LoadAppAccess should run first, because ToggleAppAccess
' inverts whatever NoAppAccess currently holds.
Imports Caja_Copas
Imports System.Data.OleDb
Imports UtilidadesNet

Namespace Global.App
Partial Module CashDeskHelpers

    Public Connection As OleDb.OleDbConnection
    ''' <summary>
    ''' Both access routines issue their SQL through this ConexionNet instance.
    ''' </summary>
    Public Connection2 As ConexionNet
    Public gFactura As Caja_Copas.Venta
    Public Resizer As RedimensionarNet
    ''' <summary>
    ''' BranchCode and LicenseSerial are joined with no separator to form the USUARIO key; for
    ''' example "01" and "123" give 01123 in the SQL text.
    ''' </summary>
    Public BranchCode As String
    Public LicenseSerial As String
    Public Languages As IdiomasNet
    Public Connection3 As OleDb.OleDbConnection
    Public Const DefaultLanguage As String = "CASTELLANO"
    Public CurrentLanguage As String
    Public HasCustomServer As Boolean
    Public ServerPath As String
    Public SkipFallbackQuery As Boolean
    Public Connection4 As OleDb.OleDbConnection
    Public Connection5 As OleDb.OleDbConnection
    Public Connection6 As OleDbConnection
    Public ClientAddress As String
    Public RemainingDays As Integer
    Public CurrentProfile As String
    Public MachineIp As String 'IP maquina
    Public Flag1 As Boolean
    Public Text1 As String
    Public RoundingDigits As Integer
    Public Number1 As Long
    Public CurrentRecording As String
    Public Flag2 As Boolean
    Public Text2 As String
    Public Number2 As Long
    Public Text3 As String
    Public UserName As String
    Public IsRegisterOpen As Boolean
    Public Flag3 As Boolean
    Public Flag4 As Boolean
    Public Flag5 As Boolean
    Public Flag6 As Boolean
    Public Flag7 As Boolean

    Public Counter1 As Integer
    Public LodgingNumber As Long 'No hospedaje, ypo hospedaje
    Public TaxId As String 'RUT
    Public CompanyName As String 'Razon social
    Public Country As String 'Pais
    Public City As String 'Ciudad
    Public Street As String 'Calle
    Public BusinessLine As String 'Giro
    Public PhoneNumber As String 'Numero telefono
    Public City2 As String 'Ciudad
    Public Email As String 'Correo electronico
    Public Phone2 As String 'Telefono 2
    Public ProfileUpdatedBy As Long 'Usuario que actualizo el perfil
    Public Number3 As Long

    Public Counter2 As Integer
    Public Counter3 As Integer

    Public Flag8 As Boolean
    Public Flag9 As Boolean
    Public Flag10 As Boolean
    Public Flag11 As Boolean
    Public Flag12 As Boolean
    Public Flag13 As Boolean
    Public Flag14 As Boolean
    Public Flag15 As Boolean
    Public Flag16 As Boolean
    Public Flag17 As Boolean
    Public Flag18 As Boolean
    ''' <summary>
    ''' Set by LoadAppAccess and inverted by ToggleAppAccess; True corresponds to -1 stored in
    ''' SIN_ACCESO_APP, and False corresponds to 0 written by the toggle.
    ''' </summary>
    Public NoAppAccess As Boolean

    Public Text4 As String
    Public Text5 As String
    Public Text6 As String
    Public Text7 As String
    Public Text8 As String
    Public Counter4 As Integer
    Public IsRegistered As Boolean
    Public OwnerName As String
    Public StartDate As Date
    Public EndDate As Date
    Public Text9 As String
    Public Text10 As String
    Public Text11 As String
    Public Text12 As String
    Public Text13 As String
    Public Text14 As String
    Public Text15 As String
    Public Text16 As String
    Public Text17 As String
    Public TextList1() As String
    Public Counter5 As Integer
    Public Counter6 As Integer
    Public Counter7 As Integer
    Public TextList2() As String
    Public TextList3() As String

    Public Number4 As Long
    Public ProviderDepartment As String 'Departamento proveedor
    Public Address As String


    Public Flag19 As Boolean
    Public Flag20 As Boolean
    Public Flag21 As Boolean

    Public Amount1 As Double
    Public Amount2 As Double
    Public Amount3 As Double
    Public Amount4 As Double


    Public LodgingConnectionString As String 'CONEXION MySQL Hospedaje


    Public Flag22 As Boolean
    Public Flag23 As Boolean
    Public Flag24 As Boolean

    Public Text18 As String
    Public Flag25 As Boolean
    Public Flag26 As Boolean
    Public Flag27 As Boolean
    Public Text19 As String
    Public Amount5 As Double
    Public Amount6 As Double
    Public Number5 As Long
    Public Flag28 As Boolean

    Private Counter8 As Integer
    Private LastDate As Date
    Private Counter9 As Integer
    Public Flag29 As Boolean
    Public CurrentRecordId As Long
    Public Text20 As String
    Public LastRecordKey As String

    Public Color1 As Color
    Public Color2 As Color
    Public Color3 As Color
    Public Color4 As Color
    Public BorderColor As Color
    Public LetterColor As Color
    Public Color5 As Color
    Public Color6 As Color

    Public ItemList As List(Of Object)

    Public Const Index0 As Integer = 0
    Public Const Index1 As Integer = 1
    Public Const Index2 As Integer = 2
    Public Const Index3 As Integer = 3

    Public Text21 As String
    Public Amount7 As Double

    Public Const DocumentInvoice As String = "FACTURA"
    Public Const DocumentReceipt As String = "BOLETA"

    Public Flag30 As Boolean
    Public Flag31 As Boolean
    Public Flag32 As Boolean
    Public Flag33 As Boolean
    Public Flag34 As Boolean
    Public Flag35 As Boolean
    Public Flag36 As Boolean
    Public Flag37 As Boolean
    Public Flag38 As Boolean
    Public Flag39 As Boolean
    Public Flag40 As Boolean
    Public Flag41 As Boolean
    Public Flag42 As Boolean
    Public Flag43 As Boolean
    Public Flag44 As Boolean
    Public Flag45 As Boolean

    ''' <summary>
    ''' Starts at -1 instead of the Long default of 0, as do SaleRecordId, Number6, Number7 and
    ''' Number9.
    ''' </summary>
    Public CurrentSaleNumber As Long = -1
    Public Flag46 As Boolean = False
    Public Flag47 As Boolean = False
    Public Flag48 As Boolean = False
    ''' <summary>
    ''' Stays False unless LoadAppAccess reads the text ENCENDIDO or finds no access row.
    ''' </summary>
    Public NoCashEntryAccess As Boolean = False
    Public OwnerEmail As String = ""

    Public Size1 As Integer = 35
    Public Size2 As Integer = 35
    Public Size3 As Integer = 35
    Public Size4 As Integer = 35
    Public Size5 As Integer = 35

    Public Phone As String = ""
    Public ContactInfo As String = ""

    ''' <summary>
    ''' Default instance and role used until other code overwrites them.
    ''' </summary>
    Public SqlServerInstance As String = "LOCALHOST\SQLEXPRESS"
    Public CurrentUserRole As String = "EXPRESS"


    Public SaleRecordId As Long = -1
    Public Flag49 As Boolean = False
    Public Flag50 As Boolean = False
    Public Flag51 As Boolean = False
    Public ComponentId As String = "12712FAC2-66EC-11D1-B386-00AA005916C0"
    Public Flag52 As Boolean = False
    Public Flag53 As Boolean = False

    Public Counter10 As Integer = 1
    Public Counter11 As Integer = 1

    Public Number6 As Long = -1

    Public Flag54 As Boolean = False
    Public Flag55 As Boolean = False
    Public Flag56 As Boolean = False
    Public Flag57 As Boolean = False

    Public Number7 As Long = -1
    Public Amount8 As Double = 0
    Public Number8 As Long = 0
    Public Text22 As String = ""

    Public Number9 As Long = -1
    Public Flag58 As Boolean = False
    Public HasPendingRecord As Boolean = False
    Public HasPendingUpdate As Boolean = False
    Public IsAdmin As Boolean = False
    Public Flag59 As Boolean = False
    Public Flag60 As Boolean = False
    Public Text23 As String = ""

    Public Flag61 As Boolean = False

    '/* FUNCIONES */
    Public Function IsInternetAvailable() As Boolean
        ' The result starts as False, and On Error Resume Next keeps any exception from the
        ' network check or ping from escaping, so a failure leaves False.
        IsInternetAvailable = False
        On Error Resume Next

        ' The ping is only attempted when a network connection is reported, and each attempt waits
        ' at most 1000 ms for a reply.
        If Global.Caja_Copas.My.Computer.Network.IsAvailable = True Then
            If Global.Caja_Copas.My.Computer.Network.Ping("www.google.com", 1000) = True Then
                IsInternetAvailable = True
            End If
        End If
        On Error GoTo 0

    End Function

    Public Sub LoadAppAccess()
        Dim reader As DataTableReader
        ' Filters on the joined key and on app type 2, the same type the toggle's update condition
        ' uses.
        reader = Connection2.ConsultaBD_DataTableReader("SELECT * FROM ACCESSOS_APPS WHERE USUARIO = " & BranchCode & LicenseSerial & " AND RELACION_IDTIPO_APP = 2")

        ' Only the first matching row is read; any further rows with the same key are ignored.
        If reader.Read = True Then
            ' A stored -1 maps to True; any other value, including 0, maps to False.
            NoAppAccess = IIf(reader.Item("SIN_ACCESO_APP") = -1, True, False)

            ' When the column is null, NoCashEntryAccess keeps its previous value instead of being
            ' reset.
            If Not IsDBNull(reader.Item("NO_TIENE_ACCESO_CAJA_ENTRADA")) Then
                NoCashEntryAccess = IIf(reader.Item("NO_TIENE_ACCESO_CAJA_ENTRADA") = "ENCENDIDO", True, False)
            End If
        Else
            'Si no hay usuario
            NoAppAccess = True
            ' With no row for this key, both app access and cash entry access are treated as
            ' denied.
            NoCashEntryAccess = True

            Dim insertSql = "INSERT INTO ACCESSOS_APPS "
            insertSql += "(USUARIO, RELACION_IDTIPO_APP, SIN_ACCESO_APP, "
            insertSql += "FECHA_RESERVA, Fecha_Grabacion) "

            insertSql += " WHERE USUARIO = " & BranchCode & LicenseSerial & ""
            ' Passes the assembled statement to the local insert helper for the ACCESSOS_APPS
            ' table.
            Connection2.Insert_BD_Local("ACCESSOS_APPS", insertSql, "", False, "")
        End If
        ' Closing happens on both branches, but an exception raised earlier in the method skips
        ' it.
        reader.Close()

    End Sub

    Public Sub ToggleAppAccess()
        Dim newValue As Integer

        ' Inverts the in-memory flag first and picks the stored value to match: True becomes 0 and
        ' False becomes -1, the same mapping LoadAppAccess reads.
        If NoAppAccess = True Then
            newValue = 0
            NoAppAccess = False
        Else
            newValue = -1
            NoAppAccess = True
        End If

        Dim updateSql = "UPDATE ACCESSOS_APPS SET SIN_ACCESO_APP = " & newValue & ""

        updateSql += " WHERE USUARIO = " & BranchCode & LicenseSerial & ""
        ' The condition argument adds RELACION_IDTIPO_APP = 2 to the user key, targeting the row
        ' LoadAppAccess reads. NoAppAccess has already changed before this write, so a failed
        ' update leaves memory and the table out of step.
        Connection2.Update_BD_Local("ACCESSOS_APPS", updateSql, "", False, "USUARIO = " & BranchCode & LicenseSerial & " AND RELACION_IDTIPO_APP = 2", False, "", "", "", -1)
    End Sub

End Module
End Namespace
