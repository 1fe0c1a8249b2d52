' Builds a Windows Forms main window from an Access connection handed in by the caller, a drive
' string and a folder string. The constructor stores the connection and paths, wraps the
' connection in a ConexionBD helper and creates a colouring helper. It then prepares a reports
' connection to Datos.accdb in the current directory and derives the company name before the form
' is laid out, coloured, resized and translated. Load rebuilds the ConexionBD helper from the
' stored connection. AbroBBDD lets the user pick another Access file and swap the stored
' connection.
Imports System.Reflection
Imports Utilidades

Partial Public Class frmPrincipalTPV
    Inherits Form
    Dim cn As OleDb.OleDbConnection
    Dim cnInformes As OleDb.OleDbConnection
    Dim col As Utilidades.Colorear
    Dim globales As New Utilidades.VariablesIniciales
    Dim disco As String
    Dim proc As String
    Dim redimensionar As Utilidades.Redimensionar
    Dim alto As Double
    Dim ancho As Double
    ''' <summary>
    ''' Drive and folder strings joined with no separator, e.g. "D:\" and "TPV" give "D:\TPV".
    ''' </summary>
    Dim _rutaTPV As String
    Dim vLanguage As String
    Dim _nombreEmpresa As String
    Dim traducir As Idiomas
    ''' <summary>
    ''' Captured only after colouring, so it holds the coloured value rather than the designer
    ''' default.
    ''' </summary>
    Dim _colorBorde As Color
    Dim _ColorLetraFondoRojo As Color
    Dim conexBDInformes As ConexionBD

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

    Public Sub New(ByVal conexion As OleDb.OleDbConnection, disco As String, proc As String,
                   ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)

        cn = conexion
        conexBDInformes = New Utilidades.ConexionBD(cn)
        Me.disco = disco
        Me.proc = proc
        ' The colouring helper gets a key made of the assembly name, a dot and the form's full
        ' type name.
        Me.col = New Utilidades.Colorear(cn, Me.disco, Me.proc, [Assembly].GetExecutingAssembly.GetName.Name + "." + Me.GetType.ToString)
        Me.redimensionar = tamaño
        Me.vLanguage = idiomaTrad
        _rutaTPV = Me.disco + Me.proc

        'Hay que abrir la conexion de los informes para la ventana de mantenimiento de informes de mantenimiento
        AbroConexionInformesTPV()

        ' obtenerNombreBDTPV reads conexBDInformes, so it must run after that object is built from cn
        ' above.
        _nombreEmpresa = obtenerNombreBDTPV()
        ' Runs last because it uses col, redimensionar, vLanguage and cn, which are all set above.
        lanzarPrincipalTPV()
    End Sub

    Public Sub ObtenerDisco_ProcesadorTPV(ByRef disco As String, ByRef procesador As String)
        ' Reset first, so the caller gets empty strings when no Config row matches.
        disco = ""
        procesador = ""
        Dim rutaMaestra As String = "Provider=Microsoft.ACE.OLEDB.12.0;Persist Security Info=False;Data Source=" & System.IO.Directory.GetCurrentDirectory() & "\Datos.accdb"
        Dim cnMaestra As New OleDb.OleDbConnection(rutaMaestra)
        cnMaestra.Open()
        Try
            Dim conexBD As New Utilidades.ConexionBD(cnMaestra)
            Dim rs As DataTableReader = conexBD.ConsultaBD_DataTableReader("SELECT * FROM Config where Empresa = 'CondicionesUso'")

            ' Only the first matching row is read.
            If rs.Read Then
                disco = rs("Disco")
                procesador = rs("Procesador")
            End If
        Finally
            ' Closed in Finally, so the connection is released even when the query throws.
            cnMaestra.Close()
        End Try
    End Sub

    Public Sub lanzarPrincipalTPV()

        InicializaComponentesSinMaestroTPV()       '  <==== esta función hay que crearla obligatoriamente en el formulario inicial

        col.ColorearFormulario(Me)
        ' Fetches the target size into ancho and alto. It runs after coloring, so the controls
        ' already exist.
        redimensionar.ObtenerDimensiones(Me.ancho, Me.alto)

        redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, Me.ancho, Me.alto, True) 'si lo mando ya lid del tema de tamaño y ya todo

        ' After resizing, these fields are overwritten with the form's actual size.
        ancho = Me.Width
        alto = Me.Height

        TraducirConIdiomasTPV()

        _colorBorde = col.Obtenercolorletra()
        _ColorLetraFondoRojo = cmd_Salir.FlatAppearance.BorderColor

    End Sub

    Private Sub TraducirConIdiomasTPV()
        'Para traducir no se debe usar el idioma español ya que el formulario por defecto esta en dicho idioma
        If vLanguage <> "ES" Then
            traducir = New Idiomas
            traducir.TraducirFormulario(cn, Me)
        End If
    End Sub


    Public Sub AbroConexionInformesTPV()
        'abro conexion para los pdf que en este caso los tengo en el disco duro
        Dim rutaInformes As String = "Provider=Microsoft.ACE.OLEDB.12.0;Persist Security Info=False;Data Source=" & System.IO.Directory.GetCurrentDirectory() & "\Datos.accdb"
        ' The connection is only built here, not opened.
        cnInformes = New OleDb.OleDbConnection(rutaInformes)  'para los informes
    End Sub

    Private Sub AbroBBDD()
        Dim OpenFileDialog As New OpenFileDialog With {
                .Title = "Seleccione el archivo",
                .InitialDirectory = GetType(frmPrincipalTPV).Namespace.ToString + "DB",
                .Filter = "Archivos de Access|*.accdb",
                .FilterIndex = 1,
                .RestoreDirectory = True
        }

        If OpenFileDialog.ShowDialog() = DialogResult.OK Then
            Try
                Dim Archivo As String = OpenFileDialog.FileName
                ' Skips names of four characters or fewer.
                If Archivo.Length > 4 Then
                    Dim cadena As String = "Provider=Microsoft.ACE.OLEDB.12.0;Persist Security Info=False;Data Source=" + Archivo
                    Dim nuevaCn As New System.Data.OleDb.OleDbConnection(cadena)
                    Try
                        nuevaCn.Open()
                        ' cn is replaced only after a successful Open. On failure the new
                        ' connection is disposed and cn stays unchanged.
                        cn = nuevaCn
                    Catch ex As Exception
                        nuevaCn.Dispose()
                        MessageBox.Show("error: " & ex.Message)
                    End Try
                End If
            Catch ex As Exception
                MessageBox.Show("error: " & ex.Message)
            End Try
        Else

        End If
    End Sub

    Public Function obtenerNombreBDTPV() As String
        Dim nombre As String = ""
        ' Takes the file name up to its first dot, e.g. "Ventas.copia.accdb" gives "Ventas".
        nombre = Split(System.IO.Path.GetFileName(cn.DataSource), ".", , CompareMethod.Text)(0)
        ' LCase makes the match case-insensitive. When the reports helper points at either named
        ' file, the connection's Database value is used instead.
        If LCase(conexBDInformes._conexion.ConnectionString).Contains("datos.accdb") Or LCase(conexBDInformes._conexion.ConnectionString).Contains("condicionesuso.accdb") Then
            nombre = cn.Database
        End If
        Return UCase(nombre)
    End Function

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        lblDll.Text = [Assembly].GetExecutingAssembly.GetName.Name
        lblDll.Visible = True
    End Sub

    Private Sub frmPrincipalTPV_LoadTPV(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Los constructores de FrmPrincipalTpv.Arranque.vb no usan cn.
        If cn Is Nothing Then Exit Sub
        conexBDInformes = New Utilidades.ConexionBD(cn)
    End Sub
End Class
