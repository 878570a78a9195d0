<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ButtonConnectAndInit = New System.Windows.Forms.Button()
        Me.ButtonSetPlotColors = New System.Windows.Forms.Button()
        Me.ButtonSetColormap = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonSendOnce = New System.Windows.Forms.Button()
        Me.ButtonStartStop = New System.Windows.Forms.Button()
        Me.ComboBoxDelay = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelMessage = New System.Windows.Forms.Label()
        Me.TextBoxMessage = New System.Windows.Forms.TextBox()
        Me.myTimer = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonConnectAndInit
        '
        Me.ButtonConnectAndInit.Location = New System.Drawing.Point(12, 12)
        Me.ButtonConnectAndInit.Name = "ButtonConnectAndInit"
        Me.ButtonConnectAndInit.Size = New System.Drawing.Size(272, 34)
        Me.ButtonConnectAndInit.TabIndex = 0
        Me.ButtonConnectAndInit.Text = "Connect to Origin and Prepare Workspace"
        Me.ButtonConnectAndInit.UseVisualStyleBackColor = True
        '
        'ButtonSetPlotColors
        '
        Me.ButtonSetPlotColors.Location = New System.Drawing.Point(12, 65)
        Me.ButtonSetPlotColors.Name = "ButtonSetPlotColors"
        Me.ButtonSetPlotColors.Size = New System.Drawing.Size(125, 29)
        Me.ButtonSetPlotColors.TabIndex = 1
        Me.ButtonSetPlotColors.Text = "Set Plot Colors"
        Me.ButtonSetPlotColors.UseVisualStyleBackColor = True
        '
        'ButtonSetColormap
        '
        Me.ButtonSetColormap.Location = New System.Drawing.Point(158, 65)
        Me.ButtonSetColormap.Name = "ButtonSetColormap"
        Me.ButtonSetColormap.Size = New System.Drawing.Size(126, 29)
        Me.ButtonSetColormap.TabIndex = 2
        Me.ButtonSetColormap.Text = "Set Matrix Colormap"
        Me.ButtonSetColormap.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonSendOnce)
        Me.GroupBox1.Controls.Add(Me.ButtonStartStop)
        Me.GroupBox1.Controls.Add(Me.ComboBoxDelay)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 113)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 116)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Send Data to Origin"
        '
        'ButtonSendOnce
        '
        Me.ButtonSendOnce.Location = New System.Drawing.Point(9, 93)
        Me.ButtonSendOnce.Name = "ButtonSendOnce"
        Me.ButtonSendOnce.Size = New System.Drawing.Size(257, 23)
        Me.ButtonSendOnce.TabIndex = 3
        Me.ButtonSendOnce.Text = "Send Data Once"
        Me.ButtonSendOnce.UseVisualStyleBackColor = True
        '
        'ButtonStartStop
        '
        Me.ButtonStartStop.Location = New System.Drawing.Point(181, 57)
        Me.ButtonStartStop.Name = "ButtonStartStop"
        Me.ButtonStartStop.Size = New System.Drawing.Size(85, 23)
        Me.ButtonStartStop.TabIndex = 2
        Me.ButtonStartStop.Text = "Start"
        Me.ButtonStartStop.UseVisualStyleBackColor = True
        '
        'ComboBoxDelay
        '
        Me.ComboBoxDelay.FormattingEnabled = True
        Me.ComboBoxDelay.Items.AddRange(New Object() {"300", "500", "700", "1000", "1500", "2000"})
        Me.ComboBoxDelay.Location = New System.Drawing.Point(181, 30)
        Me.ComboBoxDelay.Name = "ComboBoxDelay"
        Me.ComboBoxDelay.Size = New System.Drawing.Size(85, 21)
        Me.ComboBoxDelay.TabIndex = 1
        Me.ComboBoxDelay.Text = "500"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Send by Timer, Delay Time(ms) :"
        '
        'LabelMessage
        '
        Me.LabelMessage.AutoSize = True
        Me.LabelMessage.Location = New System.Drawing.Point(18, 232)
        Me.LabelMessage.Name = "LabelMessage"
        Me.LabelMessage.Size = New System.Drawing.Size(56, 13)
        Me.LabelMessage.TabIndex = 4
        Me.LabelMessage.Text = "Message :"
        '
        'TextBoxMessage
        '
        Me.TextBoxMessage.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxMessage.Enabled = False
        Me.TextBoxMessage.Location = New System.Drawing.Point(21, 244)
        Me.TextBoxMessage.Name = "TextBoxMessage"
        Me.TextBoxMessage.Size = New System.Drawing.Size(257, 20)
        Me.TextBoxMessage.TabIndex = 5
        '
        'myTimer
        '
        Me.myTimer.Interval = 500
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(296, 273)
        Me.Controls.Add(Me.TextBoxMessage)
        Me.Controls.Add(Me.LabelMessage)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonSetColormap)
        Me.Controls.Add(Me.ButtonSetPlotColors)
        Me.Controls.Add(Me.ButtonConnectAndInit)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Realtime Send Matrix View Image"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonConnectAndInit As System.Windows.Forms.Button
    Friend WithEvents ButtonSetPlotColors As System.Windows.Forms.Button
    Friend WithEvents ButtonSetColormap As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDelay As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonSendOnce As System.Windows.Forms.Button
    Friend WithEvents ButtonStartStop As System.Windows.Forms.Button
    Friend WithEvents LabelMessage As System.Windows.Forms.Label
    Friend WithEvents TextBoxMessage As System.Windows.Forms.TextBox
    Friend WithEvents myTimer As System.Windows.Forms.Timer

End Class
