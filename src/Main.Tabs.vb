Imports System.IO

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region " Manejo de secuencias/documentos "

    ''' <summary>
    ''' Appends the text of txtEventLog to a file the user picks. dlgSaveEvents is a form-level
    ''' dialog rather than one created per click, so every property is set again on each click,
    ''' which overwrites what a previous use left, including the last chosen file name. Cancelling
    ''' writes nothing and leaves the log box as it is.
    ''' </summary>
    Private Sub btnSaveEvents_Click(sender As Object, e As EventArgs) Handles btnSaveEvents.Click
        dlgSaveEvents.Title = "Seleccionar destino"
        ' The starting folder is the SATF documents directory with "." combined onto it, so the
        ' dialog opens on that directory itself and not on a subfolder.
        dlgSaveEvents.InitialDirectory = My.Computer.FileSystem.CombinePath(SatfMyDocumentsDirectory, ".")
        dlgSaveEvents.Filter = "Archivo de texto (*.TXT)|*.TXT"
        dlgSaveEvents.FilterIndex = 2
        ' Restores the process current directory after the dialog closes, so later relative paths
        ' are not affected by where the user browsed.
        dlgSaveEvents.RestoreDirectory = True
        ' This name is only suggested and the user can change it. Because of the append mode
        ' below, an existing file of that name grows with every save.
        dlgSaveEvents.FileName = "Eventos impresora fiscal TM-T900.txt"

        If dlgSaveEvents.ShowDialog() = DialogResult.OK Then
            ' An OK result is still checked for an empty name, so StreamWriter never receives an
            ' empty path.
            If dlgSaveEvents.FileName <> "" Then
                ' The second argument is True, so choosing an existing file appends the log to it
                ' rather than replacing it.
                Using outputFile As New StreamWriter(dlgSaveEvents.FileName, True)
                    ' WriteLine puts one line terminator after the whole log, so the next save
                    ' appended to the same file begins on a fresh line. The Using block closes and
                    ' flushes the file even if writing throws.
                    outputFile.WriteLine(txtEventLog.Text)
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the event log box with the event list read from the printer, then refreshes the
    ''' status display and releases the port. Whatever GetEvents returns, an empty string included,
    ''' becomes the new content. Nothing is merged with earlier text.
    ''' </summary>
    Private Sub btnGetEvents_Click(sender As Object, e As EventArgs) Handles btnGetEvents.Click
        txtEventLog.Clear()
        txtEventLog.Text = FiscalPrinter.GetEvents()

        ' Called before DesconectarPuerto, the same order every handler here uses.
        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

#End Region
#Region " SAF / S-BF "

    ''' <summary>
    ''' Replaces the hidden SAF text with the clipboard text and then rebuilds every view derived
    ''' from it. txtSAF is the single source: VisualEffect_Select_SAF copies the visible box, the
    ''' decoded page and the serial label from it.
    ''' </summary>
    Private Sub PasteSAF()
        ' GetText returns an empty string when the clipboard holds no text, which clears txtSAF.
        txtSAF.Text = My.Computer.Clipboard.GetText

        ' Must run after txtSAF is assigned, because it reads txtSAF to fill the other views.
        VisualEffect_Select_SAF()
    End Sub

    ''' <summary>
    ''' Copies the hidden txtSAF text, not the selection in the visible box, so the clipboard gets
    ''' the full SAF even if the user changed the selection.
    ''' </summary>
    Private Sub CopySAF()
        Try
            ' Clipboard.SetText throws on an empty string, and it also throws when the clipboard
            ' is held by another process. In both cases the exception is swallowed and the
            ' clipboard is left unchanged.
            My.Computer.Clipboard.SetText(txtSAF.Text)
        Catch
        End Try
    End Sub

    Private Sub btnCopySAF_Click(sender As Object, e As EventArgs) Handles btnCopySAF.Click
        CopySAF()
    End Sub

    ''' <summary>
    ''' Writes text to a file chosen in a SaveFileDialog that starts in the SATF documents folder.
    ''' </summary>
    Private Sub SaveTextAs(ByVal title As String, ByVal file_name As String, ByVal text As String)
        ' A new dialog is created on each call and disposed by the Using block when the method
        ' returns. No FilterIndex is set, so the first filter entry, text files, is preselected,
        ' and the second entry lets the user save under any extension.
        Using dialog As New SaveFileDialog With {.Title = title,
                                                 .InitialDirectory = SatfMyDocumentsDirectory,
                                                 .Filter = "Archivo de texto (*.txt)|*.txt|Todos los archivos (*.*)|*.*",
                                                 .FileName = file_name,
                                                 .RestoreDirectory = True}
            ' AndAlso evaluates the name only after an OK result. Cancel writes nothing.
            If dialog.ShowDialog() = DialogResult.OK AndAlso dialog.FileName <> "" Then
                ' WriteAllText creates the file or replaces its whole content, unlike the event
                ' log save, which appends.
                IO.File.WriteAllText(dialog.FileName, text)
            End If
        End Using
    End Sub

    Private Sub btnSaveSAF_SBF_Click(sender As Object, e As EventArgs) Handles btnSaveSAF_SBF.Click
        ' The suggested name carries the machine serial, so a serial of X123 gives "SAF_SBF
        ' X123.txt". The saved text is the hidden txtSAF, which VisualEffect_Select_SAF keeps
        ' equal to the visible box.
        SaveTextAs("Guardar SAF/SBF", "SAF_SBF " & MachineSerialNumber & ".txt", txtSAF.Text)
    End Sub

    ''' <summary>
    ''' Runs one printer command, followed by the status refresh and port release.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Imprimir reporte de serialización.
        FiscalPrinter.ReportSerialization()

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    ''' <summary>
    ''' Same shape as Button2_Click, but the printer command is the fiscalization report.
    ''' RefreshFPStatus runs whatever the report call returned.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Imprimir reporte de fiscalización.
        FiscalPrinter.PrintFiscalizeReport()

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    ''' <summary>
    ''' Shows the hidden txtSAF in the visible box, selected, its decoded content on the
    ''' "Contenido" page and the serial number, and goes back to the "Original" page.
    ''' </summary>
    Private Sub VisualEffect_Select_SAF()
        ' The visible box mirrors the hidden text. SelectAll highlights all of it, so a manual
        ' copy from the box takes the whole blob.
        txtSAF_visible_for_user.Text = txtSAF.Text
        txtSAF_visible_for_user.SelectAll()
        ' Shows the decoded text on the content page, or nothing when the SAF is not base64 text.
        ' An empty txtSAF also shows nothing.
        SAF_uncrypted.Text = DecodeBase64Text(txtSAF.Text)
        serial_number_SAF_SBF.Text = MachineSerialNumber
        ' Always lands on the encoded page, so after a new paste or read the user first sees the
        ' raw blob, even if the content page was open.
        TabControl_SAF_SBF.SelectedTab = TabPage_SAF_SBF_encrypted
    End Sub

    ''' <summary>
    ''' The text a base64 blob holds, or "" when it is not base64 or does not decode to text.
    ''' </summary>
    Private Function DecodeBase64Text(ByVal blob As String) As String
        ' Any exception from Trim or the base64 parse ends in the Catch, so invalid input never
        ' reaches the caller as an exception.
        Try
            ' The bytes are turned into text with Encoding.Default, the platform's default
            ' encoding, so the same blob can read differently where that default differs. An empty
            ' blob decodes to no bytes and so to an empty string.
            Dim text As String = System.Text.Encoding.Default.GetString(Convert.FromBase64String(blob.Trim))
            ' A single control character that is not whitespace, such as a zero byte, marks the
            ' result as binary, and the whole text is discarded. Tab, carriage return and line
            ' feed count as whitespace and are allowed, so multi-line text passes.
            For Each c As Char In text
                If Char.IsControl(c) AndAlso Not Char.IsWhiteSpace(c) Then Return ""
            Next
            Return text
        Catch
            ' Reached on a format error from the base64 parse, or when blob is Nothing and Trim
            ' throws.
            Return ""
        End Try
    End Function

#End Region
#Region " Encabezados y trailers "

    ''' <summary>
    ''' Reads every header and trailer line from the printer into three boxes: header positions 1 to
    ''' 10 into TextBox1, 11 to 20 into TextBox2, and trailer positions 1 to 10 into TextBox3.
    ''' ReturnCode, set first by GetStatus and then by each read, decides whether the next read
    ''' happens.
    ''' </summary>
    Private Sub btnGetHT_Click(sender As Object, e As EventArgs) Handles btnGetHT.Click
        Dim i As Integer = 1
        Dim TextLine As String = ""
        Dim StatusOk As Boolean

        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()

        ' A False status returns before any header or trailer is read. The boxes have already been
        ' cleared by then.
        StatusOk = FiscalPrinter.GetStatus()
        ' This early return skips RefreshFPStatus and DesconectarPuerto, which the normal path
        ' runs at the end.
        If StatusOk = False Then
            Exit Sub
        End If

        ' Positions 1 to 10 go to TextBox1 and 11 to 20 go to TextBox2. Once a read fails, later
        ' positions are skipped, and the trailer loop then reads nothing either.
        While i <= 20
            ' The check comes before each read, so the read that fails still has its returned text
            ' appended. Only the positions after it are skipped.
            If FiscalPrinter.ReturnCode = 0 Then
                TextLine = FiscalPrinter.GetHeader(i)
                ' For example, i = 3 appends the line plus a newline to TextBox1. The case i = 10
                ' is handled below, without a newline.
                If i < 10 Then
                    TextBox1.AppendText(TextLine + Environment.NewLine)
                End If
                If i = 10 Then
                    ' The tenth line gets no trailing newline so the box holds exactly ten lines.
                    ' A trailing newline would add an empty eleventh entry to Lines.
                    TextBox1.AppendText(TextLine)
                End If
                ' Positions 11 to 19 become the first nine lines of TextBox2, so header position n
                ' is line n - 10 of that box. btnSendHeaders2_Click adds the same offset back.
                If i > 10 And i < 20 Then
                    TextBox2.AppendText(TextLine + Environment.NewLine)
                End If
                If i = 20 Then
                    ' No trailing newline, for the same ten-line reason as position 10.
                    TextBox2.AppendText(TextLine)
                End If
            End If
            i = i + 1
        End While

        ' The counter restarts at 1 because trailer positions are numbered from 1, separately from
        ' the header positions.
        i = 1
        While i <= 10
            If FiscalPrinter.ReturnCode = 0 Then
                TextLine = FiscalPrinter.GetTrailer(i)
                If i < 10 Then
                    TextBox3.AppendText(TextLine + Environment.NewLine)
                End If
                If i = 10 Then
                    ' No trailing newline, for the same ten-line reason as the header boxes.
                    TextBox3.AppendText(TextLine)
                End If
            End If
            i = i + 1
        End While

        ' Runs whatever the reads returned. Only the status failure above skips it.
        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    ''' <summary>
    ''' After a Yes, writes TextBox1 to header positions 1 to 10. The answer gates only the writes:
    ''' RefreshFPStatus and DesconectarPuerto also run after No, so the port is released either way.
    ''' </summary>
    Private Sub btnSendHeaders1_Click(sender As Object, e As EventArgs) Handles btnSendHeaders1.Click
        Dim i As Integer
        Dim MsgBox_Result As MsgBoxResult
        Dim TextLines As String()

        ' The message box is shown inside the Using block, so the Centered_MessageBox created with
        ' the form exists while the box is open and is disposed as soon as the user answers.
        Using New Centered_MessageBox(Me)
            MsgBox_Result = MsgBox("Atención: Se setearan las lineas de encabezados correspondientes al emisor. ¿Desea continuar?", MsgBoxStyle.YesNo, "¡Advertencia!")
        End Using

        If MsgBox_Result = MsgBoxResult.Yes Then
            ' Lines splits the box text at line breaks. A trailing line break in the box yields an
            ' extra empty entry, which then counts as one of the ten.
            TextLines = TextBox1.Lines
            ' Forces exactly ten entries (indexes 0 to 9): extra lines in the box are dropped and
            ' missing ones become Nothing. With three typed lines, positions 4 to 10 are sent
            ' Nothing. An empty box gives ten Nothing entries.
            ReDim Preserve TextLines(9)
            ' The result is ignored, but the call sets ReturnCode, which gates the first
            ' SetHeader. After any failed write the rest are skipped, because nothing else in the
            ' loop changes ReturnCode.
            FiscalPrinter.GetStatus()
            ' After the ReDim the upper bound is 9, so the loop always makes ten passes, each
            ' gated on the code the previous write left.
            For i = 0 To TextLines.GetUpperBound(0)
                If FiscalPrinter.ReturnCode = 0 Then
                    ' Header positions are one-based, while the array index is zero-based.
                    FiscalPrinter.SetHeader(i + 1, TextLines(i))
                End If
            Next
        End If

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    ''' <summary>
    ''' Same flow as btnSendHeaders1_Click, but for TextBox2 and header positions 11 to 20.
    ''' btnGetHT_Click fills this box in the same order, so a read followed by a send writes each
    ''' line back to its own position.
    ''' </summary>
    Private Sub btnSendHeaders2_Click(sender As Object, e As EventArgs) Handles btnSendHeaders2.Click
        Dim i As Integer
        Dim MsgBox_Result As MsgBoxResult
        Dim TextLines As String()

        Using New Centered_MessageBox(Me)
            MsgBox_Result = MsgBox("Atención: Se setearan las lineas de encabezados correspondientes al cliente. ¿Desea continuar?",
                                   MsgBoxStyle.YesNo, "¡Advertencia!")
        End Using

        If MsgBox_Result = MsgBoxResult.Yes Then
            TextLines = TextBox2.Lines
            ' Same ten-entry rule as the issuer header block. Index 0 to 9 maps to positions 11 to
            ' 20 through the +11 below.
            ReDim Preserve TextLines(9)
            ' As in the issuer block, this call sets ReturnCode before the first write, and its
            ' Boolean result is not checked.
            FiscalPrinter.GetStatus()
            For i = 0 To TextLines.GetUpperBound(0)
                If FiscalPrinter.ReturnCode = 0 Then
                    ' Index 0 maps to position 11, and index 9 maps to position 20.
                    FiscalPrinter.SetHeader(i + 11, TextLines(i))
                End If
            Next
        End If

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    ''' <summary>
    ''' Writes TextBox3 to trailer positions 1 to 10. It uses the same confirmation, ten-entry
    ''' padding and stop-at-first-failure rule as the header senders.
    ''' </summary>
    Private Sub btnSendTrailers1_Click(sender As Object, e As EventArgs) Handles btnSendTrailers1.Click
        Dim i As Integer
        Dim MsgBox_Result As MsgBoxResult
        Dim TextLines As String()

        Using New Centered_MessageBox(Me)
            MsgBox_Result = MsgBox("Atención: Se setearan las lineas de cola. ¿Desea continuar?",
                                   MsgBoxStyle.YesNo, "¡Advertencia!")
        End Using

        If MsgBox_Result = MsgBoxResult.Yes Then
            TextLines = TextBox3.Lines
            ' Same ten-entry rule. Trailers use positions 1 to 10.
            ReDim Preserve TextLines(9)
            FiscalPrinter.GetStatus()
            For i = 0 To TextLines.GetUpperBound(0)
                If FiscalPrinter.ReturnCode = 0 Then
                    ' Index 0 goes to trailer 1 and index 9 to trailer 10.
                    FiscalPrinter.SetTrailer(i + 1, TextLines(i))
                End If
            Next
        End If

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    ''' <summary>
    ''' Reads the SAF from the printer into the hidden box, then rebuilds the visible, decoded and
    ''' serial views from it.
    ''' </summary>
    Private Sub btnGetSAF_Click(sender As Object, e As EventArgs) Handles btnGetSAF.Click
        txtSAF.Clear()
        ' Whatever GetSAF returns, an empty string included, replaces the previous SAF.
        txtSAF.Text = FiscalPrinter.GetSAF()

        VisualEffect_Select_SAF()

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    Private Sub btnGetSBF_Click(sender As Object, e As EventArgs) Handles btnGetSBF.Click
        ' Only the mode number 3 is compared here. Any other mode takes the Else branch.
        Const FiscalModeConst As Integer = 3
        Dim MsgBox_Result As MsgBoxResult
        ' GetStatus runs before FiscalMode is compared. Its Boolean result is not checked, so the
        ' comparisons use whatever mode the printer object holds afterwards.
        FiscalPrinter.GetStatus()

        ' The refresh comes before the question, so the displayed status is current while the user
        ' decides.
        RefreshFPStatus(False, False, False, False)

        ' Only mode 3 (FiscalModeConst) asks for confirmation and requests deregistration. The
        ' printed paper is the result in that case, and the user is told to power-cycle and then
        ' request the SBF. In any other mode the code returned by GetSBF is shown in txtSAF.
        If FiscalPrinter.FiscalMode = FiscalModeConst Then
            Using New Centered_MessageBox(Me)
                MsgBox_Result = MsgBox("Atención: Se dará de baja el equipo y pasará el equipo a modo entrenamiento. ¿Desea continuar?",
                                       MsgBoxStyle.YesNo, "¡Advertencia!")
            End Using

            ' Answering No leaves the printer as is and calls DesconectarPuerto before returning.
            If MsgBox_Result = MsgBoxResult.No Then
                DesconectarPuerto()
                Exit Sub
            End If
        End If

        ' Cleared before both branches, so a previous code never stays visible after this request.
        txtSAF.Clear()

        If FiscalPrinter.FiscalMode = FiscalModeConst Then
            ' In this branch the returned string is discarded, and the printed paper is the
            ' output.
            FiscalPrinter.GetSBF()
            ' The confirmation message is shown only when the deregistration request succeeded.
            ' DesconectarPuerto runs on both outcomes.
            If FiscalPrinter.ReturnCode = 0 Then
                Using New Centered_MessageBox(Me)
                    MsgBox_Result = MsgBox("Observe el papel impreso a fin de verificar la baja." & vbNewLine & vbNewLine & "Una vez que vuelva a encender la impresora fiscal. Podrá solicitar la SBF.", MsgBoxStyle.OkOnly, "¡Solicitud de baja fiscal!")
                End Using
            End If
            ' Unlike the other branch, no second RefreshFPStatus runs here, so the display keeps
            ' the state refreshed before the question.
            DesconectarPuerto()
        Else
            ' Outside mode 3 the returned text takes the SAF's place in txtSAF, so the copy, save
            ' and decode features of the SAF page work on the SBF too.
            txtSAF.Text = FiscalPrinter.GetSBF()

            VisualEffect_Select_SAF()
            RefreshFPStatus(False, False, False, False)

            DesconectarPuerto()
        End If

    End Sub

