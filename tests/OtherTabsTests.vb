Imports System.Text.RegularExpressions

''' <summary>
''' Reimpresión, Comunicación, Descargas and Pendrive, against the printer stand-in.
''' </summary>
Public Class ReprintTests

    ''' <summary>
    ''' Picks the reprint page; it is passed to Ui.Click as the first argument with the button, in
    ''' place of the inline page lambdas used elsewhere.
    ''' </summary>
    Private Shared Function Reimpresion(w As SATF.Main) As TabPage
        Return w.TabPage8
    End Function

    ''' <summary>
    ''' Prints one ticket from Principal and reads its eight-digit number from the TIQUE header in
    ''' the paper printed since the mark. A header ending 0001-00000042 gives 42. The printed text
    ''' is returned too, so a reprint can be compared with it.
    ''' </summary>
    Private Shared Function LastTicket() As (Number As Integer, Text As String)
        Dim mark As Integer = Ui.PaperText().Length
        Ui.Click(Function(w) w.TabPage1, Function(w) w.btnTicket)
        Dim printed As String = Ui.PaperSince(mark)
        ' If no header matches, the group value is empty and CInt throws, failing the calling
        ' test.
        Return (CInt(Regex.Match(printed, "TIQUE  Nro 0001-(\d{8})").Groups(1).Value), printed)
    End Function

    ''' <summary>
    ''' Writes the voucher type and number boxes directly, with the Tique type, so the number refers
    ''' to the series LastTicket reads.
    ''' </summary>
    Private Shared Sub Choose(number As Integer)
        Ui.Run(Sub(w)
                   w.voucherType.Text = "083 - Tique"
                   w.voucherNumber.Text = number.ToString()
               End Sub)
    End Sub

    <Fact>
    Public Sub NumberButtonsCountUpAndNotBelowOne()
        ' From 2, one press up gives 3. Four presses down go 3, 2, 1, 1, 1, so ending at 1 shows
        ' the count stops at one.
        Choose(2)
        Ui.Click(AddressOf Reimpresion, Function(w) w.voucher_number_more)
        Assert.Equal("3", Ui.Run(Function(w) w.voucherNumber.Text))
        For i As Integer = 1 To 4
            Ui.Click(AddressOf Reimpresion, Function(w) w.voucher_number_less)
        Next
        Assert.Equal("1", Ui.Run(Function(w) w.voucherNumber.Text))
    End Sub

    <Fact>
    Public Sub DescargarShowsTheStoredCopyAndImprimirPrintsIt()
        ' A fresh ticket gives a stored copy whose number and content are known.
        Dim ticket = LastTicket()
        Choose(ticket.Number)
        Ui.Click(AddressOf Reimpresion, Function(w) w.voucherBtnDownload)
        ' The box holds CRLF line breaks, while the paper text is compared with LF, hence the
        ' Replace.
        Assert.Equal(ticket.Text, Ui.Run(Function(w) w.voucherDescription.Text).Replace(vbCrLf, vbLf))
        Dim mark As Integer = Ui.PaperText().Length
        Ui.Click(AddressOf Reimpresion, Function(w) w.voucherBtnPrint)
        ' The reprint is the stored text with a single REIMPRESION banner line in front.
        Assert.Equal("*** REIMPRESION ***" & vbLf & ticket.Text, Ui.PaperSince(mark))
        Dim file As String = IO.Path.GetTempFileName()
        ' The temp file chosen here is where the saved description is expected to land; the last
        ' assertion reads it back.
        Ui.ChooseFile(file)
        Ui.Click(AddressOf Reimpresion, Function(w) w.voucherBtnDescriptionSave)
        ' The file is compared with the box text as shown, CRLF included.
        Assert.Equal(Ui.Run(Function(w) w.voucherDescription.Text), IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub NumberNeverIssuedIsRefusedWithAnEmptyDescription()
        ' Fifty past the last ticket printed is a number not yet issued in this run.
        Choose(LastTicket().Number + 50)
        ' Cleared so the refusal checked below can only come from this download.
        Ui.StatusHistory.Clear()
        Ui.Click(AddressOf Reimpresion, Function(w) w.voucherBtnDownload)
        Assert.Contains(Ui.StatusHistory, Function(s) s.Contains("Documento solicitado no existente"))
        ' A refused download leaves the description box empty.
        Assert.Equal("", Ui.Run(Function(w) w.voucherDescription.Text))
    End Sub
End Class

Public Class CommunicationTests

    ''' <summary>
    ''' Picks the communication page for Ui.Click.
    ''' </summary>
    Private Shared Function Comunicacion(w As SATF.Main) As TabPage
        Return w.TabPage12
    End Function

    <Fact>
    Public Sub NetworkSettingsSentComeBack()
        ' Loopback addresses with DHCP on, each set to a distinct value so every field can be
        ' checked after the round trip.
        Ui.Run(Sub(w)
                   w.ethernet_ip.Text = "127.0.0.2"
                   w.ethernet_mask.Text = "255.255.0.0"
                   w.ethernet_gateway.Text = "127.0.0.1"
                   w.ethernet_DHCP.Checked = True
               End Sub)
        Ui.Click(AddressOf Comunicacion, Function(w) w.ethernet_send_config)
        ' The fields are cleared and DHCP unchecked, so the assertions pass only if reading the
        ' configuration fills them again.
        Ui.Run(Sub(w)
                   w.ethernet_ip.Clear()
                   w.ethernet_mask.Clear()
                   w.ethernet_gateway.Clear()
                   w.ethernet_DHCP.Checked = False
               End Sub)
        Ui.Click(AddressOf Comunicacion, Function(w) w.ethernet_get_config)
        Assert.Equal("127.0.0.2", Ui.Run(Function(w) w.ethernet_ip.Text))
        Assert.Equal("255.255.0.0", Ui.Run(Function(w) w.ethernet_mask.Text))
        Assert.Equal("127.0.0.1", Ui.Run(Function(w) w.ethernet_gateway.Text))
        Assert.True(Ui.Run(Function(w) w.ethernet_DHCP.Checked))
    End Sub

    <Fact>
    Public Sub InvalidAddressIsRefused()
        ' 300 exceeds the 0 to 255 range of an IPv4 octet, so the address is refused before
        ' anything is sent.
        Ui.Run(Sub(w) w.ethernet_ip.Text = "127.0.0.300")
        Ui.StatusHistory.Clear()
        Ui.Click(AddressOf Comunicacion, Function(w) w.ethernet_send_config)
        Assert.Contains(Ui.StatusHistory, Function(s) s.Contains("Dirección IP inválida"))
    End Sub

    <Fact>
    Public Sub VerificarConexionOpensThePrintersPage()
        Ui.Run(Sub(w)
                   w.ethernet_ip.Text = "127.0.0.1:9"
                   w.manager_web_url.Text = "about:blank"
               End Sub)
        Ui.Click(AddressOf Comunicacion, Function(w) w.ethernet_check_conexion)
        Assert.Equal("http://127.0.0.1:9", Ui.Run(Function(w) w.ethernet_url.Text))
        ' Navigation is stopped before the web manager handler runs.
        Ui.Click(AddressOf Comunicacion, Function(w) w.ethernet_navigation_stop)
        ' Main_Load hides the web manager's row.
        Ui.Handler("manager_web_check_Click")
        ' The web manager handler puts manager_web_url into the same URL box, replacing the
        ' printer address.
        Assert.Equal("about:blank", Ui.Run(Function(w) w.ethernet_url.Text))
    End Sub

    <Fact>
    Public Sub UsbProductIdIsSent()
        ' Only the status line naming code 000F shows that the chosen index was sent.
        Ui.Run(Sub(w) w.ComboBoxPIDusb.SelectedIndex = 1)
        Ui.StatusHistory.Clear()
        Ui.Click(AddressOf Comunicacion, Function(w) w.PIDusb_send_config)
        Assert.Contains("Comando exitoso: 000F", Ui.StatusHistory)
    End Sub
End Class

Public Class DownloadTests

    ''' <summary>
    ''' Picks the downloads page for Ui.Click.
    ''' </summary>
    Private Shared Function Descargas(w As SATF.Main) As TabPage
        Return w.TabPageDownload
    End Function

    ''' <summary>
    ''' Makes a new, empty folder with a GUID in its name and points the download directory at it,
    ''' so later file counts see only this test's output.
    ''' </summary>
    Private Shared Function NewFolder() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "satf-descargas-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Ui.Run(Sub(w) w.download_directory.Text = folder)
        Return folder
    End Function

    ''' <summary>Closes a fiscal day with one ticket in it; returns the Z number and the ticket's.</summary>
    Private Shared Function ClosedDay() As (Z As Integer, Ticket As String)
        ' Each call adds one ticket and one Z closure, so the Z it returns holds just that ticket.
        ' The Z number is parsed as an integer. The ticket is kept in its printed form, for
        ' example 0001-00000042, so it can be searched for in the downloaded text.
        Dim mark As Integer = Ui.PaperText().Length
        Ui.Click(Function(w) w.TabPage1, Function(w) w.btnTicket)
        Ui.Click(Function(w) w.TabPage1, Function(w) w.btnZ)
        Dim printed As String = Ui.PaperSince(mark)
        Return (CInt(Regex.Match(printed, "CIERRE Z Nro (\d+)").Groups(1).Value), Regex.Match(printed, "TIQUE  Nro (\S+)").Groups(1).Value)
    End Function

    ''' <summary>
    ''' Selects download by Z range, writes both bounds as plain integers and presses Descargar.
    ''' </summary>
    Private Shared Sub DownloadByZ(from As Integer, [to] As Integer)
        Ui.Run(Sub(w)
                   w.download_by_z.Checked = True
                   w.download_z_ini.Text = from.ToString()
                   w.download_z_end.Text = [to].ToString()
               End Sub)
        Ui.Click(AddressOf Descargas, Function(w) w.download_btn_download)
    End Sub

    <Fact>
    Public Sub DownloadByZWritesThatRangeOnlyAndOffersItsConfirmation()
        ' Three closed days; the third lies past the requested end and shows that the upper bound
        ' is kept.
        Dim first = ClosedDay()
        Dim second = ClosedDay()
        ClosedDay()
        Dim folder As String = NewFolder()
        DownloadByZ(first.Z, second.Z)
        Dim files As String() = IO.Directory.GetFiles(folder)
        ' The range gives two files, one ending in _CTD.txt that holds the documents; Single
        ' throws if there is not exactly one.
        Assert.Equal(2, files.Length)
        Dim documents As String = IO.File.ReadAllText(files.Single(Function(f) f.EndsWith("_CTD.txt")))
        ' Z numbers appear zero-padded to four digits, so Z 7 is written 0007.
        Assert.Contains("Cierre Z " & first.Z.ToString("0000"), documents)
        Assert.Contains("Cierre Z " & second.Z.ToString("0000"), documents)
        ' The third day's Z, one past the end of the range, must be absent.
        Assert.DoesNotContain("Cierre Z " & (second.Z + 1).ToString("0000"), documents)
        Assert.Contains(first.Ticket, documents)
        Assert.Contains(second.Ticket, documents)
        ' After a download the confirmation button is enabled and its box holds the last Z
        ' downloaded, padded to four digits.
        Assert.True(Ui.Run(Function(w) w.download_btn_download_confirmation.Enabled))
        Assert.Equal(second.Z.ToString("0000"), Ui.Run(Function(w) w.donwload_confirmation.Text))

        ' Confirming up to the Z that was downloaded is accepted.
        Ui.Run(Sub(w) w.download_by_confirmation.Checked = True)
        Ui.StatusHistory.Clear()
        Ui.Click(AddressOf Descargas, Function(w) w.download_btn_download_confirmation)
        Assert.Contains("Comando exitoso: ConfimarDescarga()", Ui.StatusHistory)
    End Sub

    <Fact>
    Public Sub DownloadByDateWritesTheDaysOfThatRange()
        ' The day closed now falls inside a range from today to today.
        Dim day = ClosedDay()
        Dim folder As String = NewFolder()
        Ui.Run(Sub(w)
                   w.download_by_date.Checked = True
                   w.download_date_ini.Value = Date.Today
                   w.download_date_end.Value = Date.Today
               End Sub)
        Ui.Click(AddressOf Descargas, Function(w) w.download_btn_download)
        ' Exactly one _RTZ.txt summary is expected; Single throws otherwise.
        Dim summary As String = IO.File.ReadAllText(IO.Directory.GetFiles(folder, "*_RTZ.txt").Single())
        ' The summary gives the range in ddMMyy form, six digits for each end, joined by " a ".
        Assert.Contains("Rango: " & Date.Today.ToString("ddMMyy") & " a " & Date.Today.ToString("ddMMyy"), summary)
        Assert.Contains("Cierre Z " & day.Z.ToString("0000"), summary)

        ' A range from forty to thirty days back holds no closures in this run, so the download is
        ' refused.
        Ui.Run(Sub(w)
                   w.download_date_ini.Value = Date.Today.AddDays(-40)
                   w.download_date_end.Value = Date.Today.AddDays(-30)
               End Sub)
        ' A second fresh folder, so files from the first download cannot be counted as output of
        ' the refused one.
        Dim other As String = NewFolder()
        Ui.StatusHistory.Clear()
        Ui.Click(AddressOf Descargas, Function(w) w.download_btn_download)
        Assert.Contains(Ui.StatusHistory, Function(s) s.Contains("Período sin datos"))
        Assert.Empty(IO.Directory.GetFiles(other))
    End Sub

    ''' <summary>
    ''' The button is enabled by hand and given today's Z. That day was closed but never downloaded,
    ''' so confirming it is refused.
    ''' </summary>
    <Fact>
    Public Sub ConfirmationBeyondWhatWasDownloadedIsRefused()
        Dim day = ClosedDay()
        Ui.Run(Sub(w)
                   w.download_btn_download_confirmation.Enabled = True
                   w.download_by_confirmation.Checked = True
                   w.donwload_confirmation.Text = day.Z.ToString("0000")
               End Sub)
        Ui.StatusHistory.Clear()
        Ui.Click(AddressOf Descargas, Function(w) w.download_btn_download_confirmation)
        Assert.Contains(Ui.StatusHistory, Function(s) s.Contains("Aun no se realizaron todas las descargas requeridas"))
    End Sub

    <Fact>
    Public Sub PendingPeriodIsShownAndDownloadedOneDayAfterAnotherUntilNoneIsLeft()
        ' Two more closed days, so at least two pending days exist.
        ClosedDay()
        ClosedDay()
        Dim folder As String = NewFolder()
        Ui.Click(AddressOf Descargas, Function(w) w.download_btn_week_pending)
        Assert.Equal("Primera jornada pendiente de descarga: " & Date.Today.ToString("dd/MM/yyyy"), Ui.Run(Function(w) w.download_description.Text))
        ' Each press downloads one pending day. After two presses there are two _CTD files with
        ' consecutive Z numbers.
        Ui.Click(AddressOf Descargas, Function(w) w.download_btn_download_week_pending)
        Ui.Click(AddressOf Descargas, Function(w) w.download_btn_download_week_pending)
        ' Each file name carries two four-digit groups between underscores, and the first is taken
        ' as the Z. Sorting these as text matches numeric order because all of them are four
        ' digits wide.
        Dim days As String() = IO.Directory.GetFiles(folder, "*_CTD.txt").Select(Function(f) Regex.Match(IO.Path.GetFileName(f), "_(\d{4})_\d{4}_").Groups(1).Value).OrderBy(Function(z) z).ToArray()
        Assert.Equal(2, days.Length)
        Assert.Equal(CInt(days(0)) + 1, CInt(days(1)))
        ' Drains the remaining pending days in at most ten rounds; an empty description means none
        ' is left.
        For i As Integer = 1 To 10
            Ui.Click(AddressOf Descargas, Function(w) w.download_btn_week_pending)
            If Ui.Run(Function(w) w.download_description.Text) = "" Then Exit For
            Ui.Click(AddressOf Descargas, Function(w) w.download_btn_download_week_pending)
        Next
        Assert.Equal("", Ui.Run(Function(w) w.download_description.Text))
    End Sub

    <Fact>
    Public Sub TransactionMemoryInfoListsTheLastZClosuresAndTheSizeInGB()
        Dim day = ClosedDay()
        Ui.Click(AddressOf Descargas, Function(w) w.download_btn_info)
        Dim info As String = Ui.Run(Function(w) w.download_description.Text)
        ' The info lists the Z and today's date with two spaces between them.
        Assert.Contains("Z " & day.Z & "  " & Date.Today.ToString("dd/MM/yyyy"), info)
        ' The size is fixed at 2.000 GB; either decimal separator is accepted so the check holds
        ' under any current culture.
        Assert.Matches("Tamaño: 2[.,]000 GB", info)
        ' The available space is 1.99x GB or the whole 2.000 GB.
        Assert.Matches("Disponible: (1[.,]99\d|2[.,]000) GB", info)
    End Sub

    ''' <summary>The designer declares this list Private.</summary>
    Private Shared Function FileList(w As SATF.Main) As ListBox
        ' Reads the non-public instance property by name through reflection. If the name does not
        ' match, GetProperty returns Nothing and the call fails.
        Return CType(GetType(SATF.Main).GetProperty("download_file_list", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(w), ListBox)
    End Function

    <Fact>
    Public Sub FilesPageListsTheFolderAndShowsAndSavesTheChosenFile()
        Dim folder As String = NewFolder()
        ' A fresh folder holding one known file, so the list must show exactly that name.
        IO.File.WriteAllText(IO.Path.Combine(folder, "reporte.txt"), "contenido del reporte")
        Ui.Run(Sub(w)
                   ' Going through TabPage13 first makes the switch to TabPage14 a real change of
                   ' selection even if TabPage14 was already selected. Setting the same tab again
                   ' raises no change event.
                   w.TabControl1.SelectedTab = w.TabPageDownload
                   w.download_tab_control.SelectedTab = w.TabPage13
                   w.download_tab_control.SelectedTab = w.TabPage14
               End Sub)
        Assert.Equal({"reporte.txt"}, Ui.Run(Function(w) FileList(w).Items.Cast(Of String).ToArray()))
        ' Selecting the first entry shows that file's content in the description box.
        Ui.Run(Sub(w) FileList(w).SelectedIndex = 0)
        Assert.Equal("contenido del reporte", Ui.Run(Function(w) w.download_description.Text))
        Dim saved As String = IO.Path.GetTempFileName()
        Ui.ChooseFile(saved)
        Ui.Click(AddressOf Descargas, Function(w) w.download_save)
        Assert.Equal("contenido del reporte", IO.File.ReadAllText(saved))
    End Sub

    <Fact>
    Public Sub BrowseChoosesTheDownloadFolder()
        ' A trailing forward slash is trimmed so the path compares equal to the folder text after
        ' browsing.
        Dim folder As String = IO.Path.GetTempPath().TrimEnd("/"c)
        ' The dialog handler looks among the dialog's controls for the button captioned OK and
        ' clicks it, accepting the folder the dialog starts with.
        Ui.OnDialog = Sub(dialog)
                          Dim accept As Button = Nothing
                          For Each c As Control In dialog.Controls
                              If TypeOf c Is Button AndAlso c.Text = "OK" Then accept = CType(c, Button)
                          Next
                          accept.PerformClick()
                      End Sub
        ' The folder text is set before browsing and must be unchanged after the dialog is
        ' accepted.
        Ui.Run(Sub(w) w.download_directory.Text = folder)
        Ui.Click(AddressOf Descargas, Function(w) w.download_browse_file)
        Assert.Equal(folder, Ui.Run(Function(w) w.download_directory.Text))
    End Sub
End Class

Public Class PendriveTests

    ''' <summary>Main_Load hides the Pendrive tab; the tests put it back to reach its buttons.</summary>
    Private Shared Function Pendrive(w As SATF.Main) As TabPage
        ' The page is added back only when it is absent, so repeated calls never add it twice.
        If Not w.TabControl1.TabPages.Contains(w.TabPage11) Then w.TabControl1.TabPages.Add(w.TabPage11)
        Return w.TabPage11
    End Function

    <Fact>
    Public Sub AutomaticDownloadSettingSentComesBack()
        ' Each index is sent, the combo is moved to the other index (1 - index), and then the
        ' setting is read back, which must restore the sent index. Index 1 goes first and 0
        ' second, so both values make the round trip.
        For Each index As Integer In {1, 0}
            Ui.Run(Sub(w) w.pendrive_auto_status.SelectedIndex = index)
            Ui.Click(AddressOf Pendrive, Function(w) w.pendrive_auto_button_set)
            Ui.Run(Sub(w) w.pendrive_auto_status.SelectedIndex = 1 - index)
            Ui.Click(AddressOf Pendrive, Function(w) w.pendrive_auto_button_get)
            Assert.Equal(index, Ui.Run(Function(w) w.pendrive_auto_status.SelectedIndex))
        Next
    End Sub

    <Fact>
    Public Sub PeriodsFileIsSentInBlocks()
        Dim file As String = IO.Path.GetTempFileName()
        ' Four hundred lines, Z 0001 to Z 0400, joined by LF; loading them gives two 0931
        ' successes.
        IO.File.WriteAllText(file, String.Join(vbLf, Enumerable.Range(1, 400).Select(Function(i) "Z " & i.ToString("0000"))))
        Ui.ChooseFile(file)
        Ui.Click(AddressOf Pendrive, Function(w) w.pendrive_ranges_button_search)
        ' The search button puts the chosen path into the path box.
        Assert.Equal(file, Ui.Run(Function(w) w.pendrive_ranges_path.Text))
        Ui.StatusHistory.Clear()
        Ui.Click(AddressOf Pendrive, Function(w) w.pendrive_ranges_button_load)
        Assert.Equal(2, Ui.StatusHistory.Where(Function(s) s = "Comando exitoso: 0931").Count())
        Ui.Click(Function(w) w.TabPage6, Function(w) w.btnGetEvents)
        ' The event names the file's byte size: 400 lines of 6 characters plus 399 line feeds is
        ' 2799 bytes.
        Assert.Contains("Períodos de pendrive (" & New IO.FileInfo(file).Length & " bytes)", Ui.Run(Function(w) w.txtEventLog.Text))
    End Sub
End Class
