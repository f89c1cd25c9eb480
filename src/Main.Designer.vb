Partial Class Main
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.progressSendCommand = New System.Windows.Forms.ToolStripProgressBar()
        Me.txtPreStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerRegistroDeComunicaciónLOGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfiguraciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigFPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigAfipCommunication = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripTextBox_version = New System.Windows.Forms.ToolStripTextBox()
        Me.dlgSaveEvents = New System.Windows.Forms.SaveFileDialog()
        Me.txtVersion = New System.Windows.Forms.Label()
        Me.txtPortSelected = New System.Windows.Forms.Label()
        Me.ShortCut_Key_Alt_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel45 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel46 = New System.Windows.Forms.TableLayoutPanel()
        Me.pendrive_auto_status = New System.Windows.Forms.ComboBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.pendrive_auto_button_get = New System.Windows.Forms.Button()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.pendrive_ranges_button_search = New System.Windows.Forms.Button()
        Me.pendrive_ranges_path = New System.Windows.Forms.TextBox()
        Me.pendrive_auto_button_set = New System.Windows.Forms.Button()
        Me.pendrive_ranges_button_load = New System.Windows.Forms.Button()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TabPageDownload = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDownload = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel36 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.download_browse_file = New System.Windows.Forms.Button()
        Me.download_directory = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel43 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel44 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel19 = New System.Windows.Forms.FlowLayoutPanel()
        Me.download_btn_info = New System.Windows.Forms.Button()
        Me.download_btn_download_week_pending = New System.Windows.Forms.Button()
        Me.download_btn_week_pending = New System.Windows.Forms.Button()
        Me.download_btn_download_confirmation = New System.Windows.Forms.Button()
        Me.download_btn_download = New System.Windows.Forms.Button()
        Me.download_tab_control = New System.Windows.Forms.TabControl()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.download_to_pendrive = New System.Windows.Forms.CheckBox()
        Me.donwload_confirmation_date = New System.Windows.Forms.DateTimePicker()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.download_by_confirmation_date = New System.Windows.Forms.RadioButton()
        Me.donwload_confirmation = New System.Windows.Forms.TextBox()
        Me.download_z_end = New System.Windows.Forms.TextBox()
        Me.download_z_ini = New System.Windows.Forms.TextBox()
        Me.download_by_confirmation = New System.Windows.Forms.RadioButton()
        Me.download_date_end = New System.Windows.Forms.DateTimePicker()
        Me.download_date_ini = New System.Windows.Forms.DateTimePicker()
        Me.download_by_date = New System.Windows.Forms.RadioButton()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.download_by_z = New System.Windows.Forms.RadioButton()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.download_file_list = New System.Windows.Forms.ListBox()
        Me.TableLayoutPanel35 = New System.Windows.Forms.TableLayoutPanel()
        Me.download_save = New System.Windows.Forms.Button()
        Me.download_description = New System.Windows.Forms.RichTextBox()
        Me.Info3 = New System.Windows.Forms.RichTextBox()
        Me.TableLayoutPanel33 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel47 = New System.Windows.Forms.TableLayoutPanel()
        Me.Info5 = New System.Windows.Forms.PictureBox()
        Me.Info6 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel48 = New System.Windows.Forms.TableLayoutPanel()
        Me.Info4 = New System.Windows.Forms.PictureBox()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel37 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel42 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.ethernet_url = New System.Windows.Forms.TextBox()
        Me.ethernet_navigation_stop = New System.Windows.Forms.Button()
        Me.TableLayoutPanel29 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel30 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.PIDusb_send_config = New System.Windows.Forms.Button()
        Me.TableLayoutPanel31 = New System.Windows.Forms.TableLayoutPanel()
        Me.ComboBoxPIDusb = New System.Windows.Forms.ComboBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel38 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel39 = New System.Windows.Forms.TableLayoutPanel()
        Me.ethernet_ip = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.ethernet_mask = New System.Windows.Forms.TextBox()
        Me.ethernet_gateway = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.ethernet_DHCP = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel40 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel41 = New System.Windows.Forms.TableLayoutPanel()
        Me.ethernet_send_config = New System.Windows.Forms.Button()
        Me.ethernet_get_config = New System.Windows.Forms.Button()
        Me.TableLayoutPanel34 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.ethernet_check_conexion = New System.Windows.Forms.Button()
        Me.TableLayoutPanel32 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.manager_web_check = New System.Windows.Forms.Button()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.manager_web_url = New System.Windows.Forms.TextBox()
        Me.ethernet_ip_web_browser = New System.Windows.Forms.WebBrowser()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel26 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel27 = New System.Windows.Forms.TableLayoutPanel()
        Me.voucherBtnDescriptionSave = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.VoucherTabControl = New System.Windows.Forms.TabControl()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.voucherDescription = New System.Windows.Forms.RichTextBox()
        Me.TableLayoutPanel28 = New System.Windows.Forms.TableLayoutPanel()
        Me.voucherBtnPrint = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.voucher_number_more = New System.Windows.Forms.Button()
        Me.voucher_number_less = New System.Windows.Forms.Button()
        Me.voucherNumber = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.voucherType = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.voucherBtnDownload = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel18 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanel20 = New System.Windows.Forms.TableLayoutPanel()
        Me.printerCutPaper = New System.Windows.Forms.Button()
        Me.printerLineFeed = New System.Windows.Forms.Button()
        Me.printerOpenCashDrawer = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel21 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel22 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel23 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel24 = New System.Windows.Forms.TableLayoutPanel()
        Me.logoPath = New System.Windows.Forms.TextBox()
        Me.logoBrowse = New System.Windows.Forms.Button()
        Me.TableLayoutPanel25 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel51 = New System.Windows.Forms.TableLayoutPanel()
        Me.logoButtonLoad = New System.Windows.Forms.Button()
        Me.logoButtonErase = New System.Windows.Forms.Button()
        Me.logoPicture = New System.Windows.Forms.PictureBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtEventLog = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnSaveEvents = New System.Windows.Forms.Button()
        Me.btnGetEvents = New System.Windows.Forms.Button()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.certificates_status_description = New System.Windows.Forms.RichTextBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.certificates_description = New System.Windows.Forms.RichTextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.certificatesType = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel20 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnSaveCertificates = New System.Windows.Forms.Button()
        Me.btnGetCertificates = New System.Windows.Forms.Button()
        Me.btnRenovationCert = New System.Windows.Forms.Button()
        Me.chkRenovationBasicBrowser = New System.Windows.Forms.CheckBox()
        Me.btnUploadCertSSL = New System.Windows.Forms.Button()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel8 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnGetSAF = New System.Windows.Forms.Button()
        Me.btnSendCAF = New System.Windows.Forms.Button()
        Me.btnGetSBF = New System.Windows.Forms.Button()
        Me.lbl_separator = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.TabControl_CAF = New System.Windows.Forms.TabControl()
        Me.TabPage_CAF_encrypted = New System.Windows.Forms.TabPage()
        Me.txtCAF_visible_for_user = New System.Windows.Forms.TextBox()
        Me.txtCAF = New System.Windows.Forms.TextBox()
        Me.TabPage_CAF_uncrypted = New System.Windows.Forms.TabPage()
        Me.CAF_uncrypted = New System.Windows.Forms.RichTextBox()
        Me.serial_number_CAF = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel7 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCopySAF = New System.Windows.Forms.Button()
        Me.btnSaveSAF_SBF = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnPasteCAF = New System.Windows.Forms.Button()
        Me.btnCopyCAF = New System.Windows.Forms.Button()
        Me.btnSaveCAF = New System.Windows.Forms.Button()
        Me.btnLoadCAF = New System.Windows.Forms.Button()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.TabControl_SAF_SBF = New System.Windows.Forms.TabControl()
        Me.TabPage_SAF_SBF_encrypted = New System.Windows.Forms.TabPage()
        Me.txtSAF_visible_for_user = New System.Windows.Forms.TextBox()
        Me.txtSAF = New System.Windows.Forms.TextBox()
        Me.TabPage_SAF_SBF_uncrypted = New System.Windows.Forms.TabPage()
        Me.SAF_uncrypted = New System.Windows.Forms.RichTextBox()
        Me.serial_number_SAF_SBF = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel9 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnGetPref = New System.Windows.Forms.Button()
        Me.btnSetPref = New System.Windows.Forms.Button()
        Me.ComboBoxTipoComprobante = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel16 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.CheckBoxSepararMontoTotal = New System.Windows.Forms.CheckBox()
        Me.CheckBoxImprimirCantidadesUnitarias = New System.Windows.Forms.CheckBox()
        Me.CheckBoxRealizaCorteInteligente = New System.Windows.Forms.CheckBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.ComboBoxFuente = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ComboBoxDensidad = New System.Windows.Forms.ComboBox()
        Me.FlowLayoutPanel15 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CheckBoxImprimirTotalPagadoVuelto = New System.Windows.Forms.CheckBox()
        Me.CheckBoxRealizarPagoAutomatico = New System.Windows.Forms.CheckBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBoxDescripcionPagoAutomatico = New System.Windows.Forms.TextBox()
        Me.ComboBoxCodigoPagoAutomatico = New System.Windows.Forms.ComboBox()
        Me.CheckBoxImprimirArqueoDePagos = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel14 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.CheckBoxSepararEncabezadoYColas = New System.Windows.Forms.CheckBox()
        Me.CheckBoxImprimirConsumidorFinal = New System.Windows.Forms.CheckBox()
        Me.CheckBoxImprimirDomicilioComercial = New System.Windows.Forms.CheckBox()
        Me.CheckBoxImprimirNombreFantasia = New System.Windows.Forms.CheckBox()
        Me.CheckBoxImprimirIngresosBrutos = New System.Windows.Forms.CheckBox()
        Me.CheckBoxImprimirLogoUsuario = New System.Windows.Forms.CheckBox()
        Me.CheckBoxImprimirQR = New System.Windows.Forms.CheckBox()
        Me.CheckBoxImprimirRazonSocial = New System.Windows.Forms.CheckBox()
        Me.CheckBoxImprimirPuntoVenta = New System.Windows.Forms.CheckBox()
        Me.CheckBoxImprimirInicioActividades = New System.Windows.Forms.CheckBox()
        Me.CheckBoxImprimirDatosFiscales = New System.Windows.Forms.CheckBox()
        Me.CheckBoxImprimirDetallePagos = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel10 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnGetShopInfo = New System.Windows.Forms.Button()
        Me.btnSetShopInfo = New System.Windows.Forms.Button()
        Me.btnSetShopLines = New System.Windows.Forms.Button()
        Me.btnSetVatStatus = New System.Windows.Forms.Button()
        Me.btnSetStdVAT = New System.Windows.Forms.Button()
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel18 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel13 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtIIBBLine = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel12 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtStartDate = New System.Windows.Forms.DateTimePicker()
        Me.TableLayoutPanel19 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtComercialAddress = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtFantasyName = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel11 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmbVATStatus = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TxtTasaIva = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel5 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnGetHT = New System.Windows.Forms.Button()
        Me.btnSendHeaders1 = New System.Windows.Forms.Button()
        Me.btnSendHeaders2 = New System.Windows.Forms.Button()
        Me.btnSendTrailers1 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel17 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnStatus = New System.Windows.Forms.Button()
        Me.btnInfoMachine = New System.Windows.Forms.Button()
        Me.btnTicket = New System.Windows.Forms.Button()
        Me.btnTicketInvoice = New System.Windows.Forms.Button()
        Me.btnDebitNote = New System.Windows.Forms.Button()
        Me.btnCreditNote = New System.Windows.Forms.Button()
        Me.btnDNFH = New System.Windows.Forms.Button()
        Me.btnX = New System.Windows.Forms.Button()
        Me.btnJournalStatus = New System.Windows.Forms.Button()
        Me.btnZ = New System.Windows.Forms.Button()
        Me.btnAudit = New System.Windows.Forms.Button()
        Me.btnSetDateTime = New System.Windows.Forms.Button()
        Me.btnCancelEverything = New System.Windows.Forms.Button()
        Me.btnConfig = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel_Status_NotConnection = New System.Windows.Forms.TableLayoutPanel()
        Me.txtErrorWithoutConection = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.RichTextBoxMainTwo = New System.Windows.Forms.RichTextBox()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblFiscalSts = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblModo = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblCertificates = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblTechMode = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblFMM = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblEJ = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblJournalSts = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblSubstate = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblDocInProgress = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblPrinterSts = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblPrtOffline = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblPrtError = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblCoverOpen = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblRcptPaper = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblCashDrawer = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblPrtStation = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblWaitStatus = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblSlipPaper = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblValidPaper = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblJrnlPaper = New System.Windows.Forms.Label()
        Me.RichTextBoxMainOne = New System.Windows.Forms.RichTextBox()
        Me.Info1 = New System.Windows.Forms.RichTextBox()
        Me.Info2 = New System.Windows.Forms.RichTextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TableLayoutPanel49 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel50 = New System.Windows.Forms.TableLayoutPanel()
        Me.Info7 = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TableLayoutPanel45.SuspendLayout()
        Me.TableLayoutPanel46.SuspendLayout()
        Me.TabPageDownload.SuspendLayout()
        Me.TableLayoutPanelDownload.SuspendLayout()
        Me.TableLayoutPanel36.SuspendLayout()
        Me.TableLayoutPanel43.SuspendLayout()
        Me.TableLayoutPanel44.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.FlowLayoutPanel19.SuspendLayout()
        Me.download_tab_control.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TableLayoutPanel35.SuspendLayout()
        Me.TableLayoutPanel33.SuspendLayout()
        Me.TableLayoutPanel47.SuspendLayout()
        CType(Me.Info5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Info6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel48.SuspendLayout()
        CType(Me.Info4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage12.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.TableLayoutPanel37.SuspendLayout()
        Me.TableLayoutPanel42.SuspendLayout()
        Me.TableLayoutPanel29.SuspendLayout()
        Me.TableLayoutPanel30.SuspendLayout()
        Me.TableLayoutPanel31.SuspendLayout()
        Me.TableLayoutPanel38.SuspendLayout()
        Me.TableLayoutPanel39.SuspendLayout()
        Me.TableLayoutPanel40.SuspendLayout()
        Me.TableLayoutPanel41.SuspendLayout()
        Me.TableLayoutPanel34.SuspendLayout()
        Me.TableLayoutPanel32.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.TableLayoutPanel26.SuspendLayout()
        Me.TableLayoutPanel27.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.VoucherTabControl.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TableLayoutPanel28.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.FlowLayoutPanel18.SuspendLayout()
        Me.TableLayoutPanel20.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel21.SuspendLayout()
        Me.TableLayoutPanel22.SuspendLayout()
        Me.TableLayoutPanel23.SuspendLayout()
        Me.TableLayoutPanel24.SuspendLayout()
        Me.TableLayoutPanel25.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.TableLayoutPanel51.SuspendLayout()
        CType(Me.logoPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.FlowLayoutPanel20.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.TabControl_CAF.SuspendLayout()
        Me.TabPage_CAF_encrypted.SuspendLayout()
        Me.TabPage_CAF_uncrypted.SuspendLayout()
        Me.FlowLayoutPanel7.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.TabControl_SAF_SBF.SuspendLayout()
        Me.TabPage_SAF_SBF_encrypted.SuspendLayout()
        Me.TabPage_SAF_SBF_uncrypted.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.FlowLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.FlowLayoutPanel16.SuspendLayout()
        Me.FlowLayoutPanel15.SuspendLayout()
        Me.FlowLayoutPanel14.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.FlowLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel16.SuspendLayout()
        Me.TableLayoutPanel18.SuspendLayout()
        Me.FlowLayoutPanel13.SuspendLayout()
        Me.FlowLayoutPanel12.SuspendLayout()
        Me.TableLayoutPanel19.SuspendLayout()
        Me.TableLayoutPanel17.SuspendLayout()
        Me.FlowLayoutPanel11.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.FlowLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FlowLayoutPanel17.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.TableLayoutPanel_Status_NotConnection.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TableLayoutPanel49.SuspendLayout()
        Me.TableLayoutPanel50.SuspendLayout()
        CType(Me.Info7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.progressSendCommand, Me.txtPreStatus, Me.txtStatus})
        Me.StatusStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 751)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1456, 26)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'progressSendCommand
        '
        Me.progressSendCommand.Margin = New System.Windows.Forms.Padding(8, 3, 1, 3)
        Me.progressSendCommand.Name = "progressSendCommand"
        Me.progressSendCommand.Size = New System.Drawing.Size(133, 20)
        Me.progressSendCommand.Step = 5
        Me.progressSendCommand.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'txtPreStatus
        '
        Me.txtPreStatus.Name = "txtPreStatus"
        Me.txtPreStatus.Size = New System.Drawing.Size(0, 20)
        '
        'txtStatus
        '
        Me.txtStatus.Margin = New System.Windows.Forms.Padding(5, 3, 0, 2)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(0, 21)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox1, Me.ArchivoToolStripMenuItem, Me.ConfiguraciónToolStripMenuItem, Me.AyudaToolStripMenuItem, Me.ToolStripTextBox_version})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(3, 1, 0, 1)
        Me.MenuStrip1.Size = New System.Drawing.Size(1456, 26)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ToolStripTextBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.ReadOnly = True
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(13, 24)
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerRegistroDeComunicaciónLOGToolStripMenuItem, Me.ToolStripSeparator1, Me.SalirToolStripMenuItem})
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(73, 24)
        Me.ArchivoToolStripMenuItem.Text = "Archivo"
        '
        'VerRegistroDeComunicaciónLOGToolStripMenuItem
        '
        Me.VerRegistroDeComunicaciónLOGToolStripMenuItem.Name = "VerRegistroDeComunicaciónLOGToolStripMenuItem"
        Me.VerRegistroDeComunicaciónLOGToolStripMenuItem.Size = New System.Drawing.Size(326, 26)
        Me.VerRegistroDeComunicaciónLOGToolStripMenuItem.Text = "Ver registro de comunicación (&LOG)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(323, 6)
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(326, 26)
        Me.SalirToolStripMenuItem.Text = "&Salir"
        '
        'ConfiguraciónToolStripMenuItem
        '
        Me.ConfiguraciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigFPToolStripMenuItem, Me.ConfigAfipCommunication})
        Me.ConfiguraciónToolStripMenuItem.Name = "ConfiguraciónToolStripMenuItem"
        Me.ConfiguraciónToolStripMenuItem.Size = New System.Drawing.Size(116, 24)
        Me.ConfiguraciónToolStripMenuItem.Text = "Configuración"
        '
        'ConfigFPToolStripMenuItem
        '
        Me.ConfigFPToolStripMenuItem.Name = "ConfigFPToolStripMenuItem"
        Me.ConfigFPToolStripMenuItem.Size = New System.Drawing.Size(247, 26)
        Me.ConfigFPToolStripMenuItem.Text = "&Impresora Fiscal"
        '
        'ConfigAfipCommunication
        '
        Me.ConfigAfipCommunication.Enabled = False
        Me.ConfigAfipCommunication.Name = "ConfigAfipCommunication"
        Me.ConfigAfipCommunication.Size = New System.Drawing.Size(247, 26)
        Me.ConfigAfipCommunication.Text = "&Comunicación con AFIP"
        '
        'AyudaToolStripMenuItem
        '
        Me.AyudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AcercaToolStripMenuItem})
        Me.AyudaToolStripMenuItem.Name = "AyudaToolStripMenuItem"
        Me.AyudaToolStripMenuItem.Size = New System.Drawing.Size(65, 24)
        Me.AyudaToolStripMenuItem.Text = "Ayuda"
        '
        'AcercaToolStripMenuItem
        '
        Me.AcercaToolStripMenuItem.Name = "AcercaToolStripMenuItem"
        Me.AcercaToolStripMenuItem.Size = New System.Drawing.Size(167, 26)
        Me.AcercaToolStripMenuItem.Text = "&Acerca de..."
        '
        'ToolStripTextBox_version
        '
        Me.ToolStripTextBox_version.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripTextBox_version.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripTextBox_version.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ToolStripTextBox_version.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripTextBox_version.Name = "ToolStripTextBox_version"
        Me.ToolStripTextBox_version.ReadOnly = True
        Me.ToolStripTextBox_version.Size = New System.Drawing.Size(133, 24)
        Me.ToolStripTextBox_version.Text = "    v.0.0.0.0"
        '
        'txtVersion
        '
        Me.txtVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVersion.Location = New System.Drawing.Point(1537, 757)
        Me.txtVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.Size = New System.Drawing.Size(123, 20)
        Me.txtVersion.TabIndex = 3
        Me.txtVersion.Text = "txtVersion"
        '
        'txtPortSelected
        '
        Me.txtPortSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPortSelected.Location = New System.Drawing.Point(1216, 753)
        Me.txtPortSelected.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtPortSelected.Name = "txtPortSelected"
        Me.txtPortSelected.Size = New System.Drawing.Size(217, 20)
        Me.txtPortSelected.TabIndex = 4
        Me.txtPortSelected.Text = "txtPortSelected"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.TableLayoutPanel45)
        Me.TabPage11.Location = New System.Drawing.Point(4, 25)
        Me.TabPage11.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage11.Size = New System.Drawing.Size(1394, 634)
        Me.TabPage11.TabIndex = 15
        Me.TabPage11.Text = "Pendrive"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel45
        '
        Me.TableLayoutPanel45.ColumnCount = 3
        Me.TableLayoutPanel45.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.973!))
        Me.TableLayoutPanel45.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 84.027!))
        Me.TableLayoutPanel45.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 221.0!))
        Me.TableLayoutPanel45.Controls.Add(Me.Label64, 0, 0)
        Me.TableLayoutPanel45.Controls.Add(Me.TextBox9, 1, 1)
        Me.TableLayoutPanel45.Controls.Add(Me.TableLayoutPanel46, 1, 0)
        Me.TableLayoutPanel45.Controls.Add(Me.pendrive_auto_button_get, 2, 0)
        Me.TableLayoutPanel45.Controls.Add(Me.Label66, 0, 2)
        Me.TableLayoutPanel45.Controls.Add(Me.pendrive_ranges_button_search, 2, 2)
        Me.TableLayoutPanel45.Controls.Add(Me.pendrive_ranges_path, 1, 2)
        Me.TableLayoutPanel45.Controls.Add(Me.pendrive_auto_button_set, 2, 1)
        Me.TableLayoutPanel45.Controls.Add(Me.pendrive_ranges_button_load, 2, 3)
        Me.TableLayoutPanel45.Controls.Add(Me.TextBox12, 1, 3)
        Me.TableLayoutPanel45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel45.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel45.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel45.Name = "TableLayoutPanel45"
        Me.TableLayoutPanel45.RowCount = 4
        Me.TableLayoutPanel45.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.TableLayoutPanel45.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 154.0!))
        Me.TableLayoutPanel45.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 47.0!))
        Me.TableLayoutPanel45.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 146.0!))
        Me.TableLayoutPanel45.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel45.Size = New System.Drawing.Size(1386, 626)
        Me.TableLayoutPanel45.TabIndex = 1
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(7, 6)
        Me.Label64.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(166, 17)
        Me.Label64.TabIndex = 16
        Me.Label64.Text = "Descarga automática:"
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox9.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.TextBox9.Location = New System.Drawing.Point(190, 48)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox9.Multiline = True
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(970, 146)
        Me.TextBox9.TabIndex = 19
        Me.TextBox9.Text = resources.GetString("TextBox9.Text")
        '
        'TableLayoutPanel46
        '
        Me.TableLayoutPanel46.ColumnCount = 2
        Me.TableLayoutPanel46.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.27807!))
        Me.TableLayoutPanel46.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.72192!))
        Me.TableLayoutPanel46.Controls.Add(Me.pendrive_auto_status, 0, 0)
        Me.TableLayoutPanel46.Controls.Add(Me.Label65, 1, 0)
        Me.TableLayoutPanel46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel46.Location = New System.Drawing.Point(190, 4)
        Me.TableLayoutPanel46.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel46.Name = "TableLayoutPanel46"
        Me.TableLayoutPanel46.RowCount = 1
        Me.TableLayoutPanel46.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel46.Size = New System.Drawing.Size(970, 36)
        Me.TableLayoutPanel46.TabIndex = 21
        '
        'pendrive_auto_status
        '
        Me.pendrive_auto_status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pendrive_auto_status.DropDownWidth = 300
        Me.pendrive_auto_status.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.pendrive_auto_status.FormattingEnabled = True
        Me.pendrive_auto_status.Items.AddRange(New Object() {"0  (Deshabilitar)", "1  (Habilitar)"})
        Me.pendrive_auto_status.Location = New System.Drawing.Point(4, 6)
        Me.pendrive_auto_status.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.pendrive_auto_status.Name = "pendrive_auto_status"
        Me.pendrive_auto_status.Size = New System.Drawing.Size(219, 22)
        Me.pendrive_auto_status.TabIndex = 17
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(290, 0)
        Me.Label65.Margin = New System.Windows.Forms.Padding(7, 0, 7, 6)
        Me.Label65.Name = "Label65"
        Me.Label65.Padding = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.Label65.Size = New System.Drawing.Size(38, 23)
        Me.Label65.TabIndex = 20
        Me.Label65.Text = "(F4)"
        '
        'pendrive_auto_button_get
        '
        Me.pendrive_auto_button_get.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pendrive_auto_button_get.Location = New System.Drawing.Point(1177, 2)
        Me.pendrive_auto_button_get.Margin = New System.Windows.Forms.Padding(13, 2, 13, 2)
        Me.pendrive_auto_button_get.Name = "pendrive_auto_button_get"
        Me.pendrive_auto_button_get.Size = New System.Drawing.Size(165, 37)
        Me.pendrive_auto_button_get.TabIndex = 22
        Me.pendrive_auto_button_get.Text = "&Obtener"
        Me.pendrive_auto_button_get.UseVisualStyleBackColor = True
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(7, 204)
        Me.Label66.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(157, 17)
        Me.Label66.TabIndex = 23
        Me.Label66.Text = "Configurar períodos:"
        '
        'pendrive_ranges_button_search
        '
        Me.pendrive_ranges_button_search.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pendrive_ranges_button_search.Location = New System.Drawing.Point(1177, 200)
        Me.pendrive_ranges_button_search.Margin = New System.Windows.Forms.Padding(13, 2, 13, 2)
        Me.pendrive_ranges_button_search.Name = "pendrive_ranges_button_search"
        Me.pendrive_ranges_button_search.Size = New System.Drawing.Size(165, 37)
        Me.pendrive_ranges_button_search.TabIndex = 24
        Me.pendrive_ranges_button_search.Text = "&Buscar ..."
        Me.pendrive_ranges_button_search.UseVisualStyleBackColor = True
        '
        'pendrive_ranges_path
        '
        Me.pendrive_ranges_path.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.pendrive_ranges_path.Location = New System.Drawing.Point(193, 204)
        Me.pendrive_ranges_path.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.pendrive_ranges_path.Name = "pendrive_ranges_path"
        Me.pendrive_ranges_path.Size = New System.Drawing.Size(964, 21)
        Me.pendrive_ranges_path.TabIndex = 25
        '
        'pendrive_auto_button_set
        '
        Me.pendrive_auto_button_set.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pendrive_auto_button_set.Location = New System.Drawing.Point(1177, 46)
        Me.pendrive_auto_button_set.Margin = New System.Windows.Forms.Padding(13, 2, 13, 2)
        Me.pendrive_auto_button_set.Name = "pendrive_auto_button_set"
        Me.pendrive_auto_button_set.Size = New System.Drawing.Size(165, 37)
        Me.pendrive_auto_button_set.TabIndex = 18
        Me.pendrive_auto_button_set.Text = "&Enviar"
        Me.pendrive_auto_button_set.UseVisualStyleBackColor = True
        '
        'pendrive_ranges_button_load
        '
        Me.pendrive_ranges_button_load.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pendrive_ranges_button_load.Location = New System.Drawing.Point(1177, 247)
        Me.pendrive_ranges_button_load.Margin = New System.Windows.Forms.Padding(13, 2, 13, 2)
        Me.pendrive_ranges_button_load.Name = "pendrive_ranges_button_load"
        Me.pendrive_ranges_button_load.Size = New System.Drawing.Size(165, 37)
        Me.pendrive_ranges_button_load.TabIndex = 26
        Me.pendrive_ranges_button_load.Text = "&Cargar"
        Me.pendrive_ranges_button_load.UseVisualStyleBackColor = True
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox12.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.TextBox12.Location = New System.Drawing.Point(190, 249)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox12.Multiline = True
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(970, 146)
        Me.TextBox12.TabIndex = 27
        Me.TextBox12.Text = resources.GetString("TextBox12.Text")
        '
        'TabPageDownload
        '
        Me.TabPageDownload.Controls.Add(Me.TableLayoutPanelDownload)
        Me.TabPageDownload.Location = New System.Drawing.Point(4, 25)
        Me.TabPageDownload.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPageDownload.Name = "TabPageDownload"
        Me.TabPageDownload.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPageDownload.Size = New System.Drawing.Size(1394, 634)
        Me.TabPageDownload.TabIndex = 13
        Me.TabPageDownload.Text = "Descargas"
        Me.TabPageDownload.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDownload
        '
        Me.TableLayoutPanelDownload.ColumnCount = 1
        Me.TableLayoutPanelDownload.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDownload.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanelDownload.Controls.Add(Me.TableLayoutPanel36, 0, 0)
        Me.TableLayoutPanelDownload.Controls.Add(Me.TableLayoutPanel43, 0, 1)
        Me.TableLayoutPanelDownload.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDownload.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanelDownload.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanelDownload.Name = "TableLayoutPanelDownload"
        Me.TableLayoutPanelDownload.RowCount = 2
        Me.TableLayoutPanelDownload.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.TableLayoutPanelDownload.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDownload.Size = New System.Drawing.Size(1386, 626)
        Me.TableLayoutPanelDownload.TabIndex = 0
        '
        'TableLayoutPanel36
        '
        Me.TableLayoutPanel36.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel36.ColumnCount = 3
        Me.TableLayoutPanel36.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 193.0!))
        Me.TableLayoutPanel36.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel36.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 47.0!))
        Me.TableLayoutPanel36.Controls.Add(Me.Label46, 0, 0)
        Me.TableLayoutPanel36.Controls.Add(Me.download_browse_file, 2, 0)
        Me.TableLayoutPanel36.Controls.Add(Me.download_directory, 1, 0)
        Me.TableLayoutPanel36.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel36.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel36.Name = "TableLayoutPanel36"
        Me.TableLayoutPanel36.RowCount = 1
        Me.TableLayoutPanel36.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel36.Size = New System.Drawing.Size(1378, 28)
        Me.TableLayoutPanel36.TabIndex = 12
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label46.Location = New System.Drawing.Point(0, 4)
        Me.Label46.Margin = New System.Windows.Forms.Padding(0, 4, 4, 4)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(179, 17)
        Me.Label46.TabIndex = 11
        Me.Label46.Text = "Directorio de descarga:"
        '
        'download_browse_file
        '
        Me.download_browse_file.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.download_browse_file.Location = New System.Drawing.Point(1332, 1)
        Me.download_browse_file.Margin = New System.Windows.Forms.Padding(1)
        Me.download_browse_file.Name = "download_browse_file"
        Me.download_browse_file.Size = New System.Drawing.Size(41, 26)
        Me.download_browse_file.TabIndex = 0
        Me.download_browse_file.Text = "&..."
        Me.download_browse_file.UseVisualStyleBackColor = True
        '
        'download_directory
        '
        Me.download_directory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.download_directory.Font = New System.Drawing.Font("Lucida Console", 8.25!)
        Me.download_directory.Location = New System.Drawing.Point(197, 4)
        Me.download_directory.Margin = New System.Windows.Forms.Padding(4)
        Me.download_directory.Name = "download_directory"
        Me.download_directory.ReadOnly = True
        Me.download_directory.Size = New System.Drawing.Size(1130, 21)
        Me.download_directory.TabIndex = 8
        '
        'TableLayoutPanel43
        '
        Me.TableLayoutPanel43.ColumnCount = 3
        Me.TableLayoutPanel43.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel43.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 47.0!))
        Me.TableLayoutPanel43.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 301.0!))
        Me.TableLayoutPanel43.Controls.Add(Me.TableLayoutPanel44, 2, 0)
        Me.TableLayoutPanel43.Controls.Add(Me.TableLayoutPanel35, 0, 0)
        Me.TableLayoutPanel43.Controls.Add(Me.TableLayoutPanel33, 1, 0)
        Me.TableLayoutPanel43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel43.Location = New System.Drawing.Point(4, 41)
        Me.TableLayoutPanel43.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel43.Name = "TableLayoutPanel43"
        Me.TableLayoutPanel43.RowCount = 1
        Me.TableLayoutPanel43.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel43.Size = New System.Drawing.Size(1378, 581)
        Me.TableLayoutPanel43.TabIndex = 13
        '
        'TableLayoutPanel44
        '
        Me.TableLayoutPanel44.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel44.ColumnCount = 1
        Me.TableLayoutPanel44.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel44.Controls.Add(Me.Panel9, 0, 1)
        Me.TableLayoutPanel44.Controls.Add(Me.download_tab_control, 0, 0)
        Me.TableLayoutPanel44.Location = New System.Drawing.Point(1081, 4)
        Me.TableLayoutPanel44.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel44.Name = "TableLayoutPanel44"
        Me.TableLayoutPanel44.RowCount = 2
        Me.TableLayoutPanel44.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel44.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 229.0!))
        Me.TableLayoutPanel44.Size = New System.Drawing.Size(293, 573)
        Me.TableLayoutPanel44.TabIndex = 0
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.FlowLayoutPanel19)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 344)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(293, 229)
        Me.Panel9.TabIndex = 1
        '
        'FlowLayoutPanel19
        '
        Me.FlowLayoutPanel19.Controls.Add(Me.download_btn_info)
        Me.FlowLayoutPanel19.Controls.Add(Me.download_btn_download_week_pending)
        Me.FlowLayoutPanel19.Controls.Add(Me.download_btn_week_pending)
        Me.FlowLayoutPanel19.Controls.Add(Me.download_btn_download_confirmation)
        Me.FlowLayoutPanel19.Controls.Add(Me.download_btn_download)
        Me.FlowLayoutPanel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel19.FlowDirection = System.Windows.Forms.FlowDirection.BottomUp
        Me.FlowLayoutPanel19.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel19.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel19.Name = "FlowLayoutPanel19"
        Me.FlowLayoutPanel19.Size = New System.Drawing.Size(293, 229)
        Me.FlowLayoutPanel19.TabIndex = 2
        '
        'download_btn_info
        '
        Me.download_btn_info.Location = New System.Drawing.Point(0, 186)
        Me.download_btn_info.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.download_btn_info.Name = "download_btn_info"
        Me.download_btn_info.Size = New System.Drawing.Size(293, 41)
        Me.download_btn_info.TabIndex = 4
        Me.download_btn_info.Text = "&Información mem. transacciones"
        Me.download_btn_info.UseVisualStyleBackColor = True
        '
        'download_btn_download_week_pending
        '
        Me.download_btn_download_week_pending.Location = New System.Drawing.Point(0, 141)
        Me.download_btn_download_week_pending.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.download_btn_download_week_pending.Name = "download_btn_download_week_pending"
        Me.download_btn_download_week_pending.Size = New System.Drawing.Size(293, 41)
        Me.download_btn_download_week_pending.TabIndex = 2
        Me.download_btn_download_week_pending.Text = "Descargar período &pendiente"
        Me.download_btn_download_week_pending.UseVisualStyleBackColor = True
        '
        'download_btn_week_pending
        '
        Me.download_btn_week_pending.Location = New System.Drawing.Point(0, 96)
        Me.download_btn_week_pending.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.download_btn_week_pending.Name = "download_btn_week_pending"
        Me.download_btn_week_pending.Size = New System.Drawing.Size(293, 41)
        Me.download_btn_week_pending.TabIndex = 1
        Me.download_btn_week_pending.Text = "Consultar fecha de j&ornada pendiente"
        Me.download_btn_week_pending.UseVisualStyleBackColor = True
        '
        'download_btn_download_confirmation
        '
        Me.download_btn_download_confirmation.Enabled = False
        Me.download_btn_download_confirmation.Location = New System.Drawing.Point(0, 51)
        Me.download_btn_download_confirmation.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.download_btn_download_confirmation.Name = "download_btn_download_confirmation"
        Me.download_btn_download_confirmation.Size = New System.Drawing.Size(293, 41)
        Me.download_btn_download_confirmation.TabIndex = 0
        Me.download_btn_download_confirmation.Text = "Confir&mar descarga hasta"
        Me.download_btn_download_confirmation.UseVisualStyleBackColor = True
        '
        'download_btn_download
        '
        Me.download_btn_download.Location = New System.Drawing.Point(0, 6)
        Me.download_btn_download.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.download_btn_download.Name = "download_btn_download"
        Me.download_btn_download.Size = New System.Drawing.Size(293, 41)
        Me.download_btn_download.TabIndex = 3
        Me.download_btn_download.Text = "&Descargar"
        Me.download_btn_download.UseVisualStyleBackColor = True
        '
        'download_tab_control
        '
        Me.download_tab_control.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.download_tab_control.Controls.Add(Me.TabPage13)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()

    End Sub

End Class
