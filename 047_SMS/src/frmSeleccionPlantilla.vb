' Shows stored template texts in a grid and hands the chosen one back to the caller through
' _selectedText, closing with DialogResult OK. The constructor opens the connection and calls
' lanzarPrincipal, which builds, colours, sizes, places and, if needed, translates the form.
' Hovering a row previews its "texto" cell in txtVisor, and clicking the row returns that text.
' Button1 opens frmPlantillas to write a new text, which is returned the same way, while cmd_Salir
' closes with Cancel.
Imports System.Data.OleDb
Imports Utilidades
Imports AppGlobals

Public Class frmSeleccionPlantilla

    Dim sevcX, sevcY As Double
    Dim MyConexion As ConexionBD
    
    Public Sub New(posicion As Point, tamaño As Size)

        MyConexion = New ConexionBD(Connection)

        'Genera la posición y colores basándose en el entorno
        lanzarPrincipal(posicion, tamaño)

    End Sub

    Public Sub lanzarPrincipal(posicion As Point, tamaño As Size)

        InitializeComponent()



        Colorizer = New Colorear(Connection, MailHost, MailUser, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "frmSeleccionPlantilla" & Me.GetType.ToString) ' paleta de colores actual

        Colorizer.ColorearFormulario(Me) ' se colorea (colores personalizaddos del usuario)

        Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False) ' se le notifica que cambia de tamaño y se reposicionan los elementos

        Me.Top = posicion.Y
        Me.Left = posicion.X


        TraducirFormConPopup()

        SecondaryColor = Colorizer.Obtenercolorletra
        ' Read only after ColorearFormulario has run, so it takes the button's border colour as
        ' the colouring step left it.
        PrimaryColor = cmd_Salir.FlatAppearance.BorderColor

    End Sub

    Private Sub TraducirFormConPopup()

        ' Translation is skipped when MailSender equals espaniol, because the designer text is
        ' already in Spanish.
        If MailSender <> espaniol Then ' Traducimos el formulario (nosotros arrancamos en español)

            Language = New Idiomas
            Language.TraducirFormulario(Connection, Me)

        End If

    End Sub


    'Salimos del formulario
#Region "salir"
    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
#End Region


    Private Sub frmSeleccionPlantilla_Load(sender As Object, e As EventArgs) Handles Me.Load

        BindGridToQuery(Connection, Me.gridPlantillas)

    End Sub


#Region "Elección de plantillas"

    ''' <summary>
    ''' The caller reads this after ShowDialog returns OK; if the form is cancelled it keeps its
    ''' empty starting value.
    ''' </summary>
    Friend _selectedText As String = ""

    Private Sub gridPlantillas_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridPlantillas.CellClick

        ' The column header row has RowIndex -1, so clicking a header neither selects a text nor
        ' closes the form.
        If e.RowIndex > -1 Then

            Me._selectedText = gridPlantillas.Rows(e.RowIndex).Cells("texto").Value

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        End If

    End Sub

    Private Sub gridPlantillas_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles gridPlantillas.CellMouseLeave
        Me.txtVisor.Text = ""
    End Sub

    Private Sub gridPlantillas_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles gridPlantillas.CellMouseMove
        If e.RowIndex > -1 Then
            Me.txtVisor.Text = gridPlantillas.Rows(e.RowIndex).Cells("texto").Value
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Using formAñadirTexto As New frmPlantillas(True)

            ' Unless frmPlantillas is confirmed with OK, this form stays open; Using disposes the
            ' child only after _resultText has been copied.
            If formAñadirTexto.ShowDialog = Windows.Forms.DialogResult.OK Then

                'Recuperamos el texto de la plantilla
                Me._selectedText = formAñadirTexto._resultText

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()

            End If

        End Using


    End Sub


#End Region

End Class
