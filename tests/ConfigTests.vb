''' <summary>
''' The dialog Config (Configurar Impresora Fiscal) against the printer stand-in on COM3.
''' </summary>
Public Class ConfigTests

    <Fact>
    Public Sub AceptarConnectsOnlyWhereThePrinterAnswers()
        Ui.Boxes.Clear()
        ' Connecting on COM5 at the right speed and on COM3 at 9600 must each fail with one
        ' message box, so exactly two are counted.
        Ui.UsePort("COM5", Ui.PrinterSpeed)
        Ui.UsePort("COM3", "9600")
        Assert.Equal(2, Ui.Boxes.Where(Function(b) b.StartsWith("No se pudo establecer conexión")).Count())
        Ui.Boxes.Clear()
        ' Only COM3 at PrinterSpeed connects without a box. The label then reads, for example,
        ' "Puerto: COM3, 9600bps" when PrinterSpeed is "9600".
        Ui.UsePort("COM3", Ui.PrinterSpeed)
        Assert.Empty(Ui.Boxes)
        Assert.Equal("Puerto: COM3, " & Ui.PrinterSpeed & "bps", Ui.Run(Function(w) w.txtPortSelected.Text))
        Assert.Equal("Modo Entrenamiento", Ui.Run(Function(w) w.lblModo.Text))
    End Sub

    <Fact>
    Public Sub AutodetectarSelectsTheSpeedThePrinterAnswersAt()
        Dim detected As Object = Nothing
        Ui.Boxes.Clear()
        ' OnDialog receives the Config dialog that the menu opens and drives it. The speed is read
        ' before Aceptar closes the dialog.
        Ui.OnDialog = Sub(dialog)
                          Dim config As SATF.Config = CType(dialog, SATF.Config)
                          config.cmbCommPort.Text = "COM3"
                          ' The search starts at 115200. After Autodetectar, the selected speed
                          ' must be PrinterSpeed.
                          config.cmbBaudRate.SelectedItem = "115200"
                          config.btnAutodetect.PerformClick()
                          detected = config.cmbBaudRate.SelectedItem
                          config.btnAceptar.PerformClick()
                      End Sub
        Ui.Run(Sub(w) w.ConfigFPToolStripMenuItem.PerformClick())
        Assert.Equal(Ui.PrinterSpeed, detected)
        Assert.Contains("Impresora detectada en el puerto seleccionado", Ui.Boxes)
    End Sub

    <Fact>
    Public Sub ConfigurarChangesThePrintersSpeedFromTheNextConnection()
        ' The first pass switches the printer to 115200, and the second switches it back to
        ' PrinterSpeed, leaving it as the other tests expect.
        For Each speed As String In {"115200", Ui.PrinterSpeed}
            Ui.Boxes.Clear()
            Ui.OnDialog = Sub(dialog)
                              Dim config As SATF.Config = CType(dialog, SATF.Config)
                              ' The printer's speed is changed and then connected at that same
                              ' speed in the same dialog, so the new speed must already answer.
                              config.cmbConfigBaudRate.SelectedItem = speed
                              config.btnConfigBaudRate.PerformClick()
                              config.cmbCommPort.Text = "COM3"
                              config.cmbBaudRate.SelectedItem = speed
                              config.btnAceptar.PerformClick()
                          End Sub
            Ui.Run(Sub(w) w.ConfigFPToolStripMenuItem.PerformClick())
            ' Exactly one box, the power-cycle notice, may appear, which means the connection
            ' itself raised no error.
            Assert.Equal({"La configuración se hará efectiva una vez que encienda y apague la impresora"}, Ui.Boxes.ToArray())
            Assert.Equal("Puerto: COM3, " & speed & "bps", Ui.Run(Function(w) w.txtPortSelected.Text))
        Next
    End Sub
End Class
