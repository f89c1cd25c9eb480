''' <summary>
''' Alta/Baja Fiscal and Certificados, against the printer stand-in.
''' </summary>
Public Class AltaBajaTests

    ''' <summary>
    ''' The serial number the tests expect the printer to report in the SAF and SBF requests, the
    ''' reports and the certificate description.
    ''' </summary>
    Public Const Serial As String = "X9A0000001"

    ''' <summary>The authority's answer to a SAF: base64 of a text naming the serial number.</summary>
    Public Shared Function Caf(serial_number As String) As String
        ' Builds the ASCII text "CAF", a line feed, "Serie: " plus the serial and a final line
        ' feed, then base64-encodes it. With Serial it matches the printer; with any other serial
        ' it does not.
        Return Convert.ToBase64String(Text.Encoding.ASCII.GetBytes("CAF" & vbLf & "Serie: " & serial_number & vbLf))
    End Function

    ''' <summary>
    ''' Passed as the tab argument of Ui.Click, so each Alta/Baja button is clicked with TabPage5 as
    ''' its page.
    ''' </summary>
    Private Shared Function Alta(w As SATF.Main) As TabPage
        Return w.TabPage5
    End Function

    Private Shared Sub Estado()
        ' Pressing the status button refreshes lblModo, so the tests can read the printer's mode
        ' after a baja.
        Ui.Click(Function(w) w.TabPage1, Function(w) w.btnStatus)
    End Sub

    <Fact>
    Public Sub ObtenerSafShowsTheRequestDecodedWithTheSerialNumber()
        Ui.Click(AddressOf Alta, Function(w) w.btnGetSAF)
        ' txtSAF holds the raw base64 answer. The assertions below check that the visible box
        ' shows the same text and that both the decoded text and SAF_uncrypted name the serial.
        Dim blob As String = Ui.Run(Function(w) w.txtSAF.Text)
        Assert.Equal(blob, Ui.Run(Function(w) w.txtSAF_visible_for_user.Text))
        Assert.Contains("Serie: " & Serial, Text.Encoding.ASCII.GetString(Convert.FromBase64String(blob)))
        Assert.Contains("Serie: " & Serial, Ui.Run(Function(w) w.SAF_uncrypted.Text))
        Assert.Equal(Serial, Ui.Run(Function(w) w.serial_number_SAF_SBF.Text))
    End Sub

    <Fact>
    Public Sub SafAndCafAreSavedAndTheCafLoadedFromAFile()
        ' GetTempFileName creates an empty file. ChooseFile is called before each click that opens
        ' a file dialog, with the path that dialog should use.
        Dim file As String = IO.Path.GetTempFileName()
        Ui.Click(AddressOf Alta, Function(w) w.btnGetSAF)
        Ui.ChooseFile(file)
        Ui.Click(AddressOf Alta, Function(w) w.btnSaveSAF_SBF)
        ' The save dialog must have started in the folder the helper reports as "SATF".
        Assert.Equal("SATF", Ui.FileDialogFolder)
        Assert.Equal(Ui.Run(Function(w) w.txtSAF.Text), IO.File.ReadAllText(file))

        ' The same temp file is overwritten with a matching CAF, so loading it must reproduce
        ' exactly that text.
        IO.File.WriteAllText(file, Caf(Serial))
        Ui.ChooseFile(file)
        Ui.Click(AddressOf Alta, Function(w) w.btnLoadCAF)
        Assert.Equal(Caf(Serial), Ui.Run(Function(w) w.txtCAF.Text))
        Assert.Contains("Serie: " & Serial, Ui.Run(Function(w) w.CAF_uncrypted.Text))

        ' A second file keeps the saved CAF apart from the file it was loaded from, so the
        ' comparison proves the save wrote it.
        Dim saved As String = IO.Path.GetTempFileName()
        Ui.ChooseFile(saved)
        Ui.Click(AddressOf Alta, Function(w) w.btnSaveCAF)
        Assert.Equal(Caf(Serial), IO.File.ReadAllText(saved))
    End Sub

    <Fact>
    Public Sub CafIsPastedAndCopiedAndTheMenusCopySafAndPasteCaf()
        ' Clipboard access always goes through Ui.Run, as every other window access in these tests
        ' does.
        Ui.Run(Sub(w) Clipboard.SetText(Caf(Serial)))
        Ui.Click(AddressOf Alta, Function(w) w.btnPasteCAF)
        Assert.Equal(Caf(Serial), Ui.Run(Function(w) w.txtCAF_visible_for_user.Text))
        ' Putting other text on the clipboard first means the next assertion can only pass if
        ' btnCopyCAF wrote the CAF.
        Ui.Run(Sub(w) Clipboard.SetText("otra cosa"))
        Ui.Click(AddressOf Alta, Function(w) w.btnCopyCAF)
        Assert.Equal(Caf(Serial), Ui.Run(Function(w) Clipboard.GetText()))

        Ui.Click(AddressOf Alta, Function(w) w.btnGetSAF)
        Dim saf As String = Ui.Run(Function(w) w.txtSAF.Text)
        ' Menu items are found by their exact text, ampersand included.
        RightClick(Function(w) w.txtSAF_visible_for_user, "&Copiar")
        Assert.Equal(saf, Ui.Run(Function(w) Clipboard.GetText()))
        RightClick(Function(w) w.txtCAF_visible_for_user, "&Pegar")
        ' A paste into the visible CAF box is checked on txtCAF, so the menu paste must fill the
        ' field that the send reads.
        Assert.Equal(saf, Ui.Run(Function(w) w.txtCAF.Text))
    End Sub

    ''' <summary>Right-clicks the box on the screen, then clicks the item of the program's menu, which must have opened.</summary>
    Private Shared Sub RightClick(box As Func(Of SATF.Main, TextBox), item As String)
        ' The outer tab and the box's own tab are selected within one UI call, so the box is on
        ' screen before its point (20, 20) is turned into screen coordinates.
        Dim at As Drawing.Point = Ui.Run(Function(w)
                                     w.TabControl1.SelectedTab = w.TabPage5
                                     ' The box must sit directly on a TabPage inside a TabControl;
                                     ' any other parent makes these casts throw.
                                     CType(box(w).Parent.Parent, TabControl).SelectedTab = CType(box(w).Parent, TabPage)
                                     Return box(w).PointToScreen(New Drawing.Point(20, 20))
                                 End Function)
        ' xdotool moves the real pointer and presses button 3. The control's own context menu then
        ' opens as it would for a user.
        Ui.Xdotool(Nothing, "mousemove " & at.X & " " & at.Y & " click 3")
        ' The menu is polled up to 20 times, 100 ms apart, so the test waits about two seconds at
        ' most.
        For i As Integer = 1 To 20
            If Ui.Run(Function(w) box(w).ContextMenuStrip.Visible) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The check runs once more after the loop, so a timeout fails with a readable message
        ' instead of clicking nothing.
        Assert.True(Ui.Run(Function(w) box(w).ContextMenuStrip.Visible), "the program's menu did not open")
        at = Ui.Run(Function(w)
                        Dim strip As ContextMenuStrip = box(w).ContextMenuStrip
                        ' First throws if no item has exactly this text.
                        Dim bounds As Drawing.Rectangle = strip.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = item).Bounds
                        ' The click lands on the item's center. For example, bounds (2, 3, 100,
                        ' 22) give strip point (52, 14), which is then turned into screen
                        ' coordinates.
                        Return strip.PointToScreen(New Drawing.Point(bounds.X + bounds.Width \ 2, bounds.Y + bounds.Height \ 2))
                    End Function)
        Ui.Xdotool(Nothing, "mousemove " & at.X & " " & at.Y & " click 1")
        ' The wait gives the item's click handler time to run before the caller reads the result.
        Threading.Thread.Sleep(500)
    End Sub

    <Fact>
    Public Sub SerializationAndFiscalizationReportsArePrinted()
        ' The length of paper printed so far. PaperSince(mark) then returns only what these clicks
        ' print.
        Dim mark As Integer = Ui.PaperText().Length
        Ui.Click(AddressOf Alta, Function(w) w.Button2)
        Ui.Click(AddressOf Alta, Function(w) w.Button1)
        ' [\s\S]* also matches line breaks, so the pattern requires the serialization report, then
        ' the serial, then the fiscalization report, in that order.
        Assert.Matches("REPORTE DE SERIALIZACION[\s\S]*" & Serial & "[\s\S]*REPORTE DE FISCALIZACION", Ui.PaperSince(mark))
    End Sub

    <Fact>
    Public Sub EnviarCafWithNoCafIsRefused()
        ' With txtCAF empty, the send must stop at the status message without reaching the
        ' printer.
        Ui.Run(Sub(w) w.txtCAF.Text = "")
        Ui.Click(AddressOf Alta, Function(w) w.btnSendCAF)
        Assert.Equal("Falta copiar/cargar CAF", Ui.Status())
    End Sub

    ''' <summary>
    ''' The VAT status and standard rate are sent from TabPage3 before each CAF send.
    ''' </summary>
    Private Shared Sub SetVatSettings()
        Ui.Run(Sub(w)
                   w.cmbVATStatus.SelectedIndex = 0
                   w.TxtTasaIva.Text = "2100"
               End Sub)
        Ui.Click(Function(w) w.TabPage3, Function(w) w.btnSetVatStatus)
        Ui.Click(Function(w) w.TabPage3, Function(w) w.btnSetStdVAT)
    End Sub

    <Fact>
    Public Sub CafForAnotherSerialNumberIsRefused()
        SetVatSettings()
        Ui.Run(Sub(w) w.txtCAF.Text = Caf("X9A9999999"))
        ' Any question box shown during the send is answered Yes.
        Ui.Answer = DialogResult.Yes
        ' The history is cleared so only statuses from this send are searched.
        Ui.StatusHistory.Clear()
        Ui.Click(AddressOf Alta, Function(w) w.btnSendCAF)
        Assert.Contains(Ui.StatusHistory, Function(s) s.Contains("Error en el XML") AndAlso s.Contains("0452"))
        ' A refused CAF leaves the printer in training mode.
        Assert.Equal("Modo Entrenamiento", Ui.Run(Function(w) w.lblModo.Text))
    End Sub

    <Fact>
    Public Sub AltaPutsThePrinterInFiscalModeAndBajaBringsItBack()
        SetVatSettings()
        Ui.Click(AddressOf Alta, Function(w) w.btnGetSAF)
        Ui.Run(Sub(w) w.txtCAF.Text = Caf(Serial))
        Ui.Answer = DialogResult.Yes
        Dim mark As Integer = Ui.PaperText().Length
        Ui.Click(AddressOf Alta, Function(w) w.btnSendCAF)
        Assert.Equal("Modo Fiscal", Ui.Run(Function(w) w.lblModo.Text))
        ' The fiscalization date is printed in ddMMyy form with today's date.
        Assert.Contains("Fecha de fiscalización: " & Date.Now.ToString("ddMMyy"), Ui.PaperSince(mark))
        ' Once fiscal, the SBF button's text changes to the baja caption.
        Assert.Equal("&Baja fiscal", Ui.Run(Function(w) w.btnGetSBF.Text))

        ' A second send must be refused, because the printer has left training mode.
        Ui.Click(AddressOf Alta, Function(w) w.btnSendCAF)
        Assert.Equal("Impresora Fiscal no se encuentra en modo entrenamiento", Ui.Status())

        ' Boxes and the paper mark are reset so that only the baja's output is checked.
        Ui.Boxes.Clear()
        mark = Ui.PaperText().Length
        Ui.Click(AddressOf Alta, Function(w) w.btnGetSBF)
        Assert.Contains("BAJA FISCAL", Ui.PaperSince(mark))
        Assert.Contains(Ui.Boxes, Function(b) b.StartsWith("Observe el papel impreso"))
        ' The mode label is refreshed through Estado before being read.
        Estado()
        Assert.Equal("Modo Entrenamiento", Ui.Run(Function(w) w.lblModo.Text))

        ' Back in training mode, the same button produces an SBF request that names the serial.
        Ui.Click(AddressOf Alta, Function(w) w.btnGetSBF)
        Assert.Contains("SBF", Ui.Run(Function(w) w.SAF_uncrypted.Text))
        Assert.Contains(Serial, Ui.Run(Function(w) w.SAF_uncrypted.Text))
    End Sub
