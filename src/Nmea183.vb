''' <summary>
''' An NMEA 0183 serial port. Lines (CR LF ended) are read on a thread of their own; each one is
''' checked against its checksum, and APB sentences are decoded into NmeaAutopilot events while
''' that decoding is on. The events are raised on the reading thread.
''' </summary>
Public Class Nmea183
    Inherits System.IO.Ports.SerialPort

    Public Enum NmeaUnitsBearing
        Compass
    End Enum

    Public Event NmeaAutopilot(ByVal name As String, ByVal xte As Single, ByVal statusArrivedCircle As String, ByVal statusArrivedPerpendicular As String, ByVal bearingOriginDestination As Single, ByVal bearingPositionDestination As Single, ByVal headingDestination As Single)
    Public Event NmeaDebug(ByVal message As String, ByVal highlight As Boolean)
    Public Event NmeaError(ByVal message As String)

    Private m_Autopilot As Boolean
    Private m_AutopilotInterval As Integer
    Private m_AutopilotLastTime As Date
    Private m_Compass As Boolean
    Private m_Context As System.Threading.SynchronizationContext
    Private m_Debug As Boolean
    Private m_Reading As Boolean
    Private m_Thread As System.Threading.Thread

    ''' <summary>
    ''' Any failure to open throws to the caller.
    ''' </summary>
    Public Sub NmeaOpen(ByVal port As String, ByVal rate As String)
        PortName = port
        BaudRate = CInt(rate)
        NewLine = vbCrLf
        ' The reading thread wakes at least this often to see whether it must stop.
        ReadTimeout = 250
        Open()

        m_AutopilotLastTime = Date.MinValue
        m_Context = System.Threading.SynchronizationContext.Current
        m_Reading = True
        m_Thread = New System.Threading.Thread(AddressOf NmeaRead)
        m_Thread.IsBackground = True
        m_Thread.Start()
    End Sub

    ''' <summary>
    ''' The events Invoke onto the window's thread, so doEvents keeps that thread serving them
    ''' until the reading thread has ended.
    ''' </summary>
    Public Sub NmeaClose(ByVal doEvents As MethodInvoker)
        m_Reading = False
        If m_Thread IsNot Nothing Then
            Do Until m_Thread.Join(10)
                doEvents()
            Loop
            m_Thread = Nothing
        End If
        Close()
    End Sub

    ''' <summary>
    ''' interval is the least number of seconds between two NmeaAutopilot events; 0 passes every
    ''' sentence.
    ''' </summary>
    Public Sub NmeaSetAutopilot(ByVal enabled As Boolean, ByVal interval As Integer)
        m_Autopilot = enabled
        m_AutopilotInterval = interval
    End Sub

    Public Sub NmeaSetDebug(ByVal enabled As Boolean)
        m_Debug = enabled
    End Sub

    Public Sub NmeaSetUnits(ByVal units As NmeaUnitsBearing)
        m_Compass = (units = NmeaUnitsBearing.Compass)
    End Sub

    ''' <summary>
    ''' Two upper-case hex digits: the XOR of the characters after the '$', up to a '*' where there
    ''' is one.
    ''' </summary>
    Public Function NmeaGetChecksum(ByVal sentence As String) As String
        Dim sum As Integer = 0

        For Each c As Char In sentence.Substring(sentence.IndexOf("$"c) + 1)
            If c = "*"c Then Exit For
            sum = sum Xor AscW(c)
        Next

        Return Hex(sum).PadLeft(2, "0"c)
    End Function

    Public Function NmeaGetPorts() As String()
        Return GetPortNames()
    End Function

    Public Function NmeaGetRates() As Integer()
        Return New Integer() {4800, 9600, 19200, 38400, 57600, 115200}
    End Function

    Private Sub NmeaRead()
        Dim line As String

        ' Reading begins once the opening thread serves its messages again: under Mono a window
        ' still loading runs its handlers' Invoke on this thread, before it has finished starting.
        If m_Context IsNot Nothing Then m_Context.Send(Sub(state) Return, Nothing)
        Do While m_Reading
            Try
                line = ReadLine()
            Catch ex As TimeoutException
                Continue Do
            Catch ex As Exception
                ' A failed read ends the reading; a read cut short by NmeaClose is no error.
                If m_Reading Then RaiseEvent NmeaError("Read Error - " & ex.Message)
                Exit Do
            End Try
            NmeaProcess(line.Trim())
        Loop
    End Sub

    Private Sub NmeaProcess(ByVal line As String)
        Dim star As Integer = line.LastIndexOf("*"c)
        Dim used As Boolean = False
        Dim failure As String = ""

        If line.Length = 0 Then Exit Sub

        If star < 0 OrElse line.Substring(star + 1).ToUpper() <> NmeaGetChecksum(line) Then
            failure = "Checksum Error - " & line
        ElseIf m_Autopilot AndAlso line.Length > 6 AndAlso line.Substring(3, 3) = "APB" Then
            Dim fields() As String = line.Substring(0, star).Split(","c)
            Dim xte, bearingOrigin, bearingPosition, heading As Single
            Try
                xte = Single.Parse(fields(3), Globalization.CultureInfo.InvariantCulture)
                ' Positive to steer L, negative to steer R, as OutputProcess writes it back.
                If fields(4) = "R" Then xte = -xte
                bearingOrigin = NmeaBearing(fields(8))
                bearingPosition = NmeaBearing(fields(11))
                heading = NmeaBearing(fields(13))
            Catch ex As Exception
                failure = "APB Error - " & line
            End Try
            If failure = "" AndAlso (m_AutopilotInterval = 0 OrElse Now.Subtract(m_AutopilotLastTime).TotalSeconds >= m_AutopilotInterval) Then
                m_AutopilotLastTime = Now
                used = True
                If m_Debug Then RaiseEvent NmeaDebug(line, True)
                RaiseEvent NmeaAutopilot(fields(10), xte, fields(6), fields(7), bearingOrigin, bearingPosition, heading)
            End If
        End If

        If m_Debug AndAlso Not used Then RaiseEvent NmeaDebug(line, False)
        If failure <> "" Then RaiseEvent NmeaError(failure)
    End Sub

    Private Function NmeaBearing(ByVal field As String) As Single
        Dim bearing As Single = Single.Parse(field, Globalization.CultureInfo.InvariantCulture)

        If m_Compass Then
            bearing = bearing Mod 360
            If bearing < 0 Then bearing += 360
        End If

        Return bearing
    End Function

End Class
