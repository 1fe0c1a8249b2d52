' El diseño del cuadro de reservas (su diseñador y su .resx no están en el repositorio; las imágenes quedan vacías):
' cabecera; a la izquierda el calendario, los servicios y la lista; en medio los salones y sus mesas; a la derecha la
' reserva elegida; y la lista de reservas del día, oculta hasta pedirla. Usa el juego de nombres en inglés de los
' campos (frmPrincipal.vb); los del otro juego (frmPrincipal.Salon.vb) quedan sin control.
Partial Public Class frmPrincipal

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Components = New System.ComponentModel.Container()
        Me.LanguageTimer = New Timer(Me.Components)
        Me.TrashTimer = New Timer(Me.Components)
        Me.TimeTimer = New Timer(Me.Components)
        Me.DeleteWaitTimer = New Timer(Me.Components)
        Me.MovementTimer = New Timer(Me.Components)
        Me.TopPanel = New Panel With {.Name = "TopPanel", .Dock = DockStyle.Top, .Height = 60}
        Me.RoomLabel = New Label With {.Name = "RoomLabel", .Text = "Reservas", .Location = New Point(15, 15), .AutoSize = True, .Font = New Font("Arial", 16.0!, FontStyle.Bold)}
        Me.DateLabel = New Label With {.Name = "DateLabel", .Location = New Point(300, 22), .AutoSize = True}
        Me.FlagPictureBox = New PictureBox With {.Name = "FlagPictureBox", .Location = New Point(860, 15), .Size = New Size(40, 30)}
        Me.ExitButton = New Button With {.Name = "ExitButton", .Text = "Salir", .Location = New Point(910, 15), .Size = New Size(80, 30)}
        Me.TopPanel.Controls.AddRange(New Control() {Me.RoomLabel, Me.DateLabel, Me.FlagPictureBox, Me.ExitButton})

        Me.SidePanel = New Panel With {.Name = "SidePanel", .Location = New Point(10, 70), .Size = New Size(240, 590)}
        Me.DateSelector = New MonthCalendar With {.Name = "DateSelector", .Location = New Point(5, 5), .MaxSelectionCount = 1}
        Me.BreakfastButton = New Button With {.Name = "BreakfastButton", .Text = "Desayuno", .Location = New Point(5, 180), .Size = New Size(110, 40)}
        Me.LunchButton = New Button With {.Name = "LunchButton", .Text = "Comida", .Location = New Point(120, 180), .Size = New Size(110, 40)}
        Me.DinnerButton = New Button With {.Name = "DinnerButton", .Text = "Cena", .Location = New Point(5, 225), .Size = New Size(110, 40)}
        Me.AllTimesButton = New Button With {.Name = "AllTimesButton", .Text = "Todas", .Location = New Point(120, 225), .Size = New Size(110, 40)}
        Me.AmPmButton = New Button With {.Name = "AmPmButton", .Text = "AM/PM", .Location = New Point(5, 270), .Size = New Size(110, 40)}
        Me.ReservationListButton = New Button With {.Name = "ReservationListButton", .Text = "Lista de reservas", .Location = New Point(5, 320), .Size = New Size(225, 40)}
        Me.ViewListButton = New Button With {.Name = "ViewListButton", .Text = "Ver lista", .Location = New Point(5, 365), .Size = New Size(225, 40)}
        Me.TemplateButton = New Button With {.Name = "TemplateButton", .Text = "Plantilla", .Location = New Point(5, 410), .Size = New Size(225, 40)}
        Me.SidePanel.Controls.AddRange(New Control() {Me.DateSelector, Me.BreakfastButton, Me.LunchButton, Me.DinnerButton, Me.AllTimesButton, Me.AmPmButton, Me.ReservationListButton, Me.ViewListButton, Me.TemplateButton})

        Me.BackgroundPanel = New Panel With {.Name = "BackgroundPanel", .Location = New Point(260, 70), .Size = New Size(480, 590), .BorderStyle = BorderStyle.FixedSingle}
        Me.RoomsTactilePanel = New PanelTactil2017.PanelTactil With {.Name = "RoomsTactilePanel", .Dock = DockStyle.Top, .Height = 80}
        Me.ContentPanel = New Panel With {.Name = "ContentPanel", .Dock = DockStyle.Fill}
        Me.BackgroundPanel.Controls.AddRange(New Control() {Me.ContentPanel, Me.RoomsTactilePanel})

        ' La reserva elegida: cada título encima de su valor.
        Me.ReservationGroupBox = New GroupBox With {.Name = "ReservationGroupBox", .Text = "Reserva", .Location = New Point(750, 70), .Size = New Size(240, 300)}
        Me.DetailLabel1 = New Label With {.Name = "DetailLabel1", .Text = "Nombre", .Location = New Point(10, 20), .AutoSize = True}
        Me.NameLabel = New Label With {.Name = "NameLabel", .Location = New Point(10, 38), .AutoSize = True}
        Me.DetailLabel2 = New Label With {.Name = "DetailLabel2", .Text = "Teléfono", .Location = New Point(10, 60), .AutoSize = True}
        Me.PhoneLabel = New Label With {.Name = "PhoneLabel", .Location = New Point(10, 78), .AutoSize = True}
        Me.DetailLabel3 = New Label With {.Name = "DetailLabel3", .Text = "Hora", .Location = New Point(10, 100), .AutoSize = True}
        Me.TimeLabel = New Label With {.Name = "TimeLabel", .Location = New Point(10, 118), .AutoSize = True}
        Me.DetailLabel4 = New Label With {.Name = "DetailLabel4", .Text = "Comensales", .Location = New Point(10, 140), .AutoSize = True}
        Me.GuestsLabel = New Label With {.Name = "GuestsLabel", .Location = New Point(10, 158), .AutoSize = True}
        Me.DetailLabel5 = New Label With {.Name = "DetailLabel5", .Text = "Correo", .Location = New Point(10, 180), .AutoSize = True}
        Me.EmailLabel = New Label With {.Name = "EmailLabel", .Location = New Point(10, 198), .AutoSize = True}
        Me.EditReservationButton = New Button With {.Name = "EditReservationButton", .Text = "Modificar", .Location = New Point(10, 240), .Size = New Size(105, 40)}
        Me.DeleteReservationButton = New Button With {.Name = "DeleteReservationButton", .Text = "Eliminar", .Location = New Point(125, 240), .Size = New Size(105, 40)}
        Me.ReservationGroupBox.Controls.AddRange(New Control() {Me.DetailLabel1, Me.NameLabel, Me.DetailLabel2, Me.PhoneLabel, Me.DetailLabel3, Me.TimeLabel, Me.DetailLabel4, Me.GuestsLabel,
            Me.DetailLabel5, Me.EmailLabel, Me.EditReservationButton, Me.DeleteReservationButton})
        ' La confirmación de la reserva.
        Me.SecondGroupBox = New GroupBox With {.Name = "SecondGroupBox", .Text = "Confirmación", .Location = New Point(750, 380), .Size = New Size(240, 180)}
        Me.ConfirmationLabel = New Label With {.Name = "ConfirmationLabel", .Text = "SMS / correo", .Location = New Point(10, 25), .AutoSize = True}
        Me.ConfirmationToggle = New btnOnOff With {.Name = "ConfirmationToggle", .Location = New Point(10, 45), .Size = New Size(82, 22)}
        Me.DetailLabel6 = New Label With {.Name = "DetailLabel6", .Text = "WhatsApp", .Location = New Point(10, 95), .AutoSize = True}
        Me.WhatsappToggle = New btnOnOff With {.Name = "WhatsappToggle", .Location = New Point(10, 115), .Size = New Size(82, 22)}
        Me.SecondGroupBox.Controls.AddRange(New Control() {Me.ConfirmationLabel, Me.ConfirmationToggle, Me.DetailLabel6, Me.WhatsappToggle})
        Me.ResendButton = New Button With {.Name = "ResendButton", .Text = "Reenviar", .Location = New Point(750, 570), .Size = New Size(240, 40)}

        ' La lista de reservas del día.
        Me.ReservationListPanel = New Panel With {.Name = "ReservationListPanel", .Location = New Point(260, 70), .Size = New Size(480, 590), .Visible = False}
        Me.PreviousDayButton = New Button With {.Name = "PreviousDayButton", .Text = "<", .Location = New Point(5, 5), .Size = New Size(50, 35)}
        Me.ListDateLabel = New Label With {.Name = "ListDateLabel", .Location = New Point(70, 15), .AutoSize = True}
        Me.NextDayButton = New Button With {.Name = "NextDayButton", .Text = ">", .Location = New Point(420, 5), .Size = New Size(50, 35)}
        Me.CodeColumn = New DataGridViewTextBoxColumn With {.Name = "CodeColumn", .HeaderText = "Código", .Visible = False}
        Me.TableNumberColumn = New DataGridViewTextBoxColumn With {.Name = "TableNumberColumn", .HeaderText = "Mesa"}
        Me.ReservationDateColumn = New DataGridViewTextBoxColumn With {.Name = "ReservationDateColumn", .HeaderText = "Fecha"}
        Me.ReservationTimeColumn = New DataGridViewTextBoxColumn With {.Name = "ReservationTimeColumn", .HeaderText = "Hora"}
        Me.RoomNameColumn = New DataGridViewTextBoxColumn With {.Name = "RoomNameColumn", .HeaderText = "Salón"}
        Me.CustomerNameColumn = New DataGridViewTextBoxColumn With {.Name = "CustomerNameColumn", .HeaderText = "Cliente"}
        Me.GuestsColumn = New DataGridViewTextBoxColumn With {.Name = "GuestsColumn", .HeaderText = "Comensales"}
        Me.PhoneColumn = New DataGridViewTextBoxColumn With {.Name = "PhoneColumn", .HeaderText = "Teléfono"}
        Me.EmailColumn = New DataGridViewTextBoxColumn With {.Name = "EmailColumn", .HeaderText = "Correo"}
        Me.WhatsappColumn = New DataGridViewImageColumn With {.Name = "WhatsappColumn", .HeaderText = "WhatsApp"}
        Me.SmsColumn = New DataGridViewImageColumn With {.Name = "SmsColumn", .HeaderText = "SMS"}
        Me.EmailSendColumn = New DataGridViewImageColumn With {.Name = "EmailSendColumn", .HeaderText = "Correo"}
        Me.AppointmentsGrid = New DataGridView With {.Name = "AppointmentsGrid", .Location = New Point(5, 45), .Size = New Size(470, 540), .AllowUserToAddRows = False, .ReadOnly = True, .RowHeadersVisible = False}
        Me.AppointmentsGrid.Columns.AddRange(New DataGridViewColumn() {Me.CodeColumn, Me.TableNumberColumn, Me.ReservationDateColumn, Me.ReservationTimeColumn, Me.RoomNameColumn, Me.CustomerNameColumn,
            Me.GuestsColumn, Me.PhoneColumn, Me.EmailColumn, Me.WhatsappColumn, Me.SmsColumn, Me.EmailSendColumn})
        Me.ReservationListPanel.Controls.AddRange(New Control() {Me.PreviousDayButton, Me.ListDateLabel, Me.NextDayButton, Me.AppointmentsGrid})

        Me.AutoScaleMode = AutoScaleMode.None
        Me.ClientSize = New Size(1000, 670)
        Me.Controls.AddRange(New Control() {Me.ReservationListPanel, Me.SidePanel, Me.BackgroundPanel, Me.ReservationGroupBox, Me.SecondGroupBox, Me.ResendButton, Me.TopPanel})
        Me.Name = "frmPrincipal"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Reservas"
    End Sub

End Class
