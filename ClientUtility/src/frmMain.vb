' Declares the fields of a Windows Forms main window and the program's entry point, which shows a
' new instance of that window on a single-threaded apartment thread. Apart from Main, every member
' here is state. The controls, menus, timers, embedded browser and web server are declared
' WithEvents, so any method with a matching Handles clause receives their events. Address strings
' and one three-part group of status fields per tool hold the rest.
Imports System.Threading
Imports System.Security.AccessControl
Imports AxSHDocVw
Imports System.Security.Permissions
Imports System.Drawing.Printing
Imports System.Threading.Thread
Imports System.Security
Imports System.ComponentModel

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Designer-style component container; like every reference field here it stays Nothing until
    ''' something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The single-threaded apartment is required because the form hosts the ActiveX browser in wb;
    ''' COM controls, the clipboard and drag-and-drop in Windows Forms fail or misbehave on a
    ''' multithreaded apartment thread.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' Run pumps messages on this thread and returns only once this form closes, so Main, and
        ' with it the program, ends with the window.
        Application.Run(New frmMain())
    End Sub
#End Region
#Region " Menu Items "
    ''' <summary>
    ''' Starts at 0, like every numeric field here, until something assigns it.
    ''' </summary>
    Private numtools As Integer
    Friend WithEvents MainNodeMenu As System.Windows.Forms.ContextMenu

    ''' <summary>
    ''' The Public strings can be read and set from other classes, while GatewayIP and InternetIP
    ''' are reachable only inside frmMain; all of them start as Nothing.
    ''' </summary>
    Public PingGateway As String
    Private GatewayIP As String
    Public PingInternet As String
    Private InternetIP As String
    Public MyIP As String
    Public OverideIP As String
    Public MyName As String


    Public regnum As Integer
    Public accesscode As String
    ''' <summary>
    ''' Each tool gets a Boolean, Long and Boolean group sharing one suffix, so code that handles a
    ''' tool must use the matching group; every group starts as False, 0, False.
    ''' </summary>
    Public e_nms As Boolean, s_nms As Long, f_nms As Boolean
    Public e_filescanner As Boolean, s_filescanner As Long, f_filescanner As Boolean
    Public e_ugmon As Boolean, s_ugmon As Long, f_ugmon As Boolean
    Public e_eventlogmon As Boolean, s_eventlogmon As Long, f_eventlogmon As Boolean
    Public e_procmon As Boolean, s_procmon As Long, f_procmon As Boolean
    Public e_regmon As Boolean, s_regmon As Long, f_regmon As Boolean
    Public e_portmon As Boolean, s_portmon As Long, f_portmon As Boolean
    ''' <summary>
    ''' Unlike the other groups, the http suffix has no f_ member, so code that treats all tools
    ''' alike cannot expect an f_http field.
    ''' </summary>
    Public e_http As Boolean, s_http As Long
    Public e_tool8 As Boolean, s_tool8 As Long, f_tool8 As Boolean
#End Region
    Private WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' With WithEvents, assigning a new WebServer moves every Handles-bound handler from the old
    ''' instance to the new one, and setting it to Nothing detaches them.
    ''' </summary>
    Public WithEvents ws As WebServer

#Region " Window Functions "

    ''' <summary>
    ''' A separate field from e_nms and f_nms despite the shared suffix; setting one does not change
    ''' the others.
    ''' </summary>
    Public nms As Boolean
    Private lastreason As String
#End Region
    Friend WithEvents Tool1 As System.Windows.Forms.PictureBox
    Friend WithEvents Tool2 As System.Windows.Forms.PictureBox
#Region " Notification Functions "

#End Region
#Region " Application Functions "
    Friend WithEvents Tool3 As System.Windows.Forms.PictureBox
    Friend WithEvents Tool4 As System.Windows.Forms.PictureBox
    Friend WithEvents Tool5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ReportProblemLink As System.Windows.Forms.LinkLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents FileScannerMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents Tool6 As System.Windows.Forms.PictureBox
    Friend WithEvents UGMonMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents EventLogMonMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents ProcMonMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RegMonMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents PortMonMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents PCReportLink As System.Windows.Forms.LinkLabel
    Friend WithEvents CustomerServiceLink As System.Windows.Forms.LinkLabel
    Friend WithEvents MaintenanceToolsLink As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers may update controls
    ''' directly without Invoke. A slow handler delays the other timers and all painting.
    ''' </summary>
    Friend WithEvents InterfaceTimer As System.Windows.Forms.Timer
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents problembar5 As System.Windows.Forms.PictureBox
    Friend WithEvents problembar1 As System.Windows.Forms.PictureBox
    Friend WithEvents problembar2 As System.Windows.Forms.PictureBox
    Friend WithEvents problembar3 As System.Windows.Forms.PictureBox
    Friend WithEvents problembar4 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Main1 As System.Windows.Forms.PictureBox
    Friend WithEvents Main3 As System.Windows.Forms.PictureBox
    Friend WithEvents Main2 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Ticks on the UI thread like InterfaceTimer, so two tick handlers never run at the same time.
    ''' </summary>
    Friend WithEvents ToolsTimer As System.Windows.Forms.Timer
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents Tool7 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents HttpMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' An ActiveX wrapper; it only works because Main marks the thread STAThread.
    ''' </summary>
    Friend WithEvents wb As AxSHDocVw.AxWebBrowser
    Friend WithEvents Tool8 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Same UI-thread rule: a blocking call made from its Tick handler freezes the whole window
    ''' until it returns.
    ''' </summary>
    Friend WithEvents PingTimer As System.Windows.Forms.Timer
    Friend WithEvents GatewayMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
    Friend WithEvents InternetMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem32 As System.Windows.Forms.MenuItem
    Friend WithEvents inet1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Also a UI-thread timer; nothing in the class starts it, and it ticks only when enabled,
    ''' whether in the designer or in code.
    ''' </summary>
    Friend WithEvents StartupTimer As System.Windows.Forms.Timer
    Friend WithEvents curversion As System.Windows.Forms.Timer


#End Region
#Region " Log Monitor Function "


#End Region
#Region " Shared Components "
#End Region
#Region " Web Component "
#End Region
#Region " Security Functions "
#End Region
#Region "Web Server functions"
#End Region
#Region "Background Update Functions"


#End Region
End Class
