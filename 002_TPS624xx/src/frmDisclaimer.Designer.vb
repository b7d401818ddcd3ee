Partial Class frmDisclaimer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblDisclaimer As System.Windows.Forms.Label
    Friend WithEvents cmdReturn As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDisclaimer))
        Me.lblDisclaimer = New System.Windows.Forms.Label
        Me.cmdReturn = New System.Windows.Forms.Button
        Me.lblTitle = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblDisclaimer
        '
        Me.lblDisclaimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisclaimer.Location = New System.Drawing.Point(8, 56)
        Me.lblDisclaimer.Name = "lblDisclaimer"
        Me.lblDisclaimer.Size = New System.Drawing.Size(296, 104)
        Me.lblDisclaimer.TabIndex = 0
        Me.lblDisclaimer.Text = "This product is designed as an aid for customers of CalteZa.  No warran" & _
        "ties, either expressed or implied, with respect to this software or its fitness " & _
        "for any particular purpose is claimed by CalteZa or the author.  The s" & _
        "oftware is licensed solely on an ""as is"" basis.  The entire risk as to its quali" & _
        "ty and performance is with the customer."
        '
        'cmdReturn
        '
        Me.cmdReturn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReturn.Location = New System.Drawing.Point(112, 176)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(72, 24)
        Me.cmdReturn.TabIndex = 1
        Me.cmdReturn.Text = "close"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(288, 40)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "TPS6235XEVM    Controller"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmDisclaimer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(304, 214)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.lblDisclaimer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDisclaimer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Disclaimer"
        Me.ResumeLayout(False)

    End Sub

End Class
