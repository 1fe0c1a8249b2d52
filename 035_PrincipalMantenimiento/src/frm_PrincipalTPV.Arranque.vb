' Sets up the main point-of-sale form: builds the designer components, switches the layout to the
' footer for some databases, sets titles, applies database-driven colours and rescales controls
' from the stored size. obtenerNombreBD dereferences _dbConnection, so OpenConnection must run
' first.
Imports System.Data.OleDb
Imports Utilidades
Imports System.IO

Partial Public Class frm_PrincipalTPV
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Sub lanzarPrincipal()
        InitializeComponent()
        ' For databases whose name contains "FondoPrincipal", the sidebar takes the footer's
        ' position and is hidden, leaving the footer visible.
        If _nombreBD.Contains("FondoPrincipal") Then
            Me.PanelSidebar.Location = Me.PanelFooter.Location

            Me.PanelFooter.Visible = True
            Me.PanelSidebar.Visible = False
            Me.LabelSubtitle.Text = GetTitle()
        End If
        Me.LabelUser.Text = GetTitle()
        _colorer = New Colorear(_dbConnection, _diskName, _processor, Support.ConnectionConfig.BuildContext(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, Support.StringBlobReader.ReadString(1), Me.GetType.ToString))
        _colorer.ColorearFormulario(Me)
        ' Controls are scaled from the stored size to the current one; saving the current size
        ' afterwards makes the next resize relative to it.
        _resizer.ObtenerDimensiones(_lastWidth, _lastHeight)
        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, _lastWidth, _lastHeight)
        _lastWidth = Me.Width
        _lastHeight = Me.Height
    End Sub
    Private Sub OpenConnection()
        Dim aux As String = Support.StringBlobReader.ReadString(4558)
        _dbConnection = New OleDbConnection(aux)
        Try
            _dbConnection.Open()
        Catch ex As Exception
            ' The failure reaches the caller, and _dbConnection still holds the unopened
            ' connection.
            Throw
        End Try
    End Sub
    Function obtenerNombreBD() As String
        Dim aux As String = ""
        ' "C:\Datos\tienda.mdb" yields "tienda", later upper-cased to "TIENDA".
        aux = Split(Path.GetFileName(_dbConnection.DataSource), ".")(0)

        ' When the connection string mentions "sql" or "aws" in any case, the Database property
        ' replaces the file name.
        If LCase(_dbConnection.ConnectionString).Contains("sql") Or LCase(_dbConnection.ConnectionString).Contains("aws") Then
            aux = _dbConnection.Database
        End If
        Return UCase(aux)
    End Function

    Private Sub TranslateFormIfNeeded()
        ' Only the exact value "ESPAÑOL" skips translation.
        If _idioma <> "ESPAÑOL" Then
            _languages = New Idiomas
            _languages.TraducirFormulario(_dbConnection, Me)
        End If
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (_components Is Nothing) Then
                    _components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
