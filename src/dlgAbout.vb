''' <summary>
''' Ayuda > Acerca de: the product, the program's version and the printer library's version.
''' </summary>
Public Class dlgAbout
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The labels and the button are placed at fixed pixel positions. Their text is filled in by
    ''' the Load handler, not here.
    ''' </summary>
    Friend WithEvents lblProduct As New Label With {.AutoSize = True, .Location = New Point(12, 12), .Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold)}
    Friend WithEvents lblVersion As New Label With {.AutoSize = True, .Location = New Point(12, 40)}
    Friend WithEvents lblDLLversion As New Label With {.AutoSize = True, .Location = New Point(12, 62)}
    ''' <summary>
    ''' Because DialogResult is OK, a click closes the dialog and ShowDialog returns OK, with no
    ''' Click handler needed.
    ''' </summary>
    Friend WithEvents OK_Button As New Button With {.Text = "Aceptar", .Location = New Point(232, 92), .Size = New Size(90, 28), .DialogResult = DialogResult.OK}

    Public Sub New()
        Me.Text = "Acerca de"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(334, 132)
        ' With AcceptButton set, pressing Enter acts like clicking Aceptar.
        Me.AcceptButton = OK_Button
        Me.Controls.AddRange(New Control() {lblProduct, lblVersion, lblDLLversion, OK_Button})
    End Sub

    Private Sub dlgAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The program's own assembly, whoever started it.
        Dim program As New ApplicationServices.AssemblyInfo(GetType(dlgAbout).Assembly)
        ' ProductName and Version come from the assembly's attributes, which are read when the
        ' dialog loads.
        lblProduct.Text = program.ProductName
        lblVersion.Text = String.Format("Versión: {0}", program.Version.ToString())
        ' The module field is read at load time. If the main window has not set it first, only
        ' "Librería: " is shown.
        lblDLLversion.Text = String.Format("Librería: {0}", MainGlobalVariables.DLLversion)
    End Sub
End Class
