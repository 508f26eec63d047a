' Stand-in for the Windows kernel32 profile API (GetPrivateProfileString and
' WritePrivateProfileString), which is not to be had here. It keeps INI.vb's calls and hands
' the reading and writing of the file on to ini-parser-netstandard, in UTF-8 both ways.
Imports IniParser
Imports IniParser.Model

Module Kernel32
    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim value As String = Nothing
        If System.IO.File.Exists(lpFileName) Then
            Dim data As IniData = New FileIniDataParser().ReadFile(lpFileName, System.Text.Encoding.UTF8)
            If data.Sections.ContainsSection(lpApplicationName) Then value = data(lpApplicationName)(lpKeyName)
        End If
        If value Is Nothing Then value = lpDefault
        value = Left(value, nSize - 1)
        ' The value ends at Chr(0) inside the caller's buffer, as the API writes it.
        lpReturnedString = value & Chr(0) & Mid(lpReturnedString, value.Length + 2)
        Return value.Length
    End Function

    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        Dim parser As New FileIniDataParser()
        Dim data As New IniData()
        If System.IO.File.Exists(lpFileName) Then data = parser.ReadFile(lpFileName, System.Text.Encoding.UTF8)
        data.Sections.AddSection(lpApplicationName)
        data(lpApplicationName)(lpKeyName) = lpString
        data.Configuration.AssigmentSpacer = ""
        parser.WriteFile(lpFileName, data, System.Text.Encoding.UTF8)
        Return 1
    End Function
End Module
