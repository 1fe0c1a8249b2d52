' Loads a saved floor plan for one room into a form. The constructor colours, resizes and
' positions the form, translates it and stores the room number. It also picks the source path from
' the second connection's string. When the form loads, CargarDiseño reads one row per layout
' element. Depending on a type value, each row either sets the panel's background image or adds a
' flat, transparent button at the stored coordinates.
Imports UtilidadesNet

Public Class frmDiseñoSalones
    Private _ColorearNet As ColorearNet
    ''' <summary>
    ''' This default path is replaced in the constructor when the lowercased connection string
    ''' contains either of two text fragments.
    ''' </summary>
    Private _RutaOrigen As String = App.StringTable.GetText(55206)
    Private _RutaOrigenPintarla_Existe As Boolean = False
    Private _Salon As Integer
    Public Sub New(posicion As Point, tamaño As Size, salon As Integer)

        ' _ColorearNet must be created before lanzarPrincipal runs, because that method uses it to
        ' colour the form.
        _ColorearNet = New ColorearNet(App.CashDeskHelpers.Connection, App.CashDeskHelpers.BranchCode, App.CashDeskHelpers.LicenseSerial, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & App.StringTable.GetText(5545) & Me.GetType.ToString)
        lanzarPrincipal(tamaño, posicion)

        TraducirFormulario()

        _Salon = salon
        If LCase(App.CashDeskHelpers.Connection2._conexion.ConnectionString).Contains(App.StringTable.GetText(14627)) Or LCase(App.CashDeskHelpers.Connection2._conexion.ConnectionString).Contains(App.StringTable.GetText(14636)) Then
            _RutaOrigenPintarla_Existe = True
            _RutaOrigen = App.StringTable.GetText(14649)
        End If


    End Sub

    Private Sub TraducirFormulario()

        ' Translation is skipped when the selected language equals this table text. Otherwise a
        ' new IdiomasNet replaces the shared instance before it translates this form.
        If App.CashDeskHelpers._Ubicacion_Seleccionada_Idioma <> App.StringTable.GetText(150) Then
            App.CashDeskHelpers._clsIdioma = New IdiomasNet
            App.CashDeskHelpers._clsIdioma.TraducirFormulario(App.CashDeskHelpers.Connection, Me)
        End If
    End Sub

    ''' <summary>
    ''' InitializeComponent runs here, so the form's controls exist only after this call. The form
    ''' is then scaled from its designer size to the requested size and placed by its top-left
    ''' corner.
    ''' </summary>
    Public Sub lanzarPrincipal(tamaño As Size, posicion As Point)

        InitializeComponent()


        _ColorearNet.ColorearFormulario(Me)

        App.CashDeskHelpers.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)

        Me.Top = posicion.Y
        Me.Left = posicion.X
    End Sub

    Public Sub CargarDiseño(ByVal salon As Long)

        Dim SQL As String = App.StringTable.GetText(41522) & salon & App.StringTable.GetText(68306)
        Dim Table As DataTableReader = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(SQL)
        ' Clearing the panel first means a second load does not stack duplicate buttons on the
        ' panel.
        PanelSuelo.Controls.Clear()

        While Table.Read
            ' Rows whose type is zero or less are ignored. Type 2 sets the floor background, and
            ' any other positive type becomes a button. For example, a type 1 row is named with a
            ' prefix followed by the element id.
            If Table(App.StringTable.GetText(41710)) > 0 Then
                If Table(App.StringTable.GetText(41710)) = 2 Then
                    If IO.File.Exists(Table(App.StringTable.GetText(41680))) Then
                        Me.PanelSuelo.BackgroundImage = Image.FromFile(Table(App.StringTable.GetText(68341)))
                        Me.PanelSuelo.BackgroundImageLayout = ImageLayout.Stretch
                    End If
                Else
                    Dim newBtn As New Button


                    With newBtn
                        If Table(App.StringTable.GetText(41710)) = 1 Then ' Es mesa
                            .Name = App.StringTable.GetText(41727) & Table(App.StringTable.GetText(3582))
                        ElseIf Table(App.StringTable.GetText(41740)) = 3 Then ' es Etiqueta_Texto
                            .Name = App.StringTable.GetText(25321) & Table(App.StringTable.GetText(3582))
                            .Text = Table(App.StringTable.GetText(41757)).ToString
                        End If
                        ' The element id is kept in Tag, so code handling the button can identify
                        ' its row without parsing the name.
                        .Tag = Table(App.StringTable.GetText(3582))

                        .Font = New Font(App.StringTable.GetText(42), 15, FontStyle.Bold)

                        If Not IsDBNull(Table(App.StringTable.GetText(41772))) Then
                            ' Errors in this block are resumed past. If the image fails to load,
                            ' setting the size also fails, and the button keeps its default size.
                            On Error Resume Next
                            .BackgroundImage = Image.FromFile(Table(App.StringTable.GetText(68341)))
                            .Size = .BackgroundImage.Size
                            .BackgroundImageLayout = ImageLayout.Tile
                            On Error GoTo 0
                        End If

                        .FlatStyle = FlatStyle.Flat
                        .FlatAppearance.BorderSize = 0

                        ' The location is set only when both coordinates are present. Otherwise
                        ' the button stays at the panel's origin.
                        If Not IsDBNull(Table(App.StringTable.GetText(41797))) And Not IsDBNull(Table(App.StringTable.GetText(41808))) Then
                            .Location = New Point(Table(App.StringTable.GetText(41797)), Table(App.StringTable.GetText(41808)))
                        End If

                        .Cursor = Cursors.SizeAll
                        .ForeColor = Color.Black
                        .BackColor = Color.Transparent

                        .Visible = True
                    End With
                    PanelSuelo.Controls.Add(newBtn)
                End If
            End If
        End While
        ' The reader is closed only after every row has been read.
        Table.Close()

    End Sub

    Private Sub frmDiseñoSalones_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        CargarDiseño(_Salon)
    End Sub

End Class
