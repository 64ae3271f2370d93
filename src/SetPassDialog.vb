''' <summary>
''' Requires all three fields to be filled and both passwords to match, then writes a salted
''' password hash on the first line and the hint on the second, and closes with OK; bad input only
''' shows a message and keeps the dialog open.
''' </summary>
Public Class SetPassDialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If PassBox.Text = "" Or ConfirmBox.Text = "" Or HintBox.Text = "" Then
            MsgBox("ERROR: You must fill in all three fields.", MsgBoxStyle.Exclamation, "Fill in all fields")
        ElseIf PassBox.Text <> ConfirmBox.Text Then
            MsgBox("ERROR: Passwords do not match.", MsgBoxStyle.Exclamation, "Passwords don't match")
        Else

            ' Create mode overwrites any hash and hint saved earlier.
            Dim F As New IO.FileStream(AppDataFolder & "\gxq001.dll", IO.FileMode.Create)
            Dim writer As New IO.StreamWriter(F)

            ' Sixteen new random bytes (indices 0 to 15) are drawn on each save.
            Dim salt(15) As Byte
            Security.Cryptography.RandomNumberGenerator.Create().GetBytes(salt)
            writer.WriteLine(HashPassword(PassBox.Text, salt))
            writer.WriteLine(HintBox.Text)

            writer.Close()
            F.Close()
            writer.Dispose()
            F.Dispose()

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
End Class
