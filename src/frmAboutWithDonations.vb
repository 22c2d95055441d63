''' <summary>
''' Fills the About label with the application title, version and the author's contact lines from
''' the settings, and shows the website setting as a link. Clicking the link goes through
''' frmDonate's shared OpenWebsite, and Donate opens frmDonate modally with this box as its owner.
''' </summary>
Public Class frmAboutWithDonations

    Private Sub frmAboutWithDonations_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblAbout.Text = My.Application.Info.Title & vbCrLf & "Version " & My.Application.Info.Version.ToString & vbCrLf & vbCrLf & _
            My.Settings.Author & vbCrLf & My.Settings.Address1 & vbCrLf & My.Settings.Address2 & vbCrLf & My.Settings.Address3 & vbCrLf & _
            My.Settings.Phone
        lnkWebsite.Text = My.Settings.Website
    End Sub

    Private Sub lnkWebsite_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWebsite.LinkClicked
        frmDonate.OpenWebsite()
    End Sub

    Private Sub btnDonate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDonate.Click
        frmDonate.ShowDialog(Me)
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
