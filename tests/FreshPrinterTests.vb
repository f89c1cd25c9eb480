''' <summary>
''' What only a printer fresh from the box shows; these run before every other test.
''' </summary>
Public Class FreshPrinterTests

    <Fact>
    Public Sub Step1_AuditoriaWithNoZClosureIsRefused()
        Dim mark As Integer = Ui.PaperText().Length
        Ui.StatusHistory.Clear()
        Ui.Click(Function(w) w.TabPage1, Function(w) w.btnAudit)
        Assert.Contains(Ui.StatusHistory, Function(s) s.Contains("Rango de auditoría solicitado sin datos"))
        Assert.DoesNotContain("AUDITORIA", Ui.PaperSince(mark))
    End Sub
End Class
