''' <summary>
''' Maps Environment.OSVersion to a Windows name and decides whether the system runs on the NT line.
''' Both functions check the platform first, then the major and minor version numbers. Neither keeps
''' any state, so they may be called in any order.
''' </summary>
Module pWindowsVer

    Public Function GetWinVer() As String
        Dim os As System.OperatingSystem
        ' Any case not listed below, such as NT major 6, keeps this text.
        Dim WinVer As String = "Unknown Windows Version"
        Dim minor, revision As Integer
        ' OSVersion is read once, so every check below works on the same values.
        os = Environment.OSVersion

        ' Win32Windows is the 95, 98 and Me line.
        Select Case os.Platform
            Case PlatformID.Win32Windows
                minor = os.Version.Minor
                ' On this line the minor number alone tells the releases apart, for example minor
                ' 10 gives Windows 98, while an unlisted minor keeps the unknown text.
                Select Case minor
                    Case 0
                        WinVer = "Windows 95"
                    Case 10
                        revision = os.Version.Revision
                        If revision.ToString = "2222A" Then
                            WinVer = "Windows 98 Second Edition"
                        Else
                            WinVer = "Windows 98"
                        End If
                    Case 90
                        WinVer = "Windows Me"
                End Select
            Case PlatformID.Win32NT
                ' Majors 3 and 4 name an NT release directly, but major 5 also needs the minor, so
                ' version 5.1 gives Windows XP.
                Select Case os.Version.Major
                    Case 4
                        WinVer = "Windows NT 4.0"
                    Case 3
                        WinVer = "Windows NT 3.51"
                    Case 5
                        Select Case os.Version.Minor
                            Case 0
                                WinVer = "Windows 2000"
                            Case 1
                                WinVer = "Windows XP"
                            Case 2
                                WinVer = "Windows Server 2003"
                            Case Else
                                WinVer = "Unknown Windows Version"
                        End Select
                End Select
        End Select
        Return WinVer
    End Function

    ''' <summary>
    ''' Returns True for a Win32NT system whose major version is 3, 4, 5 or higher, so 5.2 and 6.0
    ''' both give True, while an NT major below 3 keeps the starting False.
    ''' </summary>
    Public Function IsNTPlus() As Boolean
        Dim os As System.OperatingSystem
        Dim ntplus As Boolean = False
        os = Environment.OSVersion
        'Windows 2000 = NT 5.0
        'Windows XP = NT 5.1
        'Windows .Net Server = NT 5.2
        Select Case os.Platform


            Case PlatformID.Win32NT
                Select Case os.Version.Major
                    Case 4
                        ntplus = True
                    Case 3
                        ntplus = True
                    Case 5


                        If os.Version.Minor = 0 Then
                            ntplus = True
                        ElseIf os.Version.Minor = 1 Then
                            ntplus = True
                        ElseIf os.Version.Minor = 2 Then
                            ntplus = True
                        Else
                            ntplus = True
                        End If

                    Case Is > 5
                        ntplus = True

                End Select
            ' Every other platform, including the 95, 98 and Me line, reports False.
            Case Else
                ntplus = False
        End Select
        Return ntplus
    End Function

End Module
