''' <summary>
''' Tests the main window's block list against a hosts file that has one line of its own above a
''' block section, which lies between the "#begin site blocker" and "#end site blocker" markers.
''' Each test starts from LoggedIn, which writes the password and trial files and logs in. It then
''' drives buttons, protected events and dialogs through Raise and User, and checks the list or the
''' hosts file.
''' </summary>
Public Class BlockListTests
    Inherits Machine

    Private Const BlockedHosts As String = "127.0.0.1 localhost" & vbLf & "#begin site blocker" & vbLf & "127.0.0.1 a.com" & vbLf & "127.0.0.1 b.com" & vbLf & "#end site blocker" & vbLf

    ''' <summary>
    ''' The base constructor has already written a plain hosts file; this replaces it before every
    ''' test with one that has a block section.
    ''' </summary>
    Sub New()
        IO.File.WriteAllText(HostsFile, BlockedHosts)
    End Sub

    <Fact>
    Public Sub LoadsTheHostsFilesBlockSection()
        Assert.Equal({"a.com", "b.com"}, LoggedIn().BlockedList.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub SaveKeepsTheHostsFilesOwnLines()
        ' Two saves, each from a fresh window, must leave one block section holding the old and
        ' new sites with the localhost line kept above it.
        For Each site In {"c.com", "d.com"}
            Dim main = LoggedIn()
            main.BlockedList.Items.Add(site)
            Using user As New User
                ' Button1 saves and closes the window, which the IsDisposed check below confirms;
                ' no dialog should appear, so Unexpected must stay empty.
                main.Button1.PerformClick()
                Assert.Empty(user.Unexpected)
            End Using
            Assert.True(main.IsDisposed)
        Next
        Assert.Equal({"127.0.0.1 localhost", "#begin site blocker", "127.0.0.1 a.com", "127.0.0.1 b.com", "127.0.0.1 c.com", "127.0.0.1 d.com", "#end site blocker"},
                     IO.File.ReadAllLines(HostsFile))
    End Sub

    <Fact>
    Public Sub AddClearsTheHintStripsHttpAndRefusesSpaces()
        Dim main = LoggedIn()
        main.AddButton.PerformClick()
        ' The first Add press, made before anything is typed, adds nothing, since the final list
        ' gains only c.com; clicking the box must then empty it.
        Raise(main.NewSiteBox, "OnClick", EventArgs.Empty)
        Assert.Equal("", main.NewSiteBox.Text)
        main.AddButton.PerformClick()
        main.NewSiteBox.Text = "http://c.com"
        main.AddButton.PerformClick()
        main.NewSiteBox.Text = "bad site"
        ' A site containing a space brings exactly one message box, answered OK, and is not added.
        Using user As New User(User.Enter("OK"))
            main.AddButton.PerformClick()
            Assert.Equal({"ERROR: Website can't contain spaces"}, user.Said)
        End Using
        Assert.Equal({"a.com", "b.com", "c.com"}, main.BlockedList.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub EditReplacesOnOKOnly()
        Dim main = LoggedIn()
        main.BlockedList.SelectedIndex = 1
        ' Each Edit opens a dialog with a box named "box". The first is confirmed, so item 1
        ' (b.com) becomes c.com. The second types d.com but is cancelled, so nothing changes.
        Using user As New User(User.Enter("box", "c.com", "OK_Button"), User.Enter("box", "d.com", "Cancel_Button"))
            main.EditButton.PerformClick()
            main.EditButton.PerformClick()
        End Using
        Assert.Equal({"a.com", "c.com"}, main.BlockedList.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub DeleteByButtonOrKeyWhileSelected()
        Dim main = LoggedIn()
        Assert.False(main.DeleteButton.Enabled)
        main.BlockedList.SelectedIndex = 0
        Assert.True(main.EditButton.Enabled And main.DeleteButton.Enabled)
        main.DeleteButton.PerformClick()
        main.BlockedList.SelectedIndex = 0
        ' The Delete key removes the selected item just as the button does; once the list is empty
        ' with nothing selected, both Edit and Delete are disabled.
        Raise(main.BlockedList, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        Assert.Empty(main.BlockedList.Items)
        Assert.False(main.EditButton.Enabled Or main.DeleteButton.Enabled)
    End Sub

    <Theory>
    <InlineData("Yes", True, "127.0.0.1 c.com")>
    <InlineData("No", True, "127.0.0.1 b.com")>
    <InlineData("Cancel", False, "127.0.0.1 b.com")>
    Public Sub ClosingAsksToSaveAndRestampsTheTrial(answer As String, closed As Boolean, lastSite As String)
        ' Closing with an unsaved change asks once. Yes saves c.com, No closes without saving, and
        ' Cancel keeps the window open. Every answer restamps a trial file stamped five hours
        ' earlier to the current time.
        Dim main = LoggedIn()
        main.BlockedList.Items.Add("c.com")
        StampTrial(Now.AddHours(-5), 2)
        Using user As New User(User.Enter(answer))
            main.Close()
            Assert.Equal({"Do you want to save changes to the block list?"}, user.Said)
        End Using
        Assert.Equal(closed, main.IsDisposed)
        ' The hosts file ends with the end marker, so the second line from the end is the last
        ' blocked site.
        Assert.Equal(lastSite, IO.File.ReadAllLines(HostsFile).Reverse().ElementAt(1))
        Assert.InRange(TrialStamp(), Now.AddMinutes(-1), Now)
    End Sub
End Class
