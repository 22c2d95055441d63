<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDonate
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDonate = New System.Windows.Forms.Label()
        Me.btnWebsite = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDonate
        '
        Me.lblDonate.Location = New System.Drawing.Point(12, 12)
        Me.lblDonate.Size = New System.Drawing.Size(300, 60)
        Me.lblDonate.Text = "If this program is useful to you, please think of a donation to its author. " & _
            "The author's website tells how."
        '
        'btnWebsite
        '
        Me.btnWebsite.Location = New System.Drawing.Point(192, 80)
        Me.btnWebsite.Size = New System.Drawing.Size(120, 30)
        Me.btnWebsite.Text = "Visit Website"
        '
        'frmDonate
        '
        Me.ClientSize = New System.Drawing.Size(324, 122)
        Me.Controls.Add(Me.lblDonate)
        Me.Controls.Add(Me.btnWebsite)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Global.projBandTextEditor.My.Resources.Resources.ProgramIcon
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Donate"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDonate As System.Windows.Forms.Label
    Friend WithEvents btnWebsite As System.Windows.Forms.Button
End Class
