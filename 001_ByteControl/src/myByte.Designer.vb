Partial Class myByte
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cmd7 As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmd7 = New System.Windows.Forms.Button
        Me.cmd6 = New System.Windows.Forms.Button
        Me.cmd5 = New System.Windows.Forms.Button
        Me.cmd4 = New System.Windows.Forms.Button
        Me.cmd3 = New System.Windows.Forms.Button
        Me.cmd2 = New System.Windows.Forms.Button
        Me.cmd1 = New System.Windows.Forms.Button
        Me.cmd0 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmd7
        '
        Me.cmd7.Location = New System.Drawing.Point(0, 0)
        Me.cmd7.Name = "cmd7"
        Me.cmd7.Size = New System.Drawing.Size(32, 24)
        Me.cmd7.TabIndex = 0
        Me.cmd7.Tag = "7"
        Me.cmd7.Text = "7"
        '
        'cmd6
        '
        Me.cmd6.Location = New System.Drawing.Point(32, 0)
        Me.cmd6.Name = "cmd6"
        Me.cmd6.Size = New System.Drawing.Size(32, 24)
        Me.cmd6.TabIndex = 1
        Me.cmd6.Tag = "6"
        Me.cmd6.Text = "6"
        '
        'cmd5
        '
        Me.cmd5.Location = New System.Drawing.Point(64, 0)
        Me.cmd5.Name = "cmd5"
        Me.cmd5.Size = New System.Drawing.Size(32, 24)
        Me.cmd5.TabIndex = 2
        Me.cmd5.Tag = "5"
        Me.cmd5.Text = "5"
        '
        'cmd4
        '
        Me.cmd4.Location = New System.Drawing.Point(96, 0)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.Size = New System.Drawing.Size(32, 24)
        Me.cmd4.TabIndex = 3
        Me.cmd4.Tag = "4"
        Me.cmd4.Text = "4"
        '
        'cmd3
        '
        Me.cmd3.Location = New System.Drawing.Point(128, 0)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.Size = New System.Drawing.Size(32, 24)
        Me.cmd3.TabIndex = 4
        Me.cmd3.Tag = "3"
        Me.cmd3.Text = "3"
        '
        'cmd2
        '
        Me.cmd2.Location = New System.Drawing.Point(160, 0)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.Size = New System.Drawing.Size(32, 24)
        Me.cmd2.TabIndex = 5
        Me.cmd2.Tag = "2"
        Me.cmd2.Text = "2"
        '
        'cmd1
        '
        Me.cmd1.Location = New System.Drawing.Point(192, 0)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(32, 24)
        Me.cmd1.TabIndex = 6
        Me.cmd1.Tag = "1"
        Me.cmd1.Text = "1"
        '
        'cmd0
        '
        Me.cmd0.Location = New System.Drawing.Point(224, 0)
        Me.cmd0.Name = "cmd0"
        Me.cmd0.Size = New System.Drawing.Size(32, 24)
        Me.cmd0.TabIndex = 7
        Me.cmd0.Tag = "0"
        Me.cmd0.Text = "0"
        '
        'myByte
        '
        Me.Controls.Add(Me.cmd0)
        Me.Controls.Add(Me.cmd1)
        Me.Controls.Add(Me.cmd2)
        Me.Controls.Add(Me.cmd3)
        Me.Controls.Add(Me.cmd4)
        Me.Controls.Add(Me.cmd5)
        Me.Controls.Add(Me.cmd6)
        Me.Controls.Add(Me.cmd7)
        Me.Name = "myByte"
        Me.Size = New System.Drawing.Size(256, 24)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmd6 As System.Windows.Forms.Button
    Friend WithEvents cmd5 As System.Windows.Forms.Button
    Friend WithEvents cmd4 As System.Windows.Forms.Button
    Friend WithEvents cmd3 As System.Windows.Forms.Button
    Friend WithEvents cmd2 As System.Windows.Forms.Button
    Friend WithEvents cmd1 As System.Windows.Forms.Button
    Friend WithEvents cmd0 As System.Windows.Forms.Button

End Class
