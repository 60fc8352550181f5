''' <summary>
''' Keeps a rolling list of time-stamped messages; closing the form clears the list and hides the
''' window instead of disposing it, so the same instance can be shown again and keep accepting
''' messages.
''' </summary>
Public Class FormLog
    Private Sub FormLog_Closing(ByVal sender As Object, ByVal E As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ListBoxLog.Items.Clear()
        E.Cancel = True
        Me.Hide()
    End Sub
    Public Sub Message(ByVal message As String)
        If message.Length = 0 Then Exit Sub
        With ListBoxLog
            ' Trimming before adding caps the list at 101 entries, dropping the oldest first.
            If .Items.Count > 100 Then .Items.RemoveAt(0)
            .Items.Add(Format(Now, "hh:mm:ss") & ", " & message)
        End With
    End Sub

    Private Sub FormLog_Resize(ByVal sender As Object, ByVal E As System.EventArgs) Handles MyBase.Resize
        ListBoxLog.Height = Me.ClientSize.Height - ListBoxLog.Top - 8
        ListBoxLog.Width = Me.ClientSize.Width - 2 * ListBoxLog.Left
    End Sub
End Class
