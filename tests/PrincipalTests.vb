''' <summary>
''' The Principal tab and the menus, against the printer stand-in.
''' </summary>
Public Class PrincipalTests

    Private Shared Function Principal(w As SATF.Main) As TabPage
        Return w.TabPage1
    End Function

    <Fact>
    Public Sub EstadoFillsThePanelFromThePrinter()
        Ui.Click(AddressOf Principal, Function(w) w.btnStatus)
        Assert.StartsWith("Comando exitoso", Ui.Status())
        Assert.Equal("Modo Entrenamiento", Ui.Run(Function(w) w.lblModo.Text))
        Dim left As String = Ui.Run(Function(w) w.RichTextBoxMainOne.Text)
        Assert.Contains("Jano", left)
        Assert.Contains(Date.Now.ToString("dd/MM/yyyy"), left)
        Assert.Matches("Cierres Z:\s+\d+", left)
        Dim right As String = Ui.Run(Function(w) w.RichTextBoxMainTwo.Text)
        Assert.Contains("X9A0000001", right)
        Assert.Contains("30-71234567-1", right)
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramAndLibraryVersions()
        Dim shown As String = ""
        Ui.OnDialog = Sub(dialog)
                          shown = String.Join("|", dialog.Controls.Cast(Of Control).Select(Function(c) c.Text))
                          dialog.Close()
                      End Sub
        Ui.Run(Sub(w) w.AcercaToolStripMenuItem.PerformClick())
        Assert.Contains(GetType(SATF.Main).Assembly.GetName().Version.ToString(), shown)
        Assert.Contains("stand-in", shown)
    End Sub
End Class
