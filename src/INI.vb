Module INI

    Public Function GetINI(ByVal Section As String, ByVal AppName As String, ByVal lpDefault As String, ByVal FileName As String) As String
        Dim Url As String
        Url = ""
        ' Pads to 256 spaces as the buffer the API writes into; longer values come back truncated.
        Url = LSet(Url, 256)
        GetPrivateProfileString(Section, AppName, lpDefault, Url, Len(Url), FileName)
        ' Keep only the text before the terminating null.
        GetINI = Left(Url, InStr(Url, Chr(0)) - 1)
    End Function

    ''' <summary>
    ''' lpDefault is the value written; nonzero means success.
    ''' </summary>
    Public Function WriteINI(ByVal Section As String, ByVal AppName As String, ByVal lpDefault As String, ByVal FileName As String) As Long
        Return WritePrivateProfileString(Section, AppName, lpDefault, FileName)
    End Function
End Module
