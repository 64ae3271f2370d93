''' <summary>
''' Checks a typed password against gxq001.dll. It reads the stored "salt:hash" line and the hint,
''' rehashes the typed text with that salt through HashPassword, and compares the two strings. A
''' match sets the shared Authenticated flag and closes with OK. A mismatch shows the hint and
''' leaves the dialog open for another try.
''' </summary>
Public Class PasswordDialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' gxq001.dll holds the password's salt and hash on its first line and the hint on its second,
        ' as SetPassDialog writes them.
        Dim F As New IO.FileStream(AppDataFolder & "\gxq001.dll", IO.FileMode.Open)
        Dim reader As New IO.StreamReader(F)

        Dim password As String = reader.ReadLine()
        Dim hint As String = reader.ReadLine()

        reader.Close()
        F.Close()
        reader.Dispose()
        F.Dispose()

        ' The salt is the Base64 text before the colon, and HashPassword rebuilds the same
        ' "salt:hash" form, so equal strings mean the same password.
        If HashPassword(PassBox.Text, Convert.FromBase64String(password.Split(":"c)(0))) = password Then
            Authenticated = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MsgBox("ERROR: Wrong password." & vbNewLine & "Hint: " & hint, MsgBoxStyle.Exclamation, "Wrong password")
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
