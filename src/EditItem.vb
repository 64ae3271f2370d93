''' <summary>
''' Edits one entry of the owner's BlockedList in a dialog: the caller sets oForm1 and item before
''' showing it, loading copies that entry into box, OK writes box.Text back to the same index, and
''' Cancel leaves the entry unchanged.
''' </summary>
Public Class EditItem
    Public oForm1 As Form1
    Public item As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Replaces the entry in place rather than adding one, so item must still be a valid index
        ' into BlockedList.
        oForm1.BlockedList.Items.Item(item) = box.Text

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub EditItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        box.Select()
        box.Text = oForm1.BlockedList.Items.Item(item)
    End Sub
End Class
