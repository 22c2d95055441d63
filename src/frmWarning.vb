''' <summary>
''' Shows a warning for at most ten seconds: the Shown handler loops until a deadline, and the
''' Continue and Exit buttons only set flags that the loop checks. A timeout or Continue just closes
''' this form. Exit disposes five other forms, closes this one and ends the process with End.
''' </summary>
Public Class frmWarning

    Private boolContinueClicked As Boolean = False
    Private boolExitClicked As Boolean = False

    Private Sub frmWarning_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim dtEnd As Date = DateTime.FromOADate(Now.ToOADate + TimeSerial(0, 0, 10).ToOADate)

        Do While Now < dtEnd
            ' DoEvents lets pending clicks run their handlers during the busy loop, so the flags
            ' can change.
            Application.DoEvents()

            If boolContinueClicked Then Exit Do

            If boolExitClicked Then
                My.Forms.frmAboutWithDonations.Dispose()
                My.Forms.frmBandTextEditor.Dispose()
                My.Forms.frmDonate.Dispose()
                My.Forms.frmHelp.Dispose()
                My.Forms.frmSplash.Dispose()
                Me.Close()
                End
            End If
        Loop

        Me.Close()
    End Sub

    Private Sub btnContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        boolContinueClicked = True
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        boolExitClicked = True
    End Sub

End Class