#End Region
#Region " CAF "

    ''' <summary>
    ''' Puts the printer into fiscal mode with the CAF held in txtCAF. Preconditions are checked in
    ''' this order: a readable status, a non-empty CAF, mode 2, a configured VAT responsibility and
    ''' a non-blank standard rate. The first one that fails shows a red message in txtStatus,
    ''' releases the port and returns. Nothing is sent to the printer until every check passes and
    ''' the user confirms.
    ''' </summary>
    Private Sub btnSendCAF_Click(sender As Object, e As EventArgs) Handles btnSendCAF.Click
        Dim MsgBox_Result As MsgBoxResult

        ' RefreshFPStatus runs only after a successful status read. On failure, DesconectarPuerto
        ' runs and nothing is sent.
        If FiscalPrinter.GetStatus() Then
            ' The refresh shows the printer state before the checks below run.
            RefreshFPStatus(False, False, False, False)
        Else
            DesconectarPuerto()
            Exit Sub
        End If

        'verificar CAF
        If txtCAF.Text.Length = 0 Then
            txtStatus.Text = "Falta copiar/cargar CAF"
            ' This error styling stays on txtStatus after the handler returns, until other code
            ' sets it again.
            txtStatus.Font = New Font("Tahoma", 14, FontStyle.Regular)
            txtStatus.ForeColor = Color.Red
            DesconectarPuerto()
            Exit Sub
        End If

        'verificar modo de la impresora
        If FiscalPrinter.FiscalMode <> 2 Then
            txtStatus.Text = "Impresora Fiscal no se encuentra en modo entrenamiento"
            txtStatus.Font = New Font("Tahoma", 14, FontStyle.Regular)
            txtStatus.ForeColor = Color.Red
            DesconectarPuerto()
            Exit Sub
        End If

        'verificar la responsabilidad frente al IVA
        If FiscalPrinter.GetVATType = -1 Then
            txtStatus.Text = "Falta configurar la responsabilidad frente al IVA"
            txtStatus.Font = New Font("Tahoma", 14, FontStyle.Regular)
            txtStatus.ForeColor = Color.Red
            DesconectarPuerto()
            Exit Sub
        End If

        ' Trim makes a rate that holds only spaces count as missing.
        If FiscalPrinter.GetStdVAT.Trim = "" Then
            txtStatus.Text = "Falta configurar la tasa de IVA estándar"
            txtStatus.Font = New Font("Tahoma", 14, FontStyle.Regular)
            txtStatus.ForeColor = Color.Red
            DesconectarPuerto()
            Exit Sub
        End If

        Using New Centered_MessageBox(Me)
            MsgBox_Result = MsgBox("Atención: Se pasará el equipo a modo fiscal. ¿Desea continuar?", MsgBoxStyle.YesNo, " ¡Advertencia!")
        End Using
        ' Any answer other than No continues to the mode change.
        If MsgBox_Result = MsgBoxResult.No Then
            DesconectarPuerto()
            Exit Sub
        End If

        ' Steps run in a fixed order, and each runs only if the previous one left ReturnCode at 0,
        ' so a failure skips everything after it. If the first ZClose fails, one TechTicket plus a
        ' second ZClose is tried before giving up.
        FiscalPrinter.ZClose()

        ' Trace of the retry: if ZClose fails and TechTicket also fails, the second ZClose is not
        ' tried, and ReturnCode keeps the TechTicket code, so the whole block below is skipped.
        If FiscalPrinter.ReturnCode <> 0 Then
            FiscalPrinter.TechTicket()
            If FiscalPrinter.ReturnCode = 0 Then
                FiscalPrinter.ZClose()
            End If
        End If

        ' SetCAF is reached only after a ZClose that succeeded, either directly or on the retry
        ' above. The technical ticket, the closing and the fiscalization report follow, each gated
        ' on the step before.
        If FiscalPrinter.ReturnCode = 0 Then
            ' The CAF text is sent exactly as held, with no trimming, so a trailing line break
            ' from a loaded file or the clipboard goes with it.
            FiscalPrinter.SetCAF(txtCAF.Text)
            If FiscalPrinter.ReturnCode = 0 Then
                FiscalPrinter.TechTicket()
            End If
            If FiscalPrinter.ReturnCode = 0 Then
                FiscalPrinter.ZClose()
            End If
            If FiscalPrinter.ReturnCode = 0 Then
                FiscalPrinter.PrintFiscalizeReport()
            End If
        End If

        ' Runs whether the sequence completed or stopped part way.
        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    ''' <summary>
    ''' The CAF counterpart of PasteSAF. It replaces the hidden CAF text and rebuilds the visible,
    ''' decoded and serial views.
    ''' </summary>
    Private Sub PasteCAF()
        ' An empty clipboard gives an empty CAF. The send handler rejects that case through its
        ' length check.
        txtCAF.Text = My.Computer.Clipboard.GetText

        VisualEffect_Select_CAF()
    End Sub

    Private Sub btnPasteCAF_Click(sender As Object, e As EventArgs) Handles btnPasteCAF.Click
        PasteCAF()
    End Sub

    Private Sub btnCopyCAF_Click(sender As Object, e As EventArgs) Handles btnCopyCAF.Click
        CopyCAF()
    End Sub

    ''' <summary>
    ''' With a serial of X123, the suggested name is "CAF X123.txt".
    ''' </summary>
    Private Sub btnSaveCAF_Click(sender As Object, e As EventArgs) Handles btnSaveCAF.Click
        SaveTextAs("Guardar CAF", "CAF " & MachineSerialNumber & ".txt", txtCAF.Text)
    End Sub

    ''' <summary>
    ''' Loads a whole file into the hidden CAF box. Cancel leaves the current CAF untouched. Text
    ''' files are listed first, with an all-files entry for other extensions.
    ''' </summary>
    Private Sub btnLoadCAF_Click(sender As Object, e As EventArgs) Handles btnLoadCAF.Click
        Using dialog As New OpenFileDialog With {.Title = "Cargar CAF",
                                                 .InitialDirectory = SatfMyDocumentsDirectory,
                                                 .Filter = "Archivo de texto (*.txt)|*.txt|Todos los archivos (*.*)|*.*"}
            If dialog.ShowDialog() = DialogResult.OK Then
                ' ReadAllText keeps every character, trailing line breaks included. The decoded
                ' view ignores surrounding whitespace because DecodeBase64Text trims, but the
                ' stored CAF keeps it.
                txtCAF.Text = IO.File.ReadAllText(dialog.FileName)
                VisualEffect_Select_CAF()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Copies the hidden txtCAF, so the clipboard gets the full blob whatever is selected in the
    ''' visible box.
    ''' </summary>
    Private Sub CopyCAF()
        Try
            ' Same as CopySAF: an empty text or a busy clipboard leaves the clipboard unchanged.
            My.Computer.Clipboard.SetText(txtCAF.Text)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as VisualEffect_Select_SAF, for the CAF controls: it mirrors the visible box,
    ''' fills the decoded page and serial label, and returns to the encoded page.
    ''' </summary>
    Private Sub VisualEffect_Select_CAF()
        txtCAF_visible_for_user.Text = txtCAF.Text
        txtCAF_visible_for_user.SelectAll()
        CAF_uncrypted.Text = DecodeBase64Text(txtCAF.Text)
        serial_number_CAF.Text = MachineSerialNumber
        TabControl_CAF.SelectedTab = TabPage_CAF_encrypted
    End Sub

