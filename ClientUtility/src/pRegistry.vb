' Reads and writes named values through the shared key RegLINK, which must be set first; while it
' is Nothing, nothing reaches the registry.
Imports Microsoft.Win32
Module pRegistry
    Public RegLINK As RegistryKey
    Public sRegPath As String
    Public Function ReadRegValue(ByVal key As String, ByVal defaultvalue As String) As String
        If Not IsNothing(RegLINK) Then
            ' GetValue also gives back the default when the name is absent.
            Dim val As String = RegLINK.GetValue(key, defaultvalue)
            Return (val)
        Else
            Return (defaultvalue)
        End If
    End Function
    Public Function WriteRegValue(ByVal key As String, ByVal newvalue As String) As Boolean
        If Not IsNothing(RegLINK) Then
            RegLINK.SetValue(key, newvalue)
            Return True
        Else
            Return False
        End If
    End Function
End Module
