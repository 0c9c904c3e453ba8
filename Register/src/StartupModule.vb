''' <summary>
''' Reads command-line switches into shared flags and the registry path, then shows the registration
''' form modally and returns 0 once it closes.
''' </summary>
Module StartupModule
    Public relaunchCU As Boolean
    Public dbnum As Integer

    Function Main(ByVal CmdArgs() As String) As Integer

        Dim x As Integer
        Dim frmWeb As New frmReg

        frmWeb.Text = UBound(CmdArgs) + 1 & " arguments"

        For x = 0 To UBound(CmdArgs)

            If LCase(CmdArgs(x)) = "/relaunch" Then
                relaunchCU = True
            End If

            If LCase(Left(CmdArgs(x), 9)) = "/regpath=" Then
                ' Keeps the text after the nine-character prefix, so /REGPATH=Software\A yields
                ' Software\A; a later switch overwrites an earlier one.
                sRegPath = Right(CmdArgs(x), Len(CmdArgs(x)) - 9)
            End If

        Next

        If sRegPath = "" Then
            sRegPath = "Software\ClientUtility\ClientUtility\0.0.0.0"
        End If

        frmWeb.ShowDialog()
        Return (0)
    End Function

End Module
