' Holds application-wide state in module fields, such as the OLE DB connection, helper objects,
' window size and location and the current language code, and offers three functions that read it.
' IsOnline requests a web address and maps success or failure to a Boolean taken from
' ConstantTable. GetLocalizedLanguageName and GetLanguageTag both translate LanguageCode through
' fixed Select Case tables of StringTable entries, so LanguageCode must be assigned before either
' is called.
Imports Utilidades
Imports System.Data.OleDb

Module GlobalState

    Friend DbConnection As OleDbConnection  'conexion con la BBDD SQL Server
    Friend Resizer As Redimensionar  'Para poder hacer el redimensiona de los controles del formulario
    Friend Colorizer As Colorear       'Para poder saber de color pinto el fondo de las paginas
    Friend DataPath As String         'Mensaje traducido de información
    Friend Languages As Idiomas         'idiomas traducido
    Friend LanguageCode As String
    Friend DatabaseConnection As ConexionBD      'conexion con la BBDD SQLite
    Friend DatabaseName As String          'Nombre del cliente en mayusculas
    Friend InstallPath As String          'Notificaciones Traducido
    Friend Utilities As Utilidades1     'Para poder validar datos y sacar el listview en un pdf
    Friend UserName As String          'Información Traducido
    Friend WindowSize As Size            'tamaño de la aplicacion
    Friend WindowLocation As Point           'Localizacion de la aplicacion
    Friend StartupMessage As String          '▼Ruta de la carpeta temporal windows
    ''' <summary>
    ''' Created when the module is first used, so callers can read it without constructing it
    ''' themselves.
    ''' </summary>
    Friend InitialValues As New VariablesIniciales
    ''' <summary>
    ''' This field and LastError start as empty strings rather than Nothing, so string operations on
    ''' them work before any assignment.
    ''' </summary>
    Friend PendingQuery As String = ("")    'Version Nueva del programa-
    Friend LastError As String = ("")    '▼Version Instalada   
    ''' <summary>
    ''' Requests the address and closes the response. Success and any exception each return a
    ''' Boolean read from a different ConstantTable entry. The Uri is built outside the Try, so a
    ''' malformed address raises to the caller instead of taking the exception path.
    ''' </summary>
    Public Function IsOnline() As Boolean
        Dim url As Uri = New Uri(StringTable.GetString(3924)) '▼Comprobación Actualizaciones 
        Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(url)
        Try
            Dim response As System.Net.WebResponse = request.GetResponse
            ' Closing the response releases the underlying connection.
            response.Close()
            request = Nothing
            Return ConstantTable.GetValue(1508) <> 0
        Catch ex As Exception
            request = Nothing
            Return ConstantTable.GetValue(1512) <> 0
        End Try
    End Function
    Public Function GetLocalizedLanguageName() As String
        ' LanguageCode must not be Nothing here, or Contains throws. Only codes containing this
        ' entry reach the table, and a code that contains it but matches no Case returns the empty
        ' idioma.
        If LanguageCode.Contains(StringTable.GetString(2897)) Then
            Dim idioma As String = ("")
            Select Case LanguageCode
                Case StringTable.GetString(2897)
                    idioma = StringTable.GetString(4244)
                Case StringTable.GetString(3969)
                    idioma = StringTable.GetString(4269)
                Case StringTable.GetString(3996)
                    idioma = StringTable.GetString(4298)
                Case StringTable.GetString(4023)
                    idioma = StringTable.GetString(4327)
                Case StringTable.GetString(4046)
                    idioma = StringTable.GetString(4352)
                Case StringTable.GetString(4071)
                    idioma = StringTable.GetString(4379)
                Case StringTable.GetString(4102)
                    idioma = StringTable.GetString(4412)
                Case StringTable.GetString(4127)
                    idioma = StringTable.GetString(4439)
                Case StringTable.GetString(4150)
                    idioma = StringTable.GetString(4464)
                Case StringTable.GetString(4171)
                    idioma = StringTable.GetString(4487)
                Case StringTable.GetString(4190)
                    idioma = StringTable.GetString(4508)
                Case StringTable.GetString(4217)
                    idioma = StringTable.GetString(4537)
            End Select
            Return idioma
        Else
            ' Any other code yields this StringTable prefix followed by the code in lower case.
            Return StringTable.GetString(4566) & LCase(LanguageCode)
        End If
    End Function
    Friend Function GetLanguageTag() As String
        ' Because idioma starts as the code itself, any value with no matching Case is returned
        ' unchanged.
        Dim idioma As String = LanguageCode
        Select Case idioma
            Case StringTable.GetString(3969)
                idioma = StringTable.GetString(4595)
            Case StringTable.GetString(2897)
                idioma = StringTable.GetString(4658)
            Case StringTable.GetString(3996)
                idioma = StringTable.GetString(4695)
            Case StringTable.GetString(4023)
                idioma = StringTable.GetString(4736)
            Case StringTable.GetString(4046)
                idioma = StringTable.GetString(4807)
            Case StringTable.GetString(4071)
                idioma = StringTable.GetString(4848)
            Case StringTable.GetString(4102)
                idioma = StringTable.GetString(4895)
            Case StringTable.GetString(4127)
                idioma = StringTable.GetString(4936)
        End Select
        Return idioma
    End Function
End Module
