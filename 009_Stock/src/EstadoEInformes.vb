Imports System.Data.OleDb

Namespace Global.StockApp.Support
    ''' <summary>
    ''' El estado que comparten las ventanas de Stock: lo llena quien abre el menú (el arranque). Varios nombres de un
    ''' mismo papel leen el mismo valor: el redimensionado (Redimensionar), el traductor (Idioma), la conexión
    ''' (Connection), la carpeta y el fichero de Colorear (Folder, FileName) y el idioma (Language).
    ''' </summary>
    Public Module AppState
        Public Connection As OleDbConnection
        Public ListingConnection As OleDbConnection
        Public Redimensionar As Utilidades.Redimensionar
        Public Idioma As Utilidades.Idiomas
        Public Theme As Utilidades.Colorear
        Public Folder As String = ""
        Public FileName As String = ""
        Public FilePath As String = ""
        Public Language As String = ""
        Public CADENA_LISTADOS_PRINCIPAL As String = ""
        Public NombreCliente As String = ""
        Public UserProfile As String = ""
        Public Trabajador_Permisos As String = ""
        ''' <summary>Lo que recibe el aviso de módulo caducado (Avisos.frmModCaducado): conexión, unidad de negocio,
        ''' usuario, redimensionado y proveedor de la base.</summary>
        Public ProgramName As Object, ServerName As Object, DatabaseName As Object, ConfigName As Object, ConfigKey As Object
        Public TextColor, BorderColor, Colorteclas, ColorBordeteclas, ColorLetraIcon As Color

        Public Property Configuracion As Utilidades.Redimensionar
            Get
                Return Redimensionar
            End Get
            Set(value As Utilidades.Redimensionar)
                Redimensionar = value
            End Set
        End Property
        Public Property Resizer As Utilidades.Redimensionar
            Get
                Return Redimensionar
            End Get
            Set(value As Utilidades.Redimensionar)
                Redimensionar = value
            End Set
        End Property
        Public Property Functions As Utilidades.Redimensionar
            Get
                Return Redimensionar
            End Get
            Set(value As Utilidades.Redimensionar)
                Redimensionar = value
            End Set
        End Property
        Public Property Translator As Utilidades.Idiomas
            Get
                Return Idioma
            End Get
            Set(value As Utilidades.Idiomas)
                Idioma = value
            End Set
        End Property
        Public Property CONEXION_BD_GLOBAL As OleDbConnection
            Get
                Return Connection
            End Get
            Set(value As OleDbConnection)
                Connection = value
            End Set
        End Property
        Public Property PATH_DESTINO_IMAGEN As String
            Get
                Return Folder
            End Get
            Set(value As String)
                Folder = value
            End Set
        End Property
        Public Property NOMBRE_IMAGEN_FONDO As String
            Get
                Return FileName
            End Get
            Set(value As String)
                FileName = value
            End Set
        End Property
        Public Property traducir As String
            Get
                Return Language
            End Get
            Set(value As String)
                Language = value
            End Set
        End Property
    End Module

    ''' <summary>Números ocultos de 009: sus datos no están en el repositorio ni se entregan; devuelven 0. Nada se descifra.</summary>
    Public Class Numbers
        Public Shared Function GetValue(n As Integer) As Long
            Return 0
        End Function
        Public Shared Function GetInt32(n As Integer) As Integer
            Return 0
        End Function
    End Class

    ''' <summary>Textos ocultos de 009: sus datos no están en el repositorio ni se entregan; devuelven "". Nada se descifra.</summary>
    Public Class ResourceStrings
        Public Shared Function GetString(n As Integer) As String
            Return ""
        End Function
        Public Shared Function GetText(n As Integer) As String
            Return ""
        End Function
    End Class
End Namespace

''' <summary>
''' Los datos del informe de frmGrafico (el de Stock y el de la factura de 055, que toma este mismo): las tablas Informes
''' y SubInformes de la base de Stock (AppState.Connection). El DataSet tipado no está en los ficheros; cada tabla toma
''' sus columnas al llenarse.
''' </summary>
Public Class InformesDataSet
    Inherits DataSet
    Public ReadOnly Property Informes As DataTable = Tables.Add("Informes")
    Public ReadOnly Property SubInformes As DataTable = Tables.Add("SubInformes")
End Class

Namespace InformesDataSetTableAdapters
    Public Class InformesTableAdapter
        Inherits System.ComponentModel.Component
        Public Property ClearBeforeFill As Boolean = True

        Protected Overridable ReadOnly Property Consulta As String = "SELECT * FROM Informes"

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            If ClearBeforeFill Then dataTable.Clear()
            Return New OleDbDataAdapter(Consulta, StockApp.Support.AppState.Connection).Fill(dataTable)
        End Function
    End Class

    Public Class SubInformesTableAdapter
        Inherits InformesTableAdapter
        Protected Overrides ReadOnly Property Consulta As String = "SELECT * FROM SubInformes"
    End Class

    Public Class TableAdapterManager
        Inherits System.ComponentModel.Component
        Public Enum UpdateOrderOption
            InsertUpdateDelete = 0
        End Enum
        Public Property BackupDataSetBeforeUpdate As Boolean
        Public Property InformesTableAdapter As InformesTableAdapter
        Public Property UpdateOrder As UpdateOrderOption
    End Class
End Namespace
