Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program's window Main on one UI thread that every test shares, as the started program
''' would, against the printer stand-in. Message boxes and dialogs that the window opens are
''' answered from the same thread while they run.
''' </summary>
Public Module Ui
    Public ReadOnly Paper As String = IO.Path.Combine(IO.Path.GetTempPath(), "satf-paper-" & Process.GetCurrentProcess().Id & ".txt")
    ''' <summary>Texts of the message boxes shown, in order.</summary>
    Public ReadOnly Boxes As New List(Of String)
    ''' <summary>The answer given to the next message boxes.</summary>
    Public Answer As DialogResult = DialogResult.Yes
    ''' <summary>Runs once on the next dialog that is not a message box, which it must close.</summary>
    Public OnDialog As Action(Of Form)

    Public Const PrinterSpeed As String = "19200"
    Public ReadOnly StatusHistory As New List(Of String)
    Public ReadOnly Opened As String = IO.Path.Combine(IO.Path.GetTempPath(), "satf-opened-" & Process.GetCurrentProcess().Id & ".txt")
    Private ReadOnly started As New ManualResetEvent(False)
    Private window As SATF.Main

    ''' <summary>Started on first use, not in the module's constructor, which the UI thread would wait on.</summary>
    Private Sub Start()
        If window IsNot Nothing Then Return
        Environment.SetEnvironmentVariable("EPSON_STANDIN_PAPER", Paper)
        ' The printer hangs on a COM port, so that the port and speed jobs have something to find.
        Environment.SetEnvironmentVariable("EPSON_STANDIN_PORT", "3")
        Environment.SetEnvironmentVariable("EPSON_STANDIN_SPEED", PrinterSpeed)
        Dim thread As New Thread(
            Sub()
                Dim timer As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler timer.Tick, AddressOf AnswerDialogs
                timer.Start()
                window = SATF.My.MyProject.Forms.Main
                window.Show()
                started.Set()
                Application.Run()
            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        started.WaitOne()
        ' Windows Forms objects left to the finalizer crash Mono's drawing library at exit.
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() window.Invoke(Sub()
                                                                                 For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                                                     open.Dispose()
                                                                                 Next
                                                                             End Sub)
        ' What the status bar showed, in order, as the user saw it go by.
        Run(Sub(w) AddHandler w.txtStatus.TextChanged, Sub() StatusHistory.Add(w.txtStatus.Text))
        ' The system's program for files is a script that notes what it was asked to open.
        Dim bin As String = IO.Path.Combine(IO.Path.GetTempPath(), "satf-bin-" & Process.GetCurrentProcess().Id)
        IO.Directory.CreateDirectory(bin)
        IO.File.WriteAllText(IO.Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & Opened & """" & vbLf)
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        Process.Start(New ProcessStartInfo("chmod", "+x " & IO.Path.Combine(bin, "xdg-open")) With {.UseShellExecute = False}).WaitForExit()
        UsePort("COM3", PrinterSpeed)
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToList()
            If dialog Is window OrElse Not dialog.Modal OrElse Not dialog.Visible Then Continue For
            Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text IsNot Nothing Then
                Boxes.Add(CStr(text.GetValue(dialog)))
                dialog.DialogResult = Answer
            ElseIf OnDialog IsNot Nothing Then
                Dim handler As Action(Of Form) = OnDialog
                OnDialog = Nothing
                ' Posted, not run in the tick: Mono fires no tick while one runs, and the dialog may
                ' open message boxes of its own.
                window.BeginInvoke(handler, dialog)
            End If
        Next
    End Sub

    ''' <summary>Runs f on the UI thread with the window and returns its result.</summary>
    Public Function Run(Of T)(f As Func(Of SATF.Main, T)) As T
        Start()
        Return CType(window.Invoke(Function() f(window)), T)
    End Function

    Public Sub Run(action As Action(Of SATF.Main))
        Start()
        window.Invoke(Sub() action(window))
    End Sub

    ''' <summary>Shows the tab and clicks the button on it, as a user does.</summary>
    Public Sub Click(tab As Func(Of SATF.Main, TabPage), button As Func(Of SATF.Main, Button))
        Run(Sub(w)
                w.TabControl1.SelectedTab = tab(w)
                button(w).PerformClick()
            End Sub)
    End Sub

    ''' <summary>Configuración > Impresora Fiscal: port and speed, Aceptar.</summary>
    Public Sub UsePort(port As String, speed As String)
        OnDialog = Sub(dialog)
                       Dim config As SATF.Config = CType(dialog, SATF.Config)
                       config.cmbCommPort.Text = port
                       config.cmbBaudRate.SelectedItem = speed
                       config.btnAceptar.PerformClick()
                   End Sub
        Run(Sub(w) w.ConfigFPToolStripMenuItem.PerformClick())
    End Sub

    ''' <summary>What the printer printed since mark, the paper's length before a job.</summary>
    Public Function PaperSince(mark As Integer) As String
        Return PaperText().Substring(mark)
    End Function

    ''' <summary>A key pressed in the window, dispatched as the window's own command keys are.</summary>
    Public Sub Key(keys As Keys)
        Run(Sub(w)
                Dim message As Message = Message.Create(w.Handle, &H100, CType(keys And Keys.KeyCode, IntPtr), IntPtr.Zero)
                GetType(Form).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(w, New Object() {message, keys})
            End Sub)
    End Sub

    ''' <summary>Answers the next file dialog: types the path as its file name and accepts it.</summary>
    Public Sub ChooseFile(path As String)
        OnDialog = Sub(dialog)
                       Dim all As New List(Of Control)
                       Dim walk As Action(Of Control) = Sub(c)
                                                            all.Add(c)
                                                            For Each child As Control In c.Controls
                                                                walk(child)
                                                            Next
                                                        End Sub
                       walk(dialog)
                       FileDialogFolder = all.OfType(Of ComboBox).First(Function(c) c.GetType().Name = "DirComboBox").Text
                       all.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                       all.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                   End Sub
    End Sub

    ''' <summary>The folder the last file dialog started in.</summary>
    Public FileDialogFolder As String

    ''' <summary>Calls a handler whose control the window keeps hidden or disabled, as its Click would.</summary>
    Public Sub Handler(name As String)
        Run(Sub(w) GetType(SATF.Main).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(w, {Nothing, EventArgs.Empty}))
    End Sub

    Public Function PaperText() As String
        Return If(IO.File.Exists(Paper), IO.File.ReadAllText(Paper), "")
    End Function

    Public Function Status() As String
        Return Run(Function(w) w.txtStatus.Text)
    End Function

    ''' <summary>Runs xdotool on the display given, or on the tests' own.</summary>
    Public Function Xdotool(display As String, arguments As String) As String
        Dim info As New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        If display IsNot Nothing Then info.EnvironmentVariables("DISPLAY") = display
        Using search As Process = Process.Start(info)
            Dim output As String = search.StandardOutput.ReadToEnd()
            search.WaitForExit()
            Return output
        End Using
    End Function
End Module
