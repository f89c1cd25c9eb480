Imports System.Text.RegularExpressions

''' <summary>
''' The Principal tab and the menus, against the printer stand-in.
''' </summary>
Public Class PrincipalTests

    ''' <summary>
    ''' Picks the Principal page for Ui.Click.
    ''' </summary>
    Private Shared Function Principal(w As SATF.Main) As TabPage
        Return w.TabPage1
    End Function

    ''' <summary>
    ''' Finds a button on the form by name, as a non-public instance property through reflection, so
    ''' tests and InlineData can name buttons as strings.
    ''' </summary>
    Private Shared Sub ClickPrincipal(button As String)
        Ui.Click(AddressOf Principal, Function(w) CType(GetType(SATF.Main).GetProperty(button, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(w), Button))
    End Sub

    ''' <summary>
    ''' Presses Estado and parses the number after "Cierre Z emitido:" in the left panel, the last Z
    ''' issued.
    ''' </summary>
    Private Shared Function LastZ() As Integer
        ClickPrincipal("btnStatus")
        Return CInt(Regex.Match(Ui.Run(Function(w) w.RichTextBoxMainOne.Text), "Cierre Z emitido:\s*(\d+)").Groups(1).Value)
    End Function

    <Fact>
    Public Sub EstadoFillsThePanelFromThePrinter()
        ClickPrincipal("btnStatus")
        Assert.StartsWith("Comando exitoso", Ui.Status())
        Assert.Equal("Modo Entrenamiento", Ui.Run(Function(w) w.lblModo.Text))
        Dim left As String = Ui.Run(Function(w) w.RichTextBoxMainOne.Text)
        Assert.Contains("Jano", left)
        ' The date is compared with the PC clock, so the printer and the PC must agree on the day.
        Assert.Contains(Date.Now.ToString("dd/MM/yyyy"), left)
        Assert.Matches("Cierres Z:\s+\d+", left)
        Dim right As String = Ui.Run(Function(w) w.RichTextBoxMainTwo.Text)
        Assert.Contains("X9A0000001", right)
        Assert.Contains("30-71234567-1", right)
    End Sub

    <Fact>
    Public Sub InfoEquipoPrintsTheEquipmentReport()
        Dim mark As Integer = Ui.PaperText().Length
        ClickPrincipal("btnInfoMachine")
        Assert.Contains("DATOS DEL EQUIPO", Ui.PaperSince(mark))
    End Sub

    <Theory>
    <InlineData("btnTicket", "TIQUE")>
    <InlineData("btnTicketInvoice", "TIQUE FACTURA B")>
    <InlineData("btnDebitNote", "TIQUE NOTA DE DEBITO B")>
    <InlineData("btnCreditNote", "TIQUE NOTA DE CREDITO B")>
    Public Sub DocumentIsPrintedWithItsItemTotalAndNextNumber(button As String, kind As String)
        ' Two documents of a kind in a row must be numbered consecutively, for example 00000012
        ' and then 00000013.
        Dim numbers As New List(Of Integer)
        For i As Integer = 1 To 2
            Dim mark As Integer = Ui.PaperText().Length
            ClickPrincipal(button)
            Dim document As String = Ui.PaperSince(mark)
            ' The whole header line must match: kind, two spaces, Nro, point of sale 0001 and
            ' eight digits. Multiline lets ^ and $ match at line breaks.
            Dim number As Match = Regex.Match(document, "^" & kind & "  Nro 0001-(\d{8})$", RegexOptions.Multiline)
            ' The printed document is the failure message if no header matched.
            Assert.True(number.Success, document)
            numbers.Add(CInt(number.Groups(1).Value))
            Assert.Contains("Descripcion Item", document)
            Assert.Matches("TOTAL\s+1\.00", document)
        Next
        Assert.Equal(numbers(0) + 1, numbers(1))
        Assert.Equal("Sin Documento en curso", Ui.Run(Function(w) w.lblDocInProgress.Text))
    End Sub

    <Fact>
    Public Sub DnfhPrintsItsThirtyLines()
        Dim mark As Integer = Ui.PaperText().Length
        ClickPrincipal("btnDNFH")
        Dim document As String = Ui.PaperSince(mark)
        Assert.Contains("DOCUMENTO NO FISCAL HOMOLOGADO", document)
        ' Exactly thirty lines must consist of that text alone.
        Assert.Equal(30, Regex.Matches(document, "^Texto no fiscal$", RegexOptions.Multiline).Count)
    End Sub

    <Fact>
    Public Sub CashierReportTotalsTheDocumentsSinceTheLastXOrZLessTheCreditNotes()
        ' An X first, so the report below covers only the three documents that follow.
        ClickPrincipal("btnX")
        ClickPrincipal("btnTicket")
        ClickPrincipal("btnTicket")
        ClickPrincipal("btnCreditNote")
        Dim mark As Integer = Ui.PaperText().Length
        ClickPrincipal("btnX")
        Dim report As String = Ui.PaperSince(mark)
        Assert.Contains("CIERRE X", report)
        ' Two tickets and a credit note make three documents. Each totals 1.00, so the total is 1
        ' + 1 - 1 = 1.00.
        Assert.Contains("Documentos: 3", report)
        Assert.Contains("Total: 1.00", report)

        ' The Z between the tickets restarts the count, so only the ticket after it is counted.
        ClickPrincipal("btnTicket")
        ClickPrincipal("btnZ")
        ClickPrincipal("btnTicket")
        mark = Ui.PaperText().Length
        ClickPrincipal("btnX")
        Assert.Contains("Documentos: 1", Ui.PaperSince(mark))
    End Sub

    <Fact>
    Public Sub EstadoJornadaAnswersAndPrintsTheDayStatusWithTheDaysDocuments()
        ' A Z first, so the day holds only the next two tickets; the X between them is not counted
        ' as a document.
        ClickPrincipal("btnZ")
        ClickPrincipal("btnTicket")
        ClickPrincipal("btnTicket")
        ClickPrincipal("btnX")
        Dim mark As Integer = Ui.PaperText().Length
        ClickPrincipal("btnJournalStatus")
        Assert.Contains("Comando exitoso: 0803", Ui.StatusHistory)
        Dim report As String = Ui.PaperSince(mark)
        Assert.Contains("ESTADO DE LA JORNADA FISCAL", report)
        Assert.Contains("Documentos en la jornada: 2", report)
    End Sub

    <Fact>
    Public Sub CierreZPrintsTheReportCountsUpAndClosesTheDay()
        ' Closing first leaves an empty day, so the next Z covers just the one ticket.
        ClickPrincipal("btnZ")
        Dim before As Integer = LastZ()
        ClickPrincipal("btnTicket")
        ClickPrincipal("btnX")
        Assert.Equal("Jornada Fiscal abierta", Ui.Run(Function(w) w.lblJournalSts.Text))
        Dim mark As Integer = Ui.PaperText().Length
        ClickPrincipal("btnZ")
        ' The report number is the previous Z plus one, padded to four digits, with the document
        ' count on the next line; a previous Z of 12 gives 0013.
        Assert.Contains("CIERRE Z Nro " & (before + 1).ToString("0000") & vbLf & "Documentos en la jornada: 1", Ui.PaperSince(mark))
        Assert.Equal("Jornada Fiscal cerrada", Ui.Run(Function(w) w.lblJournalSts.Text))
        Assert.Equal(before + 1, LastZ())
    End Sub

    <Fact>
    Public Sub CierreZIsRefusedWhileADocumentIsOpenAndCancelClosesIt()
        ' A document left open, as when the program stops between the commands of a sale.
        Ui.Run(Sub(w) SATF.FiscalPrinter.TicketOpen())
        ' The Z count is taken while the document is open and must be the same after the refused
        ' Z.
        Dim before As Integer = LastZ()
        Ui.StatusHistory.Clear()
        ClickPrincipal("btnZ")
        ' The refusal status names both the reason and command 0801.
        Assert.Contains(Ui.StatusHistory, Function(s) s.Contains("Comando inválido para el estado actual") AndAlso s.Contains("0801"))
        Assert.NotEqual("Sin Documento en curso", Ui.Run(Function(w) w.lblDocInProgress.Text))
        Assert.Equal(before, LastZ())
        Dim mark As Integer = Ui.PaperText().Length
        ' Cancelling prints CANCELADO and leaves no document in progress.
        ClickPrincipal("btnCancelEverything")
        Assert.Contains("CANCELADO", Ui.PaperSince(mark))
        Assert.Equal("Sin Documento en curso", Ui.Run(Function(w) w.lblDocInProgress.Text))
    End Sub

    <Fact>
    Public Sub AuditoriaPrintsTheZClosures()
        ' A Z first, so there is at least one closure to audit, the one LastZ then reads.
        ClickPrincipal("btnZ")
        Dim last As Integer = LastZ()
        Dim mark As Integer = Ui.PaperText().Length
        ClickPrincipal("btnAudit")
        Dim report As String = Ui.PaperSince(mark)
        Assert.Contains("AUDITORIA", report)
        Assert.Contains("Cierre Z " & last.ToString("0000"), report)
    End Sub

    <Fact>
    Public Sub SincronizarFechaYHoraSetsThePrinterClock()
        Ui.StatusHistory.Clear()
        ClickPrincipal("btnSetDateTime")
        Assert.Contains("Comando exitoso: 0501", Ui.StatusHistory)
        ' The printer time shown in the panel is parsed as dd/MM/yyyy HH:mm:ss with the invariant
        ' culture.
        Dim shown As Match = Regex.Match(Ui.Run(Function(w) w.RichTextBoxMainOne.Text), "Fecha:\s+(\S+)\s+Hora:\s+(\S+)")
        Dim printer As Date = Date.ParseExact(shown.Groups(1).Value & " " & shown.Groups(2).Value, "dd/MM/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        ' The printer clock may be up to 5 seconds ahead of the PC or 30 seconds behind it.
        Assert.InRange((Date.Now - printer).TotalSeconds, -5, 30)
    End Sub

    <Fact>
    Public Sub LogMenuOpensTheCommunicationLogOfTheLastCommands()
        ' Estado first, so the log holds a recent 020B exchange.
        ClickPrincipal("btnStatus")
        Ui.Run(Sub(w) w.VerRegistroDeComunicaciónLOGToolStripMenuItem.PerformClick())
        ' Polls up to 50 times at 200 ms, ten seconds in all, because the file may be opened after
        ' PerformClick returns.
        For i As Integer = 1 To 50
            If IO.File.Exists(Ui.Opened) Then Exit For
            Threading.Thread.Sleep(200)
        Next
        ' The last line of the Ui.Opened record is the path of the file that was opened.
        Dim opened As String = IO.File.ReadAllLines(Ui.Opened).Last()
        Assert.EndsWith("registro_comunicacion.txt", opened)
        Dim log As String = IO.File.ReadAllText(opened)
        Assert.Contains("-> 020B|0000", log)
        ' A reply line holds status 0000, two fields of four hex digits and a decimal number.
        Assert.Matches("<- 0000\|[0-9A-F]{4}\|[0-9A-F]{4}\|\d+", log)
    End Sub

    <Fact>
    Public Sub AfipCommunicationMenuShowsTheCommunicationTab()
        ' The designer leaves the menu item disabled.
        Ui.Handler("ConfigAfipCommunication_Click")
        Assert.True(Ui.Run(Function(w) w.TabControl1.SelectedTab Is w.TabPage12))
    End Sub

    <Fact>
    Public Sub PrincipalTitleNamesCtrlPWhileAwayAndTheKeysSelectPages()
        Ui.Run(Sub(w) w.TabControl1.SelectedTab = w.TabPage5)
        ' While another page is selected, the Principal title shows its shortcut. F6 selects the
        ' unencrypted page of the inner control.
        Assert.Equal("Principal (Ctrl + P)", Ui.Run(Function(w) w.TabPage1.Text))
        Ui.Key(Keys.F6)
        Assert.True(Ui.Run(Function(w) w.TabControl_SAF_SBF.SelectedTab Is w.TabPage_SAF_SBF_uncrypted))
        Ui.Key(Keys.Control Or Keys.P)
        Assert.True(Ui.Run(Function(w) w.TabControl1.SelectedTab Is w.TabPage1))
        ' Once Principal is selected, the shortcut is dropped from the title.
        Assert.Equal("Principal", Ui.Run(Function(w) w.TabPage1.Text))
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramAndLibraryVersions()
        Dim shown As String = ""
        ' Joins every control caption with | and closes the dialog, so the captions can be checked
        ' after PerformClick returns.
        Ui.OnDialog = Sub(dialog)
                          shown = String.Join("|", dialog.Controls.Cast(Of Control).Select(Function(c) c.Text))
                          dialog.Close()
                      End Sub
        Ui.Run(Sub(w) w.AcercaToolStripMenuItem.PerformClick())
        Assert.Contains(GetType(SATF.Main).Assembly.GetName().Version.ToString(), shown)
        Assert.Contains("stand-in", shown)
    End Sub
End Class
