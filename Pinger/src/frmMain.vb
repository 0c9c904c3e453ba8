Imports System.Net.NetworkInformation

''' <summary>
''' Pinger's window: one PingBtn per address given on the command line. A button's click, Enter
''' or Space comes back here as Ping.
''' </summary>
Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main(ByVal CmdArgs() As String)
        Application.Run(New frmMain(CmdArgs))
    End Sub

    ''' <summary>
    ''' Buttons are stacked 68 pixels apart from an 8-pixel margin, and the window is sized to fit:
    ''' three addresses give a client height of 8 + 3 * 68 = 212; with no addresses UBound is -1,
    ''' the loop is skipped and the height is 8.
    ''' </summary>
    Public Sub New(ByVal addresses() As String)
        MyBase.New()
        Dim x As Integer
        Dim btn As PingBtn

        Me.Text = "Pinger"
        Me.AutoScroll = True
        For x = 0 To UBound(addresses)
            ' Each button gets the form so its click can call back into Ping.
            btn = New PingBtn(Me)
            btn.IPLocation = addresses(x)
            btn.Location = New Point(8, 8 + x * 68)
            btn.TabIndex = x
            Me.Controls.Add(btn)
        Next
        Me.ClientSize = New Size(316, 8 + (UBound(addresses) + 1) * 68)
    End Sub

    ''' <summary>
    ''' Sends one echo with a 2-second timeout; a success is appended to Good at retGood + 1, any
    ''' other status to Bad; an exception is unwrapped to its innermost cause, whose message goes to
    ''' Bad.
    ''' </summary>
    Public Function Ping(ByVal ip As String, ByVal btn As PingBtn)
        Dim reply As PingReply
        Dim err As Exception

        Try
            reply = New System.Net.NetworkInformation.Ping().Send(ip, 2000)
            If reply.Status = IPStatus.Success Then
                btn.LastPing = "Reply from " & reply.Address.ToString & ": time=" & reply.RoundtripTime & "ms " & Now.ToLongTimeString
                btn.Good(btn.retGood + 1) = btn.LastPing
            Else
                btn.LastPing = reply.Status.ToString & " " & Now.ToLongTimeString
                btn.Bad(btn.retBad + 1) = btn.LastPing
            End If
        Catch ex As Exception
            err = ex
            While Not IsNothing(err.InnerException)
                err = err.InnerException
            End While
            btn.LastPing = err.Message & " " & Now.ToLongTimeString
            btn.Bad(btn.retBad + 1) = btn.LastPing
        End Try
        ' The button is redrawn after every ping, whichever list it went to.
        btn.refreshme()
    End Function

End Class
