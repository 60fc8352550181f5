''' <summary>
''' Paints one straight line in the control's ForeColor, either horizontal through mid-height or
''' vertical through mid-width as LineType selects, with arrowheads at one end, both ends or neither
''' as ArrowType selects. The two properties only store their values, and OnPaint reads them on
''' every paint.
''' </summary>
Public Class Line

    Public Enum LineTypes
        Horizontal = 0
        Vertical = 1
    End Enum

    Public Enum ArrowTypes
        None = 0
        Right = 1
        Left = 2
        Both = 3
    End Enum

    Private m_ArrowType As ArrowTypes
    Private m_LineType As LineTypes

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Each arrowhead is two strokes from the line's end, ArrowSize back along the line and
    ''' ArrowOffset to either side. For a horizontal control 100 wide and 20 high, Y is 10 and the
    ''' Right arrow runs from (100,10) to (95,13) and (95,7).
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim X, Y As Integer
        Dim Pen As Pen
        Dim ArrowSize As Integer = 5
        Dim ArrowOffset As Integer = 3

        Pen = New Pen(Me.ForeColor)

        Select Case m_LineType
            Case LineTypes.Horizontal
                X = Me.Width
                ' Height / 2 is a Double that VB rounds to even when stored in an Integer, so
                ' heights 21 and 23 give 10 and 12.
                Y = Me.Height / 2
                e.Graphics.DrawLine(Pen, 0, Y, X, Y)
                If m_ArrowType = ArrowTypes.Right OrElse m_ArrowType = ArrowTypes.Both Then
                    e.Graphics.DrawLine(Pen, X, Y, X - ArrowSize, Y + ArrowOffset)
                    e.Graphics.DrawLine(Pen, X, Y, X - ArrowSize, Y - ArrowOffset)
                End If
                If m_ArrowType = ArrowTypes.Left OrElse m_ArrowType = ArrowTypes.Both Then
                    e.Graphics.DrawLine(Pen, 0, Y, ArrowSize, Y + ArrowOffset)
                    e.Graphics.DrawLine(Pen, 0, Y, ArrowSize, Y - ArrowOffset)
                End If
            Case LineTypes.Vertical
                X = Me.Width / 2
                Y = Me.Height
                e.Graphics.DrawLine(Pen, X, 0, X, Y)
                ' On a vertical line, Right puts the arrowhead at the top end and Left at the
                ' bottom end.
                If m_ArrowType = ArrowTypes.Right OrElse m_ArrowType = ArrowTypes.Both Then
                    e.Graphics.DrawLine(Pen, X, 0, X + ArrowOffset, ArrowSize)
                    e.Graphics.DrawLine(Pen, X, 0, X - ArrowOffset, ArrowSize)
                End If
                If m_ArrowType = ArrowTypes.Left OrElse m_ArrowType = ArrowTypes.Both Then
                    e.Graphics.DrawLine(Pen, X, Y, X + ArrowOffset, Y - ArrowSize)
                    e.Graphics.DrawLine(Pen, X, Y, X - ArrowOffset, Y - ArrowSize)
                End If
        End Select

        Pen.Dispose()

    End Sub

    Public Property ArrowType() As ArrowTypes
        Get
            ArrowType = m_ArrowType
        End Get
        Set(ByVal value As ArrowTypes)
            m_ArrowType = value
        End Set
    End Property

    Public Property LineType() As LineTypes
        Get
            LineType = m_LineType
        End Get
        Set(ByVal value As LineTypes)
            m_LineType = value
        End Set
    End Property

End Class
