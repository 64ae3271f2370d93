Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Plays, for each test, the Windows machine that NorvaTro expects, in a scratch folder: the hosts file
''' under SystemRoot, the application-data and Desktop folders, the registry keys, and on PATH an
''' xdg-open and a cmd.exe that only write down how they were called.
''' </summary>
Public MustInherit Class Machine
    Implements IDisposable

    Private Shared ReadOnly SystemPath As String = Environment.GetEnvironmentVariable("PATH")
    Protected ReadOnly Root As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Protected ReadOnly HostsFile As String = Root & "/Windows/System32/drivers/etc/hosts"
    Protected ReadOnly Desktop As String = Root & "/Desktop"
    Protected ReadOnly StartMenuFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.StartMenu) & "/Programs/EVLADOR Site Blocker"
    Protected ReadOnly Called As String = Root & "/called"
    Protected ReadOnly UninstallKey As String = "Software\Microsoft\Windows\CurrentVersion\Uninstall"
    Protected ReadOnly RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    Sub New()
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(HostsFile))
        IO.Directory.CreateDirectory(Root & "/config")
        IO.Directory.CreateDirectory(Root & "/bin")
        IO.Directory.CreateDirectory(Desktop)
        IO.Directory.CreateDirectory(StartMenuFolder)
        IO.File.Delete(StartMenuFolder & "/EVLADOR Site Blocker.lnk")
        IO.File.WriteAllText(HostsFile, "127.0.0.1 localhost" & vbLf)
        For Each program In {"xdg-open", "cmd.exe"}
            IO.File.WriteAllText(Root & "/bin/" & program, "#!/bin/sh" & vbLf & "echo ""${0##*/} $*"" >> '" & Called & "'" & vbLf)
            Process.Start("chmod", "+x """ & Root & "/bin/" & program & """").WaitForExit()
        Next
        Environment.SetEnvironmentVariable("SystemRoot", Root & "/Windows")
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Root & "/config")
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Desktop)
        Environment.SetEnvironmentVariable("PATH", Root & "/bin:" & SystemPath)
        StopServer()
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey(UninstallKey).Close()
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey(RunKey).Close()
        TrialDaysLeft = 0
        TrialContinued = False
        Authenticated = False
        Saved = False
        Global.NorvaTro.My.MyProject.Forms.SetPassDialog = Nothing
        Global.NorvaTro.My.MyProject.Forms.PasswordDialog = Nothing
        Global.NorvaTro.My.MyProject.Forms.TrialDialog = Nothing
    End Sub

    ''' <summary>The password file that SetPassDialog writes: password "secret" (salt of zeros), hint "the usual".</summary>
    Protected Sub SetPassword()
        IO.File.WriteAllLines(AppDataFolder & "/gxq001.dll", {"AAAAAAAAAAAAAAAAAAAAAA==:uLzr8VOIfPgKJMy5y/LISltaQC6CRENEAMIiT8kYtf8=", "the usual"})
    End Sub

    ''' <summary>The trial file as UpdateTrialData writes it, stamped at the given time.</summary>
    Protected Sub StampTrial(stamp As Date, spent As Integer)
        IO.File.WriteAllLines(AppDataFolder & "/gxq002.dll", {stamp.Year, stamp.Month, stamp.Day, stamp.Hour, stamp.Minute, stamp.Second, spent}.Select(Function(n) n.ToString()))
    End Sub

    ''' <summary>When the trial file was last stamped.</summary>
    Protected Function TrialStamp() As Date
        Dim trial = IO.File.ReadAllLines(AppDataFolder & "/gxq002.dll")
        Return New Date(trial(0), trial(1), trial(2), trial(3), trial(4), trial(5))
    End Function

    ''' <summary>Starts the main window of an installed trial build with 5 days left, logged in.</summary>
    Protected Function LoggedIn() As Form1
        SetPassword()
        StampTrial(Now, 2)
        Dim main As New Form1
        Using user As New User(User.Enter("PassBox", "secret", "OK_Button"), User.Enter("ContinueButton"))
            main.Show()
        End Using
        Return main
    End Function

    ''' <summary>What the stand-ins for xdg-open and cmd.exe were called with, once they have been.</summary>
    Protected Function CalledWith() As String
        Dim waited As New Stopwatch
        waited.Start()
        While Not IO.File.Exists(Called) AndAlso waited.ElapsedMilliseconds < 5000
            Threading.Thread.Sleep(50)
        End While
        Return IO.File.ReadAllText(Called).Trim()
    End Function

    ''' <summary>Raises one of a control's protected events, as a click or a key would.</summary>
    Protected Shared Sub Raise(control As Control, method As String, e As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    ''' <summary>Stops the server that Form1_Load starts through the KDTserv stand-in.</summary>
    Protected Shared Sub StopServer()
        Process.Start("pkill", "-f ""http.server 80 --bind 127.0.0.1""").WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        StopServer()
        IO.Directory.Delete(Root, True)
    End Sub
End Class
