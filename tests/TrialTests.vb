''' <summary>
''' Tests the trial dialog that follows the login. Trial data is either the seven lines StampTrial
''' writes (a timestamp and the days spent) or the single word "exp" once the trial has run out.
''' Form1 reads this data, shows the days left and the price, and then either restamps the file or
''' marks it expired.
''' </summary>
Public Class TrialTests
    Inherits Machine

    <Fact>
    Public Sub TrialCountsWholeDaysSpentAndRestamps()
        SetPassword()
        ' Stamped 2.7 days ago with 3 days spent: two whole days have passed, so spent becomes 5
        ' and the dialog shows 2 days left.
        StampTrial(Now.AddDays(-2.7), 3)
        Dim daysShown, priceShown As String
        Dim main As New Form1
        Using user As New User(User.Enter("PassBox", "secret", "OK_Button"),
                               Sub(dialog)
                                   daysShown = dialog.Controls("DaysLeftLabel").Text
                                   priceShown = dialog.Controls("DescripLabel").Text
                                   User.Enter("ContinueButton")(dialog)
                               End Sub)
            main.Show()
        End Using

        Assert.True(main.Visible)
        Assert.Equal("2", daysShown)
        Assert.Contains("$19.95", priceShown)
        Assert.Equal("5", IO.File.ReadAllLines(AppDataFolder & "/gxq002.dll")(6))
        Assert.InRange(TrialStamp(), Now.AddMinutes(-1), Now)
    End Sub

    <Theory>
    <InlineData(-7.5, Nothing)>
    <InlineData(1.0, Nothing)>
    <InlineData(0.0, "exp")>
    Public Sub ExpiredTrialDisablesContinueAndEndsTheProgram(stampedDaysAgo As Double, trialFile As String)
        ' Three ways to run out: a stamp 7.5 days ago, a stamp one day in the future, or a file
        ' already holding "exp". Each case disables Continue, shows Uninstall, ends the program
        ' and leaves "exp" in the file.
        SetPassword()
        StampTrial(Now.AddDays(stampedDaysAgo), 0)
        If trialFile IsNot Nothing Then IO.File.WriteAllText(AppDataFolder & "/gxq002.dll", trialFile)
        Dim continueEnabled, uninstallShown As Boolean
        Dim main As New Form1
        Using user As New User(User.Enter("PassBox", "secret", "OK_Button"),
                               Sub(dialog)
                                   continueEnabled = dialog.Controls("ContinueButton").Enabled
                                   uninstallShown = dialog.Controls("UninstallButton").Visible
                                   dialog.Close()
                               End Sub)
            main.Show()
            Assert.Empty(user.Unexpected)
        End Using

        Assert.False(main.Visible)
        Assert.False(continueEnabled)
        Assert.True(uninstallShown)
        Assert.Equal({"exp"}, IO.File.ReadAllLines(AppDataFolder & "/gxq002.dll"))
    End Sub

    <Fact>
    Public Sub ExpiredTrialUninstalls()
        SetPassword()
        IO.File.WriteAllText(AppDataFolder & "/gxq002.dll", "exp")
        Dim main As New Form1
        ' In the expired dialog, the Uninstall button runs Uninstall, which deletes the password
        ' file and calls uninstall.bat.
        Using user As New User(User.Enter("PassBox", "secret", "OK_Button"), User.Enter("UninstallButton"))
            main.Show()
            Assert.Empty(user.Unexpected)
        End Using

        Assert.False(main.Visible)
        Assert.False(IO.File.Exists(AppDataFolder & "/gxq001.dll"))
        Assert.Equal("cmd.exe /c " & ProgramDir & "\uninstall.bat " & ProgramDir, CalledWith())
    End Sub

    <Fact>
    Public Sub BuyNowOpensThePurchaseAddress()
        ' TrialDaysLeft is set directly because the dialog is shown on its own, without Form1;
        ' Button1 opens the purchase address.
        TrialDaysLeft = 3
        Using dialog As New TrialDialog
            dialog.Show()
            dialog.Button1.PerformClick()
        End Using
        Assert.Equal("xdg-open http://127.0.0.1/", CalledWith())
    End Sub
End Class
