Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' The Client Utility's web server: serves the files under VirtualRoot over HTTP on
''' ListenWebPort. A request whose URL carries a query is a command from a page's link, as in the
''' embedded browser: it goes to RunWWWCmd on the form's thread, and the page without the query
''' is served.
''' </summary>
Public Class WebServer

    ''' <summary>
    ''' Both events are raised through OnFormThread, and they fire even when the server was already
    ''' started or already stopped.
    ''' </summary>
    Public Event WebServerOn()
    Public Event WebServerOff()

    Public VirtualRoot As String
    Public ListenWebPort As Integer

    Private fm As frmMain
    Private listener As TcpListener

    ''' <summary>
    ''' Only the first call while no listener exists opens the port, so a new ListenWebPort takes
    ''' effect only after StopWebServer. If Start throws, listener stays Nothing, no event is raised
    ''' and a later call tries again.
    ''' </summary>
    Public Sub StartWebServer(ByVal mainform As frmMain)
        fm = mainform
        If IsNothing(listener) Then
            Dim server As New TcpListener(IPAddress.Any, ListenWebPort)
            server.Start()
            listener = server
            Dim accepter As New Thread(AddressOf AcceptLoop)
            accepter.IsBackground = True
            ' The loop gets the listener as its argument, so it keeps working after StopWebServer
            ' clears the field.
            accepter.Start(listener)
        End If
        OnFormThread(Sub() RaiseEvent WebServerOn())
    End Sub

    Public Sub StopWebServer()
        If Not IsNothing(listener) Then
            listener.Stop()
            listener = Nothing
        End If
        OnFormThread(Sub() RaiseEvent WebServerOff())
    End Sub

    ''' <summary>
    ''' Invoke blocks the accept thread until the work has finished on the form's thread. With no
    ''' form set, the work runs on the caller's thread.
    ''' </summary>
    Private Sub OnFormThread(ByVal work As MethodInvoker)
        If Not IsNothing(fm) AndAlso fm.InvokeRequired Then
            fm.Invoke(work)
        Else
            work()
        End If
    End Sub

    Private Sub AcceptLoop(ByVal server As Object)
        Dim client As TcpClient
        Do
            Try
                client = CType(server, TcpListener).AcceptTcpClient()
            Catch
                ' Stop closes the socket, which ends the wait here.
                Exit Do
            End Try
            ' Clients are answered one at a time, and any error while answering is swallowed
            ' before the connection closes.
            Try
                Answer(client.GetStream())
            Catch
            Finally
                client.Close()
            End Try
        Loop
    End Sub

    Private Sub Answer(ByVal stream As NetworkStream)
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        ' Appending "" turns a Nothing from ReadLine into "", so a request with no lines is served
        ' "/". "GET /a.html?x HTTP/1.0" gives the url "/a.html?x".
        Dim request() As String = Split(reader.ReadLine() & "", " ")
        Do While reader.ReadLine() <> ""
        Loop
        Dim url As String = "/"
        If UBound(request) > 0 Then url = request(1)

        If InStr(url, "?") > 0 Then
            ' The command finishes before the page is read, so the served page already reflects
            ' it.
            OnFormThread(Sub() RunWWWCmd(fm, url))
        End If

        ' "/logs/a%20b.html?x" becomes "logs/a b.html".
        Dim page As String = Uri.UnescapeDataString(Split(url, "?", 2)(0)).TrimStart("/"c)
        If page = "" Then page = "index.html"
        ' VirtualRoot is joined with no separator, so it must end in a backslash.
        Dim file As String = VirtualRoot & Replace(page, "/", "\")
        Dim status As String = "200 OK"
        Dim body() As Byte
        If InStr(page, "..") = 0 And System.IO.File.Exists(file) Then
            body = System.IO.File.ReadAllBytes(file)
        Else
            status = "404 Not Found"
            body = Encoding.ASCII.GetBytes("<html><head><title>404 Not Found</title></head><body>404 Not Found</body></html>")
            ' This name makes ContentType report text/html for the error body.
            page = "404.html"
        End If

        Dim head() As Byte = Encoding.ASCII.GetBytes("HTTP/1.0 " & status & vbCrLf & _
            "Content-Type: " & ContentType(page) & vbCrLf & _
            "Content-Length: " & body.Length & vbCrLf & _
            "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(head, 0, head.Length)
        stream.Write(body, 0, body.Length)
    End Sub

    Private Function ContentType(ByVal page As String) As String
        Select Case LCase(Path.GetExtension(page))
            Case ".html", ".htm"
                Return "text/html"
            Case ".png"
                Return "image/png"
            Case Else
                Return "application/octet-stream"
        End Select
    End Function

End Class
