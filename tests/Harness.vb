Imports System.Collections.Concurrent
Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Makes the forms the way Main.Main does and shows the main window on the test's thread. With
''' ports, navpilot (the stand-in for the navigation program and the autopilot) holds COM10 and
''' COM11 in the current folder first, with the line given waiting there for PilotAid. The profile
''' starts from the text given, else from no file. Without start, the test runs Main.Main itself.
''' </summary>
Public Class Harness
    Implements IDisposable

    Public Shared ReadOnly ProfileFile As String = Application.ExecutablePath.Substring(0, Application.ExecutablePath.Length - 3) & "ini"
    Private ReadOnly m_Lines As New ConcurrentQueue(Of String)
    Private ReadOnly m_Navpilot As Process

    Public Sub New(Optional ByVal ports As Boolean = False, Optional ByVal profile As String = Nothing, Optional ByVal waiting As String = Nothing, Optional ByVal start As Boolean = True)
        File.Delete("COM10")
        File.Delete("COM11")
        If profile Is Nothing Then File.Delete(ProfileFile) Else File.WriteAllText(ProfileFile, profile)
        If ports Then
            m_Navpilot = Process.Start(New ProcessStartInfo("./navpilot", ". 0") With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
            AddHandler m_Navpilot.OutputDataReceived, Sub(sender, e) If e.Data IsNot Nothing Then m_Lines.Enqueue(e.Data)
            m_Navpilot.BeginOutputReadLine()
            Assert.StartsWith("./COM10", NextLine())
            Assert.StartsWith("./COM11", NextLine())
            If waiting IsNot Nothing Then Send(waiting)
        End If
        ' The window's thread, as in the program.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        If Not start Then Exit Sub
        Main.MyFormAcquire = New FormAcquire
        Main.MyFormLog = New FormLog
        Main.MyFormMain = New FormMain
        Main.MyFormOptions = New FormOptions
        Main.MyFormSimulator = New FormSimulator
        Main.MyFormMain.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Off first, so that closing asks nothing; closing saves the profile.
        If Not Main.MyFormMain.IsDisposed Then
            Main.MyFormMain.OffsetStop(False)
            Main.MyFormMain.Close()
        End If
        For Each form As Form In {Main.MyFormMain, Main.MyFormAcquire, Main.MyFormLog, Main.MyFormOptions, Main.MyFormSimulator}
            form.Dispose()
        Next
        If m_Navpilot IsNot Nothing Then
            m_Navpilot.Kill()
            m_Navpilot.WaitForExit()
        End If
        File.Delete("COM10")
        File.Delete("COM11")
    End Sub

    ''' <summary>
    ''' Serves the window's events until the condition holds, for at most the seconds given.
    ''' </summary>
    Public Shared Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 5) As Boolean
        Dim limit As Date = Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(10)
        Loop While Now < limit
        Return False
    End Function

    ''' <summary>
    ''' The next line that navpilot printed (each line that PilotAid sent), or Nothing.
    ''' </summary>
    Public Function NextLine(Optional ByVal seconds As Double = 5) As String
        Dim line As String = Nothing
        WaitFor(Function() m_Lines.TryDequeue(line), seconds)
        Return line
    End Function

    ''' <summary>
    ''' Sends a line to PilotAid's input port as it is.
    ''' </summary>
    Public Sub Send(ByVal line As String)
        m_Navpilot.StandardInput.WriteLine(line)
        m_Navpilot.StandardInput.Flush()
    End Sub

    ''' <summary>
    ''' Sends the navigation program's APB sentence (talker GP).
    ''' </summary>
    Public Sub SendApb(ByVal xte As String, ByVal bearing As String)
        Send(Apb(xte, bearing, "GP"))
    End Sub

    ''' <summary>
    ''' An APB sentence with its checksum, by default as PilotAid sends it (talker EC); xte holds
    ''' the magnitude and the direction to steer, and bearing fills all three bearings.
    ''' </summary>
    Public Shared Function Apb(ByVal xte As String, ByVal bearing As String, Optional ByVal talker As String = "EC") As String
        Return WithChecksum("$" & talker & "APB,A,A," & xte & ",N,V,V," & bearing & ",M,W1," & bearing & ",M," & bearing & ",M")
    End Function

    Public Shared Function WithChecksum(ByVal sentence As String) As String
        Dim sum As Integer = 0
        For Each c As Char In sentence.Substring(1)
            sum = sum Xor AscW(c)
        Next
        Return sentence & "*" & sum.ToString("X2")
    End Function

    ''' <summary>
    ''' Clicks a main window toolbar button as the mouse does: a toggle button flips first.
    ''' </summary>
    Public Shared Sub ClickToolbar(ByVal index As Integer)
        Dim bar As ToolBar = Main.MyFormMain.ToolBar
        Dim button As ToolBarButton = bar.Buttons(index)
        If button.Style = ToolBarButtonStyle.ToggleButton Then button.Pushed = Not button.Pushed
        Raise(bar, "OnButtonClick", New ToolBarButtonClickEventArgs(button))
    End Sub

    Public Shared Sub PressKey(ByVal key As Keys)
        Raise(Main.MyFormMain, "OnKeyUp", New KeyEventArgs(key))
    End Sub

    ''' <summary>
    ''' Raises a control's event as Windows Forms does, through its protected On method.
    ''' </summary>
    Public Shared Sub Raise(ByVal target As Control, ByVal onEvent As String, ByVal e As EventArgs)
        target.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(target, New Object() {e})
    End Sub

    ''' <summary>
    ''' Starts show, and once a modal window is up hands it to answer, which must close it.
    ''' </summary>
    Public Shared Sub OnModal(ByVal show As Action, ByVal answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each form As Form In Application.OpenForms
                                       If form.Modal AndAlso form.Visible Then
                                           timer.Stop()
                                           answer(form)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        show()
        timer.Dispose()
    End Sub

End Class