#End Region
#Region " Preferencias "

    ''' <summary>
    ''' Reads the preferences of the receipt type chosen in ComboBoxTipoComprobante, then the four
    ''' settings shared by all types. The type-specific call fills only the controls it is given,
    ''' and the rest stay as limpiarPreferencias left them.
    ''' </summary>
    Private Sub btnGetPref_Click(sender As Object, e As EventArgs) Handles btnGetPref.Click
        Dim StatusOk As Boolean

        ' Cleared first so values from a previously selected receipt type don't linger in controls
        ' that this type does not fill.
        limpiarPreferencias()

        StatusOk = FiscalPrinter.GetStatus()
        ' This early return skips RefreshFPStatus and DesconectarPuerto and leaves the controls
        ' cleared.
        If StatusOk = False Then
            Exit Sub
        End If

        ' Matching is on the exact combo text, accents included. It has to agree with the strings
        ' in btnSetPref_Click and ComboBoxTipoComprobante_SelectedIndexChanged.
        Select Case ComboBoxTipoComprobante.Text
            Case "Todo (sólo enviar)"
                Using New Centered_MessageBox(Me)
                    MsgBox("No se pueden obtener las preferencias de todos los comprobantes, por favor seleccione un tipo de comprobante específico e inténtelo nuevamente.",
                           MsgBoxStyle.Information, "Información")
                End Using

            ' Thirteen values: eleven checkboxes plus the automatic payment description and code.
            Case "Tique/Tique Nota de crédito"
                If FiscalPrinter.ReturnCode = 0 Then
                    ' These arguments are control properties. The printer values reach the
                    ' controls only if the parameters are ByRef, in which case VB writes each
                    ' property back after the call.
                    FiscalPrinter.GetTckPref(CheckBoxImprimirTotalPagadoVuelto.Checked,
                                             CheckBoxSepararEncabezadoYColas.Checked,
                                             CheckBoxImprimirConsumidorFinal.Checked,
                                             CheckBoxImprimirDomicilioComercial.Checked,
                                             CheckBoxImprimirNombreFantasia.Checked,
                                             CheckBoxImprimirIngresosBrutos.Checked,
                                             CheckBoxImprimirLogoUsuario.Checked,
                                             CheckBoxRealizarPagoAutomatico.Checked,
                                             CheckBoxSepararMontoTotal.Checked,
                                             CheckBoxImprimirCantidadesUnitarias.Checked,
                                             CheckBoxImprimirQR.Checked,
                                             TextBoxDescripcionPagoAutomatico.Text,
                                             ComboBoxCodigoPagoAutomatico.SelectedIndex)
                End If

            ' Eleven values, the ticket set without the final-consumer and unit-quantity boxes.
            Case "Tique Factura/Nota de débito"
                If FiscalPrinter.ReturnCode = 0 Then
                    FiscalPrinter.GetTckInvPref(CheckBoxImprimirTotalPagadoVuelto.Checked,
                                                CheckBoxSepararEncabezadoYColas.Checked,
                                                CheckBoxImprimirDomicilioComercial.Checked,
                                                CheckBoxImprimirNombreFantasia.Checked,
                                                CheckBoxImprimirIngresosBrutos.Checked,
                                                CheckBoxImprimirLogoUsuario.Checked,
                                                CheckBoxRealizarPagoAutomatico.Checked,
                                                CheckBoxSepararMontoTotal.Checked,
                                                CheckBoxImprimirQR.Checked,
                                                TextBoxDescripcionPagoAutomatico.Text,
                                                ComboBoxCodigoPagoAutomatico.SelectedIndex)
                End If

            ' Seven checkboxes and no payment-related controls.
            Case "Nota de crédito"
                If FiscalPrinter.ReturnCode = 0 Then
                    FiscalPrinter.GetCrdNotePref(CheckBoxSepararEncabezadoYColas.Checked,
                                                 CheckBoxImprimirDomicilioComercial.Checked,
                                                 CheckBoxImprimirNombreFantasia.Checked,
                                                 CheckBoxImprimirIngresosBrutos.Checked,
                                                 CheckBoxImprimirLogoUsuario.Checked,
                                                 CheckBoxSepararMontoTotal.Checked,
                                                 CheckBoxImprimirQR.Checked)
                End If

            ' Eight checkboxes. Among the type-specific calls, only this one uses the company
            ' name, point of sale, start of activities and fiscal data boxes.
            Case "DNFH genérico/uso interno"
                If FiscalPrinter.ReturnCode = 0 Then
                    FiscalPrinter.GetDNFPref(CheckBoxImprimirRazonSocial.Checked,
                                             CheckBoxImprimirPuntoVenta.Checked,
                                             CheckBoxImprimirNombreFantasia.Checked,
                                             CheckBoxImprimirIngresosBrutos.Checked,
                                             CheckBoxImprimirInicioActividades.Checked,
                                             CheckBoxImprimirLogoUsuario.Checked,
                                             CheckBoxImprimirDomicilioComercial.Checked,
                                             CheckBoxImprimirDatosFiscales.Checked)
                End If

            ' Six checkboxes. The payment detail box appears in no other preference call.
            Case "DNFHs"
                If FiscalPrinter.ReturnCode = 0 Then
                    FiscalPrinter.GetDNFHPref(CheckBoxImprimirDetallePagos.Checked,
                                              CheckBoxSepararEncabezadoYColas.Checked,
                                              CheckBoxImprimirNombreFantasia.Checked,
                                              CheckBoxImprimirLogoUsuario.Checked,
                                              CheckBoxSepararMontoTotal.Checked,
                                              CheckBoxImprimirQR.Checked)
                End If

            Case Else
                Using New Centered_MessageBox(Me)
                    MsgBox("No se pueden obtener las preferencias, por favor seleccione un tipo de comprobante específico e inténtelo nuevamente.",
                           MsgBoxStyle.Information, "Información")
                End Using
        End Select

        If FiscalPrinter.ReturnCode = 0 Then
            ' Each shared read runs only if all previous calls succeeded, so one failure leaves
            ' the remaining controls as limpiarPreferencias left them.
            CheckBoxRealizaCorteInteligente.Checked = FiscalPrinter.GetIntelCut()
        End If
        If FiscalPrinter.ReturnCode = 0 Then
            ' The font index maps one to one, with no offset, unlike the density.
            ComboBoxFuente.SelectedIndex = FiscalPrinter.GetFont()
        End If
        If FiscalPrinter.ReturnCode = 0 Then
            ' Combo index 0 corresponds to density 1. For example, density 3 selects index 2, and
            ' the write path adds the 1 back.
            ComboBoxDensidad.SelectedIndex = (FiscalPrinter.GetDensity - 1)
        End If
        ' The payment summary is a shared setting, so this box is filled for every type.
        If FiscalPrinter.ReturnCode = 0 Then
            CheckBoxImprimirArqueoDePagos.Checked = FiscalPrinter.GetPaymentSummary()
        End If

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    Private Sub btnSetPref_Click(sender As Object, e As EventArgs) Handles btnSetPref.Click
        Dim StatusOk As Boolean

        StatusOk = FiscalPrinter.GetStatus()
        ' A False status returns before anything is written to the printer.
        If StatusOk = False Then
            ' As in btnGetPref_Click, this return skips RefreshFPStatus and DesconectarPuerto.
            Exit Sub
        End If

        ' Shared settings are written before the type-specific ones and regardless of the selected
        ' type, including in Case Else.
        If FiscalPrinter.ReturnCode = 0 Then
            FiscalPrinter.SetIntelCut(CheckBoxRealizaCorteInteligente.Checked)
        End If

        If FiscalPrinter.ReturnCode = 0 Then
            ' The font index is sent unchanged, so with nothing selected SelectedIndex is -1 and
            ' -1 is sent. The density below is sent as 0 in that case (-1 + 1).
            FiscalPrinter.SetFont(ComboBoxFuente.SelectedIndex)
        End If

        If FiscalPrinter.ReturnCode = 0 Then
            ' Converts the zero-based combo index back to density. Index 0 is sent as 1.
            FiscalPrinter.SetDensity(ComboBoxDensidad.SelectedIndex + 1)
        End If

        If FiscalPrinter.ReturnCode = 0 Then
            FiscalPrinter.SetPaymentSummary(CheckBoxImprimirArqueoDePagos.Checked)
        End If

        ' Runs whatever the earlier writes returned, and the type-specific writes below are gated
        ' on the ReturnCode this call leaves.
        FiscalPrinter.GetPaymentSummary()

        ' Uses the same case strings as btnGetPref_Click. Text that matches none of them falls to
        ' Case Else.
        Select Case ComboBoxTipoComprobante.Text
            ' Sends every receipt type's preferences from the same controls, in a fixed order,
            ' stopping at the first failure.
            Case "Todo (sólo enviar)"
                If FiscalPrinter.ReturnCode = 0 Then
                    FiscalPrinter.SetTckPref(CheckBoxImprimirTotalPagadoVuelto.Checked,
                                             CheckBoxSepararEncabezadoYColas.Checked,
                                             CheckBoxImprimirConsumidorFinal.Checked,
                                             CheckBoxImprimirDomicilioComercial.Checked,
                                             CheckBoxImprimirNombreFantasia.Checked,
                                             CheckBoxImprimirIngresosBrutos.Checked,
                                             CheckBoxImprimirLogoUsuario.Checked,
                                             CheckBoxRealizarPagoAutomatico.Checked,
                                             CheckBoxSepararMontoTotal.Checked,
                                             CheckBoxImprimirCantidadesUnitarias.Checked,
                                             CheckBoxImprimirQR.Checked,
                                             TextBoxDescripcionPagoAutomatico.Text,
                                             ComboBoxCodigoPagoAutomatico.SelectedIndex)
                End If
                If FiscalPrinter.ReturnCode = 0 Then
                    FiscalPrinter.SetTckInvPref(CheckBoxImprimirTotalPagadoVuelto.Checked,
                                                CheckBoxSepararEncabezadoYColas.Checked,
                                                CheckBoxImprimirDomicilioComercial.Checked,
                                                CheckBoxImprimirNombreFantasia.Checked,
                                                CheckBoxImprimirIngresosBrutos.Checked,
                                                CheckBoxImprimirLogoUsuario.Checked,
                                                CheckBoxRealizarPagoAutomatico.Checked,
                                                CheckBoxSepararMontoTotal.Checked,
                                                CheckBoxImprimirQR.Checked,
                                                TextBoxDescripcionPagoAutomatico.Text,
                                                ComboBoxCodigoPagoAutomatico.SelectedIndex)
                End If
                If FiscalPrinter.ReturnCode = 0 Then
                    FiscalPrinter.SetCrdNotePref(CheckBoxSepararEncabezadoYColas.Checked,
                                                 CheckBoxImprimirDomicilioComercial.Checked,
                                                 CheckBoxImprimirNombreFantasia.Checked,
                                                 CheckBoxImprimirIngresosBrutos.Checked,
                                                 CheckBoxImprimirLogoUsuario.Checked,
                                                 CheckBoxSepararMontoTotal.Checked,
                                                 CheckBoxImprimirQR.Checked)
                End If
                If FiscalPrinter.ReturnCode = 0 Then
                    FiscalPrinter.SetDNFPref(CheckBoxImprimirRazonSocial.Checked,
                                             CheckBoxImprimirPuntoVenta.Checked,
                                             CheckBoxImprimirNombreFantasia.Checked,
                                             CheckBoxImprimirIngresosBrutos.Checked,
                                             CheckBoxImprimirInicioActividades.Checked,
                                             CheckBoxImprimirLogoUsuario.Checked,
                                             CheckBoxImprimirDomicilioComercial.Checked,
                                             CheckBoxImprimirDatosFiscales.Checked)
                End If
                If FiscalPrinter.ReturnCode = 0 Then
                    FiscalPrinter.SetDNFHPref(CheckBoxImprimirDetallePagos.Checked,
                                              CheckBoxSepararEncabezadoYColas.Checked,
                                              CheckBoxImprimirNombreFantasia.Checked,
                                              CheckBoxImprimirLogoUsuario.Checked,
                                              CheckBoxSepararMontoTotal.Checked,
                                              CheckBoxImprimirQR.Checked)
                End If

            Case "Tique/Tique Nota de crédito"
                If FiscalPrinter.ReturnCode = 0 Then
                    FiscalPrinter.SetTckPref(CheckBoxImprimirTotalPagadoVuelto.Checked,
                                             CheckBoxSepararEncabezadoYColas.Checked,
                                             CheckBoxImprimirConsumidorFinal.Checked,
                                             CheckBoxImprimirDomicilioComercial.Checked,
                                             CheckBoxImprimirNombreFantasia.Checked,
                                             CheckBoxImprimirIngresosBrutos.Checked,
                                             CheckBoxImprimirLogoUsuario.Checked,
                                             CheckBoxRealizarPagoAutomatico.Checked,
                                             CheckBoxSepararMontoTotal.Checked,
                                             CheckBoxImprimirCantidadesUnitarias.Checked,
                                             CheckBoxImprimirQR.Checked,
                                             TextBoxDescripcionPagoAutomatico.Text,
                                             ComboBoxCodigoPagoAutomatico.SelectedIndex)
                End If

            Case "Tique Factura/Nota de débito"
                If FiscalPrinter.ReturnCode = 0 Then
                    FiscalPrinter.SetTckInvPref(CheckBoxImprimirTotalPagadoVuelto.Checked,
                                                CheckBoxSepararEncabezadoYColas.Checked,
                                                CheckBoxImprimirDomicilioComercial.Checked,
                                                CheckBoxImprimirNombreFantasia.Checked,
                                                CheckBoxImprimirIngresosBrutos.Checked,
                                                CheckBoxImprimirLogoUsuario.Checked,
                                                CheckBoxRealizarPagoAutomatico.Checked,
                                                CheckBoxSepararMontoTotal.Checked,
                                                CheckBoxImprimirQR.Checked,
                                                TextBoxDescripcionPagoAutomatico.Text,
                                                ComboBoxCodigoPagoAutomatico.SelectedIndex)
                End If

            Case "Nota de crédito"
                If FiscalPrinter.ReturnCode = 0 Then
                    FiscalPrinter.SetCrdNotePref(CheckBoxSepararEncabezadoYColas.Checked,
                                                 CheckBoxImprimirDomicilioComercial.Checked,
                                                 CheckBoxImprimirNombreFantasia.Checked,
                                                 CheckBoxImprimirIngresosBrutos.Checked,
                                                 CheckBoxImprimirLogoUsuario.Checked,
                                                 CheckBoxSepararMontoTotal.Checked,
                                                 CheckBoxImprimirQR.Checked)
                End If

            Case "DNFH genérico/uso interno"
                If FiscalPrinter.ReturnCode = 0 Then
                    FiscalPrinter.SetDNFPref(CheckBoxImprimirRazonSocial.Checked,
                                             CheckBoxImprimirPuntoVenta.Checked,
                                             CheckBoxImprimirNombreFantasia.Checked,
                                             CheckBoxImprimirIngresosBrutos.Checked,
                                             CheckBoxImprimirInicioActividades.Checked,
                                             CheckBoxImprimirLogoUsuario.Checked,
                                             CheckBoxImprimirDomicilioComercial.Checked,
                                             CheckBoxImprimirDatosFiscales.Checked)
                End If

            Case "DNFHs"
                If FiscalPrinter.ReturnCode = 0 Then
                    FiscalPrinter.SetDNFHPref(CheckBoxImprimirDetallePagos.Checked,
                                              CheckBoxSepararEncabezadoYColas.Checked,
                                              CheckBoxImprimirNombreFantasia.Checked,
                                              CheckBoxImprimirLogoUsuario.Checked,
                                              CheckBoxSepararMontoTotal.Checked,
                                              CheckBoxImprimirQR.Checked)
                End If

            ' Reached when the text matches no case. The shared settings above have already been
            ' written by this point.
            Case Else
                Using New Centered_MessageBox(Me)
                    MsgBox("No se pueden configurar las preferencias particulares de un tipo de documento especifico." & " Por favor seleccione un tipo de comprobante específico e inténtelo nuevamente.",
                           MsgBoxStyle.Information, "Información")
                End Using
        End Select

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    ''' <summary>
    ''' Enables the controls that btnGetPref and btnSetPref read or write for the chosen document
    ''' type (every one for "Todo (sólo enviar)") and disables the rest.
    ''' </summary>
    Private Sub ComboBoxTipoComprobante_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxTipoComprobante.SelectedIndexChanged
        ' Each array lists the controls passed to the matching Get and Set preference calls, in
        ' the same order. When a preference is added to one of those calls, its list here has to
        ' change with it.
        Dim ticket As Control() = {CheckBoxImprimirTotalPagadoVuelto, CheckBoxSepararEncabezadoYColas, CheckBoxImprimirConsumidorFinal,
                                   CheckBoxImprimirDomicilioComercial, CheckBoxImprimirNombreFantasia, CheckBoxImprimirIngresosBrutos,
                                   CheckBoxImprimirLogoUsuario, CheckBoxRealizarPagoAutomatico, CheckBoxSepararMontoTotal,
                                   CheckBoxImprimirCantidadesUnitarias, CheckBoxImprimirQR, TextBoxDescripcionPagoAutomatico,
                                   ComboBoxCodigoPagoAutomatico}
        Dim invoice As Control() = {CheckBoxImprimirTotalPagadoVuelto, CheckBoxSepararEncabezadoYColas, CheckBoxImprimirDomicilioComercial,
                                    CheckBoxImprimirNombreFantasia, CheckBoxImprimirIngresosBrutos, CheckBoxImprimirLogoUsuario,
                                    CheckBoxRealizarPagoAutomatico, CheckBoxSepararMontoTotal, CheckBoxImprimirQR,
                                    TextBoxDescripcionPagoAutomatico, ComboBoxCodigoPagoAutomatico}
        Dim credit_note As Control() = {CheckBoxSepararEncabezadoYColas, CheckBoxImprimirDomicilioComercial, CheckBoxImprimirNombreFantasia,
                                        CheckBoxImprimirIngresosBrutos, CheckBoxImprimirLogoUsuario, CheckBoxSepararMontoTotal, CheckBoxImprimirQR}
        Dim dnf As Control() = {CheckBoxImprimirRazonSocial, CheckBoxImprimirPuntoVenta, CheckBoxImprimirNombreFantasia,
                                CheckBoxImprimirIngresosBrutos, CheckBoxImprimirInicioActividades, CheckBoxImprimirLogoUsuario,
                                CheckBoxImprimirDomicilioComercial, CheckBoxImprimirDatosFiscales}
        Dim dnfh As Control() = {CheckBoxImprimirDetallePagos, CheckBoxSepararEncabezadoYColas, CheckBoxImprimirNombreFantasia,
                                 CheckBoxImprimirLogoUsuario, CheckBoxSepararMontoTotal, CheckBoxImprimirQR}
        ' Union drops duplicates, so each shared control appears once: the 13 ticket controls, 4
        ' more from the generic DNFH list and 1 from the DNFHs list give 18. The invoice and
        ' credit-note lists are not added because all their controls are already in the ticket
        ' list.
        Dim all_options As Control() = ticket.Union(dnf).Union(dnfh).ToArray()
        Dim chosen As Control()
        Select Case ComboBoxTipoComprobante.Text
            Case "Tique/Tique Nota de crédito"
                chosen = ticket
            Case "Tique Factura/Nota de débito"
                chosen = invoice
            Case "Nota de crédito"
                chosen = credit_note
            Case "DNFH genérico/uso interno"
                chosen = dnf
            Case "DNFHs"
                chosen = dnfh
            Case Else
                chosen = all_options
        End Select
        ' Only the 18 controls in all_options are touched, so the shared smart cut, font, density
        ' and payment summary controls are never disabled here. Contains compares references, so
        ' each control is found by identity.
        For Each option_control As Control In all_options
            option_control.Enabled = chosen.Contains(option_control)
        Next
    End Sub

    ''' <summary>
    ''' Unchecks the 18 preference boxes, the shared smart-cut and payment-summary boxes included,
    ''' and empties the payment description. The font, density and payment-code combos keep their
    ''' values, so after a failed read they still show what they held before.
    ''' </summary>
    Private Sub limpiarPreferencias()
        For Each check As CheckBox In New CheckBox() {CheckBoxSepararMontoTotal, CheckBoxImprimirCantidadesUnitarias,
                                                      CheckBoxRealizaCorteInteligente, CheckBoxImprimirTotalPagadoVuelto,
                                                      CheckBoxRealizarPagoAutomatico, CheckBoxImprimirArqueoDePagos,
                                                      CheckBoxSepararEncabezadoYColas, CheckBoxImprimirConsumidorFinal,
                                                      CheckBoxImprimirDomicilioComercial, CheckBoxImprimirNombreFantasia,
                                                      CheckBoxImprimirIngresosBrutos, CheckBoxImprimirLogoUsuario,
                                                      CheckBoxImprimirQR, CheckBoxImprimirRazonSocial, CheckBoxImprimirPuntoVenta,
                                                      CheckBoxImprimirInicioActividades, CheckBoxImprimirDatosFiscales,
                                                      CheckBoxImprimirDetallePagos}
            check.Checked = False
        Next
        TextBoxDescripcionPagoAutomatico.Text = ""
    End Sub

