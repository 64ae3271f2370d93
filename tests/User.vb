Imports System.Reflection

''' <summary>
''' Plays the user at the dialogs and message boxes that the program shows: while the program waits in
''' one, each step in turn acts on the newest one that the last step did not act on. Message boxes'
''' texts are kept in Said; a dialog that no step is left for is closed and kept in Unexpected.
''' </summary>
Public Class User
    Implements IDisposable

    Public ReadOnly Said As New List(Of String)
    Public ReadOnly Unexpected As New List(Of String)
    Private ReadOnly steps As Queue(Of Action(Of Form))
    Private last As Form
    Private WithEvents clock As New Timer With {.Interval = 100}

    Sub New(ParamArray steps As Action(Of Form)())
        Me.steps = New Queue(Of Action(Of Form))(steps)
        clock.Start()
    End Sub

    ''' <summary>A step that types each text into the box named before it, then clicks the button named (or labelled) last.</summary>
    Public Shared Function Enter(ParamArray boxesAndTextsThenButton As String()) As Action(Of Form)
        Return Sub(dialog)
                   For i = 0 To boxesAndTextsThenButton.Length - 2 Step 2
                       Find(dialog, boxesAndTextsThenButton(i)).Text = boxesAndTextsThenButton(i + 1)
                   Next
                   CType(Find(dialog, boxesAndTextsThenButton.Last), Button).PerformClick()
               End Sub
    End Function

    Private Shared Function Find(parent As Control, nameOrText As String) As Control
        For Each child As Control In parent.Controls
            If child.Name = nameOrText OrElse child.Text = nameOrText Then Return child
            Dim found As Control = Find(child, nameOrText)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Private Sub Tick(sender As Object, e As EventArgs) Handles clock.Tick
        Dim top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso f.Modal)
        If top Is Nothing OrElse top Is last Then Return
        last = top
        Dim text As FieldInfo = top.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If text IsNot Nothing Then Said.Add(text.GetValue(top))
        If steps.Count = 0 Then
            Unexpected.Add(If(text Is Nothing, top.Name, "message box"))
            top.Close()
        Else
            Dim stepNow As Action(Of Form) = steps.Dequeue()
            top.BeginInvoke(stepNow, top)
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        clock.Dispose()
    End Sub
End Class
