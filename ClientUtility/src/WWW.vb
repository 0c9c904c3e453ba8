''' <summary>
''' Writes a set of static HTML status pages into the folder named by wwwpath, built from the main
''' form's controls and flags and from counters read through pRegistry. wwwIndex first rebuilds
''' menu.html through wwwMENU, then writes the index.html frameset and its titlebar.html and
''' main.html frames. Each per-plugin function builds a shared page skeleton with ReturnDefaultHTML,
''' fills the [%CONTENTS%] and [%DESCRIPTION%] placeholders, and saves it under the file name that
''' the menu links point to. wwwpath is module-level state that every writer joins to its file name,
''' so it must be set before any call. A failed write is logged as a warning through
''' mainform.WriteLogEntry and never thrown to the caller.
''' </summary>
Module WWW
    ''' <summary>
    ''' Folder prefix for every page written here. It is joined to file names by plain
    ''' concatenation, so it must carry its trailing separator: "C:\www\" yields
    ''' "C:\www\index.html", while "C:\www" yields "C:\wwwindex.html".
    ''' </summary>
    Public wwwpath As String

    ''' <summary>
    ''' Writes four pages in a fixed order: menu.html, then index.html, titlebar.html and main.html.
    ''' The function declares no return type and has no Return statement, so callers receive
    ''' Nothing.
    ''' </summary>
    Public Function wwwIndex(ByVal mainform As frmMain)

        'create the sub pages
        wwwMENU(mainform)


        ' The same content variable is reused for each page in turn and is reassigned from scratch
        ' before each new page.
        Dim content As String
        content = ""
        content = content & "<html><head><title>Cyrania Client Utility</title></head>"
        ' The outer frameset gives the title bar a 25-pixel row and the rest of the window to an
        ' inner frameset. That inner frameset splits into a 235-pixel menu column and the main
        ' area.
        content = content & "<frameset rows='25,*' frameborder=no border=0 framespacing=0>"
        content = content & "<FRAME name=CUTITLEBAR scrolling=no src='titlebar.html'>"
        content = content & "<frameset cols='235,*' frameborder=no border=0 framespacing=0>"
        ' The frame names CUMENU and CUMAIN are the link targets used by the menu. Renaming CUMAIN
        ' here without changing the target attributes in wwwMENU would make menu clicks open in a
        ' new window.
        content = content & "<FRAME name=CUMENU scrolling=yes src='menu.html'>"
        content = content & "<frame name=CUMAIN scrolling=yes src='main.html'>"
        content = content & "</frameset>"
        content = content & "</frameset>"
        ' Fallback body shown only by browsers that cannot render frames.
        content = content & "<NOFRAMES>"
        content = content & "<BODY><CENTER>&nbsp;<P>&nbsp;<P>"
        content = content & "Cyrania Computers Client Utility"
        content = content & "<P>You need a browser with frame-support to visit this website!"
        content = content & "</BODY></NOFRAMES></html>"
        ' A StreamWriter opened on a path overwrites any existing file. Any exception is logged as
        ' a warning, and the method goes on to the next page, so one failed file does not stop the
        ' others.
        Try
            Dim objWriter As New System.IO.StreamWriter(wwwpath & "index.html")
            objWriter.Write(content)
            objWriter.Close()
        Catch ex As Exception
            mainform.WriteLogEntry("An error occured while writing the index.html" & vbCrLf & ex.Message, EventLogEntryType.Warning)
        End Try

        'create the titlebar html code
        content = "<html><head><title>Cyrania Client Utility - Title Bar</title>"
        ' Makes the browser reload this frame every 60 seconds. The reload only shows new data if
        ' wwwIndex has been called again in the meantime.
        content = content & "<meta HTTP-EQUIV=REFRESH CONTENT=60>"
        content = content & "<style type=text/css><!--body {"
        content = content & "    scrollbar-base-color:#1452B5;"
        content = content & "    scrollbar-track-color:#2C6ACD;"
        content = content & "    scrollbar-arrow-color:FFFFFF;"
        content = content & "    scrollbar-face-color:;"
        content = content & "    scrollbar-shadow-color:;"
        content = content & "    scrollbar-darkshadow-color:;"
        content = content & "    scrollbar-highlight:;"
        content = content & "    scrollbar-3dlight-color:;"
        content = content & "    }--></style>"
        content = content & "</head><body text=000000 bgcolor=FFFFFF topmargin=3 leftmargin=3 rightmargin=3 bottommargin=3 marginwidth=0 link=EFEFEF alink=EFEFEF vlink=EFEFEF>"
        content = content & "<table width=100% height=100% border=0 cellpadding=0 cellspacing=0><tr><td valign=top>"
        content = content & "<font face=arial size=-1>"
        content = content & "<table width=100% border=0 cellpadding=0 cellspacing=0><tr><td valign=center>"
        content = content & "<img src=images/lock.png> "
        content = content & "<font color=D4DFFF><b><i>Cyrania Client Utility</i></b></font>"
        ' The timestamp is taken when the page is generated, in the default format of the current
        ' culture. It therefore shows the time of the last regeneration, not the time of the
        ' browser's reload.
        content = content & "</td><td align=right><font face=arial size=-1>" & Now() & "</font></td></tr></table>"
        content = content & "</body></html>"
        Try
            Dim objWriter As New System.IO.StreamWriter(wwwpath & "titlebar.html")
            objWriter.Write(content)
            objWriter.Close()
        Catch ex As Exception
            mainform.WriteLogEntry("An error occured while writing the titlebar.html" & vbCrLf & ex.Message, EventLogEntryType.Warning)
        End Try

        'Create the main html code
        content = "<html><head><title>Cyrania Client Utility - Main</title>"
        content = content & "<meta HTTP-EQUIV=REFRESH CONTENT=60>"
        content = content & "<style type=text/css><!--body {"
        content = content & "    scrollbar-base-color:#1452B5;"
        content = content & "    scrollbar-track-color:#2C6ACD;"
        content = content & "    scrollbar-arrow-color:FFFFFF;"
        content = content & "    scrollbar-face-color:;"
        content = content & "    scrollbar-shadow-color:;"
        content = content & "    scrollbar-darkshadow-color:;"
        content = content & "    scrollbar-highlight:;"
        content = content & "    scrollbar-3dlight-color:;"
        content = content & "    }--></style>"
        content = content & "</head><body text=000000 bgcolor=FFFFFF topmargin=3 leftmargin=3 rightmargin=3 bottommargin=3 marginwidth=0 link=EFEFEF alink=EFEFEF vlink=EFEFEF>"
        content = content & "<table width=100% height=100% border=0 cellpadding=0 cellspacing=0><tr><td valign=top>"
        content = content & "<font face=arial size=-1>"
        ' This cell holds the client status table on the left. The optional problem-index table is
        ' appended beside it in the same row.
        content = content & "<table width=100% border=0 cellpadding=0 cellspacing=0><tr><td valign=center>"
        content = content & "<table width=100% border=0>"
        content = content & "<tr><td colspan=2><font size=+2 color=D4DFFF><b><i>Client Status</i></b></font></td></tr>"
        ' Label texts are copied into the page exactly as they stand at generation time.
        content = content & "<tr><td colspan=2><font size=-1 face=arial>" & mainform.Label6.Text & "</font></td></tr>"
        content = content & "<tr><td colspan=2><font size=-1 face=arial>" & mainform.Label7.Text & "</font></td></tr>"
        content = content & "<tr><td><font size=-1 face=arial>" & mainform.Label8.Text & "</font></td>"
        content = content & "<td><font size=-1 face=arial>"
        Dim i As Integer
        ' The list items are joined with <br> only between items, so three items a, b and c become
        ' "a<br>b<br>c". An empty list leaves the cell empty.
        For i = 0 To mainform.ListBox1.Items.Count - 1
            If i > 0 Then content = content & "<br>"
            content = content & mainform.ListBox1.Items(i)
        Next
        content = content & "</font></td></tr>"
        content = content & "<tr><td colspan=2><font size=-1 face=arial>" & mainform.Label10.Text & "</font></td></tr>"
        content = content & "<tr><td colspan=2><font size=-1 face=arial>" & mainform.Label11.Text & "</font></td></tr>"
        content = content & "</table></td>"
        ' The problem-index panel appears only when at least one of these five monitor flags is
        ' set. Non-short-circuit Or evaluates all five flags.
        If mainform.e_filescanner Or mainform.e_portmon Or mainform.e_procmon Or mainform.e_regmon Or mainform.e_ugmon Then
            content = content & "<td><table>" 'problembar1-images/bar1
            content = content & "<tr><td align=right><font face=arial>Problem Index:</font></td>"
            content = content & "<td rowspan=2 valign=bottom>"
            ' Adds one bar image per visible problem bar, each on its own line, in order from 1 to
            ' 5. For example, if bars 1 to 3 are visible, the page gets bar1, bar2 and bar3
            ' stacked top to bottom.
            If mainform.problembar1.Visible Then content = content & "<br><img src=images/bar1.png>"
            If mainform.problembar2.Visible Then content = content & "<br><img src=images/bar2.png>"
            If mainform.problembar3.Visible Then content = content & "<br><img src=images/bar3.png>"
            If mainform.problembar4.Visible Then content = content & "<br><img src=images/bar4.png>"
            If mainform.problembar5.Visible Then content = content & "<br><img src=images/bar5.png>"
            content = content & "</td>"
            content = content & "</tr>"
            ' ColorTranslator.ToHtml turns the label's ForeColor into an HTML color. A named color
            ' such as Red gives "Red", and a custom ARGB color gives "#RRGGBB".
            content = content & "<tr><td align=right><font face=arial size=+2 color=" & ColorTranslator.ToHtml(mainform.Label3.ForeColor) & "><i><b>" & mainform.Label3.Text & "</b></i></font></td></tr>"
            content = content & "<tr><td align=right><font face=arial>" & mainform.Label5.Text & "</font></td></tr>"
            content = content & "</table></td>"
        End If
        ' Closes the row and table opened for the status and problem-index cells, then ends the
        ' document.
        content = content & "</tr></table>"
        content = content & "</body></html>"
        Try
            Dim objWriter As New System.IO.StreamWriter(wwwpath & "main.html")
            objWriter.Write(content)
            objWriter.Close()
        Catch ex As Exception
            mainform.WriteLogEntry("An error occured while writing the main.html" & vbCrLf & ex.Message, EventLogEntryType.Warning)
        End Try

    End Function
    ''' <summary>
    ''' Builds a three-column grid of icon links that open plugin pages in the CUMAIN frame. The
    ''' color suffix of each icon is chosen the same way for every plugin: blue when its e_ flag is
    ''' False, red when the e_ flag is True and the s_ value equals 255, and green otherwise. For
    ''' example, f_ugmon True, e_ugmon True and s_ugmon 0 give images/ugmon_green.png.
    ''' </summary>
    Public Function wwwMENU(ByVal mainform As frmMain)

        'create the menu html code
        Dim content As String
        content = "<html><head><title>Cyrania Client Utility - Menu</title>"
        content = content & "<meta HTTP-EQUIV=REFRESH CONTENT=60>"
        content = content & "<style type=text/css><!--body {"
        content = content & "    scrollbar-base-color:#1452B5;"
        content = content & "    scrollbar-track-color:#2C6ACD;"
        content = content & "    scrollbar-arrow-color:FFFFFF;"
        content = content & "    scrollbar-face-color:;"
        content = content & "    scrollbar-shadow-color:;"
        content = content & "    scrollbar-darkshadow-color:;"
        content = content & "    scrollbar-highlight:;"
        content = content & "    scrollbar-3dlight-color:;"
        content = content & "    }--></style>"
        content = content & "</head><body bgcolor=FFFFFF topmargin=3 leftmargin=3 rightmargin=3 bottommargin=3 marginwidth=0 link=EFEFEF alink=EFEFEF vlink=EFEFEF>"
        content = content & "<table cellspacing=3 cellpadding=7>"
        content = content & "<tr>"
        ' First row: file scanner, users/groups and event log. A plugin whose f_ flag is False
        ' gets an empty cell, so the grid keeps three columns.
        If mainform.f_filescanner = True Then
            content = content & "<td align=center><a href=filescanner.html target=CUMAIN><img src=images/filescanner_"
            If mainform.e_filescanner = True Then
                If mainform.s_filescanner = 255 Then
                    content = content & "red"
                Else
                    content = content & "green"
                End If
            Else
                content = content & "blue"
            End If
            content = content & ".png border=0></A></td>"
        Else
            content = content & "<td>&nbsp;</td>"
        End If
        If mainform.f_ugmon = True Then
            content = content & "<td align=center><a href=ugmon.html target=CUMAIN><img src=images/ugmon_"
            If mainform.e_ugmon = True Then
                If mainform.s_ugmon = 255 Then
                    content = content & "red"
                Else
                    content = content & "green"
                End If
            Else
                content = content & "blue"
            End If
            content = content & ".png border=0></A></td>"
        Else
            content = content & "<td>&nbsp;</td>"
        End If
        If mainform.f_eventlogmon = True Then
            ' The icon prefix here is "eventlog_", while the link goes to eventlogmon.html. The
            ' image file must be named to match that prefix.
            content = content & "<td align=center><a href=eventlogmon.html target=CUMAIN><img src=images/eventlog_"
            If mainform.e_eventlogmon = True Then
                If mainform.s_eventlogmon = 255 Then
                    content = content & "red"
                Else
                    content = content & "green"
                End If
            Else
                content = content & "blue"
            End If
            content = content & ".png border=0></A></td>"
        Else
            content = content & "<td>&nbsp;</td>"
        End If
        content = content & "</tr>"
        ' Second row: an empty cell, the main-page icon, which is always green and always present,
        ' and the process monitor cell.
        content = content & "<tr>"
        content = content & "<td>&nbsp;</td>"
        content = content & "<td align=center><a href=main.html target=CUMAIN><img src=images/main_"
        content = content & "green.png border=0></A></td>"
        If mainform.f_procmon = True Then
            content = content & "<td align=center> &nbsp; &nbsp;<a href=procmon.html target=CUMAIN><img src=images/procmon_"
            If mainform.e_procmon = True Then
                If mainform.s_procmon = 255 Then
                    content = content & "red"
                Else
                    content = content & "green"
                End If
            Else
                content = content & "blue"
            End If
            content = content & ".png border=0></A></td>"
        Else
            content = content & "<td>&nbsp;</td>"
        End If
        content = content & "</tr>"
        ' Third row starts with the HTTP icon. It has no f_ check and is always shown, and its
        ' color is chosen only from e_http and s_http.
        content = content & "<tr>"
        content = content & "<td align=center><a href=http.html target=CUMAIN><img src=images/http_"
        If mainform.e_http = True Then
            If mainform.s_http = 255 Then
                content = content & "red"
            Else
                content = content & "green"
            End If
        Else
            content = content & "blue"
        End If
        content = content & ".png border=0></A></td>"
        ' Port monitor and registry monitor complete the third row, following the same f_, e_ and
        ' s_ rules as the first row.
        If mainform.f_portmon = True Then
            content = content & "<td align=center><a href=portmon.html target=CUMAIN><img src=images/portmon_"
            If mainform.e_portmon = True Then
                If mainform.s_portmon = 255 Then
                    content = content & "red"
                Else
                    content = content & "green"
                End If
            Else
                content = content & "blue"
            End If
            content = content & ".png border=0></A></td>"
        Else
            content = content & "<td>&nbsp;</td>"
        End If
        If mainform.f_regmon = True Then
            content = content & "<td align=center><a href=regmon.html target=CUMAIN><img src=images/regmon_"
            If mainform.e_regmon = True Then
                If mainform.s_regmon = 255 Then
                    content = content & "red"
                Else
                    content = content & "green"
                End If
            Else
                content = content & "blue"
            End If
            content = content & ".png border=0></A></td>"
        Else
            content = content & "<td>&nbsp;</td>"
        End If
        content = content & "</tr>"
        ' Spacer rows of 30 pixels separate the fixed gateway and internet icons. Both are always
        ' green and sit in the middle column.
        content = content & "<tr height=30><td colspan=3></td></tr>"
        content = content & "<tr><td></td><td><img src=images/gateway_"
        content = content & "green.png border=0></td><td></td></tr>"
        content = content & "<tr height=30><td colspan=3></td></tr>"
        content = content & "<tr><td></td><td><img src=images/internet_"
        content = content & "green.png border=0></td><td></td></tr>"
        content = content & "</table>"

        content = content & "</body></html>"
        Try
            ' The menu page is written on its own and is also called first by wwwIndex, so the
            ' frameset and menu are refreshed together.
            Dim objWriter As New System.IO.StreamWriter(wwwpath & "menu.html")
            objWriter.Write(content)
            objWriter.Close()
        Catch ex As Exception
            mainform.WriteLogEntry("An error occured while writing the menu.html" & vbCrLf & ex.Message, EventLogEntryType.Warning)
        End Try
    End Function

    ''' <summary>
    ''' Uses the shared skeleton without the Last Checked line, because False is passed for
    ''' includedlastchecked. No contents are added, so [%CONTENTS%] is replaced with an empty
    ''' string. The page title "HTTPServer" also becomes part of the enable/disable link.
    ''' </summary>
    Public Function wwwHTTP(ByVal mainform As frmMain, ByVal status As Boolean)
        Dim content As String
        Dim prepend As String = "HTTP"
        content = ReturnDefaultHTML(prepend, status, "HTTPServer", "HTTP Server", False)
        Dim xcontent As String = ""
        ' Replace substitutes every occurrence of the placeholder with a case-sensitive match.
        ' [%CONTENTS%] is replaced before [%DESCRIPTION%].
        content = Replace(content, "[%CONTENTS%]", xcontent)
        xcontent = "The HTTP server provides administrators a way to link, in real time, the capabilities of the Client Utility together with that of the Network Monitoring System (NMS)."
        content = Replace(content, "[%DESCRIPTION%]", xcontent)
        Try
            Dim objWriter As New System.IO.StreamWriter(wwwpath & "http.html")
            objWriter.Write(content)
            objWriter.Close()
        Catch ex As Exception
            mainform.WriteLogEntry("An error occured while writing the http.html" & vbCrLf & ex.Message, EventLogEntryType.Warning)
        End Try
    End Function
    Public Function wwwPortMon(ByVal mainform As frmMain, ByVal status As Boolean)
        Dim content As String
        Dim prepend As String = "PortMon"
        content = ReturnDefaultHTML(prepend, status, "PortMon", "PortMon", True)
        Dim xcontent As String = "<p>"
        xcontent = xcontent & "<b>Open Ports</b>"
        ' Val turns the stored text into a number, so a non-numeric value shows as 0 and "12abc"
        ' shows as 12. The RegMon, ProcMon, EventLogMon and FileScanner pages insert their values
        ' as raw text instead.
        xcontent = xcontent & "<br>&nbsp; &nbsp; <font color=00ff00>Approved:</font>  " & Val(pRegistry.ReadRegValue("PortMon Approved Ports", "0"))
        xcontent = xcontent & "<br>&nbsp; &nbsp; <font color=red>Unapproved:</font>  " & Val(pRegistry.ReadRegValue("PortMon Unapproved Ports", "0"))
        content = Replace(content, "[%CONTENTS%]", xcontent)
        ' The description text may contain HTML. It is placed under the Tool Description heading
        ' at the bottom of the page.
        xcontent = "Private IP addresses like 127.0.0.1 and your current IP address as well as other IPs on your subnet are automatically approved. <br>Open the Port Monitor to customize the approved ports list.<p>This plugin is used to monitor the various networking ports your computer provides to the internet.  If ports that should not be open are, we will alert you to that fact."
        content = Replace(content, "[%DESCRIPTION%]", xcontent)
        Try
            Dim objWriter As New System.IO.StreamWriter(wwwpath & "portmon.html")
            objWriter.Write(content)
            objWriter.Close()
        Catch ex As Exception
            mainform.WriteLogEntry("An error occured while writing the portmon.html" & vbCrLf & ex.Message, EventLogEntryType.Warning)
        End Try
    End Function
    Public Function wwwRegMon(ByVal mainform As frmMain, ByVal status As Boolean)
        Dim content As String
        Dim prepend As String = "RegMon"
        content = ReturnDefaultHTML(prepend, status, "RegMon", "Registry Monitor", True)
        ' The registry value is inserted as returned, with no numeric conversion, so any text
        ' stored there appears verbatim.
        Dim xcontent As String = "<p>&nbsp &nbsp; <font color=red>Bad Guys Found:</font>  " & pRegistry.ReadRegValue("RegMon Found", "0")
        content = Replace(content, "[%CONTENTS%]", xcontent)
        xcontent = "RegMon is a program which tracks changes to your registry in two specific locations:  Current User:  Run   and Local Machine:  Run.  Both of which are locations which launch applications when you start your computer.  This monitor ensures that you are notified if any changes to those two locations."
        content = Replace(content, "[%DESCRIPTION%]", xcontent)
        Try
            Dim objWriter As New System.IO.StreamWriter(wwwpath & "regmon.html")
            objWriter.Write(content)
            objWriter.Close()
        Catch ex As Exception
            mainform.WriteLogEntry("An error occured while writing the regmon.html" & vbCrLf & ex.Message, EventLogEntryType.Warning)
        End Try
    End Function
    Public Function wwwProcMon(ByVal mainform As frmMain, ByVal status As Boolean)
        Dim content As String
        Dim prepend As String = "ProcMon"
        content = ReturnDefaultHTML(prepend, status, "ProcMon", "Process Monitor", True)
        ' Two counters are read independently, one for the found count and one for the
        ' unable-to-stop count, under keys prefixed with "ProcMon".
        Dim xcontent As String = "<p>&nbsp &nbsp; Bad Guys Found:  " & pRegistry.ReadRegValue("ProcMon Found", "0")
        xcontent = xcontent & "<br>&nbsp &nbsp; <font color=red>Unable to Stop:</font>  " & pRegistry.ReadRegValue("ProcMon UnabletoClean", "0")
        content = Replace(content, "[%CONTENTS%]", xcontent)
        xcontent = "This plugin monitors the processes that are currently running on your computer then compares them against a database of  bad guys.  If it finds a bad guy it kills the process and attempts to delete the original file.  If the problem presists... it will alert you that an infestation exists on your computer and further action is required."
        content = Replace(content, "[%DESCRIPTION%]", xcontent)
        Try
            Dim objWriter As New System.IO.StreamWriter(wwwpath & "procmon.html")
            objWriter.Write(content)
            objWriter.Close()
        Catch ex As Exception
            mainform.WriteLogEntry("An error occured while writing the procmon.html" & vbCrLf & ex.Message, EventLogEntryType.Warning)
        End Try
    End Function
    Public Function wwwEventLogMon(ByVal mainform As frmMain, ByVal status As Boolean)
        Dim content As String
        Dim prepend As String = "EventLogMon"
        content = ReturnDefaultHTML(prepend, status, "EventLogMon", "EventLog Monitor", True)
        ' Shows five counters read from keys prefixed with "EventLogMon". Information, warnings
        ' and errors form one group, and successes and failures form a second group after a
        ' paragraph break.
        Dim xcontent As String = "<p><b>Log Statistics</b>"
        xcontent = xcontent & "<br>&nbsp &nbsp; Information:  " & pRegistry.ReadRegValue("EventLogMon InfoCnt", "0")
        xcontent = xcontent & "<br>&nbsp &nbsp; <font color=yellow>Warnings:</font>  " & pRegistry.ReadRegValue("EventLogMon WarningCnt", "0")
        xcontent = xcontent & "<br>&nbsp &nbsp; <font color=red>Errors:</font>  " & pRegistry.ReadRegValue("EventLogMon ErrorCnt", "0")
        xcontent = xcontent & "<p>&nbsp &nbsp; <font color=00ff00>Successes:</font>  " & pRegistry.ReadRegValue("EventLogMon SuccessCnt", "0")
        xcontent = xcontent & "<br>&nbsp &nbsp; <font color=red>Failures:</font>  " & pRegistry.ReadRegValue("EventLogMon FailureCnt", "0")
        content = Replace(content, "[%CONTENTS%]", xcontent)
        xcontent = "This plugin monitors events that are generated on your computer.  If an error event occurs that we can fix, this tool will attempt to repair the problem.  If a fix is not available or the repair failes, you will be notified."
        content = Replace(content, "[%DESCRIPTION%]", xcontent)
        Try
            Dim objWriter As New System.IO.StreamWriter(wwwpath & "eventlogmon.html")
            objWriter.Write(content)
            objWriter.Close()
        Catch ex As Exception
            mainform.WriteLogEntry("An error occured while writing the eventlogmon.html" & vbCrLf & ex.Message, EventLogEntryType.Warning)
        End Try
    End Function
    Public Function wwwUGMon(ByVal mainform As frmMain, ByVal status As Boolean)
        Dim content As String
        Dim prepend As String = "UGMon"
        content = ReturnDefaultHTML(prepend, status, "UGMon", "Users/Groups Monitor", True)
        ' Both user counts pass through Val, like the PortMon counters, so non-numeric stored text
        ' shows as 0.
        Dim xcontent As String = "<p>&nbsp &nbsp; Total Users:  " & Val(pRegistry.ReadRegValue("UGMon Num of Users", "0"))
        xcontent = xcontent & "<br>&nbsp &nbsp; <font color=red>Invalid Users:</font>  " & Val(pRegistry.ReadRegValue("UGMon Invalid Users", "0"))
        content = Replace(content, "[%CONTENTS%]", xcontent)
        xcontent = "Invalid users are those accounts which do not have a full name and description defined.  To correct this edit each user and define these two variables. <p>This plugin monitors the users and groups of your local computer system for unusual activity that may be evidence of unauthorized activity.  NOTE:  invalid users are users that do not have a full name and description.  Typically hackers will quickly create a user and very often do not add the full name or descriptions for these new invalid users."
        content = Replace(content, "[%DESCRIPTION%]", xcontent)
        Try
            Dim objWriter As New System.IO.StreamWriter(wwwpath & "ugmon.html")
            objWriter.Write(content)
            objWriter.Close()
        Catch ex As Exception
            mainform.WriteLogEntry("An error occured while writing the ugmon.html" & vbCrLf & ex.Message, EventLogEntryType.Warning)
        End Try
    End Function
    Public Function wwwFileScanner(ByVal mainform As frmMain, ByVal status As Boolean)
        Dim content As String
        Dim prepend As String = "FileScanner"
        content = ReturnDefaultHTML(prepend, status, "FileScanner", "File Scanner", True)
        Dim xcontent As String = "<p>&nbsp; &nbsp; Bad Guys Found:  " & pRegistry.ReadRegValue("FileScanner Found", "0")
        xcontent = xcontent & "<br>&nbsp; &nbsp; <font color=red>Unable to Remove:</font>  " & pRegistry.ReadRegValue("FileScanner UnabletoClean", "0")
        ' The directory and file counts pass "?" as the second argument to ReadRegValue, where the
        ' other counters on this page pass "0".
        xcontent = xcontent & "<p>&nbsp; &nbsp; Directory Count:  " & pRegistry.ReadRegValue("FileScanner DirCount", "?")
        xcontent = xcontent & "<br>&nbsp; &nbsp; File Count:  " & pRegistry.ReadRegValue("FileScanner FileCount", "?")
        content = Replace(content, "[%CONTENTS%]", xcontent)
        xcontent = "This plugin is used to scan all files on your computer looking for problems.  If problems occur we will attempt to fix it... if unsuccessful or a fix does not exist we will alert you to the problem."
        content = Replace(content, "[%DESCRIPTION%]", xcontent)
        Try
            Dim objWriter As New System.IO.StreamWriter(wwwpath & "filescanner.html")
            objWriter.Write(content)
            objWriter.Close()
        Catch ex As Exception
            mainform.WriteLogEntry("An error occured while writing the filescanner.html" & vbCrLf & ex.Message, EventLogEntryType.Warning)
        End Try
    End Function
    ''' <summary>
    ''' Returns the common page layout with the title and enable/disable link already filled in, and
    ''' optionally the Last Checked line. It leaves the [%CONTENTS%] and [%DESCRIPTION%] tokens for
    ''' the caller. Every caller must replace both tokens, or they appear literally in the page.
    ''' </summary>
    Private Function ReturnDefaultHTML(ByVal prepend As String, ByVal status As Boolean, ByVal pagetitle As String, ByVal title As String, Optional ByVal includedlastchecked As Boolean = True)
        Dim content As String
        content = "<html><head><title>" & pagetitle & "</title>"
        content = content & "</head><body text=000000 bgcolor=FFFFFF topmargin=3 leftmargin=3 rightmargin=3 bottommargin=3 marginwidth=0 link=0a0a0a alink=0d0d0d vlink=0d0d0d>"
        content = content & "<table width=100% height=100% border=0 cellpadding=0 cellspacing=0><tr><td valign=top>"
        content = content & "<font face=arial size=-1>"
        content = content & "<table width=100% border=0 cellpadding=0 cellspacing=0><tr><td>"
        content = content & "<font size=+2 color=000000><b><i>" & title & "</i></b></font>"
        content = content & "</td><td align=right><font face=arial size=-2>[%ENABLEDISABLE%]"
        content = content & "</font></td></tr></table>"
        Dim enabledisable As String
        ' The two If statements cover both Boolean values, so enabledisable is always assigned.
        ' The link is query-string only: pagetitle "PortMon" with status True gives <a
        ' href=?PortMon-enabled>Enabled</a>.
        If status = True Then enabledisable = "<a href=?" & pagetitle & "-enabled>Enabled</a>"
        If status = False Then enabledisable = "<a href=?" & pagetitle & "-disabled>Disabled</a>"
        content = Replace(content, "[%ENABLEDISABLE%]", enabledisable)

        If includedlastchecked = True Then
            Dim lastUpdate As String, buf1 As Object, buf2 As Object, formatString As String, timeString As String
            ' The key is built from prepend, for example "PortMon Last Check". The same literal
            ' "2003-01-01 01:00:00" passed as the second argument is compared again below to
            ' choose "Unknown".
            lastUpdate = pRegistry.ReadRegValue(prepend & " Last Check", "2003-01-01 01:00:00")
            ' Reorders "yyyy-mm-dd hh:mm:ss" into month/day/year. For "2004-05-17 13:45:00", buf1
            ' is {"2004-05-17", "13:45:00"}, buf2 is {"2004", "05", "17"}, formatString is
            ' "05/17/2004" and timeString is "13:45:00". A value with no space, or with fewer than
            ' two hyphens before the space, raises an index error that is not caught here.
            If lastUpdate <> "" Then
                buf1 = Split(lastUpdate, " ")
                buf2 = Split(buf1(0), "-")
                formatString = buf2(1) & "/" & buf2(2) & "/" & buf2(0)
                timeString = buf1(1)
            End If
            content = content & "<p><b>Last Checked:</b>  [%LASTCHECKED%]"
            ' Only an exact match with the literal value shows "Unknown". An empty value skips the
            ' parsing above, and the unassigned strings concatenate to just the two spaces.
            If lastUpdate = "2003-01-01 01:00:00" Then
                content = Replace(content, "[%LASTCHECKED%]", "Unknown")
            Else
                content = Replace(content, "[%LASTCHECKED%]", formatString & "  " & timeString)
            End If
        End If

        ' The [%CONTENTS%] token sits in the top cell, below the title and Last Checked line.
        ' [%DESCRIPTION%] is placed in a bottom-aligned cell under the blue Tool Description
        ' heading.
        content = content & "<p>[%CONTENTS%]"
        content = content & "</td></tr><tr><td valign=bottom><font face=arial size=-1>"
        content = content & "<p><table width=100% border=0 cellpadding=0 cellspacing=0><tr><td bgcolor=1452B5><font color=ffffff size=-1><b>Tool Description</b></font></td></tr></table>"
        content = content & "[%DESCRIPTION%]"
        content = content & "</font></td></tr></table></body></html>"
        Return content
    End Function
End Module
