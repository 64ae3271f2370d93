''' <summary>
''' Tests Form1's first start. With no password file, showing the form asks for a new password, then
''' for the login, then shows the trial dialog, and installs the program. The second test moves
''' t.txt away, so no trial dialog is answered, and checks that the trial file is removed.
''' </summary>
Public Class FirstRunTests
    Inherits Machine

    <Fact>
    Public Sub FirstRunInstallsAndAsksForAPassword()
        ' A leftover installer entry and .appref-ms link are planted so the test can check that
        ' first-run setup removes them.
        Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(UninstallKey & "\installer entry")
            key.SetValue("DisplayName", "EVLADOR Site Blocker")
        End Using
        IO.File.WriteAllText(StartMenuFolder & "/EVLADOR Site Blocker.appref-ms", "")

        Dim main As New Form1
        Using user As New User(User.Enter("PassBox", "secret", "ConfirmBox", "secret", "HintBox", "the usual", "OK_Button"),
                               User.Enter("PassBox", "secret", "OK_Button"), User.Enter("ContinueButton"))
            main.Show()
            Assert.Empty(user.Unexpected)
        End Using

        Assert.True(main.Visible)
        Assert.Null(Microsoft.Win32.Registry.CurrentUser.OpenSubKey(UninstallKey & "\installer entry"))
        Assert.False(IO.File.Exists(StartMenuFolder & "/EVLADOR Site Blocker.appref-ms"))
        ' WshShortcut.Save writes the shortcut as text, so its Exec line shows the target, and
        ' both shortcuts must have the same content.
        Assert.Contains("Exec=" & ProgramDir & "\setup.exe", IO.File.ReadAllLines(Desktop & "/EVLADOR Site Blocker.lnk"))
        Assert.Equal(IO.File.ReadAllText(Desktop & "/EVLADOR Site Blocker.lnk"), IO.File.ReadAllText(StartMenuFolder & "/EVLADOR Site Blocker.lnk"))
        Assert.Contains("RMDIR /S /Q %1", IO.File.ReadAllLines(ProgramDir & "/uninstall.bat"))
        Assert.Equal("""" & ProgramDir & "\KDTserv.exe"" """ & ProgramDir & "\www""", Microsoft.Win32.Registry.LocalMachine.OpenSubKey(RunKey).GetValue("EVLADORServ"))
        Assert.DoesNotContain("secret", IO.File.ReadAllText(AppDataFolder & "/gxq001.dll"))
        ' The seventh line of gxq002.dll is the days spent, which starts at 0 on a fresh install.
        Assert.Equal("0", IO.File.ReadAllLines(AppDataFolder & "/gxq002.dll")(6))
    End Sub

    <Fact>
    Public Sub FullBuildDeletesTheTrialFile()
        StampTrial(Now, 2)
        ' Without t.txt in ProgramDir the build is treated as full. Finally puts the file back so
        ' later tests still run a trial build.
        IO.File.Move(ProgramDir & "/t.txt", Root & "/t.txt")
        Dim main As New Form1
        Try
            Using user As New User(User.Enter("PassBox", "secret", "ConfirmBox", "secret", "HintBox", "the usual", "OK_Button"),
                                   User.Enter("PassBox", "secret", "OK_Button"))
                main.Show()
                Assert.Empty(user.Unexpected)
            End Using
        Finally
            IO.File.Move(Root & "/t.txt", ProgramDir & "/t.txt")
        End Try

        Assert.True(main.Visible)
        Assert.False(IO.File.Exists(AppDataFolder & "/gxq002.dll"))
    End Sub
End Class
