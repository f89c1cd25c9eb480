''' <summary>
''' What only a printer fresh from the box shows; these run before every other test.
''' </summary>
Public Class FreshPrinterTests

    <Fact>
    Public Sub Step1_AuditoriaWithNoZClosureIsRefused()
        ' The paper length before the click is the mark, so the last assertion sees only what this
        ' click printed.
        Dim mark As Integer = Ui.PaperText().Length
        ' History is cleared so the refusal found below can only come from this click.
        Ui.StatusHistory.Clear()
        Ui.Click(Function(w) w.TabPage1, Function(w) w.btnAudit)
        Assert.Contains(Ui.StatusHistory, Function(s) s.Contains("Rango de auditoría solicitado sin datos"))
        Assert.DoesNotContain("AUDITORIA", Ui.PaperSince(mark))
    End Sub

    <Fact>
    Public Sub Step2_EnviarCafWithNoVatResponsibilityOrRateIsRefused()
        ' Step1 runs before Step2 because ByName sorts the test methods of a class by name,
        ' ordinally.
        Ui.Run(Sub(w) w.txtCAF.Text = AltaBajaTests.Caf(AltaBajaTests.Serial))
        Ui.Click(Function(w) w.TabPage5, Function(w) w.btnSendCAF)
        Assert.Equal("Falta configurar la responsabilidad frente al IVA", Ui.Status())

        Ui.Run(Sub(w) w.cmbVATStatus.SelectedIndex = 0)
        Ui.Click(Function(w) w.TabPage3, Function(w) w.btnSetVatStatus)
        ' No is the answer for this one send only; it goes back to Yes at once so later dialogs in
        ' the run get Yes.
        Ui.Answer = DialogResult.No
        Ui.Click(Function(w) w.TabPage5, Function(w) w.btnSendCAF)
        Ui.Answer = DialogResult.Yes
        Assert.Equal("Falta configurar la tasa de IVA estándar", Ui.Status())
        Assert.Equal("Modo Entrenamiento", Ui.Run(Function(w) w.lblModo.Text))
    End Sub
End Class