End Class

Public Class CertificateTests

    Private Shared Function Certificados(w As SATF.Main) As TabPage
        Return w.TabPage9
    End Function

    Private Shared Function CfCertificate() As String
        ' Index 1 selects the certificate type whose description begins with "CF". The function
        ' returns the description shown after fetching.
        Ui.Run(Sub(w) w.certificatesType.SelectedIndex = 1)
        Ui.Click(AddressOf Certificados, Function(w) w.btnGetCertificates)
        Return Ui.Run(Function(w) w.certificates_description.Text)
    End Function

    Private Shared Function CertificateFile(text As String) As String
        ' The file gets exactly the given text, so it can be a PEM-shaped block or plain text that
        ' is not a certificate.
        Dim file As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(file, text)
        Return file
    End Function

    <Fact>
    Public Sub ExpiredCertificateIsMarkedAndRenovarRenewsIt()
        ' The starting certificate dates from 2022, and its status shows 01/01/2024 marked as
        ' expired.
        Assert.Contains("CF X9A0000001 2022", CfCertificate())
        Dim status As String = Ui.Run(Function(w) w.certificates_status_description.Text)
        Assert.Contains("01/01/2024", status)
        Assert.Contains("(Vencido)", status)

        Ui.ChooseFile(CertificateFile("-----BEGIN CERTIFICATE-----" & vbLf & "CF RENOVADO" & vbLf & "-----END CERTIFICATE-----" & vbLf))
        Ui.Click(AddressOf Certificados, Function(w) w.btnRenovationCert)
        Assert.Contains("CF RENOVADO", CfCertificate())
        status = Ui.Run(Function(w) w.certificates_status_description.Text)
        ' After renewal the status runs from today to the same day two years later, with no
        ' expired mark.
        Assert.Contains(Date.Now.ToString("dd/MM/yyyy"), status)
        Assert.Contains(Date.Now.AddYears(2).ToString("dd/MM/yyyy"), status)
        Assert.DoesNotContain("(Vencido)", status)
    End Sub

    <Fact>
    Public Sub InterruptedCertificateLoadIsAbortedAndKeepsTheOldOne()
        Dim before As String = CfCertificate()
        Ui.StatusHistory.Clear()
        Ui.ChooseFile(CertificateFile("esto no es un certificado"))
        Ui.Click(AddressOf Certificados, Function(w) w.btnRenovationCert)
        Assert.Contains(Ui.StatusHistory, Function(s) s.Contains("No se puede validar el certificado digital"))
        ' The history must hold both the validation error and the exact status "Comando exitoso:
        ' 0439". The CF description must then be unchanged.
        Assert.Contains("Comando exitoso: 0439", Ui.StatusHistory)
        Assert.Equal(before, CfCertificate())
    End Sub

    <Fact>
    Public Sub SslCertificateIsLoaded()
        Ui.StatusHistory.Clear()
        Ui.ChooseFile(CertificateFile("-----BEGIN CERTIFICATE-----" & vbLf & "SSL" & vbLf & "-----END CERTIFICATE-----" & vbLf))
        Ui.Click(AddressOf Certificados, Function(w) w.btnUploadCertSSL)
        Assert.Contains("Comando exitoso: 0438", Ui.StatusHistory)
    End Sub

    <Fact>
    Public Sub CertificateIsSaved()
        ' The saved file must hold exactly the description text that is shown on screen.
        Dim shown As String = CfCertificate()
        Dim file As String = IO.Path.GetTempFileName()
        Ui.ChooseFile(file)
        Ui.Click(AddressOf Certificados, Function(w) w.btnSaveCertificates)
        Assert.Equal(shown, IO.File.ReadAllText(file))
    End Sub
End Class
