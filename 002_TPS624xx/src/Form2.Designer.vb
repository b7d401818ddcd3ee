<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.RadioButton_Conn1_YES = New System.Windows.Forms.RadioButton
        Me.RadioButton_Conn1_NO = New System.Windows.Forms.RadioButton
        Me.RadioButton_Conn2_NO = New System.Windows.Forms.RadioButton
        Me.RadioButton_Conn2_YES = New System.Windows.Forms.RadioButton
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(41, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(146, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "DEF_1 connected to Vout1 ?"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(41, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(139, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "ADJ2 connected to Vout2 ?"
        '
        'RadioButton_Conn1_YES
        '
        Me.RadioButton_Conn1_YES.AutoSize = True
        Me.RadioButton_Conn1_YES.Location = New System.Drawing.Point(47, 3)
        Me.RadioButton_Conn1_YES.Name = "RadioButton_Conn1_YES"
        Me.RadioButton_Conn1_YES.Size = New System.Drawing.Size(43, 17)
        Me.RadioButton_Conn1_YES.TabIndex = 2
        Me.RadioButton_Conn1_YES.Text = "Yes"
        Me.RadioButton_Conn1_YES.UseVisualStyleBackColor = True
        '
        'RadioButton_Conn1_NO
        '
        Me.RadioButton_Conn1_NO.AutoSize = True
        Me.RadioButton_Conn1_NO.Checked = True
        Me.RadioButton_Conn1_NO.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton_Conn1_NO.Name = "RadioButton_Conn1_NO"
        Me.RadioButton_Conn1_NO.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton_Conn1_NO.TabIndex = 3
        Me.RadioButton_Conn1_NO.TabStop = True
        Me.RadioButton_Conn1_NO.Text = "No"
        Me.RadioButton_Conn1_NO.UseVisualStyleBackColor = True
        '
        'RadioButton_Conn2_NO
        '
        Me.RadioButton_Conn2_NO.AutoSize = True
        Me.RadioButton_Conn2_NO.Checked = True
        Me.RadioButton_Conn2_NO.Location = New System.Drawing.Point(194, 63)
        Me.RadioButton_Conn2_NO.Name = "RadioButton_Conn2_NO"
        Me.RadioButton_Conn2_NO.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton_Conn2_NO.TabIndex = 5
        Me.RadioButton_Conn2_NO.TabStop = True
        Me.RadioButton_Conn2_NO.Text = "No"
        Me.RadioButton_Conn2_NO.UseVisualStyleBackColor = True
        '
        'RadioButton_Conn2_YES
        '
        Me.RadioButton_Conn2_YES.AutoSize = True
        Me.RadioButton_Conn2_YES.Location = New System.Drawing.Point(238, 63)
        Me.RadioButton_Conn2_YES.Name = "RadioButton_Conn2_YES"
        Me.RadioButton_Conn2_YES.Size = New System.Drawing.Size(43, 17)
        Me.RadioButton_Conn2_YES.TabIndex = 4
        Me.RadioButton_Conn2_YES.Text = "Yes"
        Me.RadioButton_Conn2_YES.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(44, 103)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(237, 27)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "GO"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButton_Conn1_NO)
        Me.Panel1.Controls.Add(Me.RadioButton_Conn1_YES)
        Me.Panel1.Location = New System.Drawing.Point(190, 23)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(108, 27)
        Me.Panel1.TabIndex = 7
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(327, 168)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.RadioButton_Conn2_NO)
        Me.Controls.Add(Me.RadioButton_Conn2_YES)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Connections"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadioButton_Conn1_YES As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Conn1_NO As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Conn2_NO As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Conn2_YES As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
