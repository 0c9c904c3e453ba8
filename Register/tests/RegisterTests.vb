Imports System.IO
Imports System.Net
Imports Microsoft.Win32
Imports Register

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Parallel runs are off because the tests share the current directory, the default proxy, the
''' registry and module fields.
''' </summary>
Public Class RegisterTests

    Private Const TestPath As String = "Software\RegisterTests"

    Public Sub New()
        ' setreg.exe lies beside the tests, and the registration server is out of reach.
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:9")
        ' The test key is removed, and missing is no error.
        Registry.CurrentUser.DeleteSubKeyTree(TestPath, False)
        ' Module fields keep their values between tests in one process, so each test starts from
        ' cleared state.
        StartupModule.relaunchCU = False
        pRegistry.sRegPath = ""
    End Sub

    ' Runs Main as the program starts it, closing its window once shown; returns the window's title.
    Private Shared Function RunMain(ByVal ParamArray args() As String) As String
        Dim title As String = ""
        Dim closer As New Timer()
        closer.Interval = 200
        AddHandler closer.Tick, Sub()
                                    closer.Stop()
                                    title = Application.OpenForms(0).Text
                                    Application.OpenForms(0).Close()
                                End Sub
        closer.Start()
        Assert.Equal(0, StartupModule.Main(args))
        Return title
    End Function

    ''' <summary>
    ''' setreg.exe runs as a separate process that Main waits on only briefly, so this polls up to
    ''' 100 times 100 ms, about 10 seconds.
    ''' </summary>
    Private Shared Function WaitForRegnum(ByVal path As String) As Object
        Dim x As Integer
        For x = 1 To 100
            Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(path)
                If Not IsNothing(key) AndAlso Not IsNothing(key.GetValue("regnum")) Then Return key.GetValue("regnum")
            End Using
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub ArgumentsSetRelaunchAndTheLastRegPathInAnyCase()
        ' A later /RegPath= replaces the earlier one, and /RELAUNCH matches despite its case.
        Dim title As String = RunMain("/RELAUNCH", "/regpath=Software\Ignored", "/RegPath=" & TestPath & "\Args")
        Assert.Equal("3 arguments", title)
        Assert.True(StartupModule.relaunchCU)
        Assert.Equal(TestPath & "\Args", pRegistry.sRegPath)
        ' The server is out of reach, so the page is the browser's load-error page, whose title carries no number.
        Assert.Equal("0", WaitForRegnum(TestPath & "\Args"))
    End Sub

    <Fact>
    Public Sub WithoutRegPathTheDefaultPathIsUsed()
        ' With no arguments UBound is -1, so the title reads "0 arguments".
        Dim title As String = RunMain()
        Assert.Equal("0 arguments", title)
        Assert.False(StartupModule.relaunchCU)
        Assert.Equal("Software\ClientUtility\ClientUtility\0.0.0.0", pRegistry.sRegPath)
    End Sub

    <Theory>
    <InlineData("1234 Registered", "1234")>
    Public Sub ThePageTitlesLeadingNumberGoesToSetReg(ByVal title As String, ByVal expected As String)
        Dim page As String = Path.Combine(Path.GetTempPath(), "register-test.html")
        ' The page holds a table, so the document gets a TBODY element that the load handler can
        ' find.
        File.WriteAllText(page, "<html><head><title>" & title & "</title></head><body><table><tr><td>x</td></tr></table></body></html>")
        pRegistry.sRegPath = TestPath & "\Title"
        Dim form As New frmReg()

        form.AxWebBrowser1.Navigate(page)

        Assert.Equal(CInt(expected), StartupModule.dbnum)
        Assert.Equal(expected, WaitForRegnum(TestPath & "\Title"))
        ' The load's last progress (-1) leaves the bar full.
        Assert.Equal(form.ProgressBar1.Maximum, form.ProgressBar1.Value)

        ' A page without a table sends no number.
        File.WriteAllText(page, "<html><head><title>5678</title></head><body>x</body></html>")
        ' The second page has no table, so dbnum keeps the number from the first page.
        form.AxWebBrowser1.Navigate(page)
        Assert.Equal(CInt(expected), StartupModule.dbnum)
    End Sub

End Class
