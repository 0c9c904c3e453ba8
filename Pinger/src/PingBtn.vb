''' <summary>
''' Draws a custom button face showing an address, its success and failure tallies and the last ping
''' text, and hands activation to the owning form. Clicking, or releasing Enter or Space, calls
''' fm.Ping with the address and this control. The control's Good, Bad and LastPing setters and
''' refreshme are the public ways to update and repaint it. The mouse and focus handlers only flip
''' flags and force a repaint; PingBtn_Paint reads those flags and the stored data to render
''' everything.
''' </summary>
Public Class PingBtn

    Public Sub New(Optional ByVal fmlink As frmMain = Nothing)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        If Not IsNothing(fmlink) Then fm = fmlink
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private fm As frmMain
    Private _iplocation As String = ""
#Region "Data exchange variables"
    'Define variables to store the data
    Private _lastping As String = ""
#End Region

    Public Property IPLocation() As String
        Get
            Return _iplocation
        End Get
        Set(ByVal Value As String)
            _iplocation = Value
        End Set
    End Property
    Public Property LastPing() As String
        Get
            Return _lastping
        End Get
        Set(ByVal Value As String)
            _lastping = Value
        End Set
    End Property
    Public Property Good(Optional ByVal index As Integer = 0) As String
        Get
            Return _good(index)
        End Get
        Set(ByVal Value As String)
            ' The setter ignores index and always appends. UBound throws on the unallocated array,
            ' and Resume Next keeps num at 0, so the first value lands in slot 0. For example,
            ' after two sets UBound is 1, so the next value goes to index 2.
            Dim num As Integer = 0
            On Error Resume Next
            num = UBound(_good) + 1
            On Error GoTo 0
            ReDim Preserve _good(num)
            _good(num) = Value
        End Set
    End Property
    Public Function retGood() As Integer
        ' Returns the highest index, or -1 while nothing has been recorded, so the count is
        ' retGood() + 1.
        retGood = -1
        On Error Resume Next
        retGood = UBound(_good)
        On Error GoTo 0


    End Function
    Private _good() As String
    Private _bad() As String

    ''' <summary>
    ''' Works like Good: the getter reads by index and the setter appends to _bad.
    ''' </summary>
    Public Property Bad(Optional ByVal index As Integer = 0) As String
        Get
            Return _bad(index)
        End Get
        Set(ByVal Value As String)
            Dim num As Integer = 0
            On Error Resume Next
            num = UBound(_bad) + 1
            On Error GoTo 0
            ReDim Preserve _bad(num)
            _bad(num) = Value
        End Set
    End Property
    Public Function retBad() As Integer
        retBad = -1
        On Error Resume Next
        retBad = UBound(_bad)
        On Error GoTo 0

    End Function

    Private mouseisdown As Boolean
    Private hasfocus As Boolean
    Private Sub PingBtn_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim g As System.Drawing.Graphics = e.Graphics
        g.Clear(System.Drawing.Color.FromKnownColor(KnownColor.GrayText))

        Dim rect As Rectangle = New Rectangle(0, 0, Me.Width, Me.Height)
        Dim rctnew As Rectangle = rect
        Dim clrInt As System.Drawing.Color
        Dim clrFinal As System.Drawing.Color
        Dim dx, dy As Single
        ' Swapping the gradient ends while the mouse is held gives a pressed look.
        If Me.mouseisdown Then
            clrInt = System.Drawing.Color.FromKnownColor(KnownColor.HighlightText)
            clrFinal = System.Drawing.Color.FromKnownColor(KnownColor.GrayText)
        Else
            clrInt = System.Drawing.Color.FromKnownColor(KnownColor.GrayText)
            clrFinal = System.Drawing.Color.FromKnownColor(KnownColor.HighlightText)
        End If
        Dim gb As New System.Drawing.Drawing2D.LinearGradientBrush(rctnew, clrInt, clrFinal, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        g.FillRectangle(gb, rctnew)
        gb.Dispose()
        dy = 5
        ' Text starts right of Panel1, leaving a gap equal to its left margin. For example, Left
        ' 10 and Width 40 give x = 60.
        dx = Me.Panel1.Left * 2 + Me.Panel1.Width

        Dim boldFont As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        g.DrawString(Me._iplocation, boldFont, System.Drawing.SystemBrushes.ControlText, dx, dy)
        dy = dy + boldFont.Height + 2
        boldFont.Dispose()
        Dim successes As Integer = 0
        Dim failures As Integer = 0
        ' While an array is still unallocated, UBound throws and its count stays 0.
        On Error Resume Next
        successes = UBound(_good) + 1
        failures = UBound(_bad) + 1
        On Error GoTo 0
        g.DrawString("Success:  " & successes & "     Failure:  " & failures, Me.Font, SystemBrushes.ControlText, dx + 3, dy)
        dy = dy + Me.Font.Height + 2
        g.DrawString(Me._lastping, Me.Font, Brushes.Black, dx + 3, dy)
        If Me.hasfocus Then
            Dim pen As New System.Drawing.Pen(SystemBrushes.ControlLightLight, 3)
            ' Shrinking by the pen width keeps the right and bottom edges of the focus frame
            ' inside the control.
            rctnew.Width = rctnew.Width - 3
            rctnew.Height = rctnew.Height - 3
            g.DrawRectangle(pen, rctnew)
            pen.Dispose()
        End If
    End Sub

    Private Sub PingBtn_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.Refresh()
    End Sub

    Private Sub PingBtn_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        Me.mouseisdown = True
        Me.Refresh()
    End Sub

    Private Sub PingBtn_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        Me.mouseisdown = False
        Me.Refresh()
    End Sub

    Private Sub PingBtn_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        Me.hasfocus = False
        Me.Refresh()
    End Sub

    Private Sub PingBtn_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        Me.hasfocus = True
        Me.Refresh()
    End Sub

    Private Sub PingBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        If Not IsNothing(fm) Then fm.Ping(Me._iplocation, Me)
    End Sub

    Private Sub PingBtn_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Return or Space triggers the same ping as a mouse click.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Space Then
            If Not IsNothing(fm) Then fm.Ping(Me._iplocation, Me)
        End If

    End Sub

    ''' <summary>
    ''' A public way for outside code to force a repaint after changing the displayed data.
    ''' </summary>
    Function refreshme()
        Me.Refresh()
    End Function
End Class