#End Region
#Region " Líneas de establecimiento "

    ''' <summary>
    ''' Reads the eight shop lines, the VAT responsibility and the standard rate into the form.
    ''' There is no status check first, and each call runs regardless of how the previous one went.
    ''' </summary>
    Private Sub btnGetShopInfo_Click(sender As Object, e As EventArgs) Handles btnGetShopInfo.Click
        ' Shop lines 1-3 are the fantasy name, 4-6 the commercial address, 7 the IIBB line and 8 the
        ' start of activities as dd/MM/yyyy.
        txtFantasyName.Text = String.Join(Environment.NewLine, {FiscalPrinter.GetShopLine(1), FiscalPrinter.GetShopLine(2), FiscalPrinter.GetShopLine(3)})
        txtComercialAddress.Text = String.Join(Environment.NewLine, {FiscalPrinter.GetShopLine(4), FiscalPrinter.GetShopLine(5), FiscalPrinter.GetShopLine(6)})
        txtIIBBLine.Text = FiscalPrinter.GetShopLine(7)
        Dim start_date As Date
        ' The date is parsed with the invariant culture in the exact dd/MM/yyyy form. Any other
        ' text, empty included, leaves the date picker on its previous value.
        If Date.TryParseExact(FiscalPrinter.GetShopLine(8), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, start_date) Then
            txtStartDate.Value = start_date
        End If

        ' -1 means no responsibility configured yet; the combo is then left as it is.
        Dim vat_type As Integer = FiscalPrinter.GetVATType()
        If vat_type <> -1 Then
            ' The printer code is used directly as the combo index, so the order of cmbVATStatus
            ' items must match the printer's codes, and btnSetVatStatus_Click sends the index back
            ' the same way. A code at or beyond the item count makes the SelectedIndex setter
            ' throw.
            cmbVATStatus.SelectedIndex = vat_type
        End If
        TxtTasaIva.Text = FiscalPrinter.GetStdVAT()

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    ''' <summary>
    ''' Sends shop lines 1 to 8 while ReturnCode is 0; SetShopLine skips the unchanged ones.
    ''' </summary>
    Private Sub SendShopLines()
        ' Uses the same padding rule as the header senders, but to three entries. ReDim Preserve
        ' keeps indexes 0 to 2, dropping a fourth line and turning missing ones into Nothing.
        Dim fantasy As String() = txtFantasyName.Lines
        Dim address As String() = txtComercialAddress.Lines
        ReDim Preserve fantasy(2)
        ReDim Preserve address(2)
        Dim lines As String() = {fantasy(0), fantasy(1), fantasy(2), address(0), address(1), address(2),
                                 txtIIBBLine.Text, txtStartDate.Value.ToString("dd/MM/yyyy")}
        ' The result is ignored. The call only sets ReturnCode for the first write.
        FiscalPrinter.GetStatus()
        For i As Integer = 0 To lines.GetUpperBound(0)
            If FiscalPrinter.ReturnCode = 0 Then
                FiscalPrinter.SetShopLine(i + 1, lines(i))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sends only the eight shop lines. The responsibility and the rate have their own buttons.
    ''' </summary>
    Private Sub btnSetShopLines_Click(sender As Object, e As EventArgs) Handles btnSetShopLines.Click
        SendShopLines()

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    ''' <summary>
    ''' SelectedIndex is sent as the VAT code, so with nothing selected -1 is sent. There is no
    ''' ReturnCode gate, so the call runs even after an earlier action failed.
    ''' </summary>
    Private Sub btnSetVatStatus_Click(sender As Object, e As EventArgs) Handles btnSetVatStatus.Click
        FiscalPrinter.SetVATType(cmbVATStatus.SelectedIndex)

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    Private Sub btnSetStdVAT_Click(sender As Object, e As EventArgs) Handles btnSetStdVAT.Click
        ' The rate goes as typed, with no trimming or format check here. btnSendCAF_Click later
        ' treats a blank rate as missing.
        FiscalPrinter.SetStdVAT(TxtTasaIva.Text)

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    ''' <summary>
    ''' Shares SendShopLines with btnSetShopLines_Click, so the ReturnCode left by the last
    ''' shop-line write gates the VAT writes.
    ''' </summary>
    Private Sub btnSetShopInfo_Click(sender As Object, e As EventArgs) Handles btnSetShopInfo.Click
        ' Lines, responsibility and rate, each only while the step before succeeded.
        SendShopLines()
        If FiscalPrinter.ReturnCode = 0 Then
            FiscalPrinter.SetVATType(cmbVATStatus.SelectedIndex)
        End If
        If FiscalPrinter.ReturnCode = 0 Then
            FiscalPrinter.SetStdVAT(TxtTasaIva.Text)
        End If

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

