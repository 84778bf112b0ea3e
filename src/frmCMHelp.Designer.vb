Partial Class frmCMHelp
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblHelp = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblHelp
        '
        Me.lblHelp.Location = New System.Drawing.Point(8, 8)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(424, 200)
        Me.lblHelp.TabIndex = 0
        Me.lblHelp.Text = "The main window shows your cookie directory and its size in kilobytes." & vbCrLf & vbCrLf & _
            "Delete removes every cookie file in the directory and its subfolders; the folders and index.dat are kept. " & _
            "The Status box shows the file in work." & vbCrLf & vbCrLf & _
            "File > Options > CHDIR: type the path to another cookie directory. An empty entry returns to the default one." & vbCrLf & vbCrLf & _
            "Help > Contact opens your e-mail client." & vbCrLf & vbCrLf & _
            "File > Exit ends CookieMonster."
        '
        'frmCMHelp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(440, 216)
        Me.Controls.Add(Me.lblHelp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmCMHelp"
        Me.Text = "CookieMonster Help"
        Me.ResumeLayout(False)

    End Sub

End Class
