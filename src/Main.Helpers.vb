' Helpers for the main form that show a fiscal printer command's progress and result, handle menu
' clicks and shortcut keys, and create the program's folders and its copy of the communication
' log. EnviarComandoActualizarGUIStart runs before a command: it locks TabControl1 and sets a
' marquee progress bar. EnviarComandoActualizarGUIEnd runs afterwards: it unlocks the tabs and
' shows the outcome read from FiscalPrinter. The folder methods share paths, so
' create_satf_my_documents_directory must run before the download and logo methods and before
' either log method, because those all combine paths with SatfMyDocumentsDirectory.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "METODOS U OBJETOS EXTRAS PARA EJECUTAR"

    ''' <summary>
    ''' Marks txtPreStatus as failed in red 14pt text; EnviarComandoActualizarGUIEnd calls this when
    ''' a command does not succeed.
    ''' </summary>
    Sub PreStatusError(Optional ByVal msg As String = "¡Error!")
        txtPreStatus.Font = New Font("Tahoma", 14, FontStyle.Regular)
        txtPreStatus.Text = msg
        txtPreStatus.ForeColor = Color.Red
    End Sub

    Public Sub EnviarComandoActualizarGUIMessageBox()
        ' The Centered_MessageBox is created before the box is shown and disposed as soon as
        ' MessageBox.Show returns.
        Using New Centered_MessageBox(Me)
            MessageBox.Show(FiscalPrinter.GetMessageToShowBody(), FiscalPrinter.GetMessageToShowTitle())
        End Using
    End Sub

    Public Sub EnviarComandoActualizarGUIStart()
        txtPreStatus.Text = ""
        txtStatus.Text = FiscalPrinter.GetEnviarComandoMsg()
        txtStatus.Font = New Font("Tahoma", 8.25, FontStyle.Regular)
        txtStatus.ForeColor = Color.Black
        progressSendCommand.Style = ProgressBarStyle.Marquee
        TabControl1.Enabled = False

        ' Repaints at once, so the cleared status and the locked tabs appear even if the caller
        ' keeps the UI thread busy next.
        Refresh()
    End Sub

    Public Sub EnviarComandoActualizarGUIEnd()
        txtPreStatus.Text = ""
        txtStatus.Text = FiscalPrinter.GetEnviarComandoMsg()
        ' On success the status keeps the small black style set at the start; on failure it
        ' becomes red 14pt, and txtPreStatus shows "¡Error!".
        If FiscalPrinter.GetEnviarComandoMsgSuccess() Then
            txtStatus.Font = New Font("Tahoma", 8.25, FontStyle.Regular)
            txtStatus.ForeColor = Color.Black
        Else
            txtStatus.Font = New Font("Tahoma", 14, FontStyle.Regular)
            txtStatus.ForeColor = Color.Red
            PreStatusError("¡Error!")
        End If

        ' This may refresh the printer status when no port is available or the library reports a
        ' low-level error.
        IsNotCommPortAvailableShowMessage()

        progressSendCommand.Style = ProgressBarStyle.Continuous
        TabControl1.Enabled = True
    End Sub

    Public Sub DLLNotFound()
        Using New Centered_MessageBox(Me)
            MessageBox.Show("¡Error! " & _
                            vbLf & "             DLL 'EpsonFiscalInterface.dll' no encontrada.", _
                            "SATF TM-T900FA")
        End Using
    End Sub

    Public Sub DLLOnCommunication()
        ' Hides the normal status layout and fills the space with the not-connected panel, which
        ' shows the in-progress text.
        txtErrorWithoutConection.Text = StringCommunicationOnProgress
        TableLayoutPanel2.Dock = DockStyle.Fill
        TableLayoutPanel2.Visible = False
        TableLayoutPanel_Status_NotConnection.Visible = True
        TableLayoutPanel_Status_NotConnection.Dock = DockStyle.Fill
    End Sub

    ''' <summary>
    ''' Same lock as EnviarComandoActualizarGUIStart but without status text; pair it with
    ''' EnableButtonsAfterCommand.
    ''' </summary>
    Private Sub DisableButtonsOnCommand()
        progressSendCommand.Style = ProgressBarStyle.Marquee
        TabControl1.Enabled = False
    End Sub

    Private Sub EnableButtonsAfterCommand()
        progressSendCommand.Style = ProgressBarStyle.Continuous
        TabControl1.Enabled = True
    End Sub

    Private Sub AcercaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AcercaToolStripMenuItem.Click
        ' The library version is stored in MainGlobalVariables before the About dialog is shown.
        MainGlobalVariables.DLLversion = FiscalPrinter.ObtenerVersionDLL()
        dlgAbout.ShowDialog()
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub VerRegistroDeComunicaciónLOGToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerRegistroDeComunicaciónLOGToolStripMenuItem.Click
        ' The path only resolves once SatfMyDocumentsDirectory has been set.
        Dim log As String = IO.Path.Combine(SatfMyDocumentsDirectory, CommunicationLogFile)
        Try
            ' The system opens the text file with its own program for text files; under Mono that
            ' is the desktop's opener.
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                ' The path is quoted so spaces survive, and xdg-open is started directly instead
                ' of through a shell.
                Process.Start(New ProcessStartInfo("xdg-open", """" & log & """") With {.UseShellExecute = False})
            Else
                ' Given a bare file path, Process.Start uses the shell to open the file with its
                ' associated program.
                Process.Start(log)
            End If
        Catch ex As Exception
            Using New Centered_MessageBox(Me)
                MessageBox.Show(ex.Message, "Registro de comunicación")
            End Using
        End Try
    End Sub

    Private Sub ConfigAfipCommunication_Click(sender As Object, e As EventArgs) Handles ConfigAfipCommunication.Click
        TabControl1.SelectedTab = TabPage12
    End Sub

    ''' <summary>
    ''' The Principal tab is titled with its Ctrl+P shortcut while another tab is shown.
    ''' </summary>
    Private Sub TabControl1_Selected(sender As Object, e As TabControlEventArgs) Handles TabControl1.Selected
        ' TabPageMainActive and TabPagePrevious are updated on every tab change, before the title
        ' is swapped.
        TabPageMainActive = e.TabPage Is TabPage1
        TabPage1.Text = If(TabPageMainActive, PrincipalTabName, PrincipalTabCtrlName)
        TabPagePrevious = e.TabPage
    End Sub

    ''' <summary>
    ''' Ctrl+P brings back the Principal tab; F5 to F8 select the pages whose titles name them.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        ' keyData carries modifiers, so Ctrl+P matches only that exact combination, not
        ' Ctrl+Shift+P.
        Select Case keyData
            Case Keys.Control Or Keys.P
                TabControl1.SelectedTab = TabPage1
            Case Keys.F5
                TabControl_SAF_SBF.SelectedTab = TabPage_SAF_SBF_encrypted
            Case Keys.F6
                TabControl_SAF_SBF.SelectedTab = TabPage_SAF_SBF_uncrypted
            Case Keys.F7
                TabControl_CAF.SelectedTab = TabPage_CAF_encrypted
            Case Keys.F8
                TabControl_CAF.SelectedTab = TabPage_CAF_uncrypted
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        ' Returning True marks the key as handled, so it is not passed on to the focused control.
        Return True
    End Function

    Private Sub ConfigFPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfigFPToolStripMenuItem.Click, btnConfig.Click
        ' The flag is reset first, so only an autodetect done during this showing of the dialog
        ' counts.
        Config.UsedAutodetectCommPort = False
        If Config.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'Chequeo de los estados para presentacion grafica
            RefreshFPStatus(False, False, False, False)
        End If

        ' If the dialog returned OK and also used autodetect, the status is refreshed twice.
        If Config.UsedAutodetectCommPort Then
            RefreshFPStatus(False, False, False, False)
        End If

        ' This runs whether or not the dialog was confirmed.
        CallBack_FinishProcessOfMainVerticalMenu()

    End Sub

    Private Sub CommPortShow()
        txtPortSelected.Text = "Puerto: " & FiscalPrinter.CommPortAvailableDescription
    End Sub

    Private Sub IsNotCommPortAvailableShowMessage()
        ' Either a missing port or a low-level library error leads to a single status refresh.
        Dim CanShowMessage As Boolean = False


        If Not FiscalPrinter.CommPortAvailable Then
            CanShowMessage = True
        End If

        If IsDLLlowLevelCommunicationError() Then
            CanShowMessage = True
        End If

        If CanShowMessage Then
            RefreshFPStatus(False, False, False, False)
        End If

    End Sub

    ''' <summary>
    ''' The printer library writes its communication log into the folder the program started in.
    ''' </summary>
    Private Const CommunicationLogLibraryFile As String = "EpsonFiscalInterface.log"
    ''' <summary>
    ''' This is the copy kept in the SATF documents folder, which the log menu item opens.
    ''' </summary>
    Private Const CommunicationLogFile As String = "registro_comunicacion.txt"

    Private Sub delete_satf_desktop_shortcut_old_versions()
        Try
            Dim desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            Dim current As String = My.Application.Info.Version.ToString()
            ' Any exception, such as a locked shortcut, ends the loop, so the remaining shortcuts
            ' are left in place.
            For Each shortcut As String In IO.Directory.GetFiles(desktop, "SATF*.lnk")
                If Not IO.Path.GetFileName(shortcut).Contains(current) Then IO.File.Delete(shortcut)
            Next
        Catch
        End Try
    End Sub

    Private Sub create_satf_desktop_folder()
        Try
            ' CreateDirectory does nothing if the folder already exists.
            IO.Directory.CreateDirectory(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "SATF"))
        Catch
        End Try
    End Sub

    Private Sub create_satf_my_documents_directory()
        ' This sets the shared base path that the other folder and log methods depend on.
        SatfMyDocumentsDirectory = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "SATF")
        IO.Directory.CreateDirectory(SatfMyDocumentsDirectory)
    End Sub

    Private Sub create_satf_download_directory()
        SatfMyDocumentsDirectoryDownload = IO.Path.Combine(SatfMyDocumentsDirectory, "Descargas")
        IO.Directory.CreateDirectory(SatfMyDocumentsDirectoryDownload)
        ' The download path is also shown to the user in download_directory.
        download_directory.Text = SatfMyDocumentsDirectoryDownload
    End Sub

    Private Sub create_satf_logo_directory()
        SatfMyDocumentsDirectoryLogos = IO.Path.Combine(SatfMyDocumentsDirectory, "Logos")
        IO.Directory.CreateDirectory(SatfMyDocumentsDirectoryLogos)
    End Sub

    ''' <summary>
    ''' Copies the log the library kept since logging was last activated into the SATF documents
    ''' folder and hands its text back in log.
    ''' </summary>
    Private Sub _create_communication_log(ByRef log As String)
        Dim library_log As String = IO.Path.Combine(FiscalPrinter.AppDirectory, CommunicationLogLibraryFile)
        ' Without a library log, log keeps whatever value the caller passed in and no copy is
        ' written.
        If Not IO.File.Exists(library_log) Then Exit Sub
        ' The library log is read with the system's default encoding; WriteAllText without an
        ' encoding writes the copy as UTF-8.
        log = IO.File.ReadAllText(library_log, System.Text.Encoding.Default)
        IO.File.WriteAllText(IO.Path.Combine(SatfMyDocumentsDirectory, CommunicationLogFile), log)
    End Sub

#End Region

End Class
