''' <summary>
''' Creates one instance of each form in public module fields so other code can reach them, then
''' shows the main form modally until it closes; any exception that escapes is reported in a
''' critical message box.
''' </summary>
Module Main
    Public MyFormAcquire As FormAcquire
    Public MyFormLog As FormLog
    Public MyFormMain As FormMain
    Public MyFormOptions As FormOptions
    Public MyFormSimulator As FormSimulator

    Public VspEnabled As Boolean = False

    <STAThread()> _
    Public Sub Main()
        Try
            MyFormAcquire = New FormAcquire
            MyFormLog = New FormLog
            MyFormMain = New FormMain
            MyFormOptions = New FormOptions
            MyFormSimulator = New FormSimulator
            MyFormMain.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "PilotAid - Critical")
        End Try
    End Sub

End Module
