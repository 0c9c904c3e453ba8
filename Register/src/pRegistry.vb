''' <summary>
''' Wraps string reads and writes on the shared key RegLINK; when it is Nothing, reads return the
''' caller's default and writes return False without writing.
''' </summary>
Module pRegistry
    Public oReg As Microsoft.Win32.Registry
    Public oRegKey As Microsoft.Win32.RegistryKey
    Public RegLINK As Microsoft.Win32.RegistryKey
    Public sRegPath As String

    Public Function ReadRegValue(ByVal key As String, ByVal defaultvalue As String) As String
        If Not IsNothing(RegLINK) Then
            ' GetValue also returns the default when the key is open but has no value of that
            ' name.
            ReadRegValue = RegLINK.GetValue(key, defaultvalue)
        Else
            ReadRegValue = defaultvalue
        End If
    End Function
    Public Function WriteRegValue(ByVal key As String, ByVal newvalue As String) As Boolean
        If Not IsNothing(RegLINK) Then
            RegLINK.SetValue(key, newvalue)
            WriteRegValue = True
        Else
            WriteRegValue = False
        End If
    End Function

End Module
