<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Me.cbHostToPing = New System.Windows.Forms.ComboBox()
        Me.btGo = New System.Windows.Forms.Button()
        Me.lbHostToPing = New System.Windows.Forms.Label()
        Me.lbPingsSent = New System.Windows.Forms.Label()
        Me.tbPingSent = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbPingsReceived = New System.Windows.Forms.TextBox()
        Me.tbNumConsecutiveFails = New System.Windows.Forms.TextBox()
        Me.lbNumConsecutiveFails = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbMaxConsecutiveFails = New System.Windows.Forms.Label()
        Me.tbMaxConsecutiveFails = New System.Windows.Forms.TextBox()
        Me.btDelHistory = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cbHostToPing
        '
        Me.cbHostToPing.FormattingEnabled = True
        Me.cbHostToPing.Location = New System.Drawing.Point(83, 21)
        Me.cbHostToPing.Name = "cbHostToPing"
        Me.cbHostToPing.Size = New System.Drawing.Size(121, 21)
        Me.cbHostToPing.TabIndex = 0
        '
        'btGo
        '
        Me.btGo.Location = New System.Drawing.Point(220, 21)
        Me.btGo.Name = "btGo"
        Me.btGo.Size = New System.Drawing.Size(52, 23)
        Me.btGo.TabIndex = 1
        Me.btGo.Text = "Start"
        Me.btGo.UseVisualStyleBackColor = True
        '
        'lbHostToPing
        '
        Me.lbHostToPing.AutoSize = True
        Me.lbHostToPing.Location = New System.Drawing.Point(12, 26)
        Me.lbHostToPing.Name = "lbHostToPing"
        Me.lbHostToPing.Size = New System.Drawing.Size(65, 13)
        Me.lbHostToPing.TabIndex = 2
        Me.lbHostToPing.Text = "Host to Ping"
        '
        'lbPingsSent
        '
        Me.lbPingsSent.AutoSize = True
        Me.lbPingsSent.Location = New System.Drawing.Point(21, 87)
        Me.lbPingsSent.Name = "lbPingsSent"
        Me.lbPingsSent.Size = New System.Drawing.Size(58, 13)
        Me.lbPingsSent.TabIndex = 3
        Me.lbPingsSent.Text = "Pings Sent"
        '
        'tbPingSent
        '
        Me.tbPingSent.Location = New System.Drawing.Point(142, 84)
        Me.tbPingSent.Name = "tbPingSent"
        Me.tbPingSent.Size = New System.Drawing.Size(100, 20)
        Me.tbPingSent.TabIndex = 4
        Me.tbPingSent.Text = "0"
        Me.tbPingSent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 125)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Pings Received"
        '
        'tbPingsReceived
        '
        Me.tbPingsReceived.Location = New System.Drawing.Point(142, 122)
        Me.tbPingsReceived.Name = "tbPingsReceived"
        Me.tbPingsReceived.Size = New System.Drawing.Size(100, 20)
        Me.tbPingsReceived.TabIndex = 6
        Me.tbPingsReceived.Text = "0"
        Me.tbPingsReceived.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbNumConsecutiveFails
        '
        Me.tbNumConsecutiveFails.Location = New System.Drawing.Point(142, 163)
        Me.tbNumConsecutiveFails.Name = "tbNumConsecutiveFails"
        Me.tbNumConsecutiveFails.Size = New System.Drawing.Size(100, 20)
        Me.tbNumConsecutiveFails.TabIndex = 7
        Me.tbNumConsecutiveFails.Text = "0"
        Me.tbNumConsecutiveFails.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbNumConsecutiveFails
        '
        Me.lbNumConsecutiveFails.AutoSize = True
        Me.lbNumConsecutiveFails.Location = New System.Drawing.Point(21, 166)
        Me.lbNumConsecutiveFails.Name = "lbNumConsecutiveFails"
        Me.lbNumConsecutiveFails.Size = New System.Drawing.Size(115, 13)
        Me.lbNumConsecutiveFails.TabIndex = 8
        Me.lbNumConsecutiveFails.Text = "Num Consecutive Fails"
        '
        'Timer1
        '
        '
        'lbMaxConsecutiveFails
        '
        Me.lbMaxConsecutiveFails.AutoSize = True
        Me.lbMaxConsecutiveFails.Location = New System.Drawing.Point(21, 207)
        Me.lbMaxConsecutiveFails.Name = "lbMaxConsecutiveFails"
        Me.lbMaxConsecutiveFails.Size = New System.Drawing.Size(113, 13)
        Me.lbMaxConsecutiveFails.TabIndex = 9
        Me.lbMaxConsecutiveFails.Text = "Max Consecutive Fails"
        '
        'tbMaxConsecutiveFails
        '
        Me.tbMaxConsecutiveFails.Location = New System.Drawing.Point(142, 204)
        Me.tbMaxConsecutiveFails.Name = "tbMaxConsecutiveFails"
        Me.tbMaxConsecutiveFails.Size = New System.Drawing.Size(100, 20)
        Me.tbMaxConsecutiveFails.TabIndex = 10
        Me.tbMaxConsecutiveFails.Text = "0"
        Me.tbMaxConsecutiveFails.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btDelHistory
        '
        Me.btDelHistory.Location = New System.Drawing.Point(121, 48)
        Me.btDelHistory.Name = "btDelHistory"
        Me.btDelHistory.Size = New System.Drawing.Size(83, 23)
        Me.btDelHistory.TabIndex = 11
        Me.btDelHistory.Text = "Delete History"
        Me.btDelHistory.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(285, 261)
        Me.Controls.Add(Me.btDelHistory)
        Me.Controls.Add(Me.tbMaxConsecutiveFails)
        Me.Controls.Add(Me.lbMaxConsecutiveFails)
        Me.Controls.Add(Me.lbNumConsecutiveFails)
        Me.Controls.Add(Me.tbNumConsecutiveFails)
        Me.Controls.Add(Me.tbPingsReceived)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbPingSent)
        Me.Controls.Add(Me.lbPingsSent)
        Me.Controls.Add(Me.lbHostToPing)
        Me.Controls.Add(Me.btGo)
        Me.Controls.Add(Me.cbHostToPing)
        Me.Name = "Form1"
        Me.Text = "Kping - Ping Tester"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbHostToPing As System.Windows.Forms.ComboBox
    Friend WithEvents btGo As System.Windows.Forms.Button
    Friend WithEvents lbHostToPing As System.Windows.Forms.Label
    Friend WithEvents lbPingsSent As System.Windows.Forms.Label
    Friend WithEvents tbPingSent As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbPingsReceived As System.Windows.Forms.TextBox
    Friend WithEvents tbNumConsecutiveFails As System.Windows.Forms.TextBox
    Friend WithEvents lbNumConsecutiveFails As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbMaxConsecutiveFails As System.Windows.Forms.Label
    Friend WithEvents tbMaxConsecutiveFails As System.Windows.Forms.TextBox
    Friend WithEvents btDelHistory As System.Windows.Forms.Button

End Class
