''' <summary>
''' Edits a band-text database: an XML DataSet whose BandText table lists bands by low and high
''' edge, name and TX flag. Load shows the warning, makes sure the setup file exists, reads it into
''' dsSetup, then restores the window position and reopens the last database. Closing stores the
''' position and writes dsSetup back. OpenDatabase binds the grid through a DataView, and insert,
''' delete and save act on the table and DataSet it set up.
''' </summary>
Public Class frmBandTextEditor

    Private Sub frmBandTextEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ErrMsg As String = ""

        ' ShowDialog blocks, so nothing else loads until the warning is closed.
        frmWarning.ShowDialog()

        strSetupFile = System.IO.Path.Combine(MyDataPath, "BandTextEditor_Setup.xml")
        ' AndAlso tries creation only when the file is missing; a failed creation is reported, but
        ' loading still goes on to read the file.
        If Not My.Computer.FileSystem.FileExists(strSetupFile) AndAlso Not CreateSetupFile(strSetupFile, ErrMsg) Then
            MsgBox(ErrMsg, MsgBoxStyle.Exclamation, "ERROR CREATING SETUP FILE!")
        End If
        dsSetup = New DataSet
        dsSetup.ReadXml(strSetupFile)

        Me.Location = WindowPosition
        ' A last database that no longer exists is skipped without a message, leaving the grid
        ' empty.
        If My.Computer.FileSystem.FileExists(ActiveDatabase) Then OpenDatabase(ActiveDatabase)
    End Sub

    Private Sub frmBandTextEditor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim ErrMsg As String = ""

        ' Stored before the save so the position reaches the setup file.
        WindowPosition = Me.Location
        If Not SaveXMLdata(strSetupFile, dsSetup, ErrMsg) Then MsgBox(ErrMsg, MsgBoxStyle.Exclamation, "ERROR SAVING SETUP FILE!")
    End Sub

    Private Sub OpenDatabase(ByVal strFileName As String)
        Dim ds As New DataSet

        Try
            ' Read into a local DataSet so a bad file leaves the open database and its grid
            ' untouched.
            ds.ReadXml(strFileName)
            If Not ds.Tables.Contains("BandText") Then Throw New Exception("The file holds no BandText table.")
        Catch ex As Exception
            MsgBox("Error opening '" & strFileName & "'!" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "ERROR OPENING DATABASE!")
            Exit Sub
        End Try

        dsBandText = ds
        dtBandText = ds.Tables("BandText")
        ' The grid shows a DataView, so sorting it reorders only the view, never the table's rows.
        dvBandText = New DataView(dtBandText)
        dgvBandText.DataSource = dvBandText
        ' Set only after success; it lives in the setup data and is reopened at the next start.
        ActiveDatabase = strFileName
        Me.Text = "BandText Editor - " & strFileName
    End Sub

    Private Sub btnOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Using dlgOpen As New OpenFileDialog
            dlgOpen.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
            If dlgOpen.ShowDialog(Me) = DialogResult.OK Then OpenDatabase(dlgOpen.FileName)
        End Using
    End Sub

    Private Sub btnInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        Dim ErrMsg As String = ""

        ' Val parses with a period decimal whatever the culture and gives 0 for text that isn't a
        ' number.
        If Not InsertRow(Val(txtLow.Text), Val(txtHigh.Text), txtName.Text, chkTX.Checked, dtBandText, ErrMsg) Then
            MsgBox(ErrMsg, MsgBoxStyle.Exclamation, "ERROR INSERTING BAND!")
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim ErrMsg As String = ""

        If dgvBandText.CurrentRow Is Nothing Then Exit Sub
        ' The grid may be sorted, so the selected band's index is looked up in the table itself.
        If Not DeleteRow(dtBandText.Rows.IndexOf(CType(dgvBandText.CurrentRow.DataBoundItem, DataRowView).Row), dtBandText, ErrMsg) Then
            MsgBox(ErrMsg, MsgBoxStyle.Exclamation, "ERROR DELETING BAND!")
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim ErrMsg As String = ""

        ' Writes the whole DataSet, so tables other than BandText are kept too.
        If Not SaveXMLdata(ActiveDatabase, dsBandText, ErrMsg) Then MsgBox(ErrMsg, MsgBoxStyle.Exclamation, "ERROR SAVING DATABASE!")
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        frmHelp.Show()
    End Sub

    Private Sub btnAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        frmAboutWithDonations.ShowDialog(Me)
    End Sub

    Private Sub btnMinimize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

End Class
