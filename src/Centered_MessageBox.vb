''' <summary>
''' Centres the message box shown inside a Using block over the owner form. It needs no Windows
''' hook: a timer of the owner's thread looks for the modal box among the open forms while the box
''' runs its own message loop, moves it over the owner and then stops.
''' </summary>
Public Class Centered_MessageBox
    Implements IDisposable

    Private ReadOnly owner As Form
    Private WithEvents timer As New Timer With {.Interval = 10}

    Public Sub New(ByVal owner As Form)
        Me.owner = owner
        timer.Start()
    End Sub

    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
        For Each box As Form In Application.OpenForms
            If box IsNot owner AndAlso box.Modal AndAlso box.Visible Then
                Dim area As Rectangle = owner.Bounds
                box.Location = New Point(area.Left + (area.Width - box.Width) \ 2, area.Top + (area.Height - box.Height) \ 2)
                timer.Stop()
                Exit For
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        timer.Dispose()
    End Sub
End Class
