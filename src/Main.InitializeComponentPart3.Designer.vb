Partial Class Main
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.voucherType.Size = New System.Drawing.Size(317, 22)
        Me.voucherType.TabIndex = 12
        Me.voucherType.Text = "081 - Tique Factura A"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(5, 12)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(202, 17)
        Me.Label44.TabIndex = 11
        Me.Label44.Text = "Tipo de comprobante: (F4)"
        '
        'voucherBtnDownload
        '
        Me.voucherBtnDownload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.voucherBtnDownload.Location = New System.Drawing.Point(1192, 6)
        Me.voucherBtnDownload.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.voucherBtnDownload.Name = "voucherBtnDownload"
        Me.voucherBtnDownload.Size = New System.Drawing.Size(179, 39)
        Me.voucherBtnDownload.TabIndex = 4
        Me.voucherBtnDownload.Text = "&Descargar"
        Me.voucherBtnDownload.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Panel3)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage7.Size = New System.Drawing.Size(1394, 634)
        Me.TabPage7.TabIndex = 8
        Me.TabPage7.Text = "Logo/impresora"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox4)
        Me.Panel3.Controls.Add(Me.GroupBox3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(4, 4)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1386, 626)
        Me.Panel3.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.FlowLayoutPanel18)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 531)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(1383, 95)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Módulo de impresora:"
        '
        'FlowLayoutPanel18
        '
        Me.FlowLayoutPanel18.Controls.Add(Me.TableLayoutPanel20)
        Me.FlowLayoutPanel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel18.Location = New System.Drawing.Point(4, 20)
        Me.FlowLayoutPanel18.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel18.Name = "FlowLayoutPanel18"
        Me.FlowLayoutPanel18.Size = New System.Drawing.Size(1375, 71)
        Me.FlowLayoutPanel18.TabIndex = 0
        '
        'TableLayoutPanel20
        '
        Me.TableLayoutPanel20.ColumnCount = 4
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 240.0!))
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel20.Controls.Add(Me.printerCutPaper, 0, 0)
        Me.TableLayoutPanel20.Controls.Add(Me.printerLineFeed, 0, 0)
        Me.TableLayoutPanel20.Controls.Add(Me.printerOpenCashDrawer, 1, 0)
        Me.TableLayoutPanel20.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel20.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel20.Name = "TableLayoutPanel20"
        Me.TableLayoutPanel20.RowCount = 1
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel20.Size = New System.Drawing.Size(1097, 53)
        Me.TableLayoutPanel20.TabIndex = 0
        '
        'printerCutPaper
        '
        Me.printerCutPaper.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printerCutPaper.Location = New System.Drawing.Point(207, 6)
        Me.printerCutPaper.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.printerCutPaper.Name = "printerCutPaper"
        Me.printerCutPaper.Size = New System.Drawing.Size(185, 39)
        Me.printerCutPaper.TabIndex = 3
        Me.printerCutPaper.Text = "Corta&r papel"
        Me.printerCutPaper.UseVisualStyleBackColor = True
        '
        'printerLineFeed
        '
        Me.printerLineFeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printerLineFeed.Location = New System.Drawing.Point(7, 6)
        Me.printerLineFeed.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.printerLineFeed.Name = "printerLineFeed"
        Me.printerLineFeed.Size = New System.Drawing.Size(185, 39)
        Me.printerLineFeed.TabIndex = 1
        Me.printerLineFeed.Text = "Ava&nce de papel"
        Me.printerLineFeed.UseVisualStyleBackColor = True
        '
        'printerOpenCashDrawer
        '
        Me.printerOpenCashDrawer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printerOpenCashDrawer.Location = New System.Drawing.Point(407, 6)
        Me.printerOpenCashDrawer.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.printerOpenCashDrawer.Name = "printerOpenCashDrawer"
        Me.printerOpenCashDrawer.Size = New System.Drawing.Size(187, 39)
        Me.printerOpenCashDrawer.TabIndex = 2
        Me.printerOpenCashDrawer.Text = "Abrir cajón de &dinero"
        Me.printerOpenCashDrawer.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel21)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(1391, 524)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Logo de usuario:"
        '
        'TableLayoutPanel21
        '
        Me.TableLayoutPanel21.ColumnCount = 1
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel21.Controls.Add(Me.TableLayoutPanel22, 0, 0)
        Me.TableLayoutPanel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel21.Location = New System.Drawing.Point(4, 20)
        Me.TableLayoutPanel21.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel21.Name = "TableLayoutPanel21"
        Me.TableLayoutPanel21.RowCount = 1
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel21.Size = New System.Drawing.Size(1383, 500)
        Me.TableLayoutPanel21.TabIndex = 0
        '
        'TableLayoutPanel22
        '
        Me.TableLayoutPanel22.ColumnCount = 1
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel22.Controls.Add(Me.TableLayoutPanel23, 0, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.TableLayoutPanel25, 0, 1)
        Me.TableLayoutPanel22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel22.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel22.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel22.Name = "TableLayoutPanel22"
        Me.TableLayoutPanel22.RowCount = 2
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.TableLayoutPanel22.Size = New System.Drawing.Size(1375, 492)
        Me.TableLayoutPanel22.TabIndex = 1
        '
        'TableLayoutPanel23
        '
        Me.TableLayoutPanel23.ColumnCount = 1
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel23.Controls.Add(Me.Label43, 0, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.TableLayoutPanel24, 0, 1)
        Me.TableLayoutPanel23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel23.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel23.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel23.Name = "TableLayoutPanel23"
        Me.TableLayoutPanel23.RowCount = 2
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 62.0!))
        Me.TableLayoutPanel23.Size = New System.Drawing.Size(1367, 66)
        Me.TableLayoutPanel23.TabIndex = 0
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(4, 0)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(47, 17)
        Me.Label43.TabIndex = 10
        Me.Label43.Text = "Ruta:"
        '
        'TableLayoutPanel24
        '
        Me.TableLayoutPanel24.ColumnCount = 2
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 49.0!))
        Me.TableLayoutPanel24.Controls.Add(Me.logoPath, 0, 0)
        Me.TableLayoutPanel24.Controls.Add(Me.logoBrowse, 1, 0)
        Me.TableLayoutPanel24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel24.Location = New System.Drawing.Point(4, 29)
        Me.TableLayoutPanel24.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel24.Name = "TableLayoutPanel24"
        Me.TableLayoutPanel24.RowCount = 1
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel24.Size = New System.Drawing.Size(1359, 54)
        Me.TableLayoutPanel24.TabIndex = 11
        '
        'logoPath
        '
        Me.logoPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.logoPath.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.logoPath.Location = New System.Drawing.Point(4, 4)
        Me.logoPath.Margin = New System.Windows.Forms.Padding(4)
        Me.logoPath.Name = "logoPath"
        Me.logoPath.ReadOnly = True
        Me.logoPath.Size = New System.Drawing.Size(1302, 21)
        Me.logoPath.TabIndex = 8
        '
        'logoBrowse
        '
        Me.logoBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.logoBrowse.Location = New System.Drawing.Point(1314, 4)
        Me.logoBrowse.Margin = New System.Windows.Forms.Padding(4)
        Me.logoBrowse.Name = "logoBrowse"
        Me.logoBrowse.Size = New System.Drawing.Size(41, 34)
        Me.logoBrowse.TabIndex = 0
        Me.logoBrowse.Text = "&..."
        Me.logoBrowse.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel25
        '
        Me.TableLayoutPanel25.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel25.ColumnCount = 1
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel25.Controls.Add(Me.TableLayoutPanel13, 0, 0)
        Me.TableLayoutPanel25.Controls.Add(Me.logoPicture, 0, 1)
        Me.TableLayoutPanel25.Location = New System.Drawing.Point(4, 78)
        Me.TableLayoutPanel25.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel25.Name = "TableLayoutPanel25"
        Me.TableLayoutPanel25.RowCount = 2
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel25.Size = New System.Drawing.Size(1367, 410)
        Me.TableLayoutPanel25.TabIndex = 1
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.ColumnCount = 2
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 409.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel13.Controls.Add(Me.TableLayoutPanel51, 1, 0)
        Me.TableLayoutPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel13.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(1359, 51)
        Me.TableLayoutPanel13.TabIndex = 4
        '
        'TableLayoutPanel51
        '
        Me.TableLayoutPanel51.ColumnCount = 2
        Me.TableLayoutPanel51.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 208.0!))
        Me.TableLayoutPanel51.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 201.0!))
        Me.TableLayoutPanel51.Controls.Add(Me.logoButtonLoad, 1, 0)
        Me.TableLayoutPanel51.Controls.Add(Me.logoButtonErase, 0, 0)
        Me.TableLayoutPanel51.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel51.Location = New System.Drawing.Point(950, 0)
        Me.TableLayoutPanel51.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel51.Name = "TableLayoutPanel51"
        Me.TableLayoutPanel51.RowCount = 1
        Me.TableLayoutPanel51.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel51.Size = New System.Drawing.Size(409, 51)
        Me.TableLayoutPanel51.TabIndex = 4
        '
        'logoButtonLoad
        '
        Me.logoButtonLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.logoButtonLoad.Location = New System.Drawing.Point(215, 6)
        Me.logoButtonLoad.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.logoButtonLoad.Name = "logoButtonLoad"
        Me.logoButtonLoad.Size = New System.Drawing.Size(185, 38)
        Me.logoButtonLoad.TabIndex = 3
        Me.logoButtonLoad.Text = "Cargar &logo"
        Me.logoButtonLoad.UseVisualStyleBackColor = True
        '
        'logoButtonErase
        '
        Me.logoButtonErase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.logoButtonErase.Location = New System.Drawing.Point(7, 6)
        Me.logoButtonErase.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.logoButtonErase.Name = "logoButtonErase"
        Me.logoButtonErase.Size = New System.Drawing.Size(185, 38)
        Me.logoButtonErase.TabIndex = 2
        Me.logoButtonErase.Text = "&Eliminar logo"
        Me.logoButtonErase.UseVisualStyleBackColor = True
        '
        'logoPicture
        '
        Me.logoPicture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.logoPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.logoPicture.Location = New System.Drawing.Point(4, 63)
        Me.logoPicture.Margin = New System.Windows.Forms.Padding(4)
        Me.logoPicture.Name = "logoPicture"
        Me.logoPicture.Size = New System.Drawing.Size(1359, 343)
        Me.logoPicture.TabIndex = 5
        Me.logoPicture.TabStop = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel2)
        Me.TabPage6.Controls.Add(Me.Panel1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Size = New System.Drawing.Size(1394, 634)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Eventos"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtEventLog)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(4, 4)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1386, 584)
        Me.Panel2.TabIndex = 3
        '
        'txtEventLog
        '
        Me.txtEventLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEventLog.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.txtEventLog.Location = New System.Drawing.Point(0, 0)
        Me.txtEventLog.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEventLog.Multiline = True
        Me.txtEventLog.Name = "txtEventLog"
        Me.txtEventLog.ReadOnly = True
        Me.txtEventLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtEventLog.Size = New System.Drawing.Size(1386, 584)
        Me.txtEventLog.TabIndex = 2
        Me.txtEventLog.WordWrap = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(4, 588)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1386, 42)
        Me.Panel1.TabIndex = 2
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.Controls.Add(Me.btnSaveEvents)
        Me.FlowLayoutPanel4.Controls.Add(Me.btnGetEvents)
        Me.FlowLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel4.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel4.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(1386, 42)
        Me.FlowLayoutPanel4.TabIndex = 0
        '
        'btnSaveEvents
        '
        Me.btnSaveEvents.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveEvents.Location = New System.Drawing.Point(1282, 6)
        Me.btnSaveEvents.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.btnSaveEvents.Name = "btnSaveEvents"
        Me.btnSaveEvents.Size = New System.Drawing.Size(100, 28)
        Me.btnSaveEvents.TabIndex = 1
        Me.btnSaveEvents.Text = "&Guardar"
        Me.btnSaveEvents.UseVisualStyleBackColor = True
        '
        'btnGetEvents
        '
        Me.btnGetEvents.Location = New System.Drawing.Point(1174, 6)
        Me.btnGetEvents.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.btnGetEvents.Name = "btnGetEvents"
        Me.btnGetEvents.Size = New System.Drawing.Size(100, 28)
        Me.btnGetEvents.TabIndex = 0
        Me.btnGetEvents.Text = "&Obtener"
        Me.btnGetEvents.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.SplitContainer1)
        Me.TabPage9.Location = New System.Drawing.Point(4, 25)
        Me.TabPage9.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage9.Size = New System.Drawing.Size(1394, 634)
        Me.TabPage9.TabIndex = 14
        Me.TabPage9.Text = "Certificados"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(4, 4)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.FlowLayoutPanel20)
        Me.SplitContainer1.Size = New System.Drawing.Size(1386, 626)
        Me.SplitContainer1.SplitterDistance = 584
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.certificates_status_description)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel8)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.certificates_description)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel7)
        Me.SplitContainer2.Size = New System.Drawing.Size(1386, 584)
        Me.SplitContainer2.SplitterDistance = 455
        Me.SplitContainer2.SplitterWidth = 5
        Me.SplitContainer2.TabIndex = 0
        '
        'certificates_status_description
        '
        Me.certificates_status_description.BackColor = System.Drawing.SystemColors.Control
        Me.certificates_status_description.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.certificates_status_description.Dock = System.Windows.Forms.DockStyle.Fill
        Me.certificates_status_description.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.certificates_status_description.Location = New System.Drawing.Point(0, 32)
        Me.certificates_status_description.Margin = New System.Windows.Forms.Padding(4)
        Me.certificates_status_description.Name = "certificates_status_description"
        Me.certificates_status_description.ReadOnly = True
        Me.certificates_status_description.Size = New System.Drawing.Size(451, 548)
        Me.certificates_status_description.TabIndex = 15
        Me.certificates_status_description.Text = ""
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label47)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(451, 32)
        Me.Panel8.TabIndex = 1
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(9, 6)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(201, 17)
        Me.Label47.TabIndex = 13
        Me.Label47.Text = "Estado de los certificados:"
        '
        'certificates_description
        '
        Me.certificates_description.BackColor = System.Drawing.SystemColors.Control
        Me.certificates_description.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.certificates_description.Dock = System.Windows.Forms.DockStyle.Fill
        Me.certificates_description.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.certificates_description.Location = New System.Drawing.Point(0, 32)
        Me.certificates_description.Margin = New System.Windows.Forms.Padding(4)
        Me.certificates_description.Name = "certificates_description"
        Me.certificates_description.ReadOnly = True
        Me.certificates_description.Size = New System.Drawing.Size(922, 548)
        Me.certificates_description.TabIndex = 14
        Me.certificates_description.Text = ""
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.certificatesType)
        Me.Panel7.Controls.Add(Me.Label57)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(922, 32)
        Me.Panel7.TabIndex = 0
        '
        'certificatesType
        '
        Me.certificatesType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.certificatesType.DropDownWidth = 300
        Me.certificatesType.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.certificatesType.FormattingEnabled = True
        Me.certificatesType.Items.AddRange(New Object() {"Certificado AFIP", "Certificado de Controlador Fiscal"})
        Me.certificatesType.Location = New System.Drawing.Point(228, 4)
        Me.certificatesType.Margin = New System.Windows.Forms.Padding(4)
        Me.certificatesType.Name = "certificatesType"
        Me.certificatesType.Size = New System.Drawing.Size(480, 22)
        Me.certificatesType.TabIndex = 14
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(9, 6)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(184, 17)
        Me.Label57.TabIndex = 13
        Me.Label57.Text = "Tipo de certificado: (F4)"
        '
        'FlowLayoutPanel20
        '
        Me.FlowLayoutPanel20.Controls.Add(Me.btnSaveCertificates)
        Me.FlowLayoutPanel20.Controls.Add(Me.btnGetCertificates)
        Me.FlowLayoutPanel20.Controls.Add(Me.btnRenovationCert)
        Me.FlowLayoutPanel20.Controls.Add(Me.chkRenovationBasicBrowser)
        Me.FlowLayoutPanel20.Controls.Add(Me.btnUploadCertSSL)
        Me.FlowLayoutPanel20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel20.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel20.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel20.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel20.Name = "FlowLayoutPanel20"
        Me.FlowLayoutPanel20.Size = New System.Drawing.Size(1386, 37)
        Me.FlowLayoutPanel20.TabIndex = 4
        '
        'btnSaveCertificates
        '
        Me.btnSaveCertificates.Location = New System.Drawing.Point(1282, 6)
        Me.btnSaveCertificates.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.btnSaveCertificates.Name = "btnSaveCertificates"
        Me.btnSaveCertificates.Size = New System.Drawing.Size(100, 28)
        Me.btnSaveCertificates.TabIndex = 3
        Me.btnSaveCertificates.Text = "&Guardar"
        Me.btnSaveCertificates.UseVisualStyleBackColor = True
        '
        'btnGetCertificates
        '
        Me.btnGetCertificates.Location = New System.Drawing.Point(1174, 6)
        Me.btnGetCertificates.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.btnGetCertificates.Name = "btnGetCertificates"
        Me.btnGetCertificates.Size = New System.Drawing.Size(100, 28)
        Me.btnGetCertificates.TabIndex = 2
        Me.btnGetCertificates.Text = "&Obtener"
        Me.btnGetCertificates.UseVisualStyleBackColor = True
        '
        'btnRenovationCert
        '
        Me.btnRenovationCert.Location = New System.Drawing.Point(933, 6)
        Me.btnRenovationCert.Margin = New System.Windows.Forms.Padding(4, 6, 53, 4)
        Me.btnRenovationCert.Name = "btnRenovationCert"
        Me.btnRenovationCert.Size = New System.Drawing.Size(184, 28)
        Me.btnRenovationCert.TabIndex = 4
        Me.btnRenovationCert.Text = "&Renovar certificado"
        Me.btnRenovationCert.UseVisualStyleBackColor = True
        '
        'chkRenovationBasicBrowser
        '
        Me.chkRenovationBasicBrowser.AutoSize = True
        Me.chkRenovationBasicBrowser.Location = New System.Drawing.Point(765, 11)
        Me.chkRenovationBasicBrowser.Margin = New System.Windows.Forms.Padding(4, 11, 4, 4)
        Me.chkRenovationBasicBrowser.Name = "chkRenovationBasicBrowser"
        Me.chkRenovationBasicBrowser.Size = New System.Drawing.Size(160, 21)
        Me.chkRenovationBasicBrowser.TabIndex = 5
        Me.chkRenovationBasicBrowser.Text = "&Usar explorer básico"
        Me.chkRenovationBasicBrowser.UseVisualStyleBackColor = True
        '
        'btnUploadCertSSL
        '
        Me.btnUploadCertSSL.Location = New System.Drawing.Point(444, 6)
        Me.btnUploadCertSSL.Margin = New System.Windows.Forms.Padding(4, 6, 53, 4)
        Me.btnUploadCertSSL.Name = "btnUploadCertSSL"
        Me.btnUploadCertSSL.Size = New System.Drawing.Size(264, 28)
        Me.btnUploadCertSSL.TabIndex = 6
        Me.btnUploadCertSSL.Text = "&Cargar certificado SSL de usuario"
        Me.btnUploadCertSSL.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Size = New System.Drawing.Size(1394, 634)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Alta/Baja Fiscal"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.FlowLayoutPanel8, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel4, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(1386, 626)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'FlowLayoutPanel8
        '
        Me.FlowLayoutPanel8.Controls.Add(Me.btnGetSAF)
        Me.FlowLayoutPanel8.Controls.Add(Me.btnSendCAF)
        Me.FlowLayoutPanel8.Controls.Add(Me.btnGetSBF)
        Me.FlowLayoutPanel8.Controls.Add(Me.lbl_separator)
        Me.FlowLayoutPanel8.Controls.Add(Me.Button2)
        Me.FlowLayoutPanel8.Controls.Add(Me.Button1)
        Me.FlowLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel8.Location = New System.Drawing.Point(4, 588)
        Me.FlowLayoutPanel8.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel8.Name = "FlowLayoutPanel8"
        Me.FlowLayoutPanel8.Size = New System.Drawing.Size(1378, 34)
        Me.FlowLayoutPanel8.TabIndex = 8
        '
        'btnGetSAF
        '
        Me.btnGetSAF.Location = New System.Drawing.Point(4, 4)
        Me.btnGetSAF.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGetSAF.Name = "btnGetSAF"
        Me.btnGetSAF.Size = New System.Drawing.Size(119, 28)
        Me.btnGetSAF.TabIndex = 3
        Me.btnGetSAF.Text = "&Obtener SAF"
        Me.btnGetSAF.UseVisualStyleBackColor = True
        '
        'btnSendCAF
        '
        Me.btnSendCAF.Location = New System.Drawing.Point(131, 4)
        Me.btnSendCAF.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSendCAF.Name = "btnSendCAF"
        Me.btnSendCAF.Size = New System.Drawing.Size(119, 28)
        Me.btnSendCAF.TabIndex = 4
        Me.btnSendCAF.Text = "&Enviar CAF"
        Me.btnSendCAF.UseVisualStyleBackColor = True
        '
        'btnGetSBF
        '
        Me.btnGetSBF.Location = New System.Drawing.Point(258, 4)
        Me.btnGetSBF.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGetSBF.Name = "btnGetSBF"
        Me.btnGetSBF.Size = New System.Drawing.Size(119, 28)
        Me.btnGetSBF.TabIndex = 5
        Me.btnGetSBF.Text = "Obtener S&BF"
        Me.btnGetSBF.UseVisualStyleBackColor = True
        '
        'lbl_separator
        '
        Me.lbl_separator.AutoSize = True
        Me.lbl_separator.Location = New System.Drawing.Point(385, 0)
        Me.lbl_separator.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_separator.Name = "lbl_separator"
        Me.lbl_separator.Size = New System.Drawing.Size(0, 17)
        Me.lbl_separator.TabIndex = 8
        Me.lbl_separator.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button2
        '
        Me.Button2.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(429, 4)
        Me.Button2.Margin = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(232, 28)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Imprimir reporte de &serialización"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(669, 4)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(232, 28)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Imprimir reporte de &fiscalización"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.SplitContainer4, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.FlowLayoutPanel7, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.FlowLayoutPanel6, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.SplitContainer3, 0, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(1378, 576)
        Me.TableLayoutPanel4.TabIndex = 2
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer4.IsSplitterFixed = True
        Me.SplitContainer4.Location = New System.Drawing.Point(693, 78)
        Me.SplitContainer4.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.TabControl_CAF)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.serial_number_CAF)
        Me.SplitContainer4.Panel2.Controls.Add(Me.Label60)
        Me.SplitContainer4.Size = New System.Drawing.Size(681, 494)
        Me.SplitContainer4.SplitterDistance = 459
        Me.SplitContainer4.SplitterWidth = 5
        Me.SplitContainer4.TabIndex = 8
        '
        'TabControl_CAF
        '
        Me.TabControl_CAF.Controls.Add(Me.TabPage_CAF_encrypted)
        Me.TabControl_CAF.Controls.Add(Me.TabPage_CAF_uncrypted)
        Me.TabControl_CAF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl_CAF.Location = New System.Drawing.Point(0, 0)
        Me.TabControl_CAF.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl_CAF.Name = "TabControl_CAF"
        Me.TabControl_CAF.SelectedIndex = 0
        Me.TabControl_CAF.Size = New System.Drawing.Size(681, 459)
        Me.TabControl_CAF.TabIndex = 0
        '
        'TabPage_CAF_encrypted
        '
        Me.TabPage_CAF_encrypted.Controls.Add(Me.txtCAF_visible_for_user)
        Me.TabPage_CAF_encrypted.Controls.Add(Me.txtCAF)
        Me.TabPage_CAF_encrypted.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_CAF_encrypted.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_CAF_encrypted.Name = "TabPage_CAF_encrypted"
        Me.TabPage_CAF_encrypted.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage_CAF_encrypted.Size = New System.Drawing.Size(673, 430)
        Me.TabPage_CAF_encrypted.TabIndex = 0
        Me.TabPage_CAF_encrypted.Text = "Original (F7)"
        Me.TabPage_CAF_encrypted.UseVisualStyleBackColor = True
        '
        'txtCAF_visible_for_user
        '
        Me.txtCAF_visible_for_user.BackColor = System.Drawing.SystemColors.Control
        Me.txtCAF_visible_for_user.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.txtCAF_visible_for_user.Location = New System.Drawing.Point(4, 212)
        Me.txtCAF_visible_for_user.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCAF_visible_for_user.Multiline = True
        Me.txtCAF_visible_for_user.Name = "txtCAF_visible_for_user"
        Me.txtCAF_visible_for_user.ReadOnly = True
        Me.txtCAF_visible_for_user.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCAF_visible_for_user.Size = New System.Drawing.Size(665, 142)
        Me.txtCAF_visible_for_user.TabIndex = 5
        '
        'txtCAF
        '
        Me.txtCAF.BackColor = System.Drawing.SystemColors.Control
        Me.txtCAF.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.txtCAF.Location = New System.Drawing.Point(4, 4)
        Me.txtCAF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCAF.Multiline = True
        Me.txtCAF.Name = "txtCAF"
        Me.txtCAF.ReadOnly = True
        Me.txtCAF.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCAF.Size = New System.Drawing.Size(665, 142)
        Me.txtCAF.TabIndex = 4
        '
        'TabPage_CAF_uncrypted
        '
        Me.TabPage_CAF_uncrypted.Controls.Add(Me.CAF_uncrypted)
        Me.TabPage_CAF_uncrypted.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_CAF_uncrypted.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_CAF_uncrypted.Name = "TabPage_CAF_uncrypted"
        Me.TabPage_CAF_uncrypted.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage_CAF_uncrypted.Size = New System.Drawing.Size(674, 425)
        Me.TabPage_CAF_uncrypted.TabIndex = 1
        Me.TabPage_CAF_uncrypted.Text = "Contenido (F8)"
        Me.TabPage_CAF_uncrypted.UseVisualStyleBackColor = True
        '
        'CAF_uncrypted
        '
        Me.CAF_uncrypted.BackColor = System.Drawing.SystemColors.Control
        Me.CAF_uncrypted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAF_uncrypted.Location = New System.Drawing.Point(4, 4)
        Me.CAF_uncrypted.Margin = New System.Windows.Forms.Padding(4)
        Me.CAF_uncrypted.Name = "CAF_uncrypted"
        Me.CAF_uncrypted.ReadOnly = True
        Me.CAF_uncrypted.Size = New System.Drawing.Size(666, 417)
        Me.CAF_uncrypted.TabIndex = 1
        Me.CAF_uncrypted.Text = ""
        '
        'serial_number_CAF
        '
        Me.serial_number_CAF.BackColor = System.Drawing.SystemColors.Control
        Me.serial_number_CAF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.serial_number_CAF.Location = New System.Drawing.Point(168, 9)
        Me.serial_number_CAF.Margin = New System.Windows.Forms.Padding(4)
        Me.serial_number_CAF.Name = "serial_number_CAF"
        Me.serial_number_CAF.ReadOnly = True
        Me.serial_number_CAF.Size = New System.Drawing.Size(349, 15)
        Me.serial_number_CAF.TabIndex = 16
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(5, 7)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(133, 17)
        Me.Label60.TabIndex = 14
        Me.Label60.Text = "Número de serie:"
        '
        'FlowLayoutPanel7
        '
        Me.FlowLayoutPanel7.AutoSize = True
        Me.FlowLayoutPanel7.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel7.Controls.Add(Me.btnCopySAF)
        Me.FlowLayoutPanel7.Controls.Add(Me.btnSaveSAF_SBF)
        Me.FlowLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel7.Location = New System.Drawing.Point(4, 4)
        Me.FlowLayoutPanel7.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        Me.FlowLayoutPanel7.Size = New System.Drawing.Size(681, 66)
        Me.FlowLayoutPanel7.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(331, 34)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Solicitud alta fiscal (SAF) / baja fiscal (SBF):"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCopySAF
        '
        Me.btnCopySAF.Location = New System.Drawing.Point(343, 4)
        Me.btnCopySAF.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopySAF.Name = "btnCopySAF"
        Me.btnCopySAF.Size = New System.Drawing.Size(63, 26)
        Me.btnCopySAF.TabIndex = 3
        Me.btnCopySAF.Text = "Cop&iar"
        Me.btnCopySAF.UseVisualStyleBackColor = True
        '
        'btnSaveSAF_SBF
        '
        Me.btnSaveSAF_SBF.Location = New System.Drawing.Point(423, 4)
        Me.btnSaveSAF_SBF.Margin = New System.Windows.Forms.Padding(13, 4, 4, 4)
        Me.btnSaveSAF_SBF.Name = "btnSaveSAF_SBF"
        Me.btnSaveSAF_SBF.Size = New System.Drawing.Size(156, 26)
        Me.btnSaveSAF_SBF.TabIndex = 4
        Me.btnSaveSAF_SBF.Text = "&Guardar SAF/SBF"
        Me.btnSaveSAF_SBF.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.Controls.Add(Me.Label4)
        Me.FlowLayoutPanel6.Controls.Add(Me.btnPasteCAF)
        Me.FlowLayoutPanel6.Controls.Add(Me.btnCopyCAF)
        Me.FlowLayoutPanel6.Controls.Add(Me.btnSaveCAF)
        Me.FlowLayoutPanel6.Controls.Add(Me.btnLoadCAF)
        Me.FlowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(693, 4)
        Me.FlowLayoutPanel6.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(681, 66)
        Me.FlowLayoutPanel6.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 0)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(228, 34)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Confirmación alta fiscal (CAF):"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPasteCAF
        '
        Me.btnPasteCAF.Location = New System.Drawing.Point(236, 4)
        Me.btnPasteCAF.Margin = New System.Windows.Forms.Padding(0, 4, 4, 4)
        Me.btnPasteCAF.Name = "btnPasteCAF"
        Me.btnPasteCAF.Size = New System.Drawing.Size(63, 26)
        Me.btnPasteCAF.TabIndex = 3
        Me.btnPasteCAF.Text = "&Pegar"
        Me.btnPasteCAF.UseVisualStyleBackColor = True
        '
        'btnCopyCAF
        '
        Me.btnCopyCAF.Location = New System.Drawing.Point(303, 4)
        Me.btnCopyCAF.Margin = New System.Windows.Forms.Padding(0, 4, 4, 4)
        Me.btnCopyCAF.Name = "btnCopyCAF"
        Me.btnCopyCAF.Size = New System.Drawing.Size(63, 26)
        Me.btnCopyCAF.TabIndex = 6
        Me.btnCopyCAF.Text = "&Copiar"
        Me.btnCopyCAF.UseVisualStyleBackColor = True
        '
        'btnSaveCAF
        '
        Me.btnSaveCAF.Location = New System.Drawing.Point(383, 4)
        Me.btnSaveCAF.Margin = New System.Windows.Forms.Padding(13, 4, 4, 4)
        Me.btnSaveCAF.Name = "btnSaveCAF"
        Me.btnSaveCAF.Size = New System.Drawing.Size(133, 26)
        Me.btnSaveCAF.TabIndex = 5
        Me.btnSaveCAF.Text = "G&uardar CAF"
        Me.btnSaveCAF.UseVisualStyleBackColor = True
        '
        'btnLoadCAF
        '
        Me.btnLoadCAF.Location = New System.Drawing.Point(520, 4)
        Me.btnLoadCAF.Margin = New System.Windows.Forms.Padding(0, 4, 4, 4)
        Me.btnLoadCAF.Name = "btnLoadCAF"
        Me.btnLoadCAF.Size = New System.Drawing.Size(133, 26)
        Me.btnLoadCAF.TabIndex = 4
        Me.btnLoadCAF.Text = "Carga&r CAF"
        Me.btnLoadCAF.UseVisualStyleBackColor = True
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(4, 78)
        Me.SplitContainer3.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.TabControl_SAF_SBF)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.serial_number_SAF_SBF)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Label59)
        Me.SplitContainer3.Size = New System.Drawing.Size(681, 494)
        Me.SplitContainer3.SplitterDistance = 459
        Me.SplitContainer3.SplitterWidth = 5
        Me.SplitContainer3.TabIndex = 7
        '
        'TabControl_SAF_SBF
        '
        Me.TabControl_SAF_SBF.Controls.Add(Me.TabPage_SAF_SBF_encrypted)
        Me.TabControl_SAF_SBF.Controls.Add(Me.TabPage_SAF_SBF_uncrypted)
        Me.TabControl_SAF_SBF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl_SAF_SBF.Location = New System.Drawing.Point(0, 0)
        Me.TabControl_SAF_SBF.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl_SAF_SBF.Name = "TabControl_SAF_SBF"
        Me.TabControl_SAF_SBF.SelectedIndex = 0
        Me.TabControl_SAF_SBF.Size = New System.Drawing.Size(681, 459)
        Me.TabControl_SAF_SBF.TabIndex = 0
        '
        'TabPage_SAF_SBF_encrypted
        '
        Me.TabPage_SAF_SBF_encrypted.Controls.Add(Me.txtSAF_visible_for_user)
        Me.TabPage_SAF_SBF_encrypted.Controls.Add(Me.txtSAF)
        Me.TabPage_SAF_SBF_encrypted.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_SAF_SBF_encrypted.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_SAF_SBF_encrypted.Name = "TabPage_SAF_SBF_encrypted"
        Me.TabPage_SAF_SBF_encrypted.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage_SAF_SBF_encrypted.Size = New System.Drawing.Size(673, 430)
        Me.TabPage_SAF_SBF_encrypted.TabIndex = 0
        Me.TabPage_SAF_SBF_encrypted.Text = "Original (F5)"
        Me.TabPage_SAF_SBF_encrypted.UseVisualStyleBackColor = True
        '
        'txtSAF_visible_for_user
        '
        Me.txtSAF_visible_for_user.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.txtSAF_visible_for_user.Location = New System.Drawing.Point(-1, 212)
        Me.txtSAF_visible_for_user.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSAF_visible_for_user.Multiline = True
        Me.txtSAF_visible_for_user.Name = "txtSAF_visible_for_user"
        Me.txtSAF_visible_for_user.ReadOnly = True
        Me.txtSAF_visible_for_user.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSAF_visible_for_user.Size = New System.Drawing.Size(689, 142)
        Me.txtSAF_visible_for_user.TabIndex = 6
        '
        'txtSAF
        '
        Me.txtSAF.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.txtSAF.Location = New System.Drawing.Point(4, 4)
        Me.txtSAF.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSAF.Multiline = True
        Me.txtSAF.Name = "txtSAF"
        Me.txtSAF.ReadOnly = True
        Me.txtSAF.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSAF.Size = New System.Drawing.Size(689, 142)
        Me.txtSAF.TabIndex = 5
        '
        'TabPage_SAF_SBF_uncrypted
        '
        Me.TabPage_SAF_SBF_uncrypted.Controls.Add(Me.SAF_uncrypted)
        Me.TabPage_SAF_SBF_uncrypted.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_SAF_SBF_uncrypted.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_SAF_SBF_uncrypted.Name = "TabPage_SAF_SBF_uncrypted"
        Me.TabPage_SAF_SBF_uncrypted.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage_SAF_SBF_uncrypted.Size = New System.Drawing.Size(673, 425)
        Me.TabPage_SAF_SBF_uncrypted.TabIndex = 1
        Me.TabPage_SAF_SBF_uncrypted.Text = "Contenido (F6)"
        Me.TabPage_SAF_SBF_uncrypted.UseVisualStyleBackColor = True
        '
        'SAF_uncrypted
        '
        Me.SAF_uncrypted.BackColor = System.Drawing.SystemColors.Control
        Me.SAF_uncrypted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SAF_uncrypted.Location = New System.Drawing.Point(4, 4)
        Me.SAF_uncrypted.Margin = New System.Windows.Forms.Padding(4)
        Me.SAF_uncrypted.Name = "SAF_uncrypted"
        Me.SAF_uncrypted.ReadOnly = True
        Me.SAF_uncrypted.Size = New System.Drawing.Size(665, 417)
        Me.SAF_uncrypted.TabIndex = 0
        Me.SAF_uncrypted.Text = ""
        '
        'serial_number_SAF_SBF
        '
        Me.serial_number_SAF_SBF.BackColor = System.Drawing.SystemColors.Control
        Me.serial_number_SAF_SBF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.serial_number_SAF_SBF.Location = New System.Drawing.Point(164, 7)
        Me.serial_number_SAF_SBF.Margin = New System.Windows.Forms.Padding(4)
        Me.serial_number_SAF_SBF.Name = "serial_number_SAF_SBF"
        Me.serial_number_SAF_SBF.ReadOnly = True
        Me.serial_number_SAF_SBF.Size = New System.Drawing.Size(349, 15)
        Me.serial_number_SAF_SBF.TabIndex = 15
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(5, 7)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(133, 17)
        Me.Label59.TabIndex = 14
        Me.Label59.Text = "Número de serie:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TableLayoutPanel10)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Size = New System.Drawing.Size(1394, 634)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Preferencias"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.ColumnCount = 1
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.FlowLayoutPanel9, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.TableLayoutPanel11, 0, 0)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel10.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 2
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(1386, 626)
        Me.TableLayoutPanel10.TabIndex = 1
        '
        'FlowLayoutPanel9
        '
        Me.FlowLayoutPanel9.AutoSize = True
        Me.FlowLayoutPanel9.Controls.Add(Me.btnGetPref)
        Me.FlowLayoutPanel9.Controls.Add(Me.btnSetPref)
        Me.FlowLayoutPanel9.Controls.Add(Me.ComboBoxTipoComprobante)
        Me.FlowLayoutPanel9.Controls.Add(Me.Label58)
        Me.FlowLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel9.Location = New System.Drawing.Point(4, 588)
        Me.FlowLayoutPanel9.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel9.Name = "FlowLayoutPanel9"
        Me.FlowLayoutPanel9.Size = New System.Drawing.Size(1378, 34)
        Me.FlowLayoutPanel9.TabIndex = 9
        '
        'btnGetPref
        '
        Me.btnGetPref.Location = New System.Drawing.Point(4, 4)
        Me.btnGetPref.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGetPref.Name = "btnGetPref"
        Me.btnGetPref.Size = New System.Drawing.Size(107, 26)
        Me.btnGetPref.TabIndex = 3
        Me.btnGetPref.Text = "&Obtener"
        Me.btnGetPref.UseVisualStyleBackColor = True
        '
        'btnSetPref
        '
        Me.btnSetPref.Location = New System.Drawing.Point(119, 4)
        Me.btnSetPref.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetPref.Name = "btnSetPref"
        Me.btnSetPref.Size = New System.Drawing.Size(107, 26)
        Me.btnSetPref.TabIndex = 4
        Me.btnSetPref.Text = "&Enviar"
        Me.btnSetPref.UseVisualStyleBackColor = True
        '
        'ComboBoxTipoComprobante
        '
        Me.ComboBoxTipoComprobante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTipoComprobante.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.ComboBoxTipoComprobante.FormattingEnabled = True
        Me.ComboBoxTipoComprobante.Items.AddRange(New Object() {"Todo (sólo enviar)", "Tique/Tique Nota de crédito", "Tique Factura/Nota de débito", "Nota de crédito", "DNFH genérico/uso interno", "DNFHs"})
        Me.ComboBoxTipoComprobante.Location = New System.Drawing.Point(234, 4)
        Me.ComboBoxTipoComprobante.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxTipoComprobante.Name = "ComboBoxTipoComprobante"
        Me.ComboBoxTipoComprobante.Size = New System.Drawing.Size(377, 22)
        Me.ComboBoxTipoComprobante.TabIndex = 5
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(615, 0)
        Me.Label58.Margin = New System.Windows.Forms.Padding(0)
        Me.Label58.Name = "Label58"
        Me.Label58.Padding = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.Label58.Size = New System.Drawing.Size(38, 23)
        Me.Label58.TabIndex = 14
        Me.Label58.Text = "(F4)"
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.ColumnCount = 2
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.TableLayoutPanel12, 1, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.FlowLayoutPanel14, 0, 0)
        Me.TableLayoutPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel11.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 1
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(1378, 576)
        Me.TableLayoutPanel11.TabIndex = 10
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.ColumnCount = 1
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.FlowLayoutPanel16, 0, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.FlowLayoutPanel15, 0, 0)
        Me.TableLayoutPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(693, 4)
        Me.TableLayoutPanel12.Margin = New System.Windows.Forms.Padding(4)
    End Sub

End Class
