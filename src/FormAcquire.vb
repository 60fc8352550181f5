' Walks the user through five checkboxes ticked strictly in order, in a window that is reused and
' placed under the main form. Start resets the sequence and shows the window, and each handler
' locks its own box and unlocks the next.
Imports System.ComponentModel

Public Class FormAcquire

    Private Sub FormAcquire_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Cancelling the close and hiding instead keeps this instance alive so Start can show it
        ' again.
        e.Cancel = True
        Me.Hide()

    End Sub

    Public Sub Start()

        'Initialize
        CheckBox1.Checked = False
        CheckBox1.Enabled = True
        CheckBox2.Checked = False
        CheckBox2.Enabled = False
        CheckBox3.Checked = False
        CheckBox3.Enabled = False
        CheckBox4.Checked = False
        CheckBox4.Enabled = False
        CheckBox5.Checked = False
        CheckBox5.Enabled = False

        'Set window location
        With MyFormMain
            ' With a main form Top of 100 and Height of 300, this window's Top is 410.
            Me.Top = .Top + .Height + 10
            Me.Left = .Left
        End With

        Me.Show()

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        ' Once disabled, this box cannot be unticked, so the sequence only moves forward.
        CheckBox1.Enabled = False
        CheckBox2.Enabled = True

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

        CheckBox2.Enabled = False
        CheckBox3.Enabled = True

    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged

        CheckBox3.Enabled = False
        CheckBox4.Enabled = True

    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged

        CheckBox4.Enabled = False
        CheckBox5.Enabled = True

    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged

        ' This is the final step, so no other box is unlocked.
        CheckBox5.Enabled = False

    End Sub
End Class
