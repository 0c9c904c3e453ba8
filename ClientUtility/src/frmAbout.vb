Public Class frmAbout

    Private Sub TopPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TopPanel.Paint
        ' Errors here are skipped and painting continues with the next statement, so one failing
        ' step does not stop the rest of the heading.
        On Error Resume Next
        Dim G As Graphics = e.Graphics
        'We want the background in the heading to be a nice even gradient
        'So we will pass the rectangle that the heading should cover on
        Dim rect As New Rectangle(0, 0, TopPanel.Width, TopPanel.Height)
        ' If the gradient fill fails, this flat colour is what stays as the background.
        G.Clear(Color.FromKnownColor(KnownColor.GrayText)) 'Set Background Color for Untified Look
        'Our LinearGradientBrush will fill a rectange with a color going from the first color to the second
        Dim br As New Drawing2D.LinearGradientBrush(rect, Color.FromKnownColor(KnownColor.GrayText), Color.FromKnownColor(KnownColor.HighlightText), Drawing2D.LinearGradientMode.Vertical)
        'Actually fill the rectangle
        G.FillRectangle(br, rect)
        br.Dispose()
        'Now, we want to draw the logo in the heading, We want it tall enough to fit just perfectly.
        Dim logoTop As Single = TopPanel.Height / 8
        ' With the designer height of 80, the logo sits 10 pixels from the top and from the left.
        Dim logoLeft As Single = logoTop
        MyGraphics.DrawCyraniaLOGO(G, logoTop, logoLeft, SystemBrushes.HighlightText, SystemBrushes.HighlightText, SystemBrushes.HighlightText, SystemBrushes.HighlightText, SystemPens.HighlightText) 'We will draw it using the GDI Logo function from MyGraphics
    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
