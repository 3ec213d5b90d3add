<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lInfo = New System.Windows.Forms.Label()
        Me.bOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lInfo
        '
        Me.lInfo.Location = New System.Drawing.Point(12, 12)
        Me.lInfo.Name = "lInfo"
        Me.lInfo.Size = New System.Drawing.Size(260, 40)
        '
        'bOK
        '
        Me.bOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bOK.Location = New System.Drawing.Point(197, 60)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(75, 25)
        Me.bOK.Text = "OK"
        '
        'About
        '
        Me.AcceptButton = Me.bOK
        Me.ClientSize = New System.Drawing.Size(284, 97)
        Me.Controls.Add(Me.lInfo)
        Me.Controls.Add(Me.bOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About PDF to HTML"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents lInfo As System.Windows.Forms.Label
    Friend WithEvents bOK As System.Windows.Forms.Button

End Class
