Imports System.Text.RegularExpressions

''' <summary>
''' Encabezados/Colas, Líneas de establecimiento, Preferencias, Eventos and Logo/impresora.
''' </summary>
Public Class SettingsTabsTests

    ''' <summary>
    ''' Sets the Lines of the TextBox that box picks from the form.
    ''' </summary>
    Private Shared Sub Lines(box As Func(Of SATF.Main, TextBox), ParamArray lines As String())
        Ui.Run(Sub(w) box(w).Lines = lines)
    End Sub

    <Fact>
    Public Sub HeadersAndTrailersSentComeBackWithRichTextAttributes()
        ' Ten issuer lines: @ attribute markers, an @@ in the mail, blank lines and a tenth line.
        ' These check the markers, the doubled @ and the last slot.
        Dim issuer As String() = {"@b@uNegrita subrayada@!b solo subrayada", "Mail: ventas@@comercio.com", "", "", "", "", "", "", "", "Línea 10"}
        Lines(Function(w) w.TextBox1, issuer)
        Lines(Function(w) w.TextBox2, "Cliente@", "", "", "", "", "", "", "", "", "")
        Lines(Function(w) w.TextBox3, "Gracias por su compra", "", "", "", "", "", "", "", "", "Cola 10")
        ' Yes answers the confirmation each send asks for; the next test shows that No sends
        ' nothing.
        Ui.Answer = DialogResult.Yes
        Ui.Click(Function(w) w.TabPage2, Function(w) w.btnSendHeaders1)
        Ui.Click(Function(w) w.TabPage2, Function(w) w.btnSendHeaders2)
        Ui.Click(Function(w) w.TabPage2, Function(w) w.btnSendTrailers1)
        ' TextBox1 and TextBox3 are cleared so reading must fill them again. TextBox2 is left as
        ' it is; its lone trailing @ comes back doubled as @@.
        Ui.Run(Sub(w)
                   w.TextBox1.Clear()
                   w.TextBox3.Clear()
               End Sub)
        Ui.Click(Function(w) w.TabPage2, Function(w) w.btnGetHT)
        Assert.Equal(issuer, Ui.Run(Function(w) w.TextBox1.Lines))
        Assert.Equal("Cliente@@", Ui.Run(Function(w) w.TextBox2.Lines(0)))
        Assert.Equal("Cola 10", Ui.Run(Function(w) w.TextBox3.Lines(9)))
    End Sub

    <Fact>
    Public Sub HeaderAnsweredNoSendsNothing()
        ' One line only, which answering No must keep from reaching the printer.
        Lines(Function(w) w.TextBox3, "Nunca enviada")
        Ui.Answer = DialogResult.No
        Ui.Click(Function(w) w.TabPage2, Function(w) w.btnSendTrailers1)
        Ui.Answer = DialogResult.Yes
        Ui.Click(Function(w) w.TabPage2, Function(w) w.btnGetHT)
        ' What is read back is the trailer already on the printer, not the refused text.
        Assert.NotEqual("Nunca enviada", Ui.Run(Function(w) w.TextBox3.Lines(0)))
    End Sub

    <Fact>
    Public Sub HeaderLineOutOfRangeIsRefused()
        Ui.Run(Sub(w) SATF.FiscalPrinter.SetHeader(21, "Fuera de rango"))
        Assert.Equal(&H508US, SATF.FiscalPrinter.ReturnCode)
    End Sub

    <Fact>
    Public Sub ShopInfoSentComesBack()
        Ui.Run(Sub(w)
                   ' Three fantasy name lines with a blank last one, three address lines, an IIBB
                   ' line, a start date, VAT status index 4 and rate 2100.
                   w.txtFantasyName.Lines = {"La Esquina", "de Don Pepe", ""}
                   w.txtComercialAddress.Lines = {"Av. Siempreviva 742", "Springfield", "CP 1234"}
                   w.txtIIBBLine.Text = "IIBB 901-123456-7"
                   w.txtStartDate.Value = New Date(2020, 3, 15)
                   w.cmbVATStatus.SelectedIndex = 4
                   w.TxtTasaIva.Text = "2100"
               End Sub)
        Ui.Click(Function(w) w.TabPage3, Function(w) w.btnSetShopInfo)
        ' Every field is reset to another value, so each assertion depends on what is read back.
        Ui.Run(Sub(w)
                   w.txtFantasyName.Clear()
                   w.txtComercialAddress.Clear()
                   w.txtIIBBLine.Clear()
                   w.txtStartDate.Value = Date.Today
                   w.cmbVATStatus.SelectedIndex = 0
                   w.TxtTasaIva.Clear()
               End Sub)
        Ui.Click(Function(w) w.TabPage3, Function(w) w.btnGetShopInfo)
        Assert.Equal({"La Esquina", "de Don Pepe", ""}, Ui.Run(Function(w) w.txtFantasyName.Lines))
        Assert.Equal("CP 1234", Ui.Run(Function(w) w.txtComercialAddress.Lines(2)))
        Assert.Equal("IIBB 901-123456-7", Ui.Run(Function(w) w.txtIIBBLine.Text))
        ' Only the date part is compared, since the picker value can carry a time.
        Assert.Equal(New Date(2020, 3, 15), Ui.Run(Function(w) w.txtStartDate.Value.Date))
        Assert.Equal(4, Ui.Run(Function(w) w.cmbVATStatus.SelectedIndex))
        Assert.Equal("2100", Ui.Run(Function(w) w.TxtTasaIva.Text))
    End Sub

    <Fact>
    Public Sub EachShopButtonSendsItsOwnPart()
        Ui.Run(Sub(w)
                   ' Each value has its own button: VAT status, standard rate, then shop lines.
                   w.cmbVATStatus.SelectedIndex = 5
                   w.TxtTasaIva.Text = "1050"
                   w.txtIIBBLine.Text = "IIBB solo líneas"
               End Sub)
        Ui.Click(Function(w) w.TabPage3, Function(w) w.btnSetVatStatus)
        Ui.Click(Function(w) w.TabPage3, Function(w) w.btnSetStdVAT)
        Ui.Click(Function(w) w.TabPage3, Function(w) w.btnSetShopLines)
        ' Only the IIBB line is cleared before reading back.
        Ui.Run(Sub(w) w.txtIIBBLine.Clear())
        Ui.Click(Function(w) w.TabPage3, Function(w) w.btnGetShopInfo)
        Assert.Equal(5, Ui.Run(Function(w) w.cmbVATStatus.SelectedIndex))
        Assert.Equal("1050", Ui.Run(Function(w) w.TxtTasaIva.Text))
        Assert.Equal("IIBB solo líneas", Ui.Run(Function(w) w.txtIIBBLine.Text))
    End Sub

    <Fact>
    Public Sub InvalidVatRateIsRefused()
        ' 21 is refused as a rate, while 2100 and 1050 are accepted in the tests above.
        Ui.Run(Sub(w) w.TxtTasaIva.Text = "21")
        Ui.StatusHistory.Clear()
        Ui.Click(Function(w) w.TabPage3, Function(w) w.btnSetStdVAT)
        Assert.Contains(Ui.StatusHistory, Function(s) s.Contains("Tasa de IVA inválida"))
    End Sub

    ''' <summary>
    ''' Selects the Preferencias page and sets the combo text to a document type name.
    ''' </summary>
    Private Shared Sub ChooseType(type As String)
        Ui.Run(Sub(w)
                   w.TabControl1.SelectedTab = w.TabPage4
                   w.ComboBoxTipoComprobante.Text = type
               End Sub)
    End Sub

    <Fact>
    Public Sub PreferencesSentForATypeComeBackForItAndNotForAnother()
        ' No test before this one sends Tique preferences: Obtener reads the printer's starting ones.
        ChooseType("Tique/Tique Nota de crédito")
        ' Index 4 is set first, so reading back must replace it with the starting code, 8 -
        ' Efectivo.
        Ui.Run(Sub(w) w.ComboBoxCodigoPagoAutomatico.SelectedIndex = 4)
        Ui.Click(Function(w) w.TabPage4, Function(w) w.btnGetPref)
        Assert.Equal("8 - Efectivo", Ui.Run(Function(w) w.ComboBoxCodigoPagoAutomatico.Text))
        Ui.Run(Sub(w)
                   w.TextBoxDescripcionPagoAutomatico.Text = "PAGO CONTADO"
                   ' Index 2 is sent, and the combo is reset to 0 before reading, so 20 - Tarjeta
                   ' de credito can only come from the printer.
                   w.ComboBoxCodigoPagoAutomatico.SelectedIndex = 2
               End Sub)
        Ui.Click(Function(w) w.TabPage4, Function(w) w.btnSetPref)
        Ui.Run(Sub(w) w.ComboBoxCodigoPagoAutomatico.SelectedIndex = 0)
        Ui.Click(Function(w) w.TabPage4, Function(w) w.btnGetPref)
        Assert.Equal("PAGO CONTADO", Ui.Run(Function(w) w.TextBoxDescripcionPagoAutomatico.Text))
        Assert.Equal("20 - Tarjeta de credito", Ui.Run(Function(w) w.ComboBoxCodigoPagoAutomatico.Text))

        ' Nota de crédito settings are sent, DNFHs is then sent with QR off, and Nota de crédito
        ' is read back. This shows that settings kept for one type do not overwrite another's.
        ChooseType("Nota de crédito")
        Ui.Run(Sub(w)
                   w.CheckBoxImprimirQR.Checked = True
                   w.CheckBoxImprimirNombreFantasia.Checked = True
                   w.CheckBoxImprimirLogoUsuario.Checked = False
                   w.ComboBoxDensidad.SelectedIndex = 3
               End Sub)
        Ui.Click(Function(w) w.TabPage4, Function(w) w.btnSetPref)
        ChooseType("DNFHs")
        Ui.Run(Sub(w) w.CheckBoxImprimirQR.Checked = False)
        Ui.Click(Function(w) w.TabPage4, Function(w) w.btnSetPref)
        ChooseType("Nota de crédito")
        Ui.Click(Function(w) w.TabPage4, Function(w) w.btnGetPref)
        Assert.True(Ui.Run(Function(w) w.CheckBoxImprimirQR.Checked))
        Assert.True(Ui.Run(Function(w) w.CheckBoxImprimirNombreFantasia.Checked))
        Assert.False(Ui.Run(Function(w) w.CheckBoxImprimirLogoUsuario.Checked))
        Assert.Equal(3, Ui.Run(Function(w) w.ComboBoxDensidad.SelectedIndex))
        ChooseType("DNFHs")
        Ui.Click(Function(w) w.TabPage4, Function(w) w.btnGetPref)
        Assert.False(Ui.Run(Function(w) w.CheckBoxImprimirQR.Checked))
    End Sub

    <Fact>
    Public Sub DocumentTypeEnablesOnlyTheOptionsItUses()
        ChooseType("DNFH genérico/uso interno")
        Assert.True(Ui.Run(Function(w) w.CheckBoxImprimirRazonSocial.Enabled))
        Assert.False(Ui.Run(Function(w) w.CheckBoxImprimirQR.Enabled))
        ChooseType("Tique/Tique Nota de crédito")
        Assert.True(Ui.Run(Function(w) w.CheckBoxImprimirCantidadesUnitarias.Enabled))
        Assert.False(Ui.Run(Function(w) w.CheckBoxImprimirRazonSocial.Enabled))
        ChooseType("Todo (sólo enviar)")
        Assert.True(Ui.Run(Function(w) w.CheckBoxImprimirRazonSocial.Enabled AndAlso w.CheckBoxImprimirQR.Enabled AndAlso w.CheckBoxImprimirDetallePagos.Enabled))
    End Sub

    ''' <summary>
    ''' Counts the non-blank lines of the event report after reading it.
    ''' </summary>
    Private Shared Function EventLines() As Integer
        Ui.Click(Function(w) w.TabPage6, Function(w) w.btnGetEvents)
        Return Ui.Run(Function(w) w.txtEventLog.Lines.Count(Function(l) l.Trim() <> ""))
    End Function

    <Fact>
    Public Sub EventReportGrowsWithEachChangeAndIsSaved()
        Dim before As Integer = EventLines()
        ' A clock sync adds one event, which becomes the last non-blank line.
        Ui.Click(Function(w) w.TabPage1, Function(w) w.btnSetDateTime)
        Assert.Equal(before + 1, EventLines())
        Assert.Contains("Cambio de fecha y hora", Ui.Run(Function(w) w.txtEventLog.Lines.Last(Function(l) l.Trim() <> "")))
        Dim file As String = IO.Path.GetTempFileName()
        Ui.ChooseFile(file)
        Ui.Click(Function(w) w.TabPage6, Function(w) w.btnSaveEvents)
        Assert.Contains("Cambio de fecha y hora", IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub LogoIsChosenLoadedAndErased()
        ' An 8 by 8 PNG in the temp folder serves as a valid image.
        Dim logo As String = IO.Path.Combine(IO.Path.GetTempPath(), "satf-logo.png")
        Using image As New Drawing.Bitmap(8, 8)
            image.Save(logo, Drawing.Imaging.ImageFormat.Png)
        End Using
        Ui.ChooseFile(logo)
        Ui.Click(Function(w) w.TabPage7, Function(w) w.logoBrowse)
        ' The file dialog is expected to start in a folder named Logos.
        Assert.Equal("Logos", Ui.FileDialogFolder)
        Assert.Equal(logo, Ui.Run(Function(w) w.logoPath.Text))
        ' The picture box loads from the same path.
        Assert.Equal(logo, Ui.Run(Function(w) w.logoPicture.ImageLocation))
        Ui.StatusHistory.Clear()
        Ui.Click(Function(w) w.TabPage7, Function(w) w.logoButtonLoad)
        Assert.Contains(Ui.StatusHistory, Function(s) s.StartsWith("Comando exitoso: CargarLogo"))
        Ui.StatusHistory.Clear()
        Ui.Click(Function(w) w.TabPage7, Function(w) w.logoButtonErase)
        Assert.Contains(Ui.StatusHistory, Function(s) s.StartsWith("Comando exitoso: EliminarLogo"))
    End Sub

    <Fact>
    Public Sub LogoThatIsMissingOrNotAnImageIsRefused()
        ' A temp file holding text and a path that does not exist are both refused with the same
        ' status.
        Dim text As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(text, "no es una imagen")
        For Each path As String In {text, text & ".no-existe"}
            Ui.Run(Sub(w) w.logoPath.Text = path)
            Ui.StatusHistory.Clear()
            Ui.Click(Function(w) w.TabPage7, Function(w) w.logoButtonLoad)
            Assert.Contains(Ui.StatusHistory, Function(s) s.Contains("Logo de usuario inválido"))
        Next
    End Sub

    <Fact>
    Public Sub PaperFeedCutAndDrawerKickReachThePaperAndTheStatus()
        Dim mark As Integer = Ui.PaperText().Length
        ' The drawer shows open at first; after the feed and the cut the label reads closed.
        Ui.Click(Function(w) w.TabPage7, Function(w) w.printerOpenCashDrawer)
        Assert.Equal("Cajon de dinero abierto", Ui.Run(Function(w) w.lblCashDrawer.Text))
        Ui.Click(Function(w) w.TabPage7, Function(w) w.printerLineFeed)
        Ui.Click(Function(w) w.TabPage7, Function(w) w.printerCutPaper)
        Assert.Equal("Cajon de dinero cerrado", Ui.Run(Function(w) w.lblCashDrawer.Text))
        Dim paper As String = Ui.PaperSince(mark)
        ' In order: the drawer note, the feed note for 3 lines followed by four line feeds (one
        ' ends the note, three are the fed lines), then the cut marker. [\s\S] matches across line
        ' breaks.
        Assert.Matches("apertura de cajón[\s\S]*avance de papel: 3 líneas\]\n\n\n\n[\s\S]*\[corte\]", paper)
    End Sub
End Class
