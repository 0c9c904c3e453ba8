Imports Microsoft.Win32.Registry
Imports System.IO.Directory
Imports mshtml
Imports System.Windows.Forms.AxHost
Imports AxSHDocVw.AxWebBrowser

Public Class frmReg

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ProgressBar1.Value = 0
        Me.AxWebBrowser1.Navigate("http://www.netstatus.example/register/")
    End Sub
    Private Sub AxWebBrowser1_ProgressChange(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent) Handles AxWebBrowser1.ProgressChange
        ' Maximum is set before Value so a progress above the old maximum is accepted.
        Me.ProgressBar1.Maximum = e.progressMax
        ' A progress of -1 marks the end of the load, so the bar shows full.
        If e.progress < 0 Then Me.ProgressBar1.Value = e.progressMax Else Me.ProgressBar1.Value = e.progress
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only a /relaunch argument restarts clientutility.exe from this program's folder; the
        ' exit happens either way. The path is joined with the system's separator for mono.
        If relaunchCU = True Then
            Shell(IO.Path.Combine(Application.StartupPath, "clientutility.exe"), AppWinStyle.NormalFocus)
        End If
        Application.Exit()
    End Sub
    Private Sub AxWebBrowser1_DocumentComplete(ByVal sender As System.Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles AxWebBrowser1.DocumentComplete

        Dim htmldoc As HTMLDocument
        Dim htmleleColl As IHTMLElementCollection
        Dim HTMLtable As IHTMLElement

        htmldoc = CType(Me.AxWebBrowser1.Document, HTMLDocument)
        htmleleColl = CType(CType(htmldoc, DispHTMLDocument).all.tags("TBODY"), IHTMLElementCollection)

        ' The title is reached through the first TBODY, so a page without a table sends no number.
        HTMLtable = CType(htmleleColl.item(, 0), IHTMLElement)
        If IsNothing(HTMLtable) Then Exit Sub

        ' Val reads only leading digits, so "1234 Registered" gives 1234 and a non-numeric title
        ' gives 0.
        dbnum = CInt(Val(HTMLtable.document.title))

        ' Waits at most 60 milliseconds for setreg.exe before the handler returns.
        Shell("setreg.exe /regitem=regnum /regvalue=" & dbnum & " /regpath=" & sRegPath, AppWinStyle.Hide, True, 60)

    End Sub

    Private Sub AxWebBrowser1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxWebBrowser1.Enter

    End Sub

End Class
