''' <summary>
''' Tests what a logged-in Form1 starts and hands off: the local web server for the www folder, the
''' cache-page link, and Uninstall. Commands the program launches are read back through CalledWith,
''' from the file that the xdg-open and cmd.exe placed on PATH by Machine append to.
''' </summary>
Public Class ServerTests
    Inherits Machine

    <Fact>
    Public Sub StartsTheServerWithTheWwwFolder()
        LoggedIn()
        Using client As New Net.Http.HttpClient
            Dim page As String = Nothing
            ' The server starts in the background, so the page is requested up to 50 times, 100 ms
            ' apart. A refused request surfaces through Result as an AggregateException.
            For attempt = 1 To 50
                Try
                    page = client.GetStringAsync("http://127.0.0.1/tif.htm").Result
                    Exit For
                Catch ex As AggregateException
                    Threading.Thread.Sleep(100)
                End Try
            Next
            Assert.Contains("Temporary Internet Files", page)
        End Using
    End Sub

    <Fact>
    Public Sub LinkOpensTheCachePage()
        Dim main = LoggedIn()
        Raise(main.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(main.LinkLabel1.Links(0)))
        Assert.Equal("xdg-open http://127.0.0.1/tif.htm", CalledWith())
    End Sub

    <Fact>
    Public Sub UninstallUndoesTheSetup()
        IO.File.WriteAllText(HostsFile, "127.0.0.1 localhost" & vbLf & "#begin site blocker" & vbLf & "127.0.0.1 a.com" & vbLf & "#end site blocker" & vbLf)
        ' The setup is planted by hand (a block section, the Run value and both shortcuts) so each
        ' removal can be checked afterwards.
        Microsoft.Win32.Registry.LocalMachine.OpenSubKey(RunKey, True).SetValue("EVLADORServ", "server")
        IO.File.WriteAllText(Desktop & "/EVLADOR Site Blocker.lnk", "")
        IO.File.WriteAllText(StartMenuFolder & "/EVLADOR Site Blocker.lnk", "")
        Dim main = LoggedIn()
        Using user As New User
            main.UninstallButton.PerformClick()
            Assert.Empty(user.Unexpected)
        End Using

        Assert.True(main.IsDisposed)
        Assert.Equal({"127.0.0.1 localhost"}, IO.File.ReadAllLines(HostsFile))
        Assert.Null(Microsoft.Win32.Registry.LocalMachine.OpenSubKey(RunKey).GetValue("EVLADORServ"))
        Assert.False(IO.File.Exists(Desktop & "/EVLADOR Site Blocker.lnk"))
        Assert.False(IO.File.Exists(StartMenuFolder & "/EVLADOR Site Blocker.lnk"))
        Assert.False(IO.File.Exists(AppDataFolder & "/gxq001.dll"))
        ' Uninstall deletes the password file but keeps the trial file, and passes ProgramDir to
        ' uninstall.bat through cmd.exe; the recorded call shows no quotes around the paths.
        Assert.True(IO.File.Exists(AppDataFolder & "/gxq002.dll"))
        Assert.Equal("cmd.exe /c " & ProgramDir & "\uninstall.bat " & ProgramDir, CalledWith())
    End Sub
End Class