#End Region
#Region " Logo/impresora "

    ''' <summary>
    ''' Picks a logo file and shows a preview. ImageLocation loads the picture from the path, and
    ''' the path text is what logoButtonLoad_Click sends.
    ''' </summary>
    Private Sub logoBrowse_Click(sender As Object, e As EventArgs) Handles logoBrowse.Click
        Using dialog As New OpenFileDialog With {.Title = "Seleccionar logo",
                                                 .InitialDirectory = SatfMyDocumentsDirectoryLogos,
                                                 .Filter = "Imágenes (*.bmp;*.png;*.jpg)|*.bmp;*.png;*.jpg;*.jpeg|Todos los archivos (*.*)|*.*"}
            If dialog.ShowDialog() = DialogResult.OK Then
                logoPath.Text = dialog.FileName
                logoPicture.ImageLocation = dialog.FileName
            End If
        End Using
    End Sub

    Private Sub logoButtonLoad_Click(sender As Object, e As EventArgs) Handles logoButtonLoad.Click
        ' Sends the path in logoPath as it stands, typed or browsed. An edited path is not
        ' compared with the preview.
        FiscalPrinter.LogoLoad(logoPath.Text)

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    Private Sub logoButtonErase_Click(sender As Object, e As EventArgs) Handles logoButtonErase.Click
        ' Deletes the logo stored in the printer, then refreshes the status and releases the port.
        FiscalPrinter.LogoDelete()

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    Private Sub printerCutPaper_Click(sender As Object, e As EventArgs) Handles printerCutPaper.Click
        FiscalPrinter.CutPaper()

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    Private Sub printerLineFeed_Click(sender As Object, e As EventArgs) Handles printerLineFeed.Click
        ' A fixed feed of three lines per click.
        Const LinesToFeed As Integer = 3
        FiscalPrinter.LineFeed(LinesToFeed)

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    Private Sub printerOpenCashDrawer_Click(sender As Object, e As EventArgs) Handles printerOpenCashDrawer.Click
        ' Extension 0: the drawer on the first connector.
        FiscalPrinter.OpenCashDrawer(0)

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

