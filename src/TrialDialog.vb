''' <summary>
''' Shows the trial status: the days left, with continuing disabled and uninstall offered once none
''' remain, plus an optional price and purchase link read from a text file in ProgramDir. Continue
''' sets the shared TrialContinued flag and returns OK.
''' </summary>
Public Class TrialDialog
    Dim price As String
    Dim website As String
    Private Sub ContinueButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContinueButton.Click
        TrialContinued = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub TrialDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DaysLeftLabel.Text = TrialDaysLeft

        'If days left = 0, disable continue and reveal uninstall
        If TrialDaysLeft = 0 Then
            ContinueButton.Enabled = False
            UninstallButton.Visible = True
        End If

        ' Any error opening or reading the file is ignored, so price and website stay Nothing.
        Try
            Dim F As New IO.FileStream(ProgramDir & "\t.txt", IO.FileMode.Open)
            Dim R As New IO.StreamReader(F)

            ' The price is on the first line and the link on the second; a missing line yields
            ' Nothing.
            price = R.ReadLine()
            website = R.ReadLine()

            R.Close()
            F.Close()
            R.Dispose()
            F.Dispose()

        Catch ex As Exception

        End Try

        ' In VB, Nothing equals an empty string, so without a price the label keeps its existing
        ' text.
        If price <> "" Then
            DescripLabel.Text = "You are currently running the 7-DAY TRIAL version of this software." + vbCrLf + "To continue using it when the trial period is over, you must purchase" + vbCrLf + "the full version for only " & price & ".  Click the 'Buy Now' button to do so."
        End If

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Process.Start("xdg-open", website)
    End Sub

    Private Sub UninstallButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UninstallButton.Click
        Uninstall()
        Me.Close()
    End Sub
End Class
