Module Module1
    ' State shared by the forms: set by the login dialog, TrialDialog, Form1_Load and Uninstall.
    Public TrialDaysLeft As Integer
    Public TrialContinued As Boolean
    Public Authenticated As Boolean
    Public Saved As Boolean

    ''' <summary>The user's application-data folder, where gxq001.dll (hashed password, hint) and gxq002.dll (trial data) are kept.</summary>
    Public ReadOnly Property AppDataFolder As String
        Get
            Return Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        End Get
    End Property

    ''' <summary>The folder that the program runs from, where KDTserv.exe, www\ and t.txt stand.</summary>
    Public ReadOnly Property ProgramDir As String
        Get
            Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar)
        End Get
    End Property

    ''' <summary>
    ''' The password's line in gxq001.dll: its salt and its PBKDF2 hash, so that the password itself
    ''' is never written to disk.
    ''' </summary>
    Public Function HashPassword(ByVal password As String, ByVal salt As Byte()) As String
        Using pbkdf2 As New Security.Cryptography.Rfc2898DeriveBytes(password, salt, 100000, Security.Cryptography.HashAlgorithmName.SHA256)
            Return Convert.ToBase64String(salt) & ":" & Convert.ToBase64String(pbkdf2.GetBytes(32))
        End Using
    End Function

    Public ReadOnly Property HostsFilePath As String
        Get
            Return Environment.GetEnvironmentVariable("SystemRoot") & "\System32\drivers\etc\hosts"
        End Get
    End Property

    ''' <summary>
    ''' The hosts file's own lines, before the "#begin site blocker" marker that SaveChanges writes, so
    ''' that saving keeps them.
    ''' </summary>
    Public Function GetHostsFileHeader() As String
        Return String.Join(vbNewLine, IO.File.ReadAllLines(HostsFilePath).TakeWhile(Function(line) line <> "#begin site blocker"))
    End Function

    ''' <summary>
    ''' Undoes what Form1_Load's first-run setup installed, then hands ProgramDir to uninstall.bat,
    ''' which removes it.
    ''' </summary>
    Public Sub Uninstall()
        IO.File.WriteAllText(HostsFilePath, GetHostsFileHeader() & vbNewLine)

        Dim runKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
        runKey.DeleteValue("EVLADORServ", False)
        runKey.Close()

        For Each oProcess As Process In Process.GetProcesses
            If oProcess.ProcessName = "KDTserv" Then
                oProcess.Kill()
            End If
        Next

        IO.File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\EVLADOR Site Blocker.lnk")
        IO.File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.StartMenu) & "\Programs\EVLADOR Site Blocker\EVLADOR Site Blocker.lnk")
        IO.File.Delete(AppDataFolder & "\gxq001.dll")

        Saved = True
        Process.Start("cmd.exe", "/c """ & ProgramDir & "\uninstall.bat"" """ & ProgramDir & """")
    End Sub
End Module
