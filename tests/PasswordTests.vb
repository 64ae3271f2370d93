''' <summary>
''' Tests setting, checking and changing the password kept in gxq001.dll. User answers SetPassDialog
''' and PasswordDialog, and its Said list collects the texts of the error and hint message boxes.
''' </summary>
Public Class PasswordTests
    Inherits Machine

    <Fact>
    Public Sub SetPasswordNeedsAllThreeFieldsAndAMatch()
        ' Three tries: the first lacks a hint, and the second has boxes that don't match. The
        ' third fixes only ConfirmBox, since the other fields keep their text, so the dialog
        ' closes with OK.
        Using dialog As New SetPassDialog,
              user As New User(User.Enter("PassBox", "a", "ConfirmBox", "a", "OK_Button"), User.Enter("OK"),
                               User.Enter("HintBox", "h", "ConfirmBox", "b", "OK_Button"), User.Enter("OK"),
                               User.Enter("ConfirmBox", "a", "OK_Button"))
            Assert.Equal(DialogResult.OK, dialog.ShowDialog())
            Assert.Equal({"ERROR: You must fill in all three fields.", "ERROR: Passwords do not match."}, user.Said)
        End Using
        Dim stored = IO.File.ReadAllLines(AppDataFolder & "/gxq001.dll")
        ' The first line holds the salt and hash, never the typed password; the second line is the
        ' hint as typed.
        Assert.NotEqual("a", stored(0))
        Assert.Equal("h", stored(1))
    End Sub

    <Fact>
    Public Sub LoginRefusesAWrongPasswordWithTheHint()
        SetPassword()
        StampTrial(Now, 2)
        Dim main As New Form1
        ' A wrong password shows a single message box that contains the hint; the second try, with
        ' the right password, goes on to the trial dialog.
        Using user As New User(User.Enter("PassBox", "wrong", "OK_Button"), User.Enter("OK"),
                               User.Enter("PassBox", "secret", "OK_Button"), User.Enter("ContinueButton"))
            main.Show()
            Assert.Contains("Hint: the usual", user.Said.Single())
            Assert.Empty(user.Unexpected)
        End Using
        Assert.True(main.Visible)
        Assert.True(Authenticated)
    End Sub

    <Fact>
    Public Sub CancelledLoginEndsTheProgram()
        SetPassword()
        StampTrial(Now, 2)
        Dim main As New Form1
        ' Cancelling the login must leave Form1 hidden and not authenticated, with no further
        ' dialog.
        Using user As New User(User.Enter("Cancel_Button"))
            main.Show()
            Assert.Empty(user.Unexpected)
        End Using
        Assert.False(main.Visible)
        Assert.False(Authenticated)
    End Sub

    <Fact>
    Public Sub MainWindowChangesThePassword()
        Dim main = LoggedIn()
        Using user As New User(User.Enter("PassBox", "new", "ConfirmBox", "new", "HintBox", "newer", "OK_Button"))
            main.ChangePasswordButton.PerformClick()
        End Using
        Assert.NotEqual("new", IO.File.ReadAllLines(AppDataFolder & "/gxq001.dll")(0))
        ' A fresh PasswordDialog accepting "new" shows that the change reached the file the login
        ' reads.
        Using dialog As New PasswordDialog, user As New User(User.Enter("PassBox", "new", "OK_Button"))
            Assert.Equal(DialogResult.OK, dialog.ShowDialog())
        End Using
    End Sub
End Class
