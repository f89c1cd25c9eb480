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

    Private ReadOnly started As New ManualResetEvent(False)
    Private window As SATF.Main

    ''' <summary>Started on first use, not in the module's constructor, which the UI thread would wait on.</summary>
    Private Sub Start()
        If window IsNot Nothing Then Return
        Environment.SetEnvironmentVariable("EPSON_STANDIN_PAPER", Paper)
        Dim thread As New Thread(
            Sub()
                Dim timer As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler timer.Tick, AddressOf AnswerDialogs
                timer.Start()
                window = New SATF.Main()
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
                handler(dialog)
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

    Public Function PaperText() As String
        Return If(IO.File.Exists(Paper), IO.File.ReadAllText(Paper), "")
    End Function

    Public Function Status() As String
        Return Run(Function(w) w.txtStatus.Text)
    End Function
End Module
