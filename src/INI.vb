''' <summary>
''' Reads and writes INI file values through the Windows profile-string functions, one key of one
''' section per call.
''' </summary>
Module INI

    Public Function GetINI(ByVal Section As String, ByVal KeyName As String, ByVal lpDefault As String, ByVal FileName As String) As String
        Dim ReturnedString As String
        ReturnedString = ""
        ReturnedString = LSet(ReturnedString, 256)
        GetPrivateProfileString(Section, KeyName, lpDefault, ReturnedString, Len(ReturnedString), FileName)
        ' Keeps only the text before the first null that the API wrote: a value "abc" puts the
        ' null at position 4, so Left takes 3 characters.
        GetINI = Left(ReturnedString, InStr(ReturnedString, Chr(0)) - 1)
    End Function

    ''' <summary>
    ''' Writes lpString; nonzero means success.
    ''' </summary>
    Public Function WriteINI(ByVal Section As String, ByVal KeyName As String, ByVal lpString As String, ByVal FileName As String) As Long
        Return WritePrivateProfileString(Section, KeyName, lpString, FileName)
    End Function
End Module
