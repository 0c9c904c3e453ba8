Imports System.Reflection
Imports Pinger

''' <summary>
''' Each test builds a one-address window and clicks its only button.
''' </summary>
Public Class PingerTests

    ' The button as frmMain's start made it, clicked the way Windows Forms raises a click.
    Private Shared Function ClickFirstButton(ByVal address As String) As PingBtn
        Dim form As New frmMain(New String() {address})
        Dim btn As PingBtn = CType(form.Controls(0), PingBtn)
        ' The protected OnClick is invoked through reflection, the same path a real click takes.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(btn, New Object() {EventArgs.Empty})
        Return btn
    End Function

    <Fact>
    Public Sub ClickPingsThroughTheFormAndAddsTheReplyToGood()
        Dim btn As PingBtn = ClickFirstButton("127.0.0.1")
        Assert.Equal("127.0.0.1", btn.IPLocation)
        Assert.Equal(0, btn.retGood)
        ' Bad stays empty after a successful reply.
        Assert.Equal(-1, btn.retBad)
        Assert.StartsWith("Reply from 127.0.0.1", btn.LastPing)
        Assert.Equal(btn.LastPing, btn.Good(0))
    End Sub

    <Fact>
    Public Sub AnAddressThatDoesNotResolveAddsToBad()
        ' The name cannot resolve, so Ping ends in its exception branch and records the message in
        ' Bad.
        Dim btn As PingBtn = ClickFirstButton("no..such-host")
        Assert.Equal(-1, btn.retGood)
        Assert.Equal(0, btn.retBad)
        Assert.Equal(btn.LastPing, btn.Bad(0))
    End Sub

End Class
