Imports Support

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Principal))
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.ListPanel = New System.Windows.Forms.Panel()
        Me.ItemListBox = New System.Windows.Forms.ListBox()
        Me.OptionButton = New System.Windows.Forms.Button()
        Me.NavigationButton = New System.Windows.Forms.Button()
        Me.ColorButton = New System.Windows.Forms.Button()
        Me.ShowDetailsButton = New System.Windows.Forms.Button()
        Me.ActionButton = New System.Windows.Forms.Button()
        Me.LogoPictureBox2 = New System.Windows.Forms.PictureBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.DrawingPanel = New System.Windows.Forms.Panel()
        Me.DllLabel = New System.Windows.Forms.Label()
        Me.SidePanel = New System.Windows.Forms.Panel()
        Me.BreedsButton = New System.Windows.Forms.Button()
        Me.GenresButton = New System.Windows.Forms.Button()
        Me.AuthorsButton = New System.Windows.Forms.Button()
        Me.LanguagesButton = New System.Windows.Forms.Button()
        Me.OptionButtonD = New System.Windows.Forms.Button()
        Me.MenuButton8 = New System.Windows.Forms.Button()
        Me.ArrangementsButton = New System.Windows.Forms.Button()
        Me.ColorsButton = New System.Windows.Forms.Button()
        Me.MenuButton4 = New System.Windows.Forms.Button()
        Me.MenuButton5 = New System.Windows.Forms.Button()
        Me.BrandsButton = New System.Windows.Forms.Button()
        Me.MenuButton2 = New System.Windows.Forms.Button()
        Me.TemplatesButton = New System.Windows.Forms.Button()
        Me.BooksButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.MenuButton10 = New System.Windows.Forms.Button()
        Me.ExitButton2 = New System.Windows.Forms.Button()
        Me.ProductsButton = New System.Windows.Forms.Button()
        Me.EmployeesButton = New System.Windows.Forms.Button()
        Me.CustomersButton = New System.Windows.Forms.Button()
        Me.SubtitleLabel = New System.Windows.Forms.Label()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.SideBarPanel = New System.Windows.Forms.Panel()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.FooterLabel = New System.Windows.Forms.Label()
        Me.StatusLabel2 = New System.Windows.Forms.Label()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.PhoneLabel = New System.Windows.Forms.Label()
        Me.HorizontalSeparatorPanel = New System.Windows.Forms.Panel()
        Me.VerticalSeparatorPanel = New System.Windows.Forms.Panel()
        Me.ContentPanel = New System.Windows.Forms.Panel()
        Me.AssistantButton = New System.Windows.Forms.Button()
        Me.ExtraInfoLabel = New System.Windows.Forms.Label()
        Me.PrimaryInfoLabel = New System.Windows.Forms.Label()
        Me.SecondaryInfoLabel = New System.Windows.Forms.Label()
        Me.TertiaryInfoLabel = New System.Windows.Forms.Label()
        Me.ThirdInfoLabel = New System.Windows.Forms.Label()
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me._components)
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me._components)
        Me.ImportButton = New System.Windows.Forms.Button()
        Me.MainPanel.SuspendLayout()
        Me.ListPanel.SuspendLayout()
        CType(Me.LogoPictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DrawingPanel.SuspendLayout()
        Me.SidePanel.SuspendLayout()
        Me.SideBarPanel.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPanel
        '
        Me.MainPanel.BackColor = System.Drawing.SystemColors.ControlText
        Me.MainPanel.Controls.Add(Me.ListPanel)
        Me.MainPanel.Controls.Add(Me.ActionButton)
        Me.MainPanel.Controls.Add(Me.LogoPictureBox2)
        Me.MainPanel.Controls.Add(Me.StatusLabel)
        Me.MainPanel.Controls.Add(Me.DrawingPanel)
        Me.MainPanel.Controls.Add(Me.ExtraInfoLabel)
        Me.MainPanel.Controls.Add(Me.PrimaryInfoLabel)
        Me.MainPanel.Controls.Add(Me.SecondaryInfoLabel)
        Me.MainPanel.Controls.Add(Me.TertiaryInfoLabel)
        Me.MainPanel.Controls.Add(Me.ThirdInfoLabel)
        resources.ApplyResources(Me.MainPanel, StringBlobReader.ReadString(369))
        Me.MainPanel.Name = StringBlobReader.ReadString(369)
        '
        'ListPanel
        '
        Me.ListPanel.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(32), ByteBlobReader.ReadInt32(36), ByteBlobReader.ReadInt32(40))
        Me.ListPanel.Controls.Add(Me.ItemListBox)
        Me.ListPanel.Controls.Add(Me.OptionButton)
        Me.ListPanel.Controls.Add(Me.NavigationButton)
        Me.ListPanel.Controls.Add(Me.ColorButton)
        Me.ListPanel.Controls.Add(Me.ShowDetailsButton)
        resources.ApplyResources(Me.ListPanel, StringBlobReader.ReadString(392))
        Me.ListPanel.Name = StringBlobReader.ReadString(392)
        '
        'ItemListBox
        '
        Me.ItemListBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.ItemListBox, StringBlobReader.ReadString(405))
        Me.ItemListBox.FormattingEnabled = True
        Me.ItemListBox.Items.AddRange(New Object() {resources.GetString(StringBlobReader.ReadString(424)), resources.GetString(StringBlobReader.ReadString(455)), resources.GetString(StringBlobReader.ReadString(488)), resources.GetString(StringBlobReader.ReadString(521)), resources.GetString(StringBlobReader.ReadString(554)), resources.GetString(StringBlobReader.ReadString(587)), resources.GetString(StringBlobReader.ReadString(620))})
        Me.ItemListBox.Name = StringBlobReader.ReadString(405)
        '
        'OptionButton
        '
        Me.OptionButton.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.OptionButton, StringBlobReader.ReadString(653))
        Me.OptionButton.Name = StringBlobReader.ReadString(653)
        Me.OptionButton.UseVisualStyleBackColor = False
        '
        'NavigationButton
        '
        Me.NavigationButton.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.NavigationButton, StringBlobReader.ReadString(670))
        Me.NavigationButton.Name = StringBlobReader.ReadString(670)
        Me.NavigationButton.UseVisualStyleBackColor = False
        '
        'ColorButton
        '
        Me.ColorButton.BackColor = System.Drawing.Color.DarkGray
        Me.ColorButton.FlatAppearance.BorderColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.ColorButton, StringBlobReader.ReadString(687))
        Me.ColorButton.Name = StringBlobReader.ReadString(687)
        Me.ColorButton.UseVisualStyleBackColor = False
        '
        'ShowDetailsButton
        '
        Me.ShowDetailsButton.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.ShowDetailsButton, StringBlobReader.ReadString(704))
        Me.ShowDetailsButton.Name = StringBlobReader.ReadString(704)
        Me.ShowDetailsButton.UseVisualStyleBackColor = False
        '
        'ActionButton
        '
        Me.ActionButton.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.ActionButton, StringBlobReader.ReadString(721))
        Me.ActionButton.Name = StringBlobReader.ReadString(721)
        Me.ActionButton.UseVisualStyleBackColor = False
        '
        'LogoPictureBox2
        '
        resources.ApplyResources(Me.LogoPictureBox2, StringBlobReader.ReadString(746))
        Me.LogoPictureBox2.Name = StringBlobReader.ReadString(746)
        Me.LogoPictureBox2.TabStop = False
        '
        'StatusLabel
        '
        resources.ApplyResources(Me.StatusLabel, StringBlobReader.ReadString(761))
        Me.StatusLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.StatusLabel.Name = StringBlobReader.ReadString(761)
        '
        'DrawingPanel
        '
        Me.DrawingPanel.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(108), ByteBlobReader.ReadInt32(112), ByteBlobReader.ReadInt32(116))
        Me.DrawingPanel.Controls.Add(Me.DllLabel)
        Me.DrawingPanel.Controls.Add(Me.SidePanel)
        Me.DrawingPanel.Controls.Add(Me.ExitButton)
        Me.DrawingPanel.Controls.Add(Me.SideBarPanel)
        Me.DrawingPanel.Controls.Add(Me.HorizontalSeparatorPanel)
        Me.DrawingPanel.Controls.Add(Me.VerticalSeparatorPanel)
        Me.DrawingPanel.Controls.Add(Me.ContentPanel)
        Me.DrawingPanel.Controls.Add(Me.AssistantButton)
        resources.ApplyResources(Me.DrawingPanel, StringBlobReader.ReadString(780))
        Me.DrawingPanel.Name = StringBlobReader.ReadString(780)
        '
        'DllLabel
        '
        resources.ApplyResources(Me.DllLabel, StringBlobReader.ReadString(793))
        Me.DllLabel.Name = StringBlobReader.ReadString(793)
        '
        'SidePanel
        '
        Me.SidePanel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.SidePanel.Controls.Add(Me.ImportButton)
        Me.SidePanel.Controls.Add(Me.BreedsButton)
        Me.SidePanel.Controls.Add(Me.GenresButton)
        Me.SidePanel.Controls.Add(Me.AuthorsButton)
        Me.SidePanel.Controls.Add(Me.LanguagesButton)
        Me.SidePanel.Controls.Add(Me.OptionButtonD)
        Me.SidePanel.Controls.Add(Me.MenuButton8)
        Me.SidePanel.Controls.Add(Me.ArrangementsButton)
        Me.SidePanel.Controls.Add(Me.ColorsButton)
        Me.SidePanel.Controls.Add(Me.MenuButton4)
        Me.SidePanel.Controls.Add(Me.MenuButton5)
        Me.SidePanel.Controls.Add(Me.BrandsButton)
        Me.SidePanel.Controls.Add(Me.MenuButton2)
        Me.SidePanel.Controls.Add(Me.TemplatesButton)
        Me.SidePanel.Controls.Add(Me.BooksButton)
        Me.SidePanel.Controls.Add(Me.CloseButton)
        Me.SidePanel.Controls.Add(Me.MenuButton10)
        Me.SidePanel.Controls.Add(Me.ExitButton2)
        Me.SidePanel.Controls.Add(Me.ProductsButton)
        Me.SidePanel.Controls.Add(Me.EmployeesButton)
        Me.SidePanel.Controls.Add(Me.CustomersButton)
        Me.SidePanel.Controls.Add(Me.SubtitleLabel)
        resources.ApplyResources(Me.SidePanel, StringBlobReader.ReadString(806))
        Me.SidePanel.Name = StringBlobReader.ReadString(806)
        '
        'BreedsButton
        '
        Me.BreedsButton.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(120), ByteBlobReader.ReadInt32(124), ByteBlobReader.ReadInt32(128))
        resources.ApplyResources(Me.BreedsButton, StringBlobReader.ReadString(821))
        Me.BreedsButton.Name = StringBlobReader.ReadString(821)
        Me.BreedsButton.UseVisualStyleBackColor = False
        '
        'GenresButton
        '
        Me.GenresButton.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(136), ByteBlobReader.ReadInt32(140), ByteBlobReader.ReadInt32(144))
        resources.ApplyResources(Me.GenresButton, StringBlobReader.ReadString(838))
        Me.GenresButton.Name = StringBlobReader.ReadString(838)
        Me.GenresButton.UseVisualStyleBackColor = False
        '
        'AuthorsButton
        '
        Me.AuthorsButton.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(152), ByteBlobReader.ReadInt32(156), ByteBlobReader.ReadInt32(160))
        resources.ApplyResources(Me.AuthorsButton, StringBlobReader.ReadString(857))
        Me.AuthorsButton.Name = StringBlobReader.ReadString(857)
        Me.AuthorsButton.UseVisualStyleBackColor = False
        '
        'LanguagesButton
        '
        Me.LanguagesButton.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(168), ByteBlobReader.ReadInt32(172), ByteBlobReader.ReadInt32(176))
        resources.ApplyResources(Me.LanguagesButton, StringBlobReader.ReadString(876))
        Me.LanguagesButton.Name = StringBlobReader.ReadString(876)
        Me.LanguagesButton.UseVisualStyleBackColor = False
        '
        'OptionButtonD
        '
        Me.OptionButtonD.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(184), ByteBlobReader.ReadInt32(188), ByteBlobReader.ReadInt32(192))
        resources.ApplyResources(Me.OptionButtonD, StringBlobReader.ReadString(895))
        Me.OptionButtonD.Name = StringBlobReader.ReadString(895)
        Me.OptionButtonD.UseVisualStyleBackColor = False
        '
        'MenuButton8
        '
        Me.MenuButton8.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(200), ByteBlobReader.ReadInt32(204), ByteBlobReader.ReadInt32(208))
        resources.ApplyResources(Me.MenuButton8, StringBlobReader.ReadString(922))
        Me.MenuButton8.Name = StringBlobReader.ReadString(922)
        Me.MenuButton8.UseVisualStyleBackColor = False
        '
        'ArrangementsButton
        '
        Me.ArrangementsButton.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(216), ByteBlobReader.ReadInt32(220), ByteBlobReader.ReadInt32(224))
        resources.ApplyResources(Me.ArrangementsButton, StringBlobReader.ReadString(949))
        Me.ArrangementsButton.Name = StringBlobReader.ReadString(949)
        Me.ArrangementsButton.UseVisualStyleBackColor = False
        '
        'ColorsButton
        '
        Me.ColorsButton.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(232), ByteBlobReader.ReadInt32(236), ByteBlobReader.ReadInt32(240))
        resources.ApplyResources(Me.ColorsButton, StringBlobReader.ReadString(970))
        Me.ColorsButton.Name = StringBlobReader.ReadString(970)
        Me.ColorsButton.UseVisualStyleBackColor = False
        '
        'MenuButton4
        '
        Me.MenuButton4.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(248), ByteBlobReader.ReadInt32(252), ByteBlobReader.ReadInt32(256))
        resources.ApplyResources(Me.MenuButton4, StringBlobReader.ReadString(989))
        Me.MenuButton4.Name = StringBlobReader.ReadString(989)
        Me.MenuButton4.UseVisualStyleBackColor = False
        '
        'MenuButton5
        '
        Me.MenuButton5.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(264), ByteBlobReader.ReadInt32(268), ByteBlobReader.ReadInt32(272))
        resources.ApplyResources(Me.MenuButton5, StringBlobReader.ReadString(1006))
        Me.MenuButton5.Name = StringBlobReader.ReadString(1006)
        Me.MenuButton5.UseVisualStyleBackColor = False
        '
        'BrandsButton
        '
        Me.BrandsButton.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(280), ByteBlobReader.ReadInt32(284), ByteBlobReader.ReadInt32(288))
        resources.ApplyResources(Me.BrandsButton, StringBlobReader.ReadString(1027))
        Me.BrandsButton.Name = StringBlobReader.ReadString(1027)
        Me.BrandsButton.UseVisualStyleBackColor = False
        '
        'MenuButton2
        '
        Me.MenuButton2.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(296), ByteBlobReader.ReadInt32(300), ByteBlobReader.ReadInt32(304))
        resources.ApplyResources(Me.MenuButton2, StringBlobReader.ReadString(1044))
        Me.MenuButton2.Name = StringBlobReader.ReadString(1044)
        Me.MenuButton2.UseVisualStyleBackColor = False
        '
        'TemplatesButton
        '
        Me.TemplatesButton.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TemplatesButton, StringBlobReader.ReadString(1063))
        Me.TemplatesButton.Name = StringBlobReader.ReadString(1063)
        Me.TemplatesButton.UseVisualStyleBackColor = False
        '
        'BooksButton
        '
        Me.BooksButton.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.BooksButton, StringBlobReader.ReadString(1088))
        Me.BooksButton.Name = StringBlobReader.ReadString(1088)
        Me.BooksButton.UseVisualStyleBackColor = False
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(320), ByteBlobReader.ReadInt32(324), ByteBlobReader.ReadInt32(328))
        resources.ApplyResources(Me.CloseButton, StringBlobReader.ReadString(1111))
        Me.CloseButton.Name = StringBlobReader.ReadString(1111)
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'MenuButton10
        '
        Me.MenuButton10.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(336), ByteBlobReader.ReadInt32(340), ByteBlobReader.ReadInt32(344))
        resources.ApplyResources(Me.MenuButton10, StringBlobReader.ReadString(1138))
        Me.MenuButton10.Name = StringBlobReader.ReadString(1138)
        Me.MenuButton10.UseVisualStyleBackColor = False
        '
        'ExitButton2
        '
        Me.ExitButton2.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(352), ByteBlobReader.ReadInt32(356), ByteBlobReader.ReadInt32(360))
        resources.ApplyResources(Me.ExitButton2, StringBlobReader.ReadString(1161))
        Me.ExitButton2.Name = StringBlobReader.ReadString(1161)
        Me.ExitButton2.UseVisualStyleBackColor = False
        '
        'ProductsButton
        '
        Me.ProductsButton.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(368), ByteBlobReader.ReadInt32(372), ByteBlobReader.ReadInt32(376))
        resources.ApplyResources(Me.ProductsButton, StringBlobReader.ReadString(1192))
        Me.ProductsButton.Name = StringBlobReader.ReadString(1192)
        Me.ProductsButton.UseVisualStyleBackColor = False
        '
        'EmployeesButton
        '
        Me.EmployeesButton.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(384), ByteBlobReader.ReadInt32(388), ByteBlobReader.ReadInt32(392))
        resources.ApplyResources(Me.EmployeesButton, StringBlobReader.ReadString(1215))
        Me.EmployeesButton.Name = StringBlobReader.ReadString(1215)
        Me.EmployeesButton.UseVisualStyleBackColor = False
        '
        'CustomersButton
        '
        Me.CustomersButton.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(400), ByteBlobReader.ReadInt32(404), ByteBlobReader.ReadInt32(408))
        resources.ApplyResources(Me.CustomersButton, StringBlobReader.ReadString(1238))
        Me.CustomersButton.Name = StringBlobReader.ReadString(1238)
        Me.CustomersButton.UseVisualStyleBackColor = False
        '
        'SubtitleLabel
        '
        resources.ApplyResources(Me.SubtitleLabel, StringBlobReader.ReadString(1259))
        Me.SubtitleLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.SubtitleLabel.Name = StringBlobReader.ReadString(1259)
        '
        'ExitButton
        '
        Me.ExitButton.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ExitButton, StringBlobReader.ReadString(1272))
        Me.ExitButton.Name = StringBlobReader.ReadString(1272)
        Me.ExitButton.UseVisualStyleBackColor = False
        '
        'SideBarPanel
        '
        Me.SideBarPanel.BackColor = System.Drawing.Color.DarkGray
        Me.SideBarPanel.Controls.Add(Me.HeaderLabel)
        Me.SideBarPanel.Controls.Add(Me.FooterLabel)
        Me.SideBarPanel.Controls.Add(Me.StatusLabel2)
        Me.SideBarPanel.Controls.Add(Me.LogoPictureBox)
        Me.SideBarPanel.Controls.Add(Me.PhoneLabel)
        resources.ApplyResources(Me.SideBarPanel, StringBlobReader.ReadString(1291))
        Me.SideBarPanel.Name = StringBlobReader.ReadString(1291)
        '
        'HeaderLabel
        '
        resources.ApplyResources(Me.HeaderLabel, StringBlobReader.ReadString(1304))
        Me.HeaderLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.HeaderLabel.Name = StringBlobReader.ReadString(1304)
        '
        'FooterLabel
        '
        resources.ApplyResources(Me.FooterLabel, StringBlobReader.ReadString(1317))
        Me.FooterLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.FooterLabel.Name = StringBlobReader.ReadString(1317)
        '
        'StatusLabel2
        '
        resources.ApplyResources(Me.StatusLabel2, StringBlobReader.ReadString(1330))
        Me.StatusLabel2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.StatusLabel2.Name = StringBlobReader.ReadString(1330)
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.LogoPictureBox, StringBlobReader.ReadString(1343))
        Me.LogoPictureBox.Name = StringBlobReader.ReadString(1343)
        Me.LogoPictureBox.TabStop = False
        '
        'PhoneLabel
        '
        resources.ApplyResources(Me.PhoneLabel, StringBlobReader.ReadString(1366))
        Me.PhoneLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.PhoneLabel.Name = StringBlobReader.ReadString(1366)
        '
        'HorizontalSeparatorPanel
        '
        Me.HorizontalSeparatorPanel.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.HorizontalSeparatorPanel, StringBlobReader.ReadString(1393))
        Me.HorizontalSeparatorPanel.Name = StringBlobReader.ReadString(1393)
        '
        'VerticalSeparatorPanel
        '
        Me.VerticalSeparatorPanel.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.VerticalSeparatorPanel, StringBlobReader.ReadString(1424))
        Me.VerticalSeparatorPanel.Name = StringBlobReader.ReadString(1424)
        '
        'ContentPanel
        '
        Me.ContentPanel.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.ContentPanel, StringBlobReader.ReadString(1453))
        Me.ContentPanel.Name = StringBlobReader.ReadString(1453)
        '
        'AssistantButton
        '
        Me.AssistantButton.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(424), ByteBlobReader.ReadInt32(428), ByteBlobReader.ReadInt32(432))
        resources.ApplyResources(Me.AssistantButton, StringBlobReader.ReadString(1484))
        Me.AssistantButton.Name = StringBlobReader.ReadString(1484)
        Me.AssistantButton.UseVisualStyleBackColor = False
        '
        'ExtraInfoLabel
        '
        resources.ApplyResources(Me.ExtraInfoLabel, StringBlobReader.ReadString(1513))
        Me.ExtraInfoLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ExtraInfoLabel.Name = StringBlobReader.ReadString(1513)
        '
        'PrimaryInfoLabel
        '
        resources.ApplyResources(Me.PrimaryInfoLabel, StringBlobReader.ReadString(1544))
        Me.PrimaryInfoLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.PrimaryInfoLabel.Name = StringBlobReader.ReadString(1544)
        '
        'SecondaryInfoLabel
        '
        resources.ApplyResources(Me.SecondaryInfoLabel, StringBlobReader.ReadString(1571))
        Me.SecondaryInfoLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.SecondaryInfoLabel.Name = StringBlobReader.ReadString(1571)
        '
        'TertiaryInfoLabel
        '
        resources.ApplyResources(Me.TertiaryInfoLabel, StringBlobReader.ReadString(1598))
        Me.TertiaryInfoLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TertiaryInfoLabel.Name = StringBlobReader.ReadString(1598)
        '
        'ThirdInfoLabel
        '
        resources.ApplyResources(Me.ThirdInfoLabel, StringBlobReader.ReadString(1625))
        Me.ThirdInfoLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ThirdInfoLabel.Name = StringBlobReader.ReadString(1625)
        '
        'RefreshTimer
        '
        Me.RefreshTimer.Interval = 5000
        '
        'TrayIcon
        '
        resources.ApplyResources(Me.TrayIcon, StringBlobReader.ReadString(1652))
        '
        'ImportButton
        '
        Me.ImportButton.BackColor = System.Drawing.Color.FromArgb(ByteBlobReader.ReadInt32(444), ByteBlobReader.ReadInt32(448), ByteBlobReader.ReadInt32(452))
        resources.ApplyResources(Me.ImportButton, StringBlobReader.ReadString(1675))
        Me.ImportButton.Name = StringBlobReader.ReadString(1675)
        Me.ImportButton.UseVisualStyleBackColor = False
        '
        'frm_Principal
        '
        resources.ApplyResources(Me, StringBlobReader.ReadString(1708))
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainPanel)
        Me.Name = StringBlobReader.ReadString(1719)
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        Me.ListPanel.ResumeLayout(False)
        CType(Me.LogoPictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DrawingPanel.ResumeLayout(False)
        Me.DrawingPanel.PerformLayout()
        Me.SidePanel.ResumeLayout(False)
        Me.SideBarPanel.ResumeLayout(False)
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
