Imports System.Runtime.InteropServices
Module pNetwork
    Public Declare Function GetUserName Lib "advapi32.dll" Alias "GetUserNameA" _
        (ByVal lpBuffer As String, ByRef nSize As Int32) As Int32
    Public Function retUserName() As String
        Dim sBuffer As String = New String(" ", 50)
        ' lSize passes the buffer length in characters; the call writes back the length it used.
        Dim lSize As Int32 = 50
        Dim sRet As Int32 = GetUserName(sBuffer, lSize)
        ' A failed call writes no name, so there is none to show.
        If sRet = 0 Then Return ""
        ' The name is the text before the first null the call writes into the buffer.
        Return sBuffer.Substring(0, sBuffer.IndexOf(Chr(0)))
    End Function
End Module
