' Stand-in for Windows' GetPrivateProfileString / WritePrivateProfileString (kernel32), which Mono
' lacks. Reads and writes [section] / key=value files in code page 932, as the Windows API does.
Imports System.Collections.Generic
Imports System.Text

Public Module basIniFile

    Private ReadOnly encIni As Encoding = Encoding.GetEncoding(932)

    ''' <summary>Index of the key's line inside the section, or -1; intEnd gets the line after the section.</summary>
    Private Function Find_Key(ByVal lines As List(Of String), ByVal strSection As String, ByVal strKey As String, ByRef intEnd As Integer) As Integer
        Dim blnIn As Boolean = False
        Dim intKey As Integer = -1
        intEnd = -1
        For i As Integer = 0 To lines.Count - 1
            Dim strLine As String = lines(i).Trim
            If strLine.StartsWith("[") AndAlso strLine.EndsWith("]") Then
                If blnIn Then Exit For
                blnIn = String.Equals(strLine.Substring(1, strLine.Length - 2).Trim, strSection, StringComparison.OrdinalIgnoreCase)
                If blnIn Then intEnd = i + 1
            ElseIf blnIn Then
                If strLine.Length > 0 Then intEnd = i + 1
                Dim intEq As Integer = strLine.IndexOf("="c)
                If intEq > 0 AndAlso String.Equals(strLine.Substring(0, intEq).Trim, strKey, StringComparison.OrdinalIgnoreCase) Then intKey = i
            End If
        Next
        Return intKey
    End Function

    Private Function Read_Lines(ByVal strFile As String) As List(Of String)
        If Not File.Exists(strFile) Then Return New List(Of String)
        Return New List(Of String)(File.ReadAllLines(strFile, encIni))
    End Function

    ''' <summary>
    ''' Given Nothing for the section or the key, this returns the default, whereas Windows lists
    ''' every section name or key name.
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim lines As List(Of String) = Read_Lines(lpFileName)
        Dim intEnd As Integer
        Dim intKey As Integer = Find_Key(lines, lpAppName, lpKeyName, intEnd)
        Dim strValue As String = If(lpDefault, "")
        If intKey >= 0 Then
            strValue = lines(intKey).Substring(lines(intKey).IndexOf("="c) + 1).Trim
        End If
        If strValue.Length > nSize - 1 Then strValue = strValue.Substring(0, Math.Max(nSize - 1, 0))
        lpReturnedString.Length = 0
        lpReturnedString.Append(strValue)
        Return strValue.Length
    End Function

    ''' <summary>
    ''' Nothing for lpString or the key writes a line here, whereas Windows deletes that key or the
    ''' whole section.
    ''' </summary>
    Public Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        Dim lines As List(Of String) = Read_Lines(lpFileName)
        Dim intEnd As Integer
        Dim intKey As Integer = Find_Key(lines, lpAppName, lpKeyName, intEnd)
        Dim strLine As String = lpKeyName & "=" & lpString
        If intKey >= 0 Then
            lines(intKey) = strLine
        ElseIf intEnd >= 0 Then
            lines.Insert(intEnd, strLine)
        Else
            lines.Add("[" & lpAppName & "]")
            lines.Add(strLine)
        End If
        File.WriteAllLines(lpFileName, lines, encIni)
        Return 1
    End Function

End Module
