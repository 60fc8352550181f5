Imports System.Reflection

Public Class FormAbout

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim s As String

        'Set Version number
        With ListBoxDescription
            ' Assumes the list already holds a placeholder first line, which is swapped for the
            ' real version; an empty list makes this throw.
            .Items.Remove(.Items.Item(0))
            s = "Version " & FileVersionInfo.GetVersionInfo(Assembly.GetExecutingAssembly.Location).FileMajorPart & "." & FileVersionInfo.GetVersionInfo(Assembly.GetExecutingAssembly.Location).FileMinorPart
            .Items.Insert(0, s)
        End With

        'Set Copyright
        With ListBoxCopyright
            s = .Items.Item(0).ToString
            .Items.Remove(.Items.Item(0))
            s = s.Replace("Copyright", "Copyright " & Chr(169))
            .Items.Insert(0, s)
        End With

    End Sub

End Class
