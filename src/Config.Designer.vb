<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Config
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Config))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnAutodetect = New System.Windows.Forms.Button()
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox()
        Me.cmbCommPort = New System.Windows.Forms.ComboBox()
        Me.lblBaudRate = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.grpConfigBaudRate = New System.Windows.Forms.GroupBox()
        Me.btnConfigBaudRate = New System.Windows.Forms.Button()
        Me.cmbConfigBaudRate = New System.Windows.Forms.ComboBox()
        Me.lblConfigBaudRate = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.grpConfigBaudRate.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnAutodetect)
        Me.GroupBox1.Controls.Add(Me.cmbBaudRate)
        Me.GroupBox1.Controls.Add(Me.cmbCommPort)
        Me.GroupBox1.Controls.Add(Me.lblBaudRate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(297, 104)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Configuración de puerto de comunicaciones"
        '
        'btnAutodetect
        '
        Me.btnAutodetect.Enabled = False
        Me.btnAutodetect.Location = New System.Drawing.Point(204, 57)
        Me.btnAutodetect.Name = "btnAutodetect"
        Me.btnAutodetect.Size = New System.Drawing.Size(88, 21)
        Me.btnAutodetect.TabIndex = 6
        Me.btnAutodetect.Text = "Auto&detectar"
        Me.btnAutodetect.UseVisualStyleBackColor = True
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate.Enabled = False
        Me.cmbBaudRate.FormattingEnabled = True
        Me.cmbBaudRate.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
        Me.cmbBaudRate.Location = New System.Drawing.Point(96, 57)
        Me.cmbBaudRate.Name = "cmbBaudRate"
        Me.cmbBaudRate.Size = New System.Drawing.Size(102, 21)
        Me.cmbBaudRate.TabIndex = 5
        '
        'cmbCommPort
        '
        Me.cmbCommPort.FormattingEnabled = True
        Me.cmbCommPort.Location = New System.Drawing.Point(96, 31)
        Me.cmbCommPort.Name = "cmbCommPort"
        Me.cmbCommPort.Size = New System.Drawing.Size(192, 21)
        Me.cmbCommPort.TabIndex = 4
        '
        'lblBaudRate
        '
        Me.lblBaudRate.AutoSize = True
        Me.lblBaudRate.Enabled = False
        Me.lblBaudRate.Location = New System.Drawing.Point(10, 60)
        Me.lblBaudRate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(54, 13)
        Me.lblBaudRate.TabIndex = 1
        Me.lblBaudRate.Text = "Velocidad"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 34)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Puerto"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCancelar)
        Me.Panel1.Controls.Add(Me.btnAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 175)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(297, 35)
        Me.Panel1.TabIndex = 7
        '
        'btnCancelar
        '
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Location = New System.Drawing.Point(227, 7)
        Me.btnCancelar.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(59, 24)
        Me.btnCancelar.TabIndex = 7
        Me.btnCancelar.Text = "&Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAceptar.Location = New System.Drawing.Point(164, 7)
        Me.btnAceptar.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(59, 24)
        Me.btnAceptar.TabIndex = 6
        Me.btnAceptar.Text = "&Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'grpConfigBaudRate
        '
        Me.grpConfigBaudRate.Controls.Add(Me.btnConfigBaudRate)
        Me.grpConfigBaudRate.Controls.Add(Me.cmbConfigBaudRate)
        Me.grpConfigBaudRate.Controls.Add(Me.lblConfigBaudRate)
        Me.grpConfigBaudRate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpConfigBaudRate.Location = New System.Drawing.Point(0, 104)
        Me.grpConfigBaudRate.Name = "grpConfigBaudRate"
        Me.grpConfigBaudRate.Size = New System.Drawing.Size(297, 71)
        Me.grpConfigBaudRate.TabIndex = 8
        Me.grpConfigBaudRate.TabStop = False
        Me.grpConfigBaudRate.Text = "Configurar BaudRate impresora"
        '
        'btnConfigBaudRate
        '
        Me.btnConfigBaudRate.Location = New System.Drawing.Point(203, 30)
        Me.btnConfigBaudRate.Name = "btnConfigBaudRate"
        Me.btnConfigBaudRate.Size = New System.Drawing.Size(88, 21)
        Me.btnConfigBaudRate.TabIndex = 9
        Me.btnConfigBaudRate.Text = "Conf&igurar"
        Me.btnConfigBaudRate.UseVisualStyleBackColor = True
        '
        'cmbConfigBaudRate
        '
        Me.cmbConfigBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConfigBaudRate.FormattingEnabled = True
        Me.cmbConfigBaudRate.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
        Me.cmbConfigBaudRate.Location = New System.Drawing.Point(95, 30)
        Me.cmbConfigBaudRate.Name = "cmbConfigBaudRate"
        Me.cmbConfigBaudRate.Size = New System.Drawing.Size(102, 21)
        Me.cmbConfigBaudRate.TabIndex = 8
        '
        'lblConfigBaudRate
        '
        Me.lblConfigBaudRate.AutoSize = True
        Me.lblConfigBaudRate.Location = New System.Drawing.Point(10, 34)
        Me.lblConfigBaudRate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblConfigBaudRate.Name = "lblConfigBaudRate"
        Me.lblConfigBaudRate.Size = New System.Drawing.Size(54, 13)
        Me.lblConfigBaudRate.TabIndex = 7
        Me.lblConfigBaudRate.Text = "Velocidad"
        '
        'Config
        '
        Me.AcceptButton = Me.btnAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(297, 210)
        Me.Controls.Add(Me.grpConfigBaudRate)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuración"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.grpConfigBaudRate.ResumeLayout(False)
        Me.grpConfigBaudRate.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCommPort As System.Windows.Forms.ComboBox
    Friend WithEvents lblBaudRate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnAutodetect As System.Windows.Forms.Button
    Friend WithEvents grpConfigBaudRate As System.Windows.Forms.GroupBox
    Friend WithEvents btnConfigBaudRate As System.Windows.Forms.Button
    Friend WithEvents cmbConfigBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblConfigBaudRate As System.Windows.Forms.Label
End Class
