' Declares the controls and private state of the Main form. There are command buttons, status
' panels, rich text boxes, a tab control and label pairs that show printer and fiscal status. The
' state fields cover a download thread and its inputs, a shortcut-key thread with a timer flag,
' and the previously selected tab page. The user32 imports find a window by class or title and
' bring it to the foreground. Each WithEvents field lets methods with a Handles clause on it
' receive its events, so renaming one means updating those clauses too.
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Standard designer container where the form keeps non-visual components, such as tooltips or
    ''' timers, so they are disposed along with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    '----------------------------------------
    '----------------------------------------
    '----------------------------------------
    '----------------------------------------
    '----------------------------------------
    '----------------------------------------
    '----------------------------------------
    '----------------------------------------
    '----------------------------------------
    '----------------------------------------
    '----------------------------------------
    '----------------------------------------
    Friend WithEvents btnX As System.Windows.Forms.Button
    ''' <summary>
    ''' Command buttons declared WithEvents; each click reaches a method only through a Handles
    ''' clause naming the field.
    ''' </summary>
    Friend WithEvents btnJournalStatus As System.Windows.Forms.Button
    Friend WithEvents btnZ As System.Windows.Forms.Button
    Friend WithEvents btnAudit As System.Windows.Forms.Button
    Friend WithEvents btnSetDateTime As System.Windows.Forms.Button
    Friend WithEvents btnCancelEverything As System.Windows.Forms.Button
    Friend WithEvents btnConfig As System.Windows.Forms.Button
    '----------------------------------------
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    ''' <summary>
    ''' These layouts group the error text shown when there is no connection and the status area
    ''' with its two rich text boxes.
    ''' </summary>
    Friend WithEvents TableLayoutPanel_Status_NotConnection As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtErrorWithoutConection As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RichTextBoxMainTwo As System.Windows.Forms.RichTextBox
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    ''' <summary>
    ''' The fields run in lbl/LabelN pairs inside the flow panels, one pair for each status item
    ''' (fiscal state, mode, certificates, journal, paper sensors and so on).
    ''' </summary>
    Friend WithEvents lblFiscalSts As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblModo As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblCertificates As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblTechMode As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblFMM As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblEJ As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblJournalSts As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblSubstate As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblDocInProgress As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblPrinterSts As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblPrtOffline As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblPrtError As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblCoverOpen As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblRcptPaper As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblCashDrawer As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblPrtStation As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblWaitStatus As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblSlipPaper As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblValidPaper As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblJrnlPaper As System.Windows.Forms.Label
    ''' <summary>
    ''' Each rich text box is a separate control; text written to one does not appear in the others.
    ''' </summary>
    Friend WithEvents RichTextBoxMainOne As System.Windows.Forms.RichTextBox
    Friend WithEvents Info1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Info2 As System.Windows.Forms.RichTextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TableLayoutPanel49 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel50 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Info7 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TableLayoutPanel51 As System.Windows.Forms.TableLayoutPanel

    ' Propiedades privadas de módulos parciales
#Region "Miembros privados de distintos módulos"

    ''' <summary>
    ''' These tooltip fields belong to other partial parts of the class, so they are grouped apart
    ''' from the fields the designer manages.
    ''' </summary>
    Private download_file_list_toolTip As ToolTip

    '-----------------------

    Private ctrl_p_main_tab_toolTip As ToolTip
#End Region

#Region "Miembros privados"
    ''' <summary>
    ''' The download inputs are plain fields, so they are shared state between the UI thread and the
    ''' download thread. The ListBox and ToolStripStatusLabel are WinForms controls, which should
    ''' only be touched on the thread that created them, for example through Invoke.
    ''' </summary>
    Private DownloadThread As Thread
    Private DownloadThreadParameterFileName As String
    Private DownloadThreadParameterListObjToEnable As ListBox
    Private DownloadThreadParameterStatus As ToolStripStatusLabel
    ''' <summary>
    ''' This second thread and its Boolean flag are ordinary fields with no locking, so any thread
    ''' that reads or writes them sees the same unsynchronised values.
    ''' </summary>
    Private ShortCut_Key_Ctrl_Active_Thread As Thread
    Private ShortCut_Key_Ctrl_Active_Timer As Boolean
    ''' <summary>
    ''' Remembers the tab page that was selected before, so code can compare against it or return to
    ''' it.
    ''' </summary>
    Private TabPagePrevious As TabPage

    'VARIABLES VOUCHER

    'WEB BROWSER

    Private Declare Function DeleteUrlCacheEntry Lib "wininet" Alias "DeleteUrlCacheEntryA" (ByVal lpszUrlName As String) As Long
    ''' <summary>
    ''' FindWindowA takes ANSI strings and returns IntPtr.Zero when no window matches the class or
    ''' title; Nothing for either argument acts as a wildcard.
    ''' </summary>
    Private Declare Function ethernet_ip_web_browser_FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    ''' <summary>
    ''' This is the Unicode FindWindowW entry, declared with Unicode marshalling so titles outside
    ''' the ANSI code page still match.
    ''' </summary>
    Private Declare Unicode Function ethernet_ip_web_browser_FindWindow2 Lib "user32" Alias "FindWindowW" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    ''' <summary>
    ''' SetForegroundWindow returns nonzero on success. Windows may refuse the request, for example
    ''' when the calling process is not the foreground one, and then it returns zero.
    ''' </summary>
    Private Declare Function ethernet_ip_web_browser_SetForegroundWindow Lib "user32" Alias "SetForegroundWindow" (ByVal hWnd As IntPtr) As Integer
#End Region

End Class
