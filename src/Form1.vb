' Runs a hosts-file site blocker's main window. On first run (no marker file in the app data
' folder) Load clears old uninstall entries, makes shortcuts and an uninstall batch file,
' registers the local server to start at logon, and asks for a password. Every launch then starts
' the server if it is not running, checks the password and any trial stamp, and loads the blocked
' sites from the marked section of the hosts file. The list is edited in memory and written back
' only through SaveChanges. The trial stamp file is read in Load and rewritten by UpdateTrialData,
' which shares the AlreadySpent count with it.
Imports System.IO
Imports System.IO.File
Imports IWshRuntimeLibrary
Imports Microsoft.Win32

Public Class Form1
    ''' <summary>
    ''' Whole trial days used up to the last stamp. Load reads it from the stamp file, adds the days
    ''' since then, and UpdateTrialData writes it back.
    ''' </summary>
    Private AlreadySpent As Integer = 0
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' First-run setup runs only while this marker file is absent.
        If Not File.Exists(AppDataFolder & "\gxq001.dll") Then


            'find uninstall key(s)
            Dim uninstallKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Uninstall", True)
            ' With no subkeys this is -1 and the loop body never runs.
            Dim lastSubKeyIndex As Integer = uninstallKey.SubKeyCount - 1
            Dim subKeyNames() As String = uninstallKey.GetSubKeyNames
            Dim nKeyIterator As Integer
            For nKeyIterator = 0 To lastSubKeyIndex
                Dim iKey As RegistryKey = uninstallKey.OpenSubKey(subKeyNames(nKeyIterator))
                ' Matching entries are deleted by name through the parent key. The child key was
                ' opened read-only and is only closed afterward.
                If iKey.GetValue("DisplayName") = "EVLADOR Site Blocker" Then
                    uninstallKey.DeleteSubKey(subKeyNames(nKeyIterator))
                End If
                iKey.Close()
            Next

            uninstallKey.Close()

            Try
                ' Any failure to delete the old start-menu entry is ignored so that setup goes on.
                Delete(Environment.GetFolderPath(System.Environment.SpecialFolder.StartMenu) & "\Programs\EVLADOR Site Blocker\EVLADOR Site Blocker.appref-ms")
            Catch ex As Exception

            End Try

            'create shortcuts
            Dim WshShell As WshShell = New WshShellClass
            Dim s As String = Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory) & _
                "\EVLADOR Site Blocker.lnk"
            Dim MyShortcut As IWshShortcut
            MyShortcut = CType(WshShell.CreateShortcut(s), _
            IWshShortcut)
            With MyShortcut
                .TargetPath = ProgramDir + "\setup.exe"
                .WorkingDirectory = ProgramDir
                ' Index 0 uses the first icon inside the running executable.
                .IconLocation = System.Reflection.Assembly.GetExecutingAssembly.Location & ", 0"
                .Save()
            End With

            ' Puts the same shortcut in the start menu's program folder under the blocker's name.
            File.Copy(s, Environment.GetFolderPath(System.Environment.SpecialFolder.StartMenu) & "\Programs\EVLADOR Site Blocker\EVLADOR Site Blocker.lnk")


            'create uninstall.bat
            Dim uninstallStream As New IO.FileStream(AppDomain.CurrentDomain.BaseDirectory & "\uninstall.bat", IO.FileMode.Create)
            Dim uninstallWriter As New IO.StreamWriter(uninstallStream)

            With uninstallWriter
                .WriteLine("@ECHO OFF")
                .WriteLine("CLS")
                .WriteLine("RMDIR /S /Q %1")
                .WriteLine("DELTREE /S /Q %1")
                .WriteLine("EXIT")
            End With

            uninstallWriter.Close()
            uninstallStream.Close()
            uninstallWriter.Dispose()
            uninstallStream.Dispose()

            'Insert into the registry
            uninstallKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            ' The value is the quoted server path followed by the quoted www folder, so both
            ' survive spaces in ProgramDir.
            uninstallKey.SetValue("EVLADORServ", """" & ProgramDir & "\KDTserv.exe" & """ """ & ProgramDir & "\www""")
            uninstallKey.Close()

            SetPassDialog.ShowDialog()

            ' The presence of t.txt selects trial behaviour. A trial build gets a first stamp only
            ' if none exists. A full build deletes any stamp, so the expiry check below is
            ' skipped.
            If File.Exists(ProgramDir & "\t.txt") Then 'if we are using a trial build
                If Not File.Exists(AppDataFolder & "\gxq002.dll") Then
                    UpdateTrialData()
                End If
            Else
                If File.Exists(AppDataFolder & "\gxq002.dll") Then
                    File.Delete(AppDataFolder & "\gxq002.dll")
                End If
            End If
        End If

        'start the server if not running
        Dim processlist() As Process = Process.GetProcesses
        Dim oProcess As Process
        Dim serverRunning As Boolean = False
        ' Matches on process name only, so any process named KDTserv counts as the server.
        For Each oProcess In processlist
            If oProcess.ProcessName = "KDTserv" Then
                serverRunning = True
                Exit For
            End If
        Next
        If serverRunning Then
        Else
            Dim serverProcess As New Process
            serverProcess.StartInfo.FileName = ProgramDir + "\KDTserv.exe"
            serverProcess.StartInfo.Arguments = """" & ProgramDir + "\www" & """"
            serverProcess.Start()
        End If

        ' Cancelling the password closes the form before the hosts file is read or the trial is
        ' touched.
        If PasswordDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Me.Close()
            Exit Sub
        End If

        'make sure trial is not expired
        If File.Exists(AppDataFolder & "\gxq002.dll") Then
            ' The stamp file holds either the single line "exp", or seven lines: year, month, day,
            ' hour, minute, second, and whole days already spent.
            Dim fstrial As New FileStream(AppDataFolder & "\gxq002.dll", FileMode.Open)
            Dim sreader As New StreamReader(fstrial)
            Dim firstLine As String = sreader.ReadLine
            If firstLine = "exp" Then
                sreader.Close()
                fstrial.Close()
                sreader.Dispose()
                fstrial.Dispose()
                TrialDaysLeft = 0

                ' An expired trial shows the dialog with zero days left. Anything but OK closes
                ' the window.
                If TrialDialog.ShowDialog <> Windows.Forms.DialogResult.OK Then
                    Me.Close()
                    Exit Sub
                End If
            Else
                Dim yea As Integer = firstLine
                Dim mon As Integer = sreader.ReadLine
                Dim day As Integer = sreader.ReadLine
                Dim hour As Integer = sreader.ReadLine
                Dim min As Integer = sreader.ReadLine
                Dim sec As Integer = sreader.ReadLine
                AlreadySpent = Int(sreader.ReadLine)
                sreader.Close()
                fstrial.Close()
                sreader.Dispose()
                fstrial.Dispose()

                Dim DateGot As New Date(yea, mon, day, hour, min, sec)

                Dim DateInFuture As Boolean = False

                ' A stamp later than the current clock is treated as expired.
                If (Date.Compare(DateGot, Now) > 0) Then
                    DateInFuture = True 'WARNING!
                End If

                Dim timeSpan As TimeSpan

                timeSpan = Now.Subtract(DateGot)
                Dim PresentAlreadySpent As Integer

                ' Example: 3 days were stored and the stamp is 2.6 days old. Floor gives 2, so 5
                ' days are spent and DaysLeft is 7 - 5 = 2.
                PresentAlreadySpent = Math.Floor(timeSpan.TotalDays) + AlreadySpent
                AlreadySpent = PresentAlreadySpent 'write into file

                Dim DaysLeft As Integer = 7 - PresentAlreadySpent

                ' At zero or fewer days, or with a future stamp, the file is replaced by "exp", so
                ' later launches take the expired branch.
                If DaysLeft <= 0 Or DateInFuture Then
                    'expired
                    fstrial = New FileStream(AppDataFolder & "\gxq002.dll", FileMode.Create)
                    Dim fwriter As New StreamWriter(fstrial)
                    fwriter.WriteLine("exp")
                    fwriter.Close()
                    fstrial.Close()
                    fwriter.Dispose()
                    fstrial.Dispose()
                    TrialDaysLeft = 0
                Else
                    TrialDaysLeft = DaysLeft
                    ' Rewrites the stamp with the current time and the new total. The next launch
                    ' then counts only the days after now.
                    UpdateTrialData()
                End If
            End If

            ' This dialog appears for every trial launch. After the expired branch it appears a
            ' second time.
            If TrialDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Me.Close()
                Exit Sub
            End If
        End If

        ' OpenOrCreate makes an empty hosts file if none exists, and then the read loop never
        ' runs.
        Dim FileStreamHosts As New FileStream(HostsFilePath, FileMode.OpenOrCreate)
        Dim StringReaderHosts As New StreamReader(FileStreamHosts)

        While StringReaderHosts.EndOfStream = False
            Dim LineRead As String = StringReaderHosts.ReadLine()
            ' Only lines between the begin and end markers are loaded. Exit While at the end
            ' marker leaves both loops.
            If LineRead = "#begin site blocker" Then
                Do
                    Dim siteLine As String = StringReaderHosts.ReadLine
                    If siteLine = "#end site blocker" Then
                        Exit While
                    End If
                    Dim spacelocation As Integer
                    spacelocation = siteLine.IndexOf(" ") + 1
                    BlockedList.Items.Add(siteLine.Substring(spacelocation))
                Loop
            End If
        End While

        FileStreamHosts.Close()
        StringReaderHosts.Close()
        FileStreamHosts.Dispose()
        StringReaderHosts.Dispose()
    End Sub

    Private Sub NewSiteBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewSiteBox.Click
        ' Dark gray text marks the placeholder hint. The first click clears it and switches to
        ' normal input.
        If NewSiteBox.ForeColor = Color.DarkGray Then
            NewSiteBox.Clear()
            NewSiteBox.ForeColor = Color.Black
        End If
    End Sub

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        ' The placeholder colour check keeps the hint text from being added as a site.
        If Not NewSiteBox.Text Is "" And Not NewSiteBox.ForeColor = Color.DarkGray Then
            If NewSiteBox.Text.Contains(" ") Then
                MsgBox("ERROR: Website can't contain spaces", MsgBoxStyle.Exclamation)
            Else
                Try
                    If NewSiteBox.Text.Substring(0, 7) = "http://" Then
                        NewSiteBox.Text = NewSiteBox.Text.Substring(7)
                    End If
                Catch ex As Exception

                End Try
                BlockedList.Items.Add(NewSiteBox.Text)
                NewSiteBox.Clear()
            End If
        End If
    End Sub

    Private Sub BlockedList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlockedList.SelectedIndexChanged
        ' Edit and Delete are enabled only while an item is selected (-1 means none).
        If BlockedList.SelectedIndex <> -1 Then
            EditButton.Enabled = True
            DeleteButton.Enabled = True
        Else
            EditButton.Enabled = False
            DeleteButton.Enabled = False
        End If
    End Sub

    Private Sub EditButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditButton.Click
        Dim editDialog As New EditItem
        With editDialog
            ' The dialog gets this form and the selected index so it can change that entry in
            ' BlockedList.
            .oForm1 = Me
            .item = BlockedList.SelectedIndex
            .ShowDialog()
        End With
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        BlockedList.Items.RemoveAt(BlockedList.SelectedIndex)
    End Sub

    Private Sub BlockedList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BlockedList.KeyDown
        If e.KeyCode = Keys.Delete And BlockedList.SelectedIndex <> -1 Then
            BlockedList.Items.RemoveAt(BlockedList.SelectedIndex)
        End If
    End Sub

    Private Sub ChangePasswordButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangePasswordButton.Click
        ' Each click creates a new dialog instance rather than reusing the one shown during
        ' first-run setup.
        Dim SetPassDialog As New SetPassDialog
        SetPassDialog.ShowDialog()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SaveChanges()
        ' Marks the list as saved so the closing handler does not ask again.
        Saved = True
        Me.Close()
    End Sub

    Private Sub SaveChanges()
        Dim hostscontents As String = GetHostsFileHeader

        Dim sitesblocked As String = "#begin site blocker"
        For Each BlockedItem In BlockedList.Items
            sitesblocked += vbNewLine & "127.0.0.1 " & BlockedItem
        Next
        sitesblocked += vbNewLine & "#end site blocker"

        ' FileMode.Create truncates the hosts file, so the whole file is written again on each
        ' save.
        Dim hostswriter As New FileStream(HostsFilePath, FileMode.Create)
        Dim streamhostswriter As New StreamWriter(hostswriter)

        streamhostswriter.WriteLine(hostscontents)
        streamhostswriter.WriteLine(sitesblocked)

        streamhostswriter.Close()
        hostswriter.Close()

        hostswriter.Dispose()
        streamhostswriter.Dispose()
    End Sub

    Private Sub UninstallButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UninstallButton.Click
        Uninstall()
        Me.Close()
    End Sub

    Private Sub Form1_Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs only after both the password and trial steps set their flags. Choosing Cancel keeps
        ' the form open, but the trial stamp is still rewritten below.
        If Authenticated And TrialContinued Then
            If Saved = False Then
                Dim ans As DialogResult = MessageBox.Show("Do you want to save changes to the block list?", "Save Changes", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
                If ans = Windows.Forms.DialogResult.Yes Then
                    SaveChanges()
                ElseIf ans = Windows.Forms.DialogResult.Cancel Then
                    e.Cancel = True
                End If
            End If

            'update trial days left
            UpdateTrialData()
        End If
    End Sub
    ''' <summary>
    ''' Writes the seven-line stamp in the same order Load reads it. The current time goes first,
    ''' then the AlreadySpent total.
    ''' </summary>
    Private Sub UpdateTrialData()
        Dim fstrial As New FileStream(AppDataFolder & "\gxq002.dll", FileMode.Create)
        Dim fwriter As New StreamWriter(fstrial)
        With fwriter
            .WriteLine(Now.Year)
            .WriteLine(Now.Month)
            .WriteLine(Now.Day)
            .WriteLine(Now.Hour)
            .WriteLine(Now.Minute)
            .WriteLine(Now.Second)
            .WriteLine(AlreadySpent)
        End With
        fwriter.Close()
        fstrial.Close()
        fwriter.Dispose()
        fstrial.Dispose()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim browserloader As New Process
        ' xdg-open hands the address to the desktop's browser, which requests the page from the local
        ' machine.
        browserloader.StartInfo.FileName = "xdg-open"
        browserloader.StartInfo.Arguments = "http://127.0.0.1/tif.htm"
        browserloader.Start()
    End Sub
End Class
