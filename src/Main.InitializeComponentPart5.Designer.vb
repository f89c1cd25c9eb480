Partial Class Main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.btnStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnStatus.Location = New System.Drawing.Point(4, 4)
        Me.btnStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.btnStatus.Name = "btnStatus"
        Me.btnStatus.Size = New System.Drawing.Size(121, 28)
        Me.btnStatus.TabIndex = 0
        Me.btnStatus.Text = "&Estado"
        Me.btnStatus.UseVisualStyleBackColor = True
        '
        'btnInfoMachine
        '
        Me.btnInfoMachine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnInfoMachine.Location = New System.Drawing.Point(4, 40)
        Me.btnInfoMachine.Margin = New System.Windows.Forms.Padding(4)
        Me.btnInfoMachine.Name = "btnInfoMachine"
        Me.btnInfoMachine.Size = New System.Drawing.Size(121, 28)
        Me.btnInfoMachine.TabIndex = 12
        Me.btnInfoMachine.Text = "&Info. Equipo"
        Me.btnInfoMachine.UseVisualStyleBackColor = True
        '
        'btnTicket
        '
        Me.btnTicket.Location = New System.Drawing.Point(4, 76)
        Me.btnTicket.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTicket.Name = "btnTicket"
        Me.btnTicket.Size = New System.Drawing.Size(121, 28)
        Me.btnTicket.TabIndex = 1
        Me.btnTicket.Text = "&Tique"
        Me.btnTicket.UseVisualStyleBackColor = True
        '
        'btnTicketInvoice
        '
        Me.btnTicketInvoice.Location = New System.Drawing.Point(4, 112)
        Me.btnTicketInvoice.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTicketInvoice.Name = "btnTicketInvoice"
        Me.btnTicketInvoice.Size = New System.Drawing.Size(121, 28)
        Me.btnTicketInvoice.TabIndex = 2
        Me.btnTicketInvoice.Text = "Tique &Factura"
        Me.btnTicketInvoice.UseVisualStyleBackColor = True
        '
        'btnDebitNote
        '
        Me.btnDebitNote.Location = New System.Drawing.Point(4, 148)
        Me.btnDebitNote.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDebitNote.Name = "btnDebitNote"
        Me.btnDebitNote.Size = New System.Drawing.Size(121, 28)
        Me.btnDebitNote.TabIndex = 3
        Me.btnDebitNote.Text = "Nota de Dé&bito"
        Me.btnDebitNote.UseVisualStyleBackColor = True
        '
        'btnCreditNote
        '
        Me.btnCreditNote.Location = New System.Drawing.Point(4, 184)
        Me.btnCreditNote.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCreditNote.Name = "btnCreditNote"
        Me.btnCreditNote.Size = New System.Drawing.Size(121, 28)
        Me.btnCreditNote.TabIndex = 4
        Me.btnCreditNote.Text = "Nota de Crédit&o"
        Me.btnCreditNote.UseVisualStyleBackColor = True
        '
        'btnDNFH
        '
        Me.btnDNFH.Location = New System.Drawing.Point(4, 220)
        Me.btnDNFH.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDNFH.Name = "btnDNFH"
        Me.btnDNFH.Size = New System.Drawing.Size(121, 28)
        Me.btnDNFH.TabIndex = 5
        Me.btnDNFH.Text = "&DNFH"
        Me.btnDNFH.UseVisualStyleBackColor = True
        '
        'btnX
        '
        Me.btnX.Location = New System.Drawing.Point(4, 256)
        Me.btnX.Margin = New System.Windows.Forms.Padding(4)
        Me.btnX.Name = "btnX"
        Me.btnX.Size = New System.Drawing.Size(121, 28)
        Me.btnX.TabIndex = 6
        Me.btnX.Text = "Cierre Caje&ro"
        Me.btnX.UseVisualStyleBackColor = True
        '
        'btnJournalStatus
        '
        Me.btnJournalStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnJournalStatus.Location = New System.Drawing.Point(4, 292)
        Me.btnJournalStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.btnJournalStatus.Name = "btnJournalStatus"
        Me.btnJournalStatus.Size = New System.Drawing.Size(121, 28)
        Me.btnJournalStatus.TabIndex = 11
        Me.btnJournalStatus.Text = "Estado &Jornada"
        Me.btnJournalStatus.UseVisualStyleBackColor = True
        '
        'btnZ
        '
        Me.btnZ.Location = New System.Drawing.Point(4, 328)
        Me.btnZ.Margin = New System.Windows.Forms.Padding(4)
        Me.btnZ.Name = "btnZ"
        Me.btnZ.Size = New System.Drawing.Size(121, 28)
        Me.btnZ.TabIndex = 7
        Me.btnZ.Text = "Cierre &Z"
        Me.btnZ.UseVisualStyleBackColor = True
        '
        'btnAudit
        '
        Me.btnAudit.Location = New System.Drawing.Point(4, 364)
        Me.btnAudit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAudit.Name = "btnAudit"
        Me.btnAudit.Size = New System.Drawing.Size(121, 28)
        Me.btnAudit.TabIndex = 13
        Me.btnAudit.Text = "A&uditoría"
        Me.btnAudit.UseVisualStyleBackColor = True
        '
        'btnSetDateTime
        '
        Me.btnSetDateTime.Location = New System.Drawing.Point(4, 400)
        Me.btnSetDateTime.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSetDateTime.Name = "btnSetDateTime"
        Me.btnSetDateTime.Size = New System.Drawing.Size(121, 46)
        Me.btnSetDateTime.TabIndex = 8
        Me.btnSetDateTime.Text = "Sincronizar Fecha y &Hora"
        Me.btnSetDateTime.UseVisualStyleBackColor = True
        '
        'btnCancelEverything
        '
        Me.btnCancelEverything.Location = New System.Drawing.Point(4, 454)
        Me.btnCancelEverything.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancelEverything.Name = "btnCancelEverything"
        Me.btnCancelEverything.Size = New System.Drawing.Size(121, 47)
        Me.btnCancelEverything.TabIndex = 9
        Me.btnCancelEverything.Text = "Cancelar &Proceso/Doc"
        Me.btnCancelEverything.UseVisualStyleBackColor = True
        '
        'btnConfig
        '
        Me.btnConfig.Location = New System.Drawing.Point(4, 509)
        Me.btnConfig.Margin = New System.Windows.Forms.Padding(4)
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.Size = New System.Drawing.Size(121, 46)
        Me.btnConfig.TabIndex = 10
        Me.btnConfig.Text = "Configurar I&mpresora Fiscal"
        Me.btnConfig.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.TableLayoutPanel_Status_NotConnection)
        Me.Panel10.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(143, 7)
        Me.Panel10.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1236, 612)
        Me.Panel10.TabIndex = 1
        '
        'TableLayoutPanel_Status_NotConnection
        '
        Me.TableLayoutPanel_Status_NotConnection.ColumnCount = 1
        Me.TableLayoutPanel_Status_NotConnection.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Status_NotConnection.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel_Status_NotConnection.Controls.Add(Me.txtErrorWithoutConection, 0, 0)
        Me.TableLayoutPanel_Status_NotConnection.Location = New System.Drawing.Point(4, 289)
        Me.TableLayoutPanel_Status_NotConnection.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel_Status_NotConnection.Name = "TableLayoutPanel_Status_NotConnection"
        Me.TableLayoutPanel_Status_NotConnection.RowCount = 1
        Me.TableLayoutPanel_Status_NotConnection.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_Status_NotConnection.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 117.0!))
        Me.TableLayoutPanel_Status_NotConnection.Size = New System.Drawing.Size(976, 117)
        Me.TableLayoutPanel_Status_NotConnection.TabIndex = 3
        '
        'txtErrorWithoutConection
        '
        Me.txtErrorWithoutConection.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtErrorWithoutConection.AutoSize = True
        Me.txtErrorWithoutConection.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtErrorWithoutConection.ForeColor = System.Drawing.Color.Red
        Me.txtErrorWithoutConection.Location = New System.Drawing.Point(4, 0)
        Me.txtErrorWithoutConection.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtErrorWithoutConection.Name = "txtErrorWithoutConection"
        Me.txtErrorWithoutConection.Size = New System.Drawing.Size(968, 117)
        Me.txtErrorWithoutConection.TabIndex = 0
        Me.txtErrorWithoutConection.Text = "¡Error!,  Sin conexión."
        Me.txtErrorWithoutConection.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.RichTextBoxMainTwo, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.FlowLayoutPanel2, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.FlowLayoutPanel3, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.RichTextBoxMainOne, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Info1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Info2, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(43, 16)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(804, 230)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'RichTextBoxMainTwo
        '
        Me.RichTextBoxMainTwo.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBoxMainTwo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBoxMainTwo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBoxMainTwo.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.RichTextBoxMainTwo.Location = New System.Drawing.Point(406, -17)
        Me.RichTextBoxMainTwo.Margin = New System.Windows.Forms.Padding(4)
        Me.RichTextBoxMainTwo.Name = "RichTextBoxMainTwo"
        Me.RichTextBoxMainTwo.ReadOnly = True
        Me.RichTextBoxMainTwo.Size = New System.Drawing.Size(393, 242)
        Me.RichTextBoxMainTwo.TabIndex = 3
        Me.RichTextBoxMainTwo.Text = ""
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.lblFiscalSts)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label2)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblModo)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label7)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblCertificates)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label8)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblTechMode)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label3)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblFMM)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label9)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblEJ)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label11)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblJournalSts)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label10)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblSubstate)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label12)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblDocInProgress)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(5, 51)
        Me.FlowLayoutPanel2.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(392, 1)
        Me.FlowLayoutPanel2.TabIndex = 0
        '
        'lblFiscalSts
        '
        Me.lblFiscalSts.AutoSize = True
        Me.lblFiscalSts.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFiscalSts.Location = New System.Drawing.Point(4, 0)
        Me.lblFiscalSts.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFiscalSts.Name = "lblFiscalSts"
        Me.lblFiscalSts.Size = New System.Drawing.Size(137, 22)
        Me.lblFiscalSts.TabIndex = 0
        Me.lblFiscalSts.Text = "Estado Fiscal:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(149, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "          "
        '
        'lblModo
        '
        Me.lblModo.AutoSize = True
        Me.lblModo.Location = New System.Drawing.Point(244, 0)
        Me.lblModo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblModo.Name = "lblModo"
        Me.lblModo.Size = New System.Drawing.Size(0, 14)
        Me.lblModo.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(252, 0)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 14)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "          "
        '
        'lblCertificates
        '
        Me.lblCertificates.AutoSize = True
        Me.lblCertificates.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCertificates.Location = New System.Drawing.Point(347, 0)
        Me.lblCertificates.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCertificates.Name = "lblCertificates"
        Me.lblCertificates.Size = New System.Drawing.Size(0, 14)
        Me.lblCertificates.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(355, 0)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 42)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "          "
        '
        'lblTechMode
        '
        Me.lblTechMode.AutoSize = True
        Me.lblTechMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTechMode.Location = New System.Drawing.Point(394, 0)
        Me.lblTechMode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTechMode.Name = "lblTechMode"
        Me.lblTechMode.Size = New System.Drawing.Size(0, 14)
        Me.lblTechMode.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(402, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 14)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "          "
        '
        'lblFMM
        '
        Me.lblFMM.AutoSize = True
        Me.lblFMM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFMM.Location = New System.Drawing.Point(497, 0)
        Me.lblFMM.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFMM.Name = "lblFMM"
        Me.lblFMM.Size = New System.Drawing.Size(0, 14)
        Me.lblFMM.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(505, 0)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 14)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "          "
        '
        'lblEJ
        '
        Me.lblEJ.AutoSize = True
        Me.lblEJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEJ.Location = New System.Drawing.Point(600, 0)
        Me.lblEJ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEJ.Name = "lblEJ"
        Me.lblEJ.Size = New System.Drawing.Size(0, 14)
        Me.lblEJ.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(608, 0)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 14)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "          "
        '
        'lblJournalSts
        '
        Me.lblJournalSts.AutoSize = True
        Me.lblJournalSts.Location = New System.Drawing.Point(703, 0)
        Me.lblJournalSts.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblJournalSts.Name = "lblJournalSts"
        Me.lblJournalSts.Size = New System.Drawing.Size(0, 14)
        Me.lblJournalSts.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(711, 0)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 14)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "          "
        '
        'lblSubstate
        '
        Me.lblSubstate.AutoSize = True
        Me.lblSubstate.ForeColor = System.Drawing.Color.Blue
        Me.lblSubstate.Location = New System.Drawing.Point(806, 0)
        Me.lblSubstate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubstate.Name = "lblSubstate"
        Me.lblSubstate.Size = New System.Drawing.Size(0, 14)
        Me.lblSubstate.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(814, 0)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 14)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "          "
        '
        'lblDocInProgress
        '
        Me.lblDocInProgress.AutoSize = True
        Me.lblDocInProgress.ForeColor = System.Drawing.Color.Green
        Me.lblDocInProgress.Location = New System.Drawing.Point(909, 0)
        Me.lblDocInProgress.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDocInProgress.Name = "lblDocInProgress"
        Me.lblDocInProgress.Size = New System.Drawing.Size(0, 14)
        Me.lblDocInProgress.TabIndex = 16
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.lblPrinterSts)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label5)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblPrtOffline)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label6)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblPrtError)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label14)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblCoverOpen)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label28)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblRcptPaper)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label16)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblCashDrawer)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label20)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblPrtStation)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label18)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblWaitStatus)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label22)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblSlipPaper)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label24)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblValidPaper)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label26)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblJrnlPaper)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel3.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel3.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(406, 51)
        Me.FlowLayoutPanel3.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(393, 1)
        Me.FlowLayoutPanel3.TabIndex = 1
        '
        'lblPrinterSts
        '
        Me.lblPrinterSts.AutoSize = True
        Me.lblPrinterSts.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrinterSts.Location = New System.Drawing.Point(4, 0)
        Me.lblPrinterSts.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPrinterSts.Name = "lblPrinterSts"
        Me.lblPrinterSts.Size = New System.Drawing.Size(172, 22)
        Me.lblPrinterSts.TabIndex = 0
        Me.lblPrinterSts.Text = "Estado Impresora:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(184, 0)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 14)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "          "
        '
        'lblPrtOffline
        '
        Me.lblPrtOffline.AutoSize = True
        Me.lblPrtOffline.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrtOffline.Location = New System.Drawing.Point(279, 0)
        Me.lblPrtOffline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPrtOffline.Name = "lblPrtOffline"
        Me.lblPrtOffline.Size = New System.Drawing.Size(0, 14)
        Me.lblPrtOffline.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(287, 0)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 14)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "          "
        '
        'lblPrtError
        '
        Me.lblPrtError.AutoSize = True
        Me.lblPrtError.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrtError.Location = New System.Drawing.Point(382, 0)
        Me.lblPrtError.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPrtError.Name = "lblPrtError"
        Me.lblPrtError.Size = New System.Drawing.Size(0, 14)
        Me.lblPrtError.TabIndex = 10
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(390, 0)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 14)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "          "
        '
        'lblCoverOpen
        '
        Me.lblCoverOpen.AutoSize = True
        Me.lblCoverOpen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCoverOpen.Location = New System.Drawing.Point(485, 0)
        Me.lblCoverOpen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCoverOpen.Name = "lblCoverOpen"
        Me.lblCoverOpen.Size = New System.Drawing.Size(0, 14)
        Me.lblCoverOpen.TabIndex = 12
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(493, 0)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(87, 14)
        Me.Label28.TabIndex = 27
        Me.Label28.Text = "          "
        '
        'lblRcptPaper
        '
        Me.lblRcptPaper.AutoSize = True
        Me.lblRcptPaper.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRcptPaper.Location = New System.Drawing.Point(588, 0)
        Me.lblRcptPaper.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRcptPaper.Name = "lblRcptPaper"
        Me.lblRcptPaper.Size = New System.Drawing.Size(0, 14)
        Me.lblRcptPaper.TabIndex = 26
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(596, 0)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 14)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "          "
        '
        'lblCashDrawer
        '
        Me.lblCashDrawer.AutoSize = True
        Me.lblCashDrawer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCashDrawer.Location = New System.Drawing.Point(691, 0)
        Me.lblCashDrawer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCashDrawer.Name = "lblCashDrawer"
        Me.lblCashDrawer.Size = New System.Drawing.Size(0, 14)
        Me.lblCashDrawer.TabIndex = 14
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(699, 0)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 14)
        Me.Label20.TabIndex = 18
        Me.Label20.Text = "          "
        '
        'lblPrtStation
        '
        Me.lblPrtStation.AutoSize = True
        Me.lblPrtStation.Location = New System.Drawing.Point(794, 0)
        Me.lblPrtStation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPrtStation.Name = "lblPrtStation"
        Me.lblPrtStation.Size = New System.Drawing.Size(0, 14)
        Me.lblPrtStation.TabIndex = 19
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(802, 0)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 14)
        Me.Label18.TabIndex = 17
        Me.Label18.Text = "          "
        '
        'lblWaitStatus
        '
        Me.lblWaitStatus.AutoSize = True
        Me.lblWaitStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWaitStatus.Location = New System.Drawing.Point(897, 0)
        Me.lblWaitStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblWaitStatus.Name = "lblWaitStatus"
        Me.lblWaitStatus.Size = New System.Drawing.Size(0, 14)
        Me.lblWaitStatus.TabIndex = 16
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(905, 0)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 14)
        Me.Label22.TabIndex = 21
        Me.Label22.Text = "          "
        '
        'lblSlipPaper
        '
        Me.lblSlipPaper.AutoSize = True
        Me.lblSlipPaper.ForeColor = System.Drawing.Color.Red
        Me.lblSlipPaper.Location = New System.Drawing.Point(1000, 0)
        Me.lblSlipPaper.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSlipPaper.Name = "lblSlipPaper"
        Me.lblSlipPaper.Size = New System.Drawing.Size(0, 14)
        Me.lblSlipPaper.TabIndex = 20
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(1008, 0)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(87, 14)
        Me.Label24.TabIndex = 23
        Me.Label24.Text = "          "
        '
        'lblValidPaper
        '
        Me.lblValidPaper.AutoSize = True
        Me.lblValidPaper.ForeColor = System.Drawing.Color.Red
        Me.lblValidPaper.Location = New System.Drawing.Point(1103, 0)
        Me.lblValidPaper.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblValidPaper.Name = "lblValidPaper"
        Me.lblValidPaper.Size = New System.Drawing.Size(0, 14)
        Me.lblValidPaper.TabIndex = 22
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(1111, 0)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(87, 14)
        Me.Label26.TabIndex = 25
        Me.Label26.Text = "          "
        '
        'lblJrnlPaper
        '
        Me.lblJrnlPaper.AutoSize = True
        Me.lblJrnlPaper.ForeColor = System.Drawing.Color.Red
        Me.lblJrnlPaper.Location = New System.Drawing.Point(1206, 0)
        Me.lblJrnlPaper.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblJrnlPaper.Name = "lblJrnlPaper"
        Me.lblJrnlPaper.Size = New System.Drawing.Size(0, 14)
        Me.lblJrnlPaper.TabIndex = 24
        '
        'RichTextBoxMainOne
        '
        Me.RichTextBoxMainOne.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBoxMainOne.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBoxMainOne.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBoxMainOne.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxMainOne.Location = New System.Drawing.Point(5, -17)
        Me.RichTextBoxMainOne.Margin = New System.Windows.Forms.Padding(4)
        Me.RichTextBoxMainOne.Name = "RichTextBoxMainOne"
        Me.RichTextBoxMainOne.ReadOnly = True
        Me.RichTextBoxMainOne.Size = New System.Drawing.Size(392, 242)
        Me.RichTextBoxMainOne.TabIndex = 2
        Me.RichTextBoxMainOne.Text = ""
        '
        'Info1
        '
        Me.Info1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Info1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Info1.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.Info1.Location = New System.Drawing.Point(5, 5)
        Me.Info1.Margin = New System.Windows.Forms.Padding(4)
        Me.Info1.Name = "Info1"
        Me.Info1.ReadOnly = True
        Me.Info1.Size = New System.Drawing.Size(392, 37)
        Me.Info1.TabIndex = 4
        Me.Info1.Text = ""
        '
        'Info2
        '
        Me.Info2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Info2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Info2.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.Info2.Location = New System.Drawing.Point(406, 5)
        Me.Info2.Margin = New System.Windows.Forms.Padding(4)
        Me.Info2.Name = "Info2"
        Me.Info2.ReadOnly = True
        Me.Info2.Size = New System.Drawing.Size(393, 37)
        Me.Info2.TabIndex = 5
        Me.Info2.Text = ""
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPageDownload)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(27, 37)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(1402, 663)
        Me.TabControl1.TabIndex = 2
        '
        'TableLayoutPanel49
        '
        Me.TableLayoutPanel49.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel49.ColumnCount = 3
        Me.TableLayoutPanel49.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel49.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel49.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel49.Controls.Add(Me.TabControl1, 1, 1)
        Me.TableLayoutPanel49.Controls.Add(Me.TableLayoutPanel50, 1, 0)
        Me.TableLayoutPanel49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel49.Location = New System.Drawing.Point(0, 26)
        Me.TableLayoutPanel49.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel49.Name = "TableLayoutPanel49"
        Me.TableLayoutPanel49.RowCount = 3
        Me.TableLayoutPanel49.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.TableLayoutPanel49.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel49.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel49.Size = New System.Drawing.Size(1456, 725)
        Me.TableLayoutPanel49.TabIndex = 5
        '
        'TableLayoutPanel50
        '
        Me.TableLayoutPanel50.ColumnCount = 3
        Me.TableLayoutPanel50.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 1076.0!))
        Me.TableLayoutPanel50.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 69.0!))
        Me.TableLayoutPanel50.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel50.Controls.Add(Me.Info7, 1, 0)
        Me.TableLayoutPanel50.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel50.Location = New System.Drawing.Point(31, 4)
        Me.TableLayoutPanel50.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel50.Name = "TableLayoutPanel50"
        Me.TableLayoutPanel50.RowCount = 1
        Me.TableLayoutPanel50.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel50.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel50.Size = New System.Drawing.Size(1394, 29)
        Me.TableLayoutPanel50.TabIndex = 3
        '
        'Info7
        '
        Me.Info7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Info7.Image = My.Resources.Resources.arrow_down
        Me.Info7.Location = New System.Drawing.Point(1076, 0)
        Me.Info7.Margin = New System.Windows.Forms.Padding(0)
        Me.Info7.Name = "Info7"
        Me.Info7.Size = New System.Drawing.Size(69, 29)
        Me.Info7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Info7.TabIndex = 0
        Me.Info7.TabStop = False
        Me.Info7.Visible = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1456, 777)
        Me.Controls.Add(Me.TableLayoutPanel49)
        Me.Controls.Add(Me.txtPortSelected)
        Me.Controls.Add(Me.txtVersion)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mivolix SATF TM-T900FA"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TableLayoutPanel45.ResumeLayout(False)
        Me.TableLayoutPanel45.PerformLayout()
        Me.TableLayoutPanel46.ResumeLayout(False)
        Me.TableLayoutPanel46.PerformLayout()
        Me.TabPageDownload.ResumeLayout(False)
        Me.TableLayoutPanelDownload.ResumeLayout(False)
        Me.TableLayoutPanel36.ResumeLayout(False)
        Me.TableLayoutPanel36.PerformLayout()
        Me.TableLayoutPanel43.ResumeLayout(False)
        Me.TableLayoutPanel44.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.FlowLayoutPanel19.ResumeLayout(False)
        Me.download_tab_control.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.TableLayoutPanel35.ResumeLayout(False)
        Me.TableLayoutPanel33.ResumeLayout(False)
        Me.TableLayoutPanel47.ResumeLayout(False)
        CType(Me.Info5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Info6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel48.ResumeLayout(False)
        CType(Me.Info4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage12.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.TableLayoutPanel37.ResumeLayout(False)
        Me.TableLayoutPanel42.ResumeLayout(False)
        Me.TableLayoutPanel42.PerformLayout()
        Me.TableLayoutPanel29.ResumeLayout(False)
        Me.TableLayoutPanel30.ResumeLayout(False)
        Me.TableLayoutPanel30.PerformLayout()
        Me.TableLayoutPanel31.ResumeLayout(False)
        Me.TableLayoutPanel31.PerformLayout()
        Me.TableLayoutPanel38.ResumeLayout(False)
        Me.TableLayoutPanel39.ResumeLayout(False)
        Me.TableLayoutPanel39.PerformLayout()
        Me.TableLayoutPanel40.ResumeLayout(False)
        Me.TableLayoutPanel41.ResumeLayout(False)
        Me.TableLayoutPanel34.ResumeLayout(False)
        Me.TableLayoutPanel34.PerformLayout()
        Me.TableLayoutPanel32.ResumeLayout(False)
        Me.TableLayoutPanel32.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel26.ResumeLayout(False)
        Me.TableLayoutPanel27.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.VoucherTabControl.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TableLayoutPanel28.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.FlowLayoutPanel18.ResumeLayout(False)
        Me.TableLayoutPanel20.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TableLayoutPanel21.ResumeLayout(False)
        Me.TableLayoutPanel22.ResumeLayout(False)
        Me.TableLayoutPanel23.ResumeLayout(False)
        Me.TableLayoutPanel23.PerformLayout()
        Me.TableLayoutPanel24.ResumeLayout(False)
        Me.TableLayoutPanel24.PerformLayout()
        Me.TableLayoutPanel25.ResumeLayout(False)
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel51.ResumeLayout(False)
        CType(Me.logoPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.FlowLayoutPanel20.ResumeLayout(False)
        Me.FlowLayoutPanel20.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel8.ResumeLayout(False)
        Me.FlowLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.Panel2.PerformLayout()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.ResumeLayout(False)
        Me.TabControl_CAF.ResumeLayout(False)
        Me.TabPage_CAF_encrypted.ResumeLayout(False)
        Me.TabPage_CAF_encrypted.PerformLayout()
        Me.TabPage_CAF_uncrypted.ResumeLayout(False)
        Me.FlowLayoutPanel7.ResumeLayout(False)
        Me.FlowLayoutPanel7.PerformLayout()
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.Panel2.PerformLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.TabControl_SAF_SBF.ResumeLayout(False)
        Me.TabPage_SAF_SBF_encrypted.ResumeLayout(False)
        Me.TabPage_SAF_SBF_encrypted.PerformLayout()
        Me.TabPage_SAF_SBF_uncrypted.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.FlowLayoutPanel9.ResumeLayout(False)
        Me.FlowLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.FlowLayoutPanel16.ResumeLayout(False)
        Me.FlowLayoutPanel16.PerformLayout()
        Me.FlowLayoutPanel15.ResumeLayout(False)
        Me.FlowLayoutPanel15.PerformLayout()
        Me.FlowLayoutPanel14.ResumeLayout(False)
        Me.FlowLayoutPanel14.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
        Me.FlowLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.FlowLayoutPanel13.ResumeLayout(False)
        Me.FlowLayoutPanel13.PerformLayout()
        Me.FlowLayoutPanel12.ResumeLayout(False)
        Me.FlowLayoutPanel12.PerformLayout()
        Me.TableLayoutPanel19.ResumeLayout(False)
        Me.TableLayoutPanel19.PerformLayout()
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.TableLayoutPanel17.PerformLayout()
        Me.FlowLayoutPanel11.ResumeLayout(False)
        Me.FlowLayoutPanel11.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.FlowLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.FlowLayoutPanel17.ResumeLayout(False)
        Me.FlowLayoutPanel17.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.TableLayoutPanel_Status_NotConnection.ResumeLayout(False)
        Me.TableLayoutPanel_Status_NotConnection.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TableLayoutPanel49.ResumeLayout(False)
        Me.TableLayoutPanel50.ResumeLayout(False)
        CType(Me.Info7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