#End Region
#Region " Certificados "

    ''' <summary>
    ''' Reads the certificate of the type chosen in certificatesType, identified by its index.
    ''' GetCertificates fills the two strings passed to it.
    ''' </summary>
    Private Sub btnGetCertificates_Click(sender As Object, e As EventArgs) Handles btnGetCertificates.Click
        Dim status As String = ""
        Dim info As String = ""
        FiscalPrinter.GetCertificates(certificatesType.SelectedIndex, status, info)
        ' The value goes into the Rtf property, so status has to hold RTF markup. The RichTextBox
        ' raises an error for text that is not RTF.
        certificates_status_description.Rtf = status
        certificates_description.Text = info

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    Private Sub btnSaveCertificates_Click(sender As Object, e As EventArgs) Handles btnSaveCertificates.Click
        ' The suggested name is the type's display text plus ".txt". The plain info text is saved,
        ' not the RTF status.
        SaveTextAs("Guardar certificado", certificatesType.Text & ".txt", certificates_description.Text)
    End Sub

    ''' <summary>
    ''' Asks for a certificate file and loads it into the printer as the given type; "Usar
    ''' explorer básico" shows the plain dialog.
    ''' </summary>
    Private Sub LoadCertificate(ByVal title As String, ByVal cert_type As String)
        ' While the basic-explorer checkbox is ticked, AutoUpgradeEnabled is False, which gives
        ' the older dialog style.
        Using dialog As New OpenFileDialog With {.Title = title,
                                                 .InitialDirectory = SatfMyDocumentsDirectory,
                                                 .Filter = "Certificados (*.crt;*.pem;*.cer)|*.crt;*.pem;*.cer|Todos los archivos (*.*)|*.*",
                                                 .AutoUpgradeEnabled = Not chkRenovationBasicBrowser.Checked}
            ' Cancelling returns from inside the Using block, which still disposes the dialog, but
            ' RefreshFPStatus and DesconectarPuerto are skipped.
            If dialog.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' Both certificate kinds go through RenovarCertCF, and only the type string differs:
            ' "cf" or "ssl_comm".
            FiscalPrinter.RenovarCertCF(dialog.FileName, cert_type)
        End Using

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    Private Sub btnRenovationCert_Click(sender As Object, e As EventArgs) Handles btnRenovationCert.Click
        LoadCertificate("Renovar certificado", "cf")
    End Sub

    Private Sub btnUploadCertSSL_Click(sender As Object, e As EventArgs) Handles btnUploadCertSSL.Click
        LoadCertificate("Cargar certificado SSL de usuario", "ssl_comm")
    End Sub

