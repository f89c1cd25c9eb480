Partial Class Main
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.download_tab_control.Controls.Add(Me.TabPage14)
        Me.download_tab_control.Location = New System.Drawing.Point(0, 0)
        Me.download_tab_control.Margin = New System.Windows.Forms.Padding(0)
        Me.download_tab_control.Name = "download_tab_control"
        Me.download_tab_control.SelectedIndex = 0
        Me.download_tab_control.Size = New System.Drawing.Size(293, 344)
        Me.download_tab_control.TabIndex = 3
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.download_by_z)
        Me.TabPage13.Controls.Add(Me.Label48)
        Me.TabPage13.Controls.Add(Me.download_z_ini)
        Me.TabPage13.Controls.Add(Me.Label49)
        Me.TabPage13.Controls.Add(Me.download_z_end)
        Me.TabPage13.Controls.Add(Me.download_by_date)
        Me.TabPage13.Controls.Add(Me.Label54)
        Me.TabPage13.Controls.Add(Me.download_date_ini)
        Me.TabPage13.Controls.Add(Me.Label55)
        Me.TabPage13.Controls.Add(Me.download_date_end)
        Me.TabPage13.Controls.Add(Me.download_by_confirmation)
        Me.TabPage13.Controls.Add(Me.donwload_confirmation)
        Me.TabPage13.Controls.Add(Me.download_by_confirmation_date)
        Me.TabPage13.Controls.Add(Me.Label56)
        Me.TabPage13.Controls.Add(Me.donwload_confirmation_date)
        Me.TabPage13.Controls.Add(Me.download_to_pendrive)
        Me.TabPage13.Location = New System.Drawing.Point(4, 25)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(285, 315)
        Me.TabPage13.TabIndex = 0
        Me.TabPage13.Text = "Rango"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'download_by_z
        '
        Me.download_by_z.AutoSize = True
        Me.download_by_z.Checked = True
        Me.download_by_z.Location = New System.Drawing.Point(8, 8)
        Me.download_by_z.Name = "download_by_z"
        Me.download_by_z.Size = New System.Drawing.Size(130, 21)
        Me.download_by_z.TabIndex = 0
        Me.download_by_z.TabStop = True
        Me.download_by_z.Text = "Por número de Z"
        Me.download_by_z.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(28, 37)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(52, 17)
        Me.Label48.TabIndex = 1
        Me.Label48.Text = "Desde:"
        '
        'download_z_ini
        '
        Me.download_z_ini.Location = New System.Drawing.Point(84, 34)
        Me.download_z_ini.MaxLength = 4
        Me.download_z_ini.Name = "download_z_ini"
        Me.download_z_ini.Size = New System.Drawing.Size(60, 22)
        Me.download_z_ini.TabIndex = 2
        Me.download_z_ini.Text = "1"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(152, 37)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(48, 17)
        Me.Label49.TabIndex = 3
        Me.Label49.Text = "Hasta:"
        '
        'download_z_end
        '
        Me.download_z_end.Location = New System.Drawing.Point(204, 34)
        Me.download_z_end.MaxLength = 4
        Me.download_z_end.Name = "download_z_end"
        Me.download_z_end.Size = New System.Drawing.Size(60, 22)
        Me.download_z_end.TabIndex = 4
        Me.download_z_end.Text = "1"
        '
        'download_by_date
        '
        Me.download_by_date.AutoSize = True
        Me.download_by_date.Location = New System.Drawing.Point(8, 66)
        Me.download_by_date.Name = "download_by_date"
        Me.download_by_date.Size = New System.Drawing.Size(87, 21)
        Me.download_by_date.TabIndex = 5
        Me.download_by_date.Text = "Por fecha"
        Me.download_by_date.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(28, 95)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(52, 17)
        Me.Label54.TabIndex = 6
        Me.Label54.Text = "Desde:"
        '
        'download_date_ini
        '
        Me.download_date_ini.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.download_date_ini.Location = New System.Drawing.Point(84, 92)
        Me.download_date_ini.Name = "download_date_ini"
        Me.download_date_ini.Size = New System.Drawing.Size(180, 22)
        Me.download_date_ini.TabIndex = 7
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(28, 123)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(48, 17)
        Me.Label55.TabIndex = 8
        Me.Label55.Text = "Hasta:"
        '
        'download_date_end
        '
        Me.download_date_end.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.download_date_end.Location = New System.Drawing.Point(84, 120)
        Me.download_date_end.Name = "download_date_end"
        Me.download_date_end.Size = New System.Drawing.Size(180, 22)
        Me.download_date_end.TabIndex = 9
        '
        'download_by_confirmation
        '
        Me.download_by_confirmation.AutoSize = True
        Me.download_by_confirmation.Location = New System.Drawing.Point(8, 158)
        Me.download_by_confirmation.Name = "download_by_confirmation"
        Me.download_by_confirmation.Size = New System.Drawing.Size(145, 21)
        Me.download_by_confirmation.TabIndex = 10
        Me.download_by_confirmation.Text = "Confirmar hasta Z:"
        Me.download_by_confirmation.UseVisualStyleBackColor = True
        '
        'donwload_confirmation
        '
        Me.donwload_confirmation.Location = New System.Drawing.Point(204, 157)
        Me.donwload_confirmation.MaxLength = 4
        Me.donwload_confirmation.Name = "donwload_confirmation"
        Me.donwload_confirmation.Size = New System.Drawing.Size(60, 22)
        Me.donwload_confirmation.TabIndex = 11
        '
        'download_by_confirmation_date
        '
        Me.download_by_confirmation_date.AutoSize = True
        Me.download_by_confirmation_date.Location = New System.Drawing.Point(8, 188)
        Me.download_by_confirmation_date.Name = "download_by_confirmation_date"
        Me.download_by_confirmation_date.Size = New System.Drawing.Size(177, 21)
        Me.download_by_confirmation_date.TabIndex = 12
        Me.download_by_confirmation_date.Text = "Confirmar hasta fecha:"
        Me.download_by_confirmation_date.UseVisualStyleBackColor = True
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(28, 217)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(48, 17)
        Me.Label56.TabIndex = 13
        Me.Label56.Text = "Fecha:"
        '
        'donwload_confirmation_date
        '
        Me.donwload_confirmation_date.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.donwload_confirmation_date.Location = New System.Drawing.Point(84, 214)
        Me.donwload_confirmation_date.Name = "donwload_confirmation_date"
        Me.donwload_confirmation_date.Size = New System.Drawing.Size(180, 22)
        Me.donwload_confirmation_date.TabIndex = 14
        '
        'download_to_pendrive
        '
        Me.download_to_pendrive.AutoSize = True
        Me.download_to_pendrive.Location = New System.Drawing.Point(8, 250)
        Me.download_to_pendrive.Name = "download_to_pendrive"
        Me.download_to_pendrive.Size = New System.Drawing.Size(165, 21)
        Me.download_to_pendrive.TabIndex = 15
        Me.download_to_pendrive.Text = "Descargar a pendrive"
        Me.download_to_pendrive.UseVisualStyleBackColor = True
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.download_file_list)
        Me.TabPage14.Location = New System.Drawing.Point(4, 25)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(285, 315)
        Me.TabPage14.TabIndex = 1
        Me.TabPage14.Text = "Archivos"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'download_file_list
        '
        Me.download_file_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.download_file_list.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.download_file_list.FormattingEnabled = True
        Me.download_file_list.HorizontalScrollbar = True
        Me.download_file_list.Location = New System.Drawing.Point(3, 3)
        Me.download_file_list.Name = "download_file_list"
        Me.download_file_list.Size = New System.Drawing.Size(279, 309)
        Me.download_file_list.TabIndex = 0
        '
        'TableLayoutPanel35
        '
        Me.TableLayoutPanel35.ColumnCount = 1
        Me.TableLayoutPanel35.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel35.Controls.Add(Me.Info3, 0, 0)
        Me.TableLayoutPanel35.Controls.Add(Me.download_description, 0, 1)
        Me.TableLayoutPanel35.Controls.Add(Me.download_save, 0, 2)
        Me.TableLayoutPanel35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel35.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel35.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel35.Name = "TableLayoutPanel35"
        Me.TableLayoutPanel35.RowCount = 3
        Me.TableLayoutPanel35.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 62.0!))
        Me.TableLayoutPanel35.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel35.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 49.0!))
        Me.TableLayoutPanel35.Size = New System.Drawing.Size(1018, 573)
        Me.TableLayoutPanel35.TabIndex = 1
        '
        'Info3
        '
        Me.Info3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Info3.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.Info3.Location = New System.Drawing.Point(4, 4)
        Me.Info3.Margin = New System.Windows.Forms.Padding(4)
        Me.Info3.Name = "Info3"
        Me.Info3.ReadOnly = True
        Me.Info3.Size = New System.Drawing.Size(1010, 54)
        Me.Info3.TabIndex = 0
        Me.Info3.Text = ""
        '
        'download_description
        '
        Me.download_description.Dock = System.Windows.Forms.DockStyle.Fill
        Me.download_description.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.download_description.Location = New System.Drawing.Point(4, 66)
        Me.download_description.Margin = New System.Windows.Forms.Padding(4)
        Me.download_description.Name = "download_description"
        Me.download_description.ReadOnly = True
        Me.download_description.Size = New System.Drawing.Size(1010, 454)
        Me.download_description.TabIndex = 1
        Me.download_description.Text = ""
        Me.download_description.WordWrap = False
        '
        'download_save
        '
        Me.download_save.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.download_save.Location = New System.Drawing.Point(835, 528)
        Me.download_save.Margin = New System.Windows.Forms.Padding(4)
        Me.download_save.Name = "download_save"
        Me.download_save.Size = New System.Drawing.Size(179, 41)
        Me.download_save.TabIndex = 2
        Me.download_save.Text = "&Guardar"
        Me.download_save.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel33
        '
        Me.TableLayoutPanel33.ColumnCount = 1
        Me.TableLayoutPanel33.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel33.Controls.Add(Me.TableLayoutPanel48, 0, 0)
        Me.TableLayoutPanel33.Controls.Add(Me.TableLayoutPanel47, 0, 1)
        Me.TableLayoutPanel33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel33.Location = New System.Drawing.Point(1026, 0)
        Me.TableLayoutPanel33.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel33.Name = "TableLayoutPanel33"
        Me.TableLayoutPanel33.RowCount = 2
        Me.TableLayoutPanel33.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 66.0!))
        Me.TableLayoutPanel33.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel33.Size = New System.Drawing.Size(47, 581)
        Me.TableLayoutPanel33.TabIndex = 2
        '
        'TableLayoutPanel48
        '
        Me.TableLayoutPanel48.ColumnCount = 1
        Me.TableLayoutPanel48.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel48.Controls.Add(Me.Info4, 0, 0)
        Me.TableLayoutPanel48.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel48.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel48.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel48.Name = "TableLayoutPanel48"
        Me.TableLayoutPanel48.RowCount = 1
        Me.TableLayoutPanel48.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel48.Size = New System.Drawing.Size(47, 66)
        Me.TableLayoutPanel48.TabIndex = 0
        '
        'Info4
        '
        Me.Info4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Info4.Image = My.Resources.Resources.arrow_down
        Me.Info4.Location = New System.Drawing.Point(0, 0)
        Me.Info4.Margin = New System.Windows.Forms.Padding(0)
        Me.Info4.Name = "Info4"
        Me.Info4.Size = New System.Drawing.Size(47, 66)
        Me.Info4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Info4.TabIndex = 0
        Me.Info4.TabStop = False
        Me.Info4.Visible = False
        '
        'TableLayoutPanel47
        '
        Me.TableLayoutPanel47.ColumnCount = 1
        Me.TableLayoutPanel47.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel47.Controls.Add(Me.Info5, 0, 0)
        Me.TableLayoutPanel47.Controls.Add(Me.Info6, 0, 1)
        Me.TableLayoutPanel47.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel47.Location = New System.Drawing.Point(0, 66)
        Me.TableLayoutPanel47.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel47.Name = "TableLayoutPanel47"
        Me.TableLayoutPanel47.RowCount = 2
        Me.TableLayoutPanel47.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel47.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel47.Size = New System.Drawing.Size(47, 515)
        Me.TableLayoutPanel47.TabIndex = 1
        '
        'Info5
        '
        Me.Info5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Info5.Image = My.Resources.Resources.arrow_down
        Me.Info5.Location = New System.Drawing.Point(0, 0)
        Me.Info5.Margin = New System.Windows.Forms.Padding(0)
        Me.Info5.Name = "Info5"
        Me.Info5.Size = New System.Drawing.Size(47, 257)
        Me.Info5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Info5.TabIndex = 0
        Me.Info5.TabStop = False
        Me.Info5.Visible = False
        '
        'Info6
        '
        Me.Info6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Info6.Image = My.Resources.Resources.arrow_down
        Me.Info6.Location = New System.Drawing.Point(0, 257)
        Me.Info6.Margin = New System.Windows.Forms.Padding(0)
        Me.Info6.Name = "Info6"
        Me.Info6.Size = New System.Drawing.Size(47, 258)
        Me.Info6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Info6.TabIndex = 1
        Me.Info6.TabStop = False
        Me.Info6.Visible = False
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Panel11)
        Me.TabPage12.Location = New System.Drawing.Point(4, 25)
        Me.TabPage12.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage12.Size = New System.Drawing.Size(1394, 634)
        Me.TabPage12.TabIndex = 12
        Me.TabPage12.Text = "Comunicación"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.TableLayoutPanel37)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(4, 4)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1386, 626)
        Me.Panel11.TabIndex = 0
        '
        'TableLayoutPanel37
        '
        Me.TableLayoutPanel37.ColumnCount = 2
        Me.TableLayoutPanel37.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 520.0!))
        Me.TableLayoutPanel37.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel37.Controls.Add(Me.TableLayoutPanel42, 0, 0)
        Me.TableLayoutPanel37.Controls.Add(Me.TableLayoutPanel29, 0, 1)
        Me.TableLayoutPanel37.Controls.Add(Me.TableLayoutPanel38, 0, 2)
        Me.TableLayoutPanel37.Controls.Add(Me.TableLayoutPanel40, 0, 3)
        Me.TableLayoutPanel37.Controls.Add(Me.TableLayoutPanel34, 0, 4)
        Me.TableLayoutPanel37.Controls.Add(Me.TableLayoutPanel32, 0, 5)
        Me.TableLayoutPanel37.Controls.Add(Me.ethernet_ip_web_browser, 1, 1)
        Me.TableLayoutPanel37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel37.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel37.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel37.Name = "TableLayoutPanel37"
        Me.TableLayoutPanel37.RowCount = 7
        Me.TableLayoutPanel37.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.TableLayoutPanel37.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel37.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel37.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.TableLayoutPanel37.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel37.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel37.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel37.SetColumnSpan(Me.TableLayoutPanel42, 2)
        Me.TableLayoutPanel37.SetRowSpan(Me.ethernet_ip_web_browser, 6)
        Me.TableLayoutPanel37.Size = New System.Drawing.Size(1386, 626)
        Me.TableLayoutPanel37.TabIndex = 0
        '
        'TableLayoutPanel42
        '
        Me.TableLayoutPanel42.ColumnCount = 3
        Me.TableLayoutPanel42.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel42.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel42.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel42.Controls.Add(Me.Label53, 0, 0)
        Me.TableLayoutPanel42.Controls.Add(Me.ethernet_url, 1, 0)
        Me.TableLayoutPanel42.Controls.Add(Me.ethernet_navigation_stop, 2, 0)
        Me.TableLayoutPanel42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel42.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel42.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel42.Name = "TableLayoutPanel42"
        Me.TableLayoutPanel42.RowCount = 1
        Me.TableLayoutPanel42.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel42.Size = New System.Drawing.Size(1386, 37)
        Me.TableLayoutPanel42.TabIndex = 0
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label53.Location = New System.Drawing.Point(4, 8)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 8, 4, 4)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(40, 17)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "URL:"
        '
        'ethernet_url
        '
        Me.ethernet_url.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ethernet_url.Location = New System.Drawing.Point(64, 6)
        Me.ethernet_url.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.ethernet_url.Name = "ethernet_url"
        Me.ethernet_url.ReadOnly = True
        Me.ethernet_url.Size = New System.Drawing.Size(1198, 22)
        Me.ethernet_url.TabIndex = 1
        '
        'ethernet_navigation_stop
        '
        Me.ethernet_navigation_stop.Location = New System.Drawing.Point(1270, 4)
        Me.ethernet_navigation_stop.Margin = New System.Windows.Forms.Padding(4)
        Me.ethernet_navigation_stop.Name = "ethernet_navigation_stop"
        Me.ethernet_navigation_stop.Size = New System.Drawing.Size(112, 29)
        Me.ethernet_navigation_stop.TabIndex = 2
        Me.ethernet_navigation_stop.Text = "De&tener"
        Me.ethernet_navigation_stop.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel29
        '
        Me.TableLayoutPanel29.ColumnCount = 1
        Me.TableLayoutPanel29.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel29.Controls.Add(Me.TableLayoutPanel30, 0, 0)
        Me.TableLayoutPanel29.Controls.Add(Me.TextBox8, 0, 1)
        Me.TableLayoutPanel29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel29.Location = New System.Drawing.Point(4, 41)
        Me.TableLayoutPanel29.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel29.Name = "TableLayoutPanel29"
        Me.TableLayoutPanel29.RowCount = 2
        Me.TableLayoutPanel29.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel29.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel29.Size = New System.Drawing.Size(512, 102)
        Me.TableLayoutPanel29.TabIndex = 1
        '
        'TableLayoutPanel30
        '
        Me.TableLayoutPanel30.ColumnCount = 3
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel30.Controls.Add(Me.Label61, 0, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.TableLayoutPanel31, 1, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.PIDusb_send_config, 2, 0)
        Me.TableLayoutPanel30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel30.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel30.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel30.Name = "TableLayoutPanel30"
        Me.TableLayoutPanel30.RowCount = 1
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel30.Size = New System.Drawing.Size(512, 45)
        Me.TableLayoutPanel30.TabIndex = 0
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label61.Location = New System.Drawing.Point(4, 12)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 12, 4, 4)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(75, 17)
        Me.Label61.TabIndex = 0
        Me.Label61.Text = "USB PID:"
        '
        'TableLayoutPanel31
        '
        Me.TableLayoutPanel31.ColumnCount = 2
        Me.TableLayoutPanel31.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel31.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel31.Controls.Add(Me.ComboBoxPIDusb, 0, 0)
        Me.TableLayoutPanel31.Controls.Add(Me.Label62, 1, 0)
        Me.TableLayoutPanel31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel31.Location = New System.Drawing.Point(120, 0)
        Me.TableLayoutPanel31.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel31.Name = "TableLayoutPanel31"
        Me.TableLayoutPanel31.RowCount = 1
        Me.TableLayoutPanel31.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel31.Size = New System.Drawing.Size(252, 45)
        Me.TableLayoutPanel31.TabIndex = 1
        '
        'ComboBoxPIDusb
        '
        Me.ComboBoxPIDusb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBoxPIDusb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPIDusb.FormattingEnabled = True
        Me.ComboBoxPIDusb.Items.AddRange(New Object() {"0x0201", "0x0202"})
        Me.ComboBoxPIDusb.Location = New System.Drawing.Point(4, 10)
        Me.ComboBoxPIDusb.Margin = New System.Windows.Forms.Padding(4, 10, 4, 4)
        Me.ComboBoxPIDusb.Name = "ComboBoxPIDusb"
        Me.ComboBoxPIDusb.Size = New System.Drawing.Size(204, 24)
        Me.ComboBoxPIDusb.TabIndex = 0
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(216, 12)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 12, 4, 4)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(32, 17)
        Me.Label62.TabIndex = 1
        Me.Label62.Text = "(F4)"
        '
        'PIDusb_send_config
        '
        Me.PIDusb_send_config.Location = New System.Drawing.Point(376, 4)
        Me.PIDusb_send_config.Margin = New System.Windows.Forms.Padding(4)
        Me.PIDusb_send_config.Name = "PIDusb_send_config"
        Me.PIDusb_send_config.Size = New System.Drawing.Size(132, 37)
        Me.PIDusb_send_config.TabIndex = 2
        Me.PIDusb_send_config.Text = "Enviar &PID"
        Me.PIDusb_send_config.UseVisualStyleBackColor = True
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox8.Location = New System.Drawing.Point(4, 49)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox8.Multiline = True
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(504, 49)
        Me.TextBox8.TabIndex = 1
        Me.TextBox8.Text = "Identificador de producto USB con el que la impresora se presenta a la PC. El cambio rige desde el próximo encendido."
        '
        'TableLayoutPanel38
        '
        Me.TableLayoutPanel38.ColumnCount = 1
        Me.TableLayoutPanel38.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel38.Controls.Add(Me.TableLayoutPanel39, 0, 0)
        Me.TableLayoutPanel38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel38.Location = New System.Drawing.Point(4, 151)
        Me.TableLayoutPanel38.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel38.Name = "TableLayoutPanel38"
        Me.TableLayoutPanel38.RowCount = 1
        Me.TableLayoutPanel38.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel38.Size = New System.Drawing.Size(512, 122)
        Me.TableLayoutPanel38.TabIndex = 2
        '
        'TableLayoutPanel39
        '
        Me.TableLayoutPanel39.ColumnCount = 2
        Me.TableLayoutPanel39.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel39.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel39.Controls.Add(Me.Label50, 0, 0)
        Me.TableLayoutPanel39.Controls.Add(Me.ethernet_ip, 1, 0)
        Me.TableLayoutPanel39.Controls.Add(Me.Label51, 0, 1)
        Me.TableLayoutPanel39.Controls.Add(Me.ethernet_mask, 1, 1)
        Me.TableLayoutPanel39.Controls.Add(Me.Label52, 0, 2)
        Me.TableLayoutPanel39.Controls.Add(Me.ethernet_gateway, 1, 2)
        Me.TableLayoutPanel39.Controls.Add(Me.ethernet_DHCP, 1, 3)
        Me.TableLayoutPanel39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel39.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel39.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel39.Name = "TableLayoutPanel39"
        Me.TableLayoutPanel39.RowCount = 4
        Me.TableLayoutPanel39.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel39.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel39.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel39.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel39.Size = New System.Drawing.Size(512, 122)
        Me.TableLayoutPanel39.TabIndex = 0
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label50.Location = New System.Drawing.Point(4, 6)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(94, 17)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "Dirección IP:"
        '
        'ethernet_ip
        '
        Me.ethernet_ip.Location = New System.Drawing.Point(164, 4)
        Me.ethernet_ip.Margin = New System.Windows.Forms.Padding(4)
        Me.ethernet_ip.Name = "ethernet_ip"
        Me.ethernet_ip.Size = New System.Drawing.Size(200, 22)
        Me.ethernet_ip.TabIndex = 1
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label51.Location = New System.Drawing.Point(4, 36)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(67, 17)
        Me.Label51.TabIndex = 2
        Me.Label51.Text = "Máscara:"
        '
        'ethernet_mask
        '
        Me.ethernet_mask.Location = New System.Drawing.Point(164, 34)
        Me.ethernet_mask.Margin = New System.Windows.Forms.Padding(4)
        Me.ethernet_mask.Name = "ethernet_mask"
        Me.ethernet_mask.Size = New System.Drawing.Size(200, 22)
        Me.ethernet_mask.TabIndex = 3
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label52.Location = New System.Drawing.Point(4, 66)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(129, 17)
        Me.Label52.TabIndex = 4
        Me.Label52.Text = "Puerta de enlace:"
        '
        'ethernet_gateway
        '
        Me.ethernet_gateway.Location = New System.Drawing.Point(164, 64)
        Me.ethernet_gateway.Margin = New System.Windows.Forms.Padding(4)
        Me.ethernet_gateway.Name = "ethernet_gateway"
        Me.ethernet_gateway.Size = New System.Drawing.Size(200, 22)
        Me.ethernet_gateway.TabIndex = 5
        '
        'ethernet_DHCP
        '
        Me.ethernet_DHCP.AutoSize = True
        Me.ethernet_DHCP.Location = New System.Drawing.Point(164, 94)
        Me.ethernet_DHCP.Margin = New System.Windows.Forms.Padding(4)
        Me.ethernet_DHCP.Name = "ethernet_DHCP"
        Me.ethernet_DHCP.Size = New System.Drawing.Size(121, 21)
        Me.ethernet_DHCP.TabIndex = 6
        Me.ethernet_DHCP.Text = "Usar D&HCP"
        Me.ethernet_DHCP.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel40
        '
        Me.TableLayoutPanel40.ColumnCount = 1
        Me.TableLayoutPanel40.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel40.Controls.Add(Me.TableLayoutPanel41, 0, 0)
        Me.TableLayoutPanel40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel40.Location = New System.Drawing.Point(4, 281)
        Me.TableLayoutPanel40.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel40.Name = "TableLayoutPanel40"
        Me.TableLayoutPanel40.RowCount = 1
        Me.TableLayoutPanel40.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel40.Size = New System.Drawing.Size(512, 45)
        Me.TableLayoutPanel40.TabIndex = 3
        '
        'TableLayoutPanel41
        '
        Me.TableLayoutPanel41.ColumnCount = 2
        Me.TableLayoutPanel41.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel41.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel41.Controls.Add(Me.ethernet_get_config, 0, 0)
        Me.TableLayoutPanel41.Controls.Add(Me.ethernet_send_config, 1, 0)
        Me.TableLayoutPanel41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel41.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel41.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel41.Name = "TableLayoutPanel41"
        Me.TableLayoutPanel41.RowCount = 1
        Me.TableLayoutPanel41.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel41.Size = New System.Drawing.Size(512, 45)
        Me.TableLayoutPanel41.TabIndex = 0
        '
        'ethernet_get_config
        '
        Me.ethernet_get_config.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ethernet_get_config.Location = New System.Drawing.Point(4, 4)
        Me.ethernet_get_config.Margin = New System.Windows.Forms.Padding(4)
        Me.ethernet_get_config.Name = "ethernet_get_config"
        Me.ethernet_get_config.Size = New System.Drawing.Size(248, 37)
        Me.ethernet_get_config.TabIndex = 0
        Me.ethernet_get_config.Text = "&Obtener"
        Me.ethernet_get_config.UseVisualStyleBackColor = True
        '
        'ethernet_send_config
        '
        Me.ethernet_send_config.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ethernet_send_config.Location = New System.Drawing.Point(260, 4)
        Me.ethernet_send_config.Margin = New System.Windows.Forms.Padding(4)
        Me.ethernet_send_config.Name = "ethernet_send_config"
        Me.ethernet_send_config.Size = New System.Drawing.Size(248, 37)
        Me.ethernet_send_config.TabIndex = 1
        Me.ethernet_send_config.Text = "&Enviar"
        Me.ethernet_send_config.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel34
        '
        Me.TableLayoutPanel34.ColumnCount = 1
        Me.TableLayoutPanel34.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel34.Controls.Add(Me.TextBox7, 0, 0)
        Me.TableLayoutPanel34.Controls.Add(Me.ethernet_check_conexion, 0, 1)
        Me.TableLayoutPanel34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel34.Location = New System.Drawing.Point(4, 334)
        Me.TableLayoutPanel34.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel34.Name = "TableLayoutPanel34"
        Me.TableLayoutPanel34.RowCount = 2
        Me.TableLayoutPanel34.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel34.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel34.Size = New System.Drawing.Size(512, 102)
        Me.TableLayoutPanel34.TabIndex = 4
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox7.Location = New System.Drawing.Point(4, 4)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(504, 49)
        Me.TextBox7.TabIndex = 0
        Me.TextBox7.Text = "Abre en el navegador de la derecha la página de la impresora en la dirección IP indicada arriba."
        '
        'ethernet_check_conexion
        '
        Me.ethernet_check_conexion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ethernet_check_conexion.Location = New System.Drawing.Point(4, 61)
        Me.ethernet_check_conexion.Margin = New System.Windows.Forms.Padding(4)
        Me.ethernet_check_conexion.Name = "ethernet_check_conexion"
        Me.ethernet_check_conexion.Size = New System.Drawing.Size(504, 37)
        Me.ethernet_check_conexion.TabIndex = 1
        Me.ethernet_check_conexion.Text = "&Verificar conexión"
        Me.ethernet_check_conexion.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel32
        '
        Me.TableLayoutPanel32.ColumnCount = 2
        Me.TableLayoutPanel32.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel32.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel32.Controls.Add(Me.Label63, 0, 0)
        Me.TableLayoutPanel32.Controls.Add(Me.manager_web_url, 0, 1)
        Me.TableLayoutPanel32.Controls.Add(Me.manager_web_check, 1, 1)
        Me.TableLayoutPanel32.Controls.Add(Me.TextBox10, 0, 2)
        Me.TableLayoutPanel32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel32.Location = New System.Drawing.Point(4, 444)
        Me.TableLayoutPanel32.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel32.Name = "TableLayoutPanel32"
        Me.TableLayoutPanel32.RowCount = 3
        Me.TableLayoutPanel32.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel32.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.TableLayoutPanel32.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel32.SetColumnSpan(Me.TextBox10, 2)
        Me.TableLayoutPanel32.Size = New System.Drawing.Size(512, 102)
        Me.TableLayoutPanel32.TabIndex = 5
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label63.Location = New System.Drawing.Point(4, 4)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(146, 17)
        Me.Label63.TabIndex = 0
        Me.Label63.Text = "Administrador web:"
        '
        'manager_web_url
        '
        Me.manager_web_url.Dock = System.Windows.Forms.DockStyle.Fill
        Me.manager_web_url.Location = New System.Drawing.Point(4, 29)
        Me.manager_web_url.Margin = New System.Windows.Forms.Padding(4)
        Me.manager_web_url.Name = "manager_web_url"
        Me.manager_web_url.Size = New System.Drawing.Size(384, 22)
        Me.manager_web_url.TabIndex = 1
        '
        'manager_web_check
        '
        Me.manager_web_check.Dock = System.Windows.Forms.DockStyle.Fill
        Me.manager_web_check.Location = New System.Drawing.Point(396, 29)
        Me.manager_web_check.Margin = New System.Windows.Forms.Padding(4)
        Me.manager_web_check.Name = "manager_web_check"
        Me.manager_web_check.Size = New System.Drawing.Size(112, 29)
        Me.manager_web_check.TabIndex = 2
        Me.manager_web_check.Text = "&Ir"
        Me.manager_web_check.UseVisualStyleBackColor = True
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox10.Location = New System.Drawing.Point(4, 66)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox10.Multiline = True
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(504, 32)
        Me.TextBox10.TabIndex = 3
        Me.TextBox10.Text = "Abre en el navegador la dirección del administrador web indicada."
        '
        'ethernet_ip_web_browser
        '
        Me.ethernet_ip_web_browser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ethernet_ip_web_browser.Location = New System.Drawing.Point(524, 41)
        Me.ethernet_ip_web_browser.Margin = New System.Windows.Forms.Padding(4)
        Me.ethernet_ip_web_browser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.ethernet_ip_web_browser.Name = "ethernet_ip_web_browser"
        Me.ethernet_ip_web_browser.ScriptErrorsSuppressed = True
        Me.ethernet_ip_web_browser.Size = New System.Drawing.Size(858, 581)
        Me.ethernet_ip_web_browser.TabIndex = 6
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Panel4)
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage8.Size = New System.Drawing.Size(1394, 634)
        Me.TabPage8.TabIndex = 9
        Me.TabPage8.Text = "Reimpresión"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TableLayoutPanel14)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(4, 4)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1386, 626)
        Me.Panel4.TabIndex = 0
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.ColumnCount = 1
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.TableLayoutPanel28, 0, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.TableLayoutPanel26, 0, 1)
        Me.TableLayoutPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel14.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 2
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(1386, 626)
        Me.TableLayoutPanel14.TabIndex = 0
        '
        'TableLayoutPanel26
        '
        Me.TableLayoutPanel26.ColumnCount = 2
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 193.0!))
        Me.TableLayoutPanel26.Controls.Add(Me.Panel6, 0, 0)
        Me.TableLayoutPanel26.Controls.Add(Me.TableLayoutPanel27, 1, 0)
        Me.TableLayoutPanel26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel26.Location = New System.Drawing.Point(0, 53)
        Me.TableLayoutPanel26.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel26.Name = "TableLayoutPanel26"
        Me.TableLayoutPanel26.RowCount = 1
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel26.Size = New System.Drawing.Size(1386, 573)
        Me.TableLayoutPanel26.TabIndex = 1
        '
        'TableLayoutPanel27
        '
        Me.TableLayoutPanel27.ColumnCount = 1
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel27.Controls.Add(Me.voucherBtnDescriptionSave, 0, 1)
        Me.TableLayoutPanel27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel27.Location = New System.Drawing.Point(1193, 0)
        Me.TableLayoutPanel27.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel27.Name = "TableLayoutPanel27"
        Me.TableLayoutPanel27.RowCount = 2
        Me.TableLayoutPanel27.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel27.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.TableLayoutPanel27.Size = New System.Drawing.Size(193, 573)
        Me.TableLayoutPanel27.TabIndex = 1
        '
        'voucherBtnDescriptionSave
        '
        Me.voucherBtnDescriptionSave.Location = New System.Drawing.Point(7, 526)
        Me.voucherBtnDescriptionSave.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.voucherBtnDescriptionSave.Name = "voucherBtnDescriptionSave"
        Me.voucherBtnDescriptionSave.Size = New System.Drawing.Size(179, 39)
        Me.voucherBtnDescriptionSave.TabIndex = 0
        Me.voucherBtnDescriptionSave.Text = "&Guardar"
        Me.voucherBtnDescriptionSave.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.VoucherTabControl)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(4, 4)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1185, 565)
        Me.Panel6.TabIndex = 0
        '
        'VoucherTabControl
        '
        Me.VoucherTabControl.Controls.Add(Me.TabPage10)
        Me.VoucherTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VoucherTabControl.Location = New System.Drawing.Point(0, 0)
        Me.VoucherTabControl.Name = "VoucherTabControl"
        Me.VoucherTabControl.SelectedIndex = 0
        Me.VoucherTabControl.Size = New System.Drawing.Size(1185, 565)
        Me.VoucherTabControl.TabIndex = 0
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.voucherDescription)
        Me.TabPage10.Location = New System.Drawing.Point(4, 25)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(1177, 536)
        Me.TabPage10.TabIndex = 0
        Me.TabPage10.Text = "Comprobante"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'voucherDescription
        '
        Me.voucherDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.voucherDescription.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.voucherDescription.Location = New System.Drawing.Point(3, 3)
        Me.voucherDescription.Name = "voucherDescription"
        Me.voucherDescription.ReadOnly = True
        Me.voucherDescription.Size = New System.Drawing.Size(1171, 530)
        Me.voucherDescription.TabIndex = 0
        Me.voucherDescription.Text = ""
        Me.voucherDescription.WordWrap = False
        '
        'TableLayoutPanel28
        '
        Me.TableLayoutPanel28.ColumnCount = 6
        Me.TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 211.0!))
        Me.TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 331.0!))
        Me.TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 193.0!))
        Me.TableLayoutPanel28.Controls.Add(Me.Label44, 0, 0)
        Me.TableLayoutPanel28.Controls.Add(Me.voucherType, 1, 0)
        Me.TableLayoutPanel28.Controls.Add(Me.Label45, 2, 0)
        Me.TableLayoutPanel28.Controls.Add(Me.Panel5, 3, 0)
        Me.TableLayoutPanel28.Controls.Add(Me.voucherBtnPrint, 4, 0)
        Me.TableLayoutPanel28.Controls.Add(Me.voucherBtnDownload, 5, 0)
        Me.TableLayoutPanel28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel28.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel28.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel28.Name = "TableLayoutPanel28"
        Me.TableLayoutPanel28.RowCount = 1
        Me.TableLayoutPanel28.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel28.Size = New System.Drawing.Size(1386, 53)
        Me.TableLayoutPanel28.TabIndex = 0
        '
        'voucherBtnPrint
        '
        Me.voucherBtnPrint.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.voucherBtnPrint.Location = New System.Drawing.Point(999, 7)
        Me.voucherBtnPrint.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.voucherBtnPrint.Name = "voucherBtnPrint"
        Me.voucherBtnPrint.Size = New System.Drawing.Size(179, 39)
        Me.voucherBtnPrint.TabIndex = 3
        Me.voucherBtnPrint.Text = "&Imprimir"
        Me.voucherBtnPrint.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.voucher_number_less)
        Me.Panel5.Controls.Add(Me.voucherNumber)
        Me.Panel5.Controls.Add(Me.voucher_number_more)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(632, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(170, 53)
        Me.Panel5.TabIndex = 2
        '
        'voucher_number_less
        '
        Me.voucher_number_less.Location = New System.Drawing.Point(4, 10)
        Me.voucher_number_less.Name = "voucher_number_less"
        Me.voucher_number_less.Size = New System.Drawing.Size(30, 28)
        Me.voucher_number_less.TabIndex = 0
        Me.voucher_number_less.Text = "-"
        Me.voucher_number_less.UseVisualStyleBackColor = True
        '
        'voucherNumber
        '
        Me.voucherNumber.Location = New System.Drawing.Point(38, 13)
        Me.voucherNumber.MaxLength = 8
        Me.voucherNumber.Name = "voucherNumber"
        Me.voucherNumber.Size = New System.Drawing.Size(92, 22)
        Me.voucherNumber.TabIndex = 1
        Me.voucherNumber.Text = "1"
        Me.voucherNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'voucher_number_more
        '
        Me.voucher_number_more.Location = New System.Drawing.Point(134, 10)
        Me.voucher_number_more.Name = "voucher_number_more"
        Me.voucher_number_more.Size = New System.Drawing.Size(30, 28)
        Me.voucher_number_more.TabIndex = 2
        Me.voucher_number_more.Text = "+"
        Me.voucher_number_more.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(546, 12)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 12, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(65, 17)
        Me.Label45.TabIndex = 13
        Me.Label45.Text = "Número:"
        '
        'voucherType
        '
        Me.voucherType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.voucherType.FormattingEnabled = True
        Me.voucherType.Items.AddRange(New Object() {"081 - Tique Factura A", "082 - Tique Factura B", "083 - Tique", "110 - Tique Nota de Crédito", "111 - Tique Factura C", "112 - Tique Nota de Crédito A", "113 - Tique Nota de Crédito B", "114 - Tique Nota de Crédito C", "115 - Tique Nota de Débito A", "116 - Tique Nota de Débito B", "117 - Tique Nota de Débito C", "118 - Tique Factura M", "119 - Tique Nota de Crédito M", "120 - Tique Nota de Débito M"})
        Me.voucherType.Location = New System.Drawing.Point(215, 12)
        Me.voucherType.Margin = New System.Windows.Forms.Padding(4, 12, 4, 4)
        Me.voucherType.Name = "voucherType"
    End Sub

End Class
