Public Class frmDonate

    Private Sub btnWebsite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWebsite.Click
        OpenWebsite()
    End Sub

    ' Also opens the About box's link. Mono's shell start of a URL fails on Linux, so there
    ' xdg-open opens it.
    Friend Shared Sub OpenWebsite()
        If Environment.OSVersion.Platform = PlatformID.Unix Then Process.Start("xdg-open", My.Settings.Website) Else Process.Start(My.Settings.Website)
    End Sub

End Class
