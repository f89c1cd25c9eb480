' Form-level state shared by the rest of the Main form: status messages, tab captions, run flags,
' directory and serial strings that start empty, and last-visited browser data. The constructor
' builds the designer controls, and Dispose releases them.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Dim IsInstallation As Boolean = False
    Dim StringCommunicationOnProgress As String = "¡Comunicando...!"
    Dim StringErrorWithoutConection As String = "¡Error!,  Sin conexión."
    Dim AlmacenarLogoFiscalNombre As String = "logo_chico_horizontal_completo.png"
    Dim PrincipalTabName As String = "Principal"
    ''' <summary>
    ''' Instance field initializers run in declaration order, so PrincipalTabName is already set
    ''' here, giving "Principal (Ctrl + P)".
    ''' </summary>
    Dim PrincipalTabCtrlName As String = PrincipalTabName & " (Ctrl + P)"
    Dim CancelLargeProcess As Boolean = False
    Dim SatfMyDocumentsDirectory As String = ""
    Dim SatfMyDocumentsDirectoryLogos As String = ""
    Dim SatfMyDocumentsDirectoryDownload As String = ""
    Dim ShortCut_Key_Ctrl_MiliSeconds As Integer = 3000 'es cada tres segundos
    Dim ShortCut_Key_Ctrl_Active As Boolean = False
    Dim TabPageMainActive As Boolean = False
    Dim MachineSerialNumber As String = ""
    Dim DirectoryVoucherReprint As String = ""
    Dim ethernet_ip_web_browser_last_url As String = "about:blank"
    Dim ethernet_ip_web_browser_securityAlertEvent_1 As Object = False
    Dim ethernet_ip_web_browser_securityAlertEvent_2 As Object = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit dispose, never from the
            ' finalizer path, and only if the designer created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally so base cleanup still runs if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
