<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtHelp
        '
        Me.txtHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtHelp.Multiline = True
        Me.txtHelp.ReadOnly = True
        Me.txtHelp.Text = "1. Make a backup copy of your database file before you change it." & vbCrLf & vbCrLf & _
            "2. Click Open and choose the database (an XML file). Its bands show in the grid." & vbCrLf & vbCrLf & _
            "3. To insert a band, type its Low and High edges in MHz and its Name, tick TX where you may transmit in it, " & _
            "and click Insert. The bands it overlaps are cut back to make room." & vbCrLf & vbCrLf & _
            "4. To delete a band, select it in the grid and click Delete. A neighbouring band takes its place. " & _
            "The first and the last band cannot be deleted." & vbCrLf & vbCrLf & _
            "5. Click Save to write the bands back to the database file."
        '
        'frmHelp
        '
        Me.ClientSize = New System.Drawing.Size(420, 260)
        Me.Controls.Add(Me.txtHelp)
        Me.Icon = Global.projBandTextEditor.My.Resources.Resources.ProgramIcon
        Me.Text = "BandText Editor Help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtHelp As System.Windows.Forms.TextBox
End Class
