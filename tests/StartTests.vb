''' <summary>
''' The start: the program as a user starts it, in its own process under the same display.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartOpensTheWindowOnPrincipalWithItsFoldersAndSalirEndsIt()
        ' A fresh home folder for each run, so any SATF folders found below can only have been
        ' made by this start.
        Dim home As String = IO.Path.Combine(IO.Path.GetTempPath(), "satf-home-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(home)
        ' A display of its own, so that no other window of the tests answers for the program's.
        Dim display As String = ":" & (200 + Process.GetCurrentProcess().Id Mod 500)
        Dim screen As Process = Process.Start(New ProcessStartInfo("Xvfb", display & " -screen 0 1600x1000x24") With {.UseShellExecute = False})
        ' Gives Xvfb time to accept connections before the program uses the display. Nothing
        ' checks that it did.
        Threading.Thread.Sleep(1500)
        Dim exe As String = GetType(SATF.Main).Assembly.Location
        Dim info As New ProcessStartInfo("mono", """" & exe & """") With {
            .WorkingDirectory = IO.Path.GetDirectoryName(exe), .UseShellExecute = False,
            .RedirectStandardError = True, .RedirectStandardOutput = True}
        info.EnvironmentVariables("HOME") = home
        info.EnvironmentVariables("DISPLAY") = display
        info.EnvironmentVariables("EPSON_STANDIN_PAPER") = IO.Path.Combine(home, "paper.txt")
        Using program As Process = Process.Start(info)
            Try
                Dim found As Boolean = False
                ' Polls up to 60 times, 500 ms apart, so the main window has about 30 seconds to
                ' appear.
                For i As Integer = 1 To 60
                    If WindowExists(display, "^Mivolix SATF TM-T900FA$") Then found = True : Exit For
                    Threading.Thread.Sleep(500)
                Next
                Assert.True(found, "no window titled Mivolix SATF TM-T900FA")
                ' The extra second lets an error box raised while loading open before the checks
                ' below.
                Threading.Thread.Sleep(1000)
                ' A window with this title, lacking the Mivolix prefix, is taken as the program's
                ' error box.
                Assert.False(WindowExists(display, "^SATF TM-T900FA$"), "an error box is open")
                Assert.False(program.HasExited)
                Dim folders As String() = IO.Directory.GetDirectories(home, "SATF", IO.SearchOption.AllDirectories)
                Assert.Contains(folders, Function(f) IO.Directory.Exists(IO.Path.Combine(f, "Descargas")) AndAlso IO.Directory.Exists(IO.Path.Combine(f, "Logos")))

                ' Archivo > Salir, clicked where the menu shows.
                Ui.Xdotool(display, "search --name ""^Mivolix SATF TM-T900FA$"" mousemove --window %1 26 11 click 1 sleep 1 mousemove --window %1 68 64 click 1")
                ' Allows up to 15 seconds for the click on Salir to end the program.
                Assert.True(program.WaitForExit(15000), "Salir left the program running")
                Assert.Equal(0, program.ExitCode)
            Finally
                ' Runs in Finally, so a failed assertion still leaves neither the program nor Xvfb
                ' running.
                If Not program.HasExited Then program.Kill()
                screen.Kill()
            End Try
        End Using
    End Sub

    Private Function WindowExists(display As String, name As String) As Boolean
        ' The name is a regular expression. xdotool prints one id per matching window, so any
        ' output means at least one exists.
        Return Ui.Xdotool(display, "search --name """ & name & """").Trim().Length > 0
    End Function

    <Fact>
    Public Sub EveryTabIsTitled()
        Dim titles As String() = Ui.Run(Function(w) w.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text).Concat({w.TabPage11.Text}).ToArray())
        Assert.InRange(titles.Length, 12, 13)
        Assert.DoesNotContain(titles, Function(t) t.Trim() = "")
    End Sub
End Class
