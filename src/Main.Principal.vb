' Drives the main window that sends commands through FiscalPrinter and shows the device's decoded
' status. Main_Load prepares the form and registers FiscalPrinter's callbacks. Each command button
' runs one FiscalPrinter operation, or an open/item/close sequence gated on ReturnCode, and then
' calls CallBack_FinishProcessOfMainVerticalMenu. That callback calls RefreshFPStatus, which locks
' the buttons, blanks the display through ResetFPStatus, and then either shows the no-connection
' panel or decodes the modes, status words and memory states into labels and two RTF reports. The
' callback then closes the port and shows a warning if transaction memory is full or near full, or
' if unconfirmed downloads are old. The recommendation helpers share Info1 to Info7: the _init
' methods clear them, the others append to Info1 or Info2 and copy Info1 into Info3.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "LOAD, INITS Y CONSTS. "
    ''' <summary>
    ''' Runs once when the form loads. It reads the install flag, registers FiscalPrinter's
    ''' callbacks, picks default combo items and prepares the folders. It also swaps in the
    ''' user-facing CAF and SAF boxes with their own Copy/Paste menus, starts communication event
    ''' registration and leaves the status area blank.
    ''' </summary>
    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim arguments As String() = Environment.GetCommandLineArgs()
            ' GetCommandLineArgs returns the program path as element 0, so Length = 2 means
            ' exactly one argument; only that single argument equal to "Setup" sets
            ' IsInstallation, any other count or text leaves it unchanged.
            If (arguments.Length = 2) Then
                If (arguments(1) = "Setup") Then
                    IsInstallation = True
                End If
            End If
        Catch ex As Exception
            ' Reached only if reading the arguments throws; the flag is then forced off.
            IsInstallation = False
        End Try

        ' Hands FiscalPrinter five methods of this form before any command can run; every button
        ' handler below relies on this having been done first.
        Call FiscalPrinter.Init(AddressOf EnviarComandoActualizarGUIMessageBox, _
                                AddressOf EnviarComandoActualizarGUIStart, _
                                AddressOf EnviarComandoActualizarGUIEnd, _
                                AddressOf DLLNotFound, _
                                AddressOf DLLOnCommunication)

        ' Setting SelectedIndex to 0 selects the first item and throws ArgumentOutOfRangeException
        ' on a combo with no items, so each of these lists must already be filled.
        cmbVATStatus.SelectedIndex = 0
        ComboBoxCodigoPagoAutomatico.SelectedIndex = 0
        ComboBoxFuente.SelectedIndex = 0
        ComboBoxDensidad.SelectedIndex = 0
        certificatesType.SelectedIndex = 0
        ComboBoxPIDusb.SelectedIndex = 0

        txtVersion.Text = String.Format("Versión: {0}", My.Application.Info.Version.ToString())

        txtErrorWithoutConection.Text = StringErrorWithoutConection

        ' Old desktop shortcuts are deleted before the desktop folder and the other working
        ' directories are created.
        Call delete_satf_desktop_shortcut_old_versions()
        Call create_satf_desktop_folder()
        Call create_satf_my_documents_directory()
        Call create_satf_download_directory()
        Call create_satf_logo_directory()

        ' The original txtCAF stays hidden; the user sees and edits txtCAF_visible_for_user, which
        ' fills its container.
        txtCAF.Visible = False
        txtCAF_visible_for_user.Visible = True
        txtCAF_visible_for_user.Dock = DockStyle.Fill

        ' A new ContextMenuStrip replaces any designer menu and ContextMenu = Nothing drops the
        ' legacy menu, so right-click offers only the two items added below.
        txtCAF_visible_for_user.ContextMenuStrip = New ContextMenuStrip
        txtCAF_visible_for_user.ContextMenu = Nothing
        Dim mnuItem1 As System.Windows.Forms.ToolStripMenuItem = New ToolStripMenuItem With {
                                                                                                  .Text = "&Copiar",
                                                                                                  .Name = "CAFmnuItem1"}
        ' Copy goes through CAF_menu1_Click to CopyCAF; the item names differ from the SAF ones
        ' added further down.
        AddHandler mnuItem1.Click, AddressOf CAF_menu1_Click
        txtCAF_visible_for_user.ContextMenuStrip.Items.Add(mnuItem1)
        Dim mnuItem2 As System.Windows.Forms.ToolStripMenuItem = New ToolStripMenuItem With {
                                                                                                  .Text = "&Pegar",
                                                                                                  .Name = "CAFmnuItem2"}
        AddHandler mnuItem2.Click, AddressOf CAF_menu2_Click
        txtCAF_visible_for_user.ContextMenuStrip.Items.Add(mnuItem2)

        ' Same arrangement for the SAF box, with its menu routed to CopySAF and PasteSAF.
        txtSAF.Visible = False
        txtSAF_visible_for_user.Visible = True
        txtSAF_visible_for_user.Dock = DockStyle.Fill

        txtSAF_visible_for_user.ContextMenuStrip = New ContextMenuStrip
        txtSAF_visible_for_user.ContextMenu = Nothing
        Dim mnuItem3 As System.Windows.Forms.ToolStripMenuItem = New ToolStripMenuItem With {
                                                                                                  .Text = "&Copiar",
                                                                                                  .Name = "SAFmnuItem1"}
        AddHandler mnuItem3.Click, AddressOf SAF_menu1_Click
        txtSAF_visible_for_user.ContextMenuStrip.Items.Add(mnuItem3)
        Dim mnuItem4 As System.Windows.Forms.ToolStripMenuItem = New ToolStripMenuItem With {
                                                                                                  .Text = "&Pegar",
                                                                                                  .Name = "SAFmnuItem2"}
        AddHandler mnuItem4.Click, AddressOf SAF_menu2_Click
        txtSAF_visible_for_user.ContextMenuStrip.Items.Add(mnuItem4)


        ' Starts communication event registration; RefreshFPStatus stops and restarts it after
        ' writing each communication log.
        FiscalPrinter.RegistroDeEventosDeComunicacion_Activar()


        ToolStripTextBox_version.Text = String.Format("   Version {0}", My.Application.Info.Version.ToString())

        ' These panels and the pendrive download control start hidden.
        TableLayoutPanel32.Visible = False
        download_to_pendrive.Visible = False
        TableLayoutPanel42.Visible = False

        ' Removing TabPage11 from the Controls collection takes the tab off the strip; Refresh
        ' redraws the strip without it.
        TabControl1.Controls.Remove(TabPage11)
        TabControl1.Refresh()

        ' The status area starts with blank labels and the normal panel, before any status has
        ' been read.
        Call ResetFPStatus()

    End Sub
    ''' <summary>
    ''' Closes the FiscalPrinter connection; the shared callback calls it after every refresh, so no
    ''' port stays open between button presses.
    ''' </summary>
    Private Sub DesconectarPuerto()
        FiscalPrinter.Close()
    End Sub
    ''' <summary>
    ''' The four menu handlers only forward to the copy or paste routine of the matching box.
    ''' </summary>
    Private Sub CAF_menu1_Click(sender As Object, e As EventArgs)
        CopyCAF()
    End Sub
    Private Sub CAF_menu2_Click(sender As Object, e As EventArgs)
        PasteCAF()
    End Sub
    Private Sub SAF_menu1_Click(sender As Object, e As EventArgs)
        CopySAF()
    End Sub
    Private Sub SAF_menu2_Click(sender As Object, e As EventArgs)
        PasteSAF()
    End Sub
#End Region


    ''' <summary>
    ''' Queries status, then lets the shared callback refresh the display and close the port.
    ''' </summary>
    Private Sub btnStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStatus.Click
        FiscalPrinter.GetStatus()
        Call CallBack_FinishProcessOfMainVerticalMenu()
    End Sub

    ''' <summary>
    ''' Before closing the day, the Z counts held in the memories are compared; on a mismatch ZClose
    ''' is not sent and a critical warning is shown instead.
    ''' </summary>
    Private Sub btnZ_Click(sender As Object, e As EventArgs) Handles btnZ.Click
        Try

            ' This call also appends the mismatch details to Info2; the refresh run by the
            ' callback afterwards clears Info2 and rebuilds it.
            Dim is_recomended_read_fm_z_report As Boolean = ShowRecomendationForClosureZ()

            If (is_recomended_read_fm_z_report) Then
                Call Beep()
                Call Beep()
                Using New Centered_MessageBox(Me)
                    Call MsgBox("Inconsistencia de datos de cantidad de Z." + System.Environment.NewLine + System.Environment.NewLine +
                                "La cantidad de Cierres Z de la Memoria de Trabajo es distinta a la cantidad de Cierres Z de la Memoria de Transacciones. " + System.Environment.NewLine + System.Environment.NewLine +
                                "Posiblemente se hayan mezclado partes durante la reparación.", vbCritical, "¡Advertencia!")
                End Using

                ' The callback runs on both branches, so the display is refreshed and the port
                ' closed whether or not ZClose was sent.
                Call CallBack_FinishProcessOfMainVerticalMenu()

            Else

                FiscalPrinter.ZClose()
                Call CallBack_FinishProcessOfMainVerticalMenu()

            End If


        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Shared last step of every main command button: refreshes the display, closes the port, then
    ''' shows at most one informational warning built from the flags RefreshFPStatus returns by
    ''' reference.
    ''' </summary>
    Sub CallBack_FinishProcessOfMainVerticalMenu()

        Dim msg As String = ""

        ' These start False because RefreshFPStatus only ever sets them to True.
        Dim EJMfull = False
        Dim EJMNearFull = False

        Dim IsRecommendedConfirmDownloads As Boolean = False

        ' OnlyStatus stays at its default False, so the reports and recommendations are computed
        ' as well.
        Call RefreshFPStatus(EJMfull, EJMNearFull, IsRecommendedConfirmDownloads)
        ' The port is closed only after the refresh, since RefreshFPStatus still queries the
        ' device.
        Call DesconectarPuerto()

        ' EJMfull and EJMNearFull come from one EJStatus value, and IsRecommendedConfirmDownloads
        ' is only evaluated when neither is set, so exactly one of the three blocks below fills
        ' msg.
        If (EJMfull Or EJMNearFull Or IsRecommendedConfirmDownloads) Then

            Call Beep()
            Call Beep()

            If (EJMfull = True) Then
                msg = "La memoria de transacciones se encuentra llena." + System.Environment.NewLine + System.Environment.NewLine +
                      "Si desea liberar espacio, en la memoria de transacciones, debería ir a la solapa [Descargas] e intentar realizar descargas y/o confirmar descargas."
            End If

            If (EJMNearFull = True) Then
                msg = "La memoria de transacciones esta cerca de su llenado." + System.Environment.NewLine + System.Environment.NewLine +
                      "Si desea liberar espacio, en la memoria de transacciones, debería ir a la solapa [Descargas] e intentar realizar descargas y/o confirmar descargas."
            End If

            If (IsRecommendedConfirmDownloads = True) Then
                msg = "Existen varias descargas sin confirmar" + System.Environment.NewLine + System.Environment.NewLine +
                      "Se recomienda ir a la solapa [Descargas] y confirmar descargas."
            End If

            Using New Centered_MessageBox(Me)
                Call MsgBox(msg, MsgBoxStyle.Information, "¡Advertencia!")
            End Using

        End If

    End Sub

    ''' <summary>
    ''' On close, the port is released before Application.Exit ends the message loop.
    ''' </summary>
    Private Sub Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        RemoveHandler Me.FormClosing, AddressOf Main_FormClosing ' Mono's Application.Exit raises FormClosing again.
        FiscalPrinter.Close()

        Call Application.Exit()
    End Sub

    ''' <summary>
    ''' X report, then the shared refresh.
    ''' </summary>
    Private Sub btnX_Click(sender As Object, e As EventArgs) Handles btnX.Click
        FiscalPrinter.XClose()
        Call CallBack_FinishProcessOfMainVerticalMenu()
    End Sub

    Private Sub btnDNFH_Click(sender As Object, e As EventArgs) Handles btnDNFH.Click
        FiscalPrinter.FullNFR()
        Call CallBack_FinishProcessOfMainVerticalMenu()
    End Sub

    ''' <summary>
    ''' Each step runs only if the previous one left ReturnCode at 0, so a failed open skips item
    ''' and close; the callback still runs to show the resulting status.
    ''' </summary>
    Private Sub btnTicket_Click(sender As Object, e As EventArgs) Handles btnTicket.Click
        FiscalPrinter.TicketOpen()
        If (FiscalPrinter.ReturnCode = 0) Then FiscalPrinter.TicketItem()
        If (FiscalPrinter.ReturnCode = 0) Then FiscalPrinter.TicketClose()
        Call CallBack_FinishProcessOfMainVerticalMenu()
    End Sub

    ''' <summary>
    ''' Same gated open, item, close sequence for a ticket invoice.
    ''' </summary>
    Private Sub btnTicketInvoice_Click(sender As Object, e As EventArgs) Handles btnTicketInvoice.Click
        FiscalPrinter.TicketInvoiceOpen()
        If (FiscalPrinter.ReturnCode = 0) Then FiscalPrinter.TicketInvoiceItem()
        If (FiscalPrinter.ReturnCode = 0) Then FiscalPrinter.TicketInvoiceClose()
        Call CallBack_FinishProcessOfMainVerticalMenu()
    End Sub

    ''' <summary>
    ''' Same gated sequence for a debit note.
    ''' </summary>
    Private Sub btnDebitNote_Click(sender As Object, e As EventArgs) Handles btnDebitNote.Click
        FiscalPrinter.DebitNoteOpen()
        If (FiscalPrinter.ReturnCode = 0) Then FiscalPrinter.DebitNoteItem()
        If (FiscalPrinter.ReturnCode = 0) Then FiscalPrinter.DebitNoteClose()
        Call CallBack_FinishProcessOfMainVerticalMenu()
    End Sub

    ''' <summary>
    ''' The credit note adds a payment step between item and close, with the same ReturnCode check
    ''' before every step.
    ''' </summary>
    Private Sub btnCreditNote_Click(sender As Object, e As EventArgs) Handles btnCreditNote.Click
        FiscalPrinter.CreditNoteOpen()
        If (FiscalPrinter.ReturnCode = 0) Then FiscalPrinter.CreditNoteItem()
        If (FiscalPrinter.ReturnCode = 0) Then FiscalPrinter.CreditNotePayment()
        If (FiscalPrinter.ReturnCode = 0) Then FiscalPrinter.CreditNoteClose()
        Call CallBack_FinishProcessOfMainVerticalMenu()
    End Sub

    Private Sub btnCancelEverything_Click(sender As Object, e As EventArgs) Handles btnCancelEverything.Click
        FiscalPrinter.CancelAll()
        Call CallBack_FinishProcessOfMainVerticalMenu()
    End Sub

    Private Sub btnSetDateTime_Click(sender As Object, e As EventArgs) Handles btnSetDateTime.Click
        FiscalPrinter.SetDateTime()
        Call CallBack_FinishProcessOfMainVerticalMenu()
    End Sub

    Private Sub btnInfoMachine_Click(sender As Object, e As EventArgs) Handles btnInfoMachine.Click
        FiscalPrinter.ReportMachineInformation()
        Call CallBack_FinishProcessOfMainVerticalMenu()
    End Sub

    Private Sub btnJournalStatus_Click(sender As Object, e As EventArgs) Handles btnJournalStatus.Click
        FiscalPrinter.ReportJournalStatus()
        Call CallBack_FinishProcessOfMainVerticalMenu()
    End Sub

    Private Sub btnAudit_Click(sender As Object, e As EventArgs) Handles btnAudit.Click
        FiscalPrinter.AuditGeneral()
        Call CallBack_FinishProcessOfMainVerticalMenu()
    End Sub

    ''' <summary>
    ''' Returns the status area to its empty state. It calls CommPortShow and writes only the
    ''' prefixes into the two status-word labels. It blanks every detail label and both rich text
    ''' boxes and shows TableLayoutPanel2 instead of the no-connection panel. RefreshFPStatus calls
    ''' it first, so any label whose value matches no case stays blank instead of keeping an old
    ''' reading.
    ''' </summary>
    Private Sub ResetFPStatus()
        Call CommPortShow()

        lblFiscalSts.Text = "Estado Fiscal: "
        lblPrinterSts.Text = "Estado Impresora: "
        lblModo.Text = ""
        lblCertificates.Text = ""
        lblTechMode.Text = ""
        lblFMM.Text = ""
        lblEJ.Text = ""
        lblJournalSts.Text = ""
        lblSubstate.Text = ""
        lblDocInProgress.Text = ""
        lblPrtOffline.Text = ""
        lblPrtError.Text = ""
        lblCoverOpen.Text = ""
        lblCashDrawer.Text = ""
        lblPrtStation.Text = ""
        lblWaitStatus.Text = ""
        lblSlipPaper.Text = ""
        lblValidPaper.Text = ""
        lblJrnlPaper.Text = ""
        lblRcptPaper.Text = ""


        Me.RichTextBoxMainOne.Clear()
        Me.RichTextBoxMainTwo.Clear()

        TableLayoutPanel_Status_NotConnection.Visible = False
        TableLayoutPanel_Status_NotConnection.Dock = DockStyle.Fill

        TableLayoutPanel2.Visible = True
        TableLayoutPanel2.Dock = DockStyle.Fill


    End Sub

    ''' <summary>
    ''' Tells whether the last low-level result in ReturnCodeDll is in a fixed set of communication
    ''' failures; for example &amp;H1000006 (USBCOMM_TIMEOUT) gives True, while &amp;H1000003, which
    ''' is not listed, gives False.
    ''' </summary>
    Private Function IsDLLlowLevelCommunicationError() As Boolean

        Const USBCOMM_DEVICE_NOT_FOUND As Integer = &H1000001
        Const USBCOMM_PORT_NOT_AVAILABLE As Integer = &H1000002
        Const USBCOMM_PORT_CONECTION_TIMEOUT_ERROR As Integer = &H1000004
        Const USBCOMM_DEVICE_HANDLE_ERROR As Integer = &H1000005
        Const USBCOMM_TIMEOUT As Integer = &H1000006
        Const USBCOMM_DISPOSITIVO_NO_CONECTADO As Integer = &H1000007
        Const USBCOMM_PENDING_READ_ERROR As Integer = &H1000008

        If (FiscalPrinter.ReturnCodeDll = USBCOMM_DEVICE_NOT_FOUND) Then Return True
        If (FiscalPrinter.ReturnCodeDll = USBCOMM_PORT_NOT_AVAILABLE) Then Return True
        If (FiscalPrinter.ReturnCodeDll = USBCOMM_PORT_CONECTION_TIMEOUT_ERROR) Then Return True
        If (FiscalPrinter.ReturnCodeDll = USBCOMM_DEVICE_HANDLE_ERROR) Then Return True
        If (FiscalPrinter.ReturnCodeDll = USBCOMM_TIMEOUT) Then Return True
        If (FiscalPrinter.ReturnCodeDll = USBCOMM_DISPOSITIVO_NO_CONECTADO) Then Return True
        If (FiscalPrinter.ReturnCodeDll = USBCOMM_PENDING_READ_ERROR) Then Return True
        ' These unnamed codes and &H500001D count as communication failures exactly like the named
        ' ones above.
        If (FiscalPrinter.ReturnCodeDll = &H1000009) Then Return True
        If (FiscalPrinter.ReturnCodeDll = &H100000A) Then Return True
        If (FiscalPrinter.ReturnCodeDll = &H100000B) Then Return True
        If (FiscalPrinter.ReturnCodeDll = &H100000C) Then Return True
        If (FiscalPrinter.ReturnCodeDll = &H100000D) Then Return True
        If (FiscalPrinter.ReturnCodeDll = &H500001D) Then Return True

        'No hubo error de comunicacion.
        Return False

    End Function

    ''' <summary>
    ''' Rebuilds the whole status display and reports three conditions to the caller through ByRef
    ''' flags. When OnlyStatus is True, it decodes only labels and skips the device reports and
    ''' recommendations. It always ends by writing the communication log and re-enabling the
    ''' buttons.
    ''' </summary>
    Sub RefreshFPStatus(Optional ByRef EJMfull As Boolean = False, Optional ByRef EJMNearFull As Boolean = False, Optional ByRef IsRecommendedConfirmDownloads As Boolean = False, Optional ByVal OnlyStatus As Boolean = False)

        Dim msgShowPortError As Boolean = False


        ' Paired with EnableButtonsAfterCommand at the end, so no other command can start while
        ' the device is being queried.
        Call DisableButtonsOnCommand()

        Call ResetFPStatus()

        ' Empties Info1 to Info3 and hides Info4 to Info7 before any recommendation appends to
        ' them, since those methods add text with +=.
        Call ShowRecomendationForEjmFull_init()
        Call ShowRecomendationForClosureZ_init()


        ' Either an unavailable port or a low-level driver error alone is enough to switch to the
        ' no-connection view.
        If (Not (FiscalPrinter.CommPortAvailable)) Then
            msgShowPortError = True
        End If

        'Current low-level error code.
        'Valid for last low-level driver function call.
        If (Me.IsDLLlowLevelCommunicationError) Then msgShowPortError = True

        If msgShowPortError Then

            ' Swaps TableLayoutPanel2 for the no-connection panel and shows the error in red 14 pt
            ' Tahoma; the ByRef flags stay False, so the caller shows no warning.
            txtErrorWithoutConection.Text = StringErrorWithoutConection
            TableLayoutPanel2.Dock = DockStyle.Fill
            TableLayoutPanel2.Visible = False

            TableLayoutPanel_Status_NotConnection.Visible = True
            TableLayoutPanel_Status_NotConnection.Dock = DockStyle.Fill

            txtStatus.Text = StringErrorWithoutConection
            txtStatus.Font = New Drawing.Font("Tahoma", 14, FontStyle.Regular)
            txtStatus.ForeColor = System.Drawing.Color.Red

        Else

            ' Hex adds no leading zeros, so PadLeft keeps at least four digits: a FiscalStatus of
            ' &H1A is shown as 001A.
            lblFiscalSts.Text = "Estado Fiscal: " & Hex(FiscalPrinter.FiscalStatus).PadLeft(4, "0"c)
            lblPrinterSts.Text = "Estado Impresora: " & Hex(FiscalPrinter.PrinterStatus).PadLeft(4, "0"c)

            ' Reset on every refresh, so the button returns to this text when the device is no
            ' longer in fiscal mode; only Case 3 changes it.
            btnGetSBF.Text = "Obtener S&BF"

            ' Mode values outside 0 to 3 match no case and leave lblModo blank from ResetFPStatus.
            Select Case FiscalPrinter.FiscalMode
                Case 0
                    'Dispositivo bloqueado
                    lblModo.ForeColor = System.Drawing.Color.Red
                    lblModo.Text = "Modo Bloqueado"

                Case 1
                    'Dispositivo en modo manufactura
                    lblModo.ForeColor = System.Drawing.Color.Green
                    lblModo.Text = "Modo Manufactura"

                Case 2
                    'En modo entrenamiento
                    lblModo.ForeColor = System.Drawing.Color.Green
                    lblModo.Text = "Modo Entrenamiento"

                Case 3
                    'En modo fiscal.
                    lblModo.ForeColor = System.Drawing.Color.Black
                    lblModo.Text = "Modo Fiscal"

                    btnGetSBF.Text = "&Baja fiscal"

            End Select


            If (FiscalPrinter.CertsOk) Then
                lblCertificates.ForeColor = System.Drawing.Color.Black
                lblCertificates.Text = "Válido"
            Else
                lblCertificates.ForeColor = System.Drawing.Color.Red
                lblCertificates.Text = "Certificado(s) vencido(s), cercano(s) de su expiracion o inválido(s)"
            End If


            If (FiscalPrinter.TechMode) Then
                lblTechMode.ForeColor = System.Drawing.Color.Green
                lblTechMode.Text = "Modo Tecnico activo"
            Else
                lblTechMode.ForeColor = System.Drawing.Color.Black
                lblTechMode.Text = "Modo Tecnico inactivo"
            End If

            'Memoria fiscal.
            Select Case FiscalPrinter.FMMStatus
                ' FMMStatus 0 to 3 only changes the label; unlike EJStatus it sets no flag for the
                ' caller, and other values leave lblFMM blank.
                Case 0
                    lblFMM.ForeColor = System.Drawing.Color.Black
                    lblFMM.Text = "Memoria Fiscal en buen estado"
                Case 1
                    lblFMM.ForeColor = System.Drawing.Color.Red
                    lblFMM.Text = "Memoria Fiscal cerca de su llenado"
                Case 2
                    lblFMM.ForeColor = System.Drawing.Color.Red
                    lblFMM.Text = "Memoria Fiscal llena"
                Case 3
                    lblFMM.ForeColor = System.Drawing.Color.Red
                    lblFMM.Text = "Memoria Fiscal con desperfectos"
            End Select

            'Memoria de Transacciones.
            Select Case FiscalPrinter.EJStatus
                ' EJStatus is the only source of EJMNearFull and EJMfull; being one value, it sets
                ' at most one of them.
                Case 0
                    lblEJ.ForeColor = System.Drawing.Color.Black
                    lblEJ.Text = "Memoria de Transacciones en buen estado"
                Case 1
                    lblEJ.ForeColor = System.Drawing.Color.Red
                    lblEJ.Text = "Memoria de Transacciones cerca de su llenado"

                    ' Read by the caller for its warning and below to choose which recommendation
                    ' to show.
                    EJMNearFull = True
                Case 2
                    lblEJ.ForeColor = System.Drawing.Color.Red
                    lblEJ.Text = "Memoria de Transacciones llena"

                    EJMfull = True
                Case 3
                    lblEJ.ForeColor = System.Drawing.Color.Red
                    lblEJ.Text = "Memoria de Transaccionescon desperfectos"
            End Select

            'Jornada fiscal
            If (FiscalPrinter.JournalOpen) Then
                lblJournalSts.Text = "Jornada Fiscal abierta"
            Else
                lblJournalSts.Text = "Jornada Fiscal cerrada"
            End If


            'Ultimo subconjunto de estados.
            Select Case FiscalPrinter.Substate
                ' Substate 5 and values above 8 have no case and leave lblSubstate blank.
                Case 0
                    'Sin subestados
                    lblSubstate.Text = "Sin Subestados"
                Case 1
                    'Solicitud o carga certificado digital
                    lblSubstate.Text = "Solicitud o carga de certificado digital"
                Case 2
                    'Configuracion del escaner
                    lblSubstate.Text = "Configuracion de escaner"
                Case 3
                    'Configuracion del logo
                    lblSubstate.Text = "Configuracion de logo"
                Case 4
                    'Auditoria en progreso
                    lblSubstate.Text = "Auditoria en progreso"
                Case 6
                    'Desacarga de reporte en progreso
                    lblSubstate.Text = "Descarga de reporte en progreso"
                Case 7
                    'Descarga de duplicado electronico del tique en progreso
                    lblSubstate.Text = "Descarga de duplicado electronico en progreso"
                Case 8
                    'Descarga de reporte de eventos en progreso
                    lblSubstate.Text = "Descarga de reporte de eventos en progreso"
            End Select


            'Documentos fiscales.
            Select Case FiscalPrinter.DocInProgress
                ' Unlike Substate, this has Case Else, so 5 and any value above 11 are shown as
                ' "Reservado".
                Case 0
                    lblDocInProgress.Text = "Sin Documento en curso"
                Case 1
                    'Tique/Tique-nota de crédito
                    lblDocInProgress.Text = "Tique/Tique-nota de crédito"
                Case 2
                    'Tique-Factura A/B/C/M
                    lblDocInProgress.Text = "Tique-Factura A/B/C/M"
                Case 3
                    'Tique-Nota de Credito A/B/C/M
                    lblDocInProgress.Text = "Tique-Nota de Credito A/B/C/M"
                Case 4
                    'Tique-Nota de Débito A/B/C/M
                    lblDocInProgress.Text = "Tique-Nota de Débito A/B/C/M"
                Case 6
                    'Reservado
                    lblDocInProgress.Text = "Reservado"
                Case 7
                    'Documento de Auditoria
                    lblDocInProgress.Text = "Documento de Auditoria"
                Case 8
                    'Reservado
                    lblDocInProgress.Text = "Reservado"
                Case 9
                    'DNFH Generico/Uso interno (rollo)
                    lblDocInProgress.Text = "DNFH Generico/Uso interno (rollo)"
                Case 10
                    'DNFH Generico/Uso interno (slip)
                    lblDocInProgress.Text = "DNFH Generico/Uso interno (slip)"
                Case 11
                    'DNFH
                    lblDocInProgress.Text = "DNFH"
                Case Else
                    'Reservado.
                    lblDocInProgress.Text = "Reservado"
            End Select

            'Estado de la impresora.
            Select Case (FiscalPrinter.PrinterStatus And &H8000) >> 15
                ' Each Select masks bits of PrinterStatus and shifts them down: bit 15 is offline,
                ' bit 14 error, bit 13 cover, bit 12 drawer. For &HC003, (&HC003 And &H8000) >> 15
                ' = 1 gives Offline and (&HC003 And &H4000) >> 14 = 1 gives Printer error.
                Case 0
                    lblPrtOffline.ForeColor = System.Drawing.Color.Black
                    lblPrtOffline.Text = "Online"
                Case 1
                    lblPrtOffline.ForeColor = System.Drawing.Color.Red
                    lblPrtOffline.Text = "Offline"
            End Select


            Select Case (FiscalPrinter.PrinterStatus And &H4000) >> 14
                Case 0
                    lblPrtError.ForeColor = System.Drawing.Color.Black
                    lblPrtError.Text = "Printer sin error"
                Case 1
                    lblPrtError.ForeColor = System.Drawing.Color.Red
                    lblPrtError.Text = "Printer error"
            End Select

            Select Case (FiscalPrinter.PrinterStatus And &H2000) >> 13
                Case 0
                    lblCoverOpen.ForeColor = System.Drawing.Color.Black
                    lblCoverOpen.Text = "Tapa de la impresora cerrada"
                Case 1
                    lblCoverOpen.ForeColor = System.Drawing.Color.Red
                    lblCoverOpen.Text = "Tapa de la impresora abierta"
            End Select

            Select Case (FiscalPrinter.PrinterStatus And &H1000) >> 12
                Case 0
                    lblCashDrawer.ForeColor = System.Drawing.Color.Black
                    lblCashDrawer.Text = "Cajon de dinero cerrado"
                Case 1
                    lblCashDrawer.ForeColor = System.Drawing.Color.Green
                    lblCashDrawer.Text = "Cajon de dinero abierto"
            End Select

            ' &H600 keeps bits 9 and 10, giving 0 to 3, and all four values have a case.
            Select Case (FiscalPrinter.PrinterStatus And &H600) >> 9
                Case 0
                    'Recibo
                    lblPrtStation.Text = "Receipt (Recibos)"
                Case 1
                    'Slip
                    lblPrtStation.Text = "Slip (Hojas sueltas)"
                Case 2
                    'Validancion
                    lblPrtStation.Text = "Validancion"
                Case 3
                    'MICR
                    lblPrtStation.Text = "MICR"
            End Select

            ' &H180 keeps bits 7 and 8; the value 3 has no case and leaves lblWaitStatus blank.
            Select Case (FiscalPrinter.PrinterStatus And &H180) >> 7
                Case 0
                    'Estado normal
                    lblWaitStatus.ForeColor = System.Drawing.Color.Black
                    lblWaitStatus.Text = "Estado Normal (Sin espera)"
                Case 1
                    'A la espera de carga del papel en el recibo
                    lblWaitStatus.ForeColor = System.Drawing.Color.Red
                    lblWaitStatus.Text = "A la espera de carga de papel"
                Case 2
                    'A la espera de la remocion del papel en el recibo
                    lblWaitStatus.ForeColor = System.Drawing.Color.Red
                    lblWaitStatus.Text = "A la espera de remocion de papel"
            End Select

            ' The low two bits hold the receipt paper state; for &HC003 they give 3, which matches
            ' no case and leaves lblRcptPaper blank. lblSlipPaper, lblValidPaper and lblJrnlPaper
            ' are only cleared, never set, in this file.
            Select Case FiscalPrinter.PrinterStatus And &H3
                Case 0
                    'Ok, no hay problemas con el papel
                    lblRcptPaper.ForeColor = System.Drawing.Color.Black
                    lblRcptPaper.Text = "Sin problemas"
                Case 1
                    'Casi sin papel
                    lblRcptPaper.ForeColor = System.Drawing.Color.Green
                    lblRcptPaper.Text = "Poco papel disponible"
                Case 2
                    'Impresora sin papel
                    lblRcptPaper.ForeColor = System.Drawing.Color.Red
                    lblRcptPaper.Text = "Papel no disponible"
            End Select


            ' With OnlyStatus True the reports and recommendations are skipped, so
            ' IsRecommendedConfirmDownloads stays False and Info1 to Info7 stay as just cleared.
            If Not OnlyStatus Then
                Dim strTodo1 = ""
                Dim strTodo2 = ""
                ' Both flags are passed as True to every report call below.
                Dim IsForZReport As Boolean = True
                Dim IsForFiscalization As Boolean = True
                Dim strMachineInformation As String = ""
                Dim vers As FiscalPrinter.EnumFiscalPrinterVersion = FiscalPrinter.EnumFiscalPrinterVersion.None

                ' An empty report is replaced by a one-line placeholder in \cf3;
                ' ReportMachineDateTime, ReportZQtyAndRemaining and
                ' DownloadsQtyAndFiscalizationQty get no such fallback.
                strMachineInformation = FiscalPrinter.ReportMachineInformation(IsForZReport, IsForFiscalization, vers)
                If (strMachineInformation.Length <= 0) Then
                    strMachineInformation = "" + "\par \cf3 Sin información del Reporte de Diagóstico\cf0 " + "\par "
                End If

                Dim strMachineDateTime As String = ""
                strMachineDateTime = FiscalPrinter.ReportMachineDateTime(IsForZReport, IsForFiscalization)

                Dim strMachineZQtyAndRemaining As String = ""
                strMachineZQtyAndRemaining = FiscalPrinter.ReportZQtyAndRemaining(IsForZReport)

                Dim strMachineSerialization As String = ""
                strMachineSerialization = FiscalPrinter.ReportSerialization(IsForZReport, IsForFiscalization, MachineSerialNumber)
                If (strMachineSerialization.Length <= 0) Then
                    strMachineSerialization = "" + "\par \cf3 Sin información de Serialización\cf0 " + "\par "
                End If

                Dim strMachineFiscalization As String = ""
                strMachineFiscalization = FiscalPrinter.ReportFiscalization(IsForZReport, IsForFiscalization)
                If (strMachineFiscalization.Length <= 0) Then
                    strMachineFiscalization = "" + "\par \cf3 Sin información de Fiscalización\cf0 " + "\par "
                End If

                Dim strDownloadsQty As String = ""
                strDownloadsQty = FiscalPrinter.DownloadsQtyAndFiscalizationQty(IsForZReport)

                'Lado izquierdo

                strTodo1 = "" + "{\rtf1\ansi"
                ' The colour table begins with an empty auto entry, so \cf1 is dark blue, \cf2
                ' gold, \cf3 the red 226,18,29 and \cf0 the default colour used by the
                ' placeholders.
                strTodo1 = strTodo1 + "{\colortbl;\red0\green0\blue139;\red255\green215\blue0;\red226\green18\blue29;}"
                strTodo1 = strTodo1 + strMachineInformation
                strTodo1 = strTodo1 + strMachineDateTime
                strTodo1 = strTodo1 + strMachineZQtyAndRemaining

                ' Closes the group opened by {\rtf1 for the left box: machine information, date
                ' and time, Z count.
                strTodo1 = strTodo1 + "}"

                'Lado derecho

                strTodo2 = "" + "{\rtf1\ansi"
                strTodo2 = strTodo2 + "{\colortbl;\red0\green0\blue139;\red255\green215\blue0;\red226\green18\blue29;}"
                strTodo2 = strTodo2 + strMachineSerialization
                strTodo2 = strTodo2 + strMachineFiscalization

                ' Two blank paragraphs separate the fiscalization block from the downloads count
                ' in the right box.
                strTodo2 = strTodo2 + " " + "\par"
                strTodo2 = strTodo2 + " " + "\par"

                strTodo2 = strTodo2 + strDownloadsQty
                strTodo2 = strTodo2 + "}"

                ' Assigning Rtf replaces the content ResetFPStatus cleared; each box gets its own
                ' complete RTF document.
                Me.RichTextBoxMainOne.Rtf = strTodo1
                Me.RichTextBoxMainOne.Refresh()

                Me.RichTextBoxMainTwo.Rtf = strTodo2
                Me.RichTextBoxMainTwo.Refresh()

                ' Full beats near full, and the unconfirmed-downloads check runs only when
                ' transaction memory is neither, so Info1 gets one kind of warning.
                If (EJMfull) Then
                    ShowRecomendationForEjmFull(True)
                Else
                    If (EJMNearFull) Then
                        ShowRecomendationForEjmFull(False)


                    Else
                        ' Stays False unless the downloads are old enough; it is the third flag
                        ' the caller tests.
                        IsRecommendedConfirmDownloads = ShowRecomendationConfirmDownloads()

                    End If
                End If


                ' Runs whatever the memory branch was; its result is ignored here and it only
                ' fills Info2.
                Call ShowRecomendationForClosureZ()

            End If


            ' Restores the normal panel after a successful read.
            TableLayoutPanel_Status_NotConnection.Visible = False
            TableLayoutPanel_Status_NotConnection.Dock = DockStyle.Fill

            TableLayoutPanel2.Visible = True
            TableLayoutPanel2.Dock = DockStyle.Fill

        End If

        ' Writes the communication log, then stops and restarts event registration so the next
        ' capture starts afresh; exceptions here are discarded, so EnableButtonsAfterCommand is
        ' still reached.
        Try
            Dim log As String = ""
            Call _create_communication_log(log)
            Call FiscalPrinter.RegistroDeEventosDeComunicacion_Detener()
            Call FiscalPrinter.RegistroDeEventosDeComunicacion_Activar()
        Catch
        End Try

        Call EnableButtonsAfterCommand()

    End Sub

    ''' <summary>
    ''' Clears Info2 before ShowRecomendationForClosureZ appends to it.
    ''' </summary>
    Sub ShowRecomendationForClosureZ_init()

        Info2.BackColor = System.Drawing.SystemColors.Control
        Info2.Text = ""

    End Sub

    ''' <summary>
    ''' Compares the last Z closure numbers of three memories. On a mismatch it highlights Info2
    ''' with all three counts and returns True, which btnZ_Click uses to refuse the closure. When
    ''' the transaction memory count is above 0, working memory is compared with it; otherwise
    ''' working memory is compared with fiscal memory, unless that returned -1.
    ''' </summary>
    Private Function ShowRecomendationForClosureZ() As Boolean

        Try


            Dim Memory_inconsistence_error As Boolean = False

            Dim last_fmm_closure_z As Integer = 0
            Dim last_ram_closure_z As Integer = 0
            Dim last_ejm_closure_z As Integer = 0

            ' The same call is made again before each of the three queries rather than once.
            FiscalPrinter.AfterCommandShowInfoEnable(False)
            last_fmm_closure_z = FiscalPrinter.GetLastFMMClosureZ()

            FiscalPrinter.AfterCommandShowInfoEnable(False)
            last_ram_closure_z = FiscalPrinter.GetLastRAMClosureZ()

            FiscalPrinter.AfterCommandShowInfoEnable(False)
            last_ejm_closure_z = FiscalPrinter.GetLastEJMClosureZ()

            ' Example: EJM 120 and RAM 121 give a mismatch; EJM 0, FMM 57 and RAM 57 give none;
            ' EJM 0 with FMM -1 skips the check and returns False.
            If (last_ejm_closure_z > 0) Then
                If (last_ram_closure_z = last_ejm_closure_z) Then
                    Memory_inconsistence_error = False
                Else
                    Memory_inconsistence_error = True
                End If

            Else
                If (last_fmm_closure_z = -1) Then
                    'Error en el laser rom, count total.
                Else
                    If (last_ram_closure_z = last_fmm_closure_z) Then
                        Memory_inconsistence_error = False
                    Else
                        Memory_inconsistence_error = True
                    End If

                End If

            End If

            If (Memory_inconsistence_error) Then
                Info2.BackColor = System.Drawing.Color.Yellow

                ' Appends with +=; in RefreshFPStatus Info2 was just emptied by the _init method,
                ' while a direct call from btnZ_Click appends to whatever Info2 holds until the
                ' following refresh clears it.
                Info2.Text += " --- ¡ANALIZAR INCONSISTENCIA! ---" + System.Environment.NewLine
                Info2.Text += " Memoria Fiscal:        " + last_fmm_closure_z.ToString().Trim() + " Cierres Z" + System.Environment.NewLine
                Info2.Text += " Memoria Trabajo:       " + last_ram_closure_z.ToString().Trim() + " Cierres Z" + System.Environment.NewLine
                Info2.Text += " Memoria Transacciones: " + last_ejm_closure_z.ToString().Trim() + " Cierres Z" + System.Environment.NewLine

                Return True

            End If

        Catch

        End Try

        ' Reached with no mismatch or when any query throws, so a failed read is reported as no
        ' mismatch.
        Return False

    End Function

    ''' <summary>
    ''' Resets Info1 and Info3 to the control colour and hides Info4 to Info7; both recommendation
    ''' routines show them again.
    ''' </summary>
    Private Sub ShowRecomendationForEjmFull_init()
        Info1.BackColor = System.Drawing.SystemColors.Control
        Info1.Text = ""

        Info3.BackColor = System.Drawing.SystemColors.Control
        Info3.Text = ""

        Info4.Visible = False
        Info5.Visible = False
        Info6.Visible = False
        Info7.Visible = False

    End Sub

    ''' <summary>
    ''' Highlights Info1 with a full or near-full banner plus two reminders, copies it to Info3 and
    ''' shows Info4 to Info7; RefreshFPStatus passes True for EJStatus 2 and False for 1.
    ''' </summary>
    Private Sub ShowRecomendationForEjmFull(ByVal isFull As Boolean)

        Info1.BackColor = System.Drawing.Color.Yellow

        Dim ShowRecomendationEjmFull_isFull As String = " --- ¡MEMORIA DE TRANSACCIONES LLENA! ---"
        Dim ShowRecomendationEjmFull_isNearFull As String = " --- ¡MEMORIA DE TRANSACCIONES CERCA DE SU LLENADO! ---"

        If isFull Then
            Info1.Text += ShowRecomendationEjmFull_isFull + System.Environment.NewLine
        Else
            Info1.Text += ShowRecomendationEjmFull_isNearFull + System.Environment.NewLine
        End If

        Info1.Text += " Recordar realizar descargas" + System.Environment.NewLine
        Info1.Text += " Recordar confirmar descargas" + System.Environment.NewLine

        Info3.BackColor = System.Drawing.Color.Yellow
        ' Assigned, not appended, so Info3 matches Info1 exactly after this.
        Info3.Text = Info1.Text

        Info4.Visible = True
        Info5.Visible = True
        Info6.Visible = True
        Info7.Visible = True

    End Sub

    ''' <summary>
    ''' Returns True and writes the warning when unconfirmed downloads are old. That means the last
    ''' FMM Z closure is more than 150 away from the number in finRango, or the device date is more
    ''' than 180 days from the range start. A False answer from the device, a conversion failure or
    ''' no recommendation returns False before any Info control is touched.
    ''' </summary>
    Private Function ShowRecomendationConfirmDownloads() As Boolean

        Dim isRangoValido = False
        Dim inicioRango = ""
        Dim finRango = ""
        Dim dtfa = ""
        Dim dfai = ""
        Dim NewDate = DateTime.Now
        Dim cierreZestimadoFinRango As Integer = 0

        Try

            FiscalPrinter.AfterCommandShowInfoEnable(False)
            ' Both range ends come back as strings: inicioRango is parsed below as a ddMMyy date,
            ' finRango as an integer.
            isRangoValido = FiscalPrinter.ConsultarRangoDescargasSinConfirmar(inicioRango, finRango)
            If (Not isRangoValido) Then Return False

            FiscalPrinter.AfterCommandShowInfoEnable(False)
            If (Not FiscalPrinter.ObtenerFechaHora(dtfa, dfai)) Then Return False

            ' Convert.ToDateTime reads the device date text using the current culture.
            NewDate = Convert.ToDateTime(dtfa)

            'Obtenemos el ultimo cierre Z de la FMM, su cantidad es un numero cercano al QTY de Z en la FMM
            FiscalPrinter.AfterCommandShowInfoEnable(False)
            ' dtfa is reused here as the output for the last FMM closure number.
            If (Not FiscalPrinter.ObtenerUltimoCierreZdeFMM(dtfa)) Then Return False

            cierreZestimadoFinRango = Convert.ToInt32(dtfa)

            Dim hasRecomendation = False
            Dim fechaInicioRango = DateTime.ParseExact(inicioRango, "ddMMyy", System.Globalization.CultureInfo.InvariantCulture)

            Dim inicioCierreZ = Convert.ToInt32(finRango)
            ' Example: last FMM Z 420 and finRango "250" give |420 - 250| = 170 > 150, a
            ' recommendation; a difference of exactly 150 is not enough.
            Dim calculoCierreZ = cierreZestimadoFinRango - inicioCierreZ
            calculoCierreZ = Math.Abs(calculoCierreZ)
            If (calculoCierreZ > 150) Then
                hasRecomendation = True
            End If

            ' Example: a range start 200 days before the device date gives 200 > 180; Math.Abs
            ' also counts a start date after the device date.
            Dim calculoDias As Double = (NewDate - fechaInicioRango).TotalDays
            calculoDias = Math.Abs(calculoDias)
            If (calculoDias > 180) Then
                hasRecomendation = True
            End If

            If (Not hasRecomendation) Then
                ' Throwing sends the no-recommendation case into the Catch, which returns False
                ' just as for a parse or conversion error.
                Throw New Exception("Sin Recomendaciones respecto de confirmacion de descargas. (Ok!)")
            End If

        Catch ex As Exception
            Return False
        End Try

        ' RefreshFPStatus reaches this only when no transaction-memory warning was written, so
        ' Info1 still holds nothing but what _init left and starts with this banner.
        Info1.BackColor = System.Drawing.Color.Yellow

        Dim AvisoTextEmitidoEnControlInfo1Descargasinconfirmar As String = " --- ¡VARIAS DESCARGAS SIN CONFIRMAR! ---"

        Info1.Text += AvisoTextEmitidoEnControlInfo1Descargasinconfirmar + System.Environment.NewLine + System.Environment.NewLine
        Info1.Text += " Recordar confirmar descargas" + System.Environment.NewLine

        Info3.BackColor = System.Drawing.Color.Yellow
        ' Mirrors Info1 into Info3 and shows Info4 to Info7, as ShowRecomendationForEjmFull does.
        Info3.Text = Info1.Text

        Info4.Visible = True
        Info5.Visible = True
        Info6.Visible = True
        Info7.Visible = True

        Return True

    End Function

End Class
