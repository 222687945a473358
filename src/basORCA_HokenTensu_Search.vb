''' <summary>
''' Loads and saves two options, Tokumei and PrinterName in section Option, from an ini file in the
''' application's startup folder. Get_Sys copies the stored values into the two public fields, and
''' Put_Sys writes those fields back to the same keys and path. Other code reads or changes the
''' fields between the two calls.
''' </summary>
Module basORCA_HokenTensu_Search
    Public strTokumeiMode As String = "0"
    Public strDefaultPrinter As String = ""
    Public Function Get_Sys() As Integer
        Dim strBuf As New System.Text.StringBuilder
        Dim lngBufSize, lngRet As Integer
        Dim strPath As String
        Dim strSection, strKeyName As String

        ' Reads are capped by this 256-character buffer, and the same buffer is reused for the
        ' second key.
        strBuf.Capacity = 256
        lngBufSize = strBuf.Capacity

        'Ｉｎｉファイルパス
        strPath = Application.StartupPath
        ' This adds a backslash only when one is missing, so "C:\App" becomes "C:\App\" before the
        ' file name is appended.
        If strPath.EndsWith("\") = False Then strPath = strPath & "\"
        strPath = strPath & Get_AppExeName2() & ".ini"

        strSection = "Option" : strKeyName = "Tokumei"
        ' When the key or file is absent, the fallback "0" is copied into the buffer instead.
        lngRet = GetPrivateProfileString(strSection, strKeyName, "0", strBuf, lngBufSize, strPath)
        strTokumeiMode = strBuf.ToString
        'プリンタ
        strSection = "Option" : strKeyName = "PrinterName"
        lngRet = GetPrivateProfileString(strSection, strKeyName, "", strBuf, lngBufSize, strPath)
        strDefaultPrinter = strBuf.ToString

        ' The API return counts are ignored, so the result is 0 whether or not reading succeeded.
        Return (0)
    End Function
    Public Function Put_Sys() As Integer
        Dim lngRet As Integer
        Dim strPath As String
        Dim strSection, strKeyName, strValue As String

        'Ｉｎｉファイルパス
        strPath = Application.StartupPath
        If strPath.EndsWith("\") = False Then strPath = strPath & "\"
        strPath = strPath & Get_AppExeName2() & ".ini"

        strSection = "Option" : strKeyName = "Tokumei" : strValue = strTokumeiMode
        ' The fields are written as they stand, so calling this before Get_Sys or an assignment
        ' stores their initial values.
        lngRet = WritePrivateProfileString(strSection, strKeyName, strValue, strPath)
        'プリンタ
        strSection = "Option" : strKeyName = "PrinterName" : strValue = strDefaultPrinter
        lngRet = WritePrivateProfileString(strSection, strKeyName, strValue, strPath)

        Return (0)
    End Function
End Module