#End Region
#Region " Reimpresión "

    ''' <summary>
    ''' Val reads the leading number and yields 0 for text without one, so "7" becomes 8 and "abc"
    ''' becomes 1.
    ''' </summary>
    Private Sub voucher_number_more_Click(sender As Object, e As EventArgs) Handles voucher_number_more.Click
        voucherNumber.Text = (Val(voucherNumber.Text) + 1).ToString()
    End Sub

    Private Sub voucher_number_less_Click(sender As Object, e As EventArgs) Handles voucher_number_less.Click
        ' Math.Max keeps the result at least 1: "5" becomes 4, while "1", "0" or empty text all
        ' become 1.
        voucherNumber.Text = Math.Max(1, Val(voucherNumber.Text) - 1).ToString()
    End Sub

    ''' <summary>
    ''' The stored copy of the chosen document; reprint True also prints it again.
    ''' </summary>
    Private Sub VoucherReprint(ByVal reprint As Boolean)
        ' The AFIP code is the first three characters of the type, as in "081 - Tique Factura A".
        voucherDescription.Text = FiscalPrinter.Reprint(reprint, CInt(voucherType.Text.Substring(0, 3)), CInt(Val(voucherNumber.Text)))

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    ''' <summary>
    ''' Reprint False only fills voucherDescription with the stored document and prints nothing.
    ''' </summary>
    Private Sub voucherBtnDownload_Click(sender As Object, e As EventArgs) Handles voucherBtnDownload.Click
        VoucherReprint(False)
    End Sub

    ''' <summary>
    ''' Also prints. For example, type "081 - Tique Factura A" with number "15" requests code 81 and
    ''' number 15. A type text shorter than three characters makes Substring throw before the
    ''' printer is called.
    ''' </summary>
    Private Sub voucherBtnPrint_Click(sender As Object, e As EventArgs) Handles voucherBtnPrint.Click
        VoucherReprint(True)
    End Sub

    Private Sub voucherBtnDescriptionSave_Click(sender As Object, e As EventArgs) Handles voucherBtnDescriptionSave.Click
        ' The name is built from the texts as typed: "081 - Tique Factura A" and "15" give
        ' "081-15.txt". The number here is used raw, while reprinting reads it through Val.
        SaveTextAs("Guardar comprobante", voucherType.Text.Substring(0, 3) & "-" & voucherNumber.Text & ".txt", voucherDescription.Text)
    End Sub

#End Region
#Region " Comunicación "

    ''' <summary>
    ''' The current control values are passed in as starting values for GetEthernetInfo to
    ''' overwrite. They are written back only when it returns True, so a failed query leaves the
    ''' form as it was.
    ''' </summary>
    Private Sub ethernet_get_config_Click(sender As Object, e As EventArgs) Handles ethernet_get_config.Click
        Dim dhcp As Boolean = ethernet_DHCP.Checked
        Dim ip As String = ethernet_ip.Text
        Dim mask As String = ethernet_mask.Text
        Dim gateway As String = ethernet_gateway.Text
        If FiscalPrinter.GetEthernetInfo(dhcp, ip, mask, gateway) Then
            ethernet_DHCP.Checked = dhcp
            ethernet_ip.Text = ip
            ethernet_mask.Text = mask
            ethernet_gateway.Text = gateway
        End If

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    Private Sub ethernet_send_config_Click(sender As Object, e As EventArgs) Handles ethernet_send_config.Click
        ' Sends the DHCP flag and the three texts exactly as shown, with no validation here.
        FiscalPrinter.SetEthernetInfo(ethernet_DHCP.Checked, ethernet_ip.Text, ethernet_mask.Text, ethernet_gateway.Text)

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    ''' <summary>
    ''' Navigation from these handlers goes through here, so the last-URL field and the address box
    ''' match what the browser was asked to load.
    ''' </summary>
    Private Sub BrowserNavigate(ByVal url As String)
        ethernet_ip_web_browser_last_url = url
        ethernet_url.Text = url
        ethernet_ip_web_browser.Navigate(url)
    End Sub

    Private Sub ethernet_check_conexion_Click(sender As Object, e As EventArgs) Handles ethernet_check_conexion.Click
        BrowserNavigate("http://" & ethernet_ip.Text)
    End Sub

    Private Sub ethernet_navigation_stop_Click(sender As Object, e As EventArgs) Handles ethernet_navigation_stop.Click
        ethernet_ip_web_browser.Stop()
    End Sub

    Private Sub manager_web_check_Click(sender As Object, e As EventArgs) Handles manager_web_check.Click
        ' The manager URL is used as typed, with no scheme added.
        BrowserNavigate(manager_web_url.Text)
    End Sub

    Private Sub PIDusb_send_config_Click(sender As Object, e As EventArgs) Handles PIDusb_send_config.Click
        ' The PID is sent as the combo text, whether typed or selected.
        FiscalPrinter.SetPIDusb(ComboBoxPIDusb.Text)

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

