<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAboutWithDonations
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.lblAbout = New System.Windows.Forms.Label()
        Me.lnkWebsite = New System.Windows.Forms.LinkLabel()
        Me.btnDonate = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'picLogo
        '
        Me.picLogo.Image = Global.projBandTextEditor.My.Resources.Resources.ProgramLogo
        Me.picLogo.Location = New System.Drawing.Point(12, 12)
        Me.picLogo.Size = New System.Drawing.Size(128, 128)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'lblAbout
        '
        Me.lblAbout.Location = New System.Drawing.Point(150, 12)
        Me.lblAbout.Size = New System.Drawing.Size(240, 128)
        '
        'lnkWebsite
        '
        Me.lnkWebsite.Location = New System.Drawing.Point(150, 144)
        Me.lnkWebsite.Size = New System.Drawing.Size(240, 20)
        '
        'btnDonate
        '
        Me.btnDonate.Location = New System.Drawing.Point(204, 172)
        Me.btnDonate.Size = New System.Drawing.Size(90, 30)
        Me.btnDonate.Text = "Donate"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(300, 172)
        Me.btnOK.Size = New System.Drawing.Size(90, 30)
        Me.btnOK.Text = "OK"
        '
        'frmAboutWithDonations
        '
        Me.ClientSize = New System.Drawing.Size(402, 214)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.picLogo, Me.lblAbout, Me.lnkWebsite, Me.btnDonate, Me.btnOK})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Global.projBandTextEditor.My.Resources.Resources.ProgramIcon
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About BandText Editor"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblAbout As System.Windows.Forms.Label
    Friend WithEvents lnkWebsite As System.Windows.Forms.LinkLabel
    Friend WithEvents btnDonate As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
