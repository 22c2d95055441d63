<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBandTextEditor
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnMinimize = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnAbout = New System.Windows.Forms.Button()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.dgvBandText = New System.Windows.Forms.DataGridView()
        Me.lblInsert = New System.Windows.Forms.Label()
        Me.txtLow = New System.Windows.Forms.TextBox()
        Me.txtHigh = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.chkTX = New System.Windows.Forms.CheckBox()
        Me.btnInsert = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.Image = Global.projBandTextEditor.My.Resources.Resources.exit_red
        Me.btnExit.Location = New System.Drawing.Point(12, 12)
        Me.btnExit.Size = New System.Drawing.Size(90, 30)
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnMinimize
        '
        Me.btnMinimize.Image = Global.projBandTextEditor.My.Resources.Resources.minimize_gray
        Me.btnMinimize.Location = New System.Drawing.Point(108, 12)
        Me.btnMinimize.Size = New System.Drawing.Size(90, 30)
        Me.btnMinimize.Text = "Minimize"
        Me.btnMinimize.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnHelp
        '
        Me.btnHelp.Image = Global.projBandTextEditor.My.Resources.Resources.help_green
        Me.btnHelp.Location = New System.Drawing.Point(204, 12)
        Me.btnHelp.Size = New System.Drawing.Size(90, 30)
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnAbout
        '
        Me.btnAbout.Image = Global.projBandTextEditor.My.Resources.Resources.info_blue
        Me.btnAbout.Location = New System.Drawing.Point(300, 12)
        Me.btnAbout.Size = New System.Drawing.Size(90, 30)
        Me.btnAbout.Text = "About"
        Me.btnAbout.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(12, 50)
        Me.btnOpen.Size = New System.Drawing.Size(90, 30)
        Me.btnOpen.Text = "Open"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(108, 50)
        Me.btnSave.Size = New System.Drawing.Size(90, 30)
        Me.btnSave.Text = "Save"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(204, 50)
        Me.btnDelete.Size = New System.Drawing.Size(90, 30)
        Me.btnDelete.Text = "Delete"
        '
        'dgvBandText
        '
        Me.dgvBandText.AllowUserToAddRows = False
        Me.dgvBandText.AllowUserToDeleteRows = False
        Me.dgvBandText.Location = New System.Drawing.Point(12, 88)
        Me.dgvBandText.MultiSelect = False
        Me.dgvBandText.ReadOnly = True
        Me.dgvBandText.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvBandText.Size = New System.Drawing.Size(520, 260)
        '
        'lblInsert
        '
        Me.lblInsert.AutoSize = True
        Me.lblInsert.Location = New System.Drawing.Point(12, 356)
        Me.lblInsert.Text = "Low, High (MHz), Name:"
        '
        'txtLow
        '
        Me.txtLow.Location = New System.Drawing.Point(12, 374)
        Me.txtLow.Size = New System.Drawing.Size(80, 20)
        '
        'txtHigh
        '
        Me.txtHigh.Location = New System.Drawing.Point(98, 374)
        Me.txtHigh.Size = New System.Drawing.Size(80, 20)
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(184, 374)
        Me.txtName.Size = New System.Drawing.Size(160, 20)
        '
        'chkTX
        '
        Me.chkTX.AutoSize = True
        Me.chkTX.Location = New System.Drawing.Point(352, 376)
        Me.chkTX.Text = "TX"
        '
        'btnInsert
        '
        Me.btnInsert.Location = New System.Drawing.Point(442, 370)
        Me.btnInsert.Size = New System.Drawing.Size(90, 30)
        Me.btnInsert.Text = "Insert"
        '
        'frmBandTextEditor
        '
        Me.ClientSize = New System.Drawing.Size(544, 412)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnExit, Me.btnMinimize, Me.btnHelp, Me.btnAbout, Me.btnOpen, Me.btnSave, _
            Me.btnDelete, Me.dgvBandText, Me.lblInsert, Me.txtLow, Me.txtHigh, Me.txtName, Me.chkTX, Me.btnInsert})
        Me.Icon = Global.projBandTextEditor.My.Resources.Resources.ProgramIcon
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "BandText Editor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnMinimize As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents dgvBandText As System.Windows.Forms.DataGridView
    Friend WithEvents lblInsert As System.Windows.Forms.Label
    Friend WithEvents txtLow As System.Windows.Forms.TextBox
    Friend WithEvents txtHigh As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents chkTX As System.Windows.Forms.CheckBox
    Friend WithEvents btnInsert As System.Windows.Forms.Button
End Class