#End Region
#Region " Descargas "

    Private Sub download_browse_file_Click(sender As Object, e As EventArgs) Handles download_browse_file.Click
        ' The dialog starts at the current download folder. Cancel leaves that folder unchanged.
        Using dialog As New FolderBrowserDialog With {.Description = "Directorio de descarga", .SelectedPath = download_directory.Text}
            If dialog.ShowDialog() = DialogResult.OK Then
                download_directory.Text = dialog.SelectedPath
            End If
        End Using
    End Sub

    Private Sub download_btn_download_Click(sender As Object, e As EventArgs) Handles download_btn_download.Click
        ' A range of Z numbers is used unless the by-date option is checked.
        Dim by_z As Boolean = Not download_by_date.Checked
        Dim ini As Integer
        Dim fin As Integer
        If by_z Then
            ' Val then CInt: text without a number gives 0, and a fraction is rounded to the
            ' nearest integer.
            ini = CInt(Val(download_z_ini.Text))
            fin = CInt(Val(download_z_end.Text))
        Else
            ' Dates travel as ddMMyy numbers.
            ini = CInt(download_date_ini.Value.ToString("ddMMyy"))
            ' Converted to Integer, the date loses its leading zero, so any day from 1 to 9 gives
            ' a five-digit number.
            fin = CInt(download_date_end.Value.ToString("ddMMyy"))
        End If

        ' The pendrive download receives the by_z flag. The folder download is called with the
        ' range and the folder only.
        If download_to_pendrive.Checked Then
            FiscalPrinter.DescargarPendrive(by_z, ini, fin)
        Else
            FiscalPrinter.Descargar(ini, fin, download_directory.Text)
            ' Confirmation is offered only after a folder download reported success.
            If FiscalPrinter.GetEnviarComandoMsgSuccess() Then
                ' What was downloaded can now be confirmed, up to its last Z.
                Dim hasta_fecha As String = ""
                Dim hasta_z As String = ""
                ' Both values come back through the arguments. Only the last Z is shown, and a
                ' failed query leaves the previous confirmation text.
                If FiscalPrinter.ConsultarRangoDescargasSinConfirmar(hasta_fecha, hasta_z) Then
                    donwload_confirmation.Text = hasta_z
                End If
                ' Nothing in this handler disables the button again, so it stays enabled for later
                ' clicks.
                download_btn_download_confirmation.Enabled = True
            End If
        End If

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    Private Sub download_btn_download_confirmation_Click(sender As Object, e As EventArgs) Handles download_btn_download_confirmation.Click
        ' Confirms either by date, as ddMMyy text that keeps its leading zero, or by the trimmed Z
        ' number in the box.
        If download_by_confirmation_date.Checked Then
            FiscalPrinter.ConfirmarDescargaHechaHasta(donwload_confirmation_date.Value.ToString("ddMMyy"))
        Else
            FiscalPrinter.ConfirmarDescargaHechaHasta(donwload_confirmation.Text.Trim)
        End If

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    Private Sub download_btn_week_pending_Click(sender As Object, e As EventArgs) Handles download_btn_week_pending.Click
        ' An empty answer means no pending day. It clears the description instead of showing a
        ' label with no date.
        Dim pending As String = FiscalPrinter.ConsultarFechaDeLaPrimerJornadaPendiente()
        download_description.Text = If(pending = "", "", "Primera jornada pendiente de descarga: " & FiscalPrinter._convertddmmyy_to_date_string(pending))

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    Private Sub download_btn_download_week_pending_Click(sender As Object, e As EventArgs) Handles download_btn_download_week_pending.Click
        ' Downloads into the folder shown in download_directory, without the success check or
        ' confirmation step of the range download.
        FiscalPrinter.DescargarElPrimerPeriodoPendiente(download_directory.Text)

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    Private Sub download_btn_info_Click(sender As Object, e As EventArgs) Handles download_btn_info.Click
        ' Nothing is passed in. The query supplies both lists through the arguments.
        Dim z_numbers As List(Of String) = Nothing
        Dim z_dates As List(Of String) = Nothing
        Dim size As String = ""
        Dim available As String = ""
        Dim free_entries As String = ""
        If FiscalPrinter.ConsultarInfoMemTransacciones(z_numbers, z_dates, size, available, free_entries) Then
            Dim info As New System.Text.StringBuilder()
            info.AppendLine("Memoria de transacciones")
            info.AppendLine("Tamaño: " & size)
            info.AppendLine("Disponible: " & available)
            info.AppendLine("Entradas libres: " & free_entries)
            info.AppendLine()
            info.AppendLine("Últimos Cierres Z:")
            For i As Integer = 0 To z_numbers.Count - 1
                ' Entries whose number is zero or not numeric are skipped, so empty Z slots are
                ' not listed.
                If Val(z_numbers(i)) > 0 Then
                    ' The date is taken from the same index, and left blank when the date list is
                    ' shorter than the number list.
                    info.AppendLine("  Z " & z_numbers(i) & "  " & If(i < z_dates.Count, FiscalPrinter._convertddmmyy_to_date_string(z_dates(i)), ""))
                End If
            Next
            ' A failed query leaves the previous description unchanged.
            download_description.Text = info.ToString()
        End If

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    Private Sub download_tab_control_Selected(sender As Object, e As TabControlEventArgs) Handles download_tab_control.Selected
        ' The file list is rebuilt each time this page is selected, so files downloaded since the
        ' last visit show up.
        If e.TabPage Is TabPage14 Then
            download_file_list.Items.Clear()
            If IO.Directory.Exists(download_directory.Text) Then
                ' Sorted by full path with the default string comparer. Because every file is in
                ' one folder, this orders them by name, and only the name is listed.
                For Each file As String In IO.Directory.GetFiles(download_directory.Text).OrderBy(Function(f) f)
                    download_file_list.Items.Add(IO.Path.GetFileName(file))
                Next
            End If
        End If
    End Sub

    Private Sub download_file_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles download_file_list.SelectedIndexChanged
        If download_file_list.SelectedItem IsNot Nothing Then
            ' The full path is rebuilt from the folder text at selection time, so changing the
            ' folder after listing makes this read from the new folder.
            download_description.Text = IO.File.ReadAllText(IO.Path.Combine(download_directory.Text, download_file_list.SelectedItem.ToString()))
        End If
    End Sub

    Private Sub download_save_Click(sender As Object, e As EventArgs) Handles download_save.Click
        ' Saves whatever the description box holds: a downloaded file, the memory summary or the
        ' pending-day line.
        SaveTextAs("Guardar", "descarga.txt", download_description.Text)
    End Sub

#End Region
#Region " Pendrive "

    Private Sub pendrive_auto_button_get_Click(sender As Object, e As EventArgs) Handles pendrive_auto_button_get.Click
        ' Index 1 means enabled and 0 disabled, the same mapping that
        ' pendrive_auto_button_set_Click sends back.
        pendrive_auto_status.SelectedIndex = If(FiscalPrinter.PendriveIsSet(), 1, 0)

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    Private Sub pendrive_auto_button_set_Click(sender As Object, e As EventArgs) Handles pendrive_auto_button_set.Click
        ' The index goes as text: "0", "1", or "-1" when nothing is selected.
        FiscalPrinter.PendriveSet(pendrive_auto_status.SelectedIndex.ToString())

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

    Private Sub pendrive_ranges_button_search_Click(sender As Object, e As EventArgs) Handles pendrive_ranges_button_search.Click
        ' No filter is set, so any file can be chosen.
        Using dialog As New OpenFileDialog With {.Title = "Archivo de períodos", .InitialDirectory = SatfMyDocumentsDirectory}
            If dialog.ShowDialog() = DialogResult.OK Then
                pendrive_ranges_path.Text = dialog.FileName
            End If
        End Using
    End Sub

    Private Sub pendrive_ranges_button_load_Click(sender As Object, e As EventArgs) Handles pendrive_ranges_button_load.Click
        ' The path is sent as shown, and it may also have been typed by hand.
        FiscalPrinter.CargarPendrivePeriodos(pendrive_ranges_path.Text)

        RefreshFPStatus(False, False, False, False)

        DesconectarPuerto()
    End Sub

#End Region
End Class
