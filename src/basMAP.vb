Imports System.Diagnostics

Module basMAP
    'MAP種類（1:Google Map,2:Yahoo地図,3:BingMaps）
    Public intMapType As Integer = 1
    Public blnMAPSettingIni As Boolean = True

    ''' <summary>
    ''' Program that Show_MAP starts. It is read from and written to the INI key MAP/EXEName.
    ''' </summary>
    Public strMAPExeName As String

    ''' <summary>
    ''' Each prefix ends where Create_MAP_Par appends the URL-encoded address.
    ''' </summary>
    Public strGoogleMap_Par As String = "http://www.google.co.jp/maps?hl=ja&tab=wl&q="
    Public strYahooMap_Par As String = "http://search.map.yahoo.co.jp/search?p="
    Public strBingMap_Par As String = "http://www.bing.com/maps/?where1="

    ''' <summary>
    ''' Only types 1 to 3 produce an address; any other type returns "". UrlEncode works in UTF-8
    ''' and turns spaces into "+", so "Tokyo Station" with type 1 gives the Google prefix followed
    ''' by "Tokyo+Station". Type 2 also appends "&amp;ac=&amp;gc=".
    ''' </summary>
    Public Function Create_MAP_Par(ByVal strWAdd As String, ByVal intMapType As Integer) As String
        Dim strRet As String = ""
        Dim strMap_addr As String

        If intMapType = 1 Then
            strMap_addr = System.Web.HttpUtility.UrlEncode(strWAdd)
            strRet = strGoogleMap_Par & strMap_addr
        ElseIf intMapType = 2 Then
            strMap_addr = System.Web.HttpUtility.UrlEncode(strWAdd)
            strRet = strYahooMap_Par & strMap_addr & "&ac=&gc="
        ElseIf intMapType = 3 Then
            strMap_addr = System.Web.HttpUtility.UrlEncode(strWAdd)
            strRet = strBingMap_Par & strMap_addr
        End If

        Create_MAP_Par = strRet
    End Function

    ''' <summary>
    ''' Does nothing but return 0.
    ''' </summary>
    Public Function Get_Sys_MAP() As Integer
        Dim intRet As Integer = 0

        Get_Sys_MAP = intRet
    End Function

    Public Function Get_Sys_MAP_INI() As Integer
        Dim intRet As Integer = 0
        Dim intResult As Integer
        Dim strWork As New System.Text.StringBuilder
        Dim strINIPath As String

        ' This capacity is also passed as the buffer size, so INI values are cut to fit 256
        ' characters.
        strWork.Capacity = 256

        strINIPath = System.Windows.Forms.Application.StartupPath
        If strINIPath.EndsWith("\") = False Then
            strINIPath = strINIPath & "\"
        End If

        ' For a startup path "C:\App" this gives "C:\App\<exe name>.ini"; the check above avoids a
        ' doubled backslash.
        strINIPath = strINIPath & Get_AppExeName2() & ".ini"

        intResult = GetPrivateProfileString("MAP", "Type", "1", strWork, strWork.Capacity, strINIPath)
        ' A missing key yields the default "1"; a non-numeric value makes Integer.Parse throw, and
        ' it is not caught here.
        intMapType = Integer.Parse(strWork.ToString)

        ' The same builder is reused; this call overwrites the Type text already parsed.
        intResult = GetPrivateProfileString("MAP", "EXEName", "", strWork, strWork.Capacity, strINIPath)
        strMAPExeName = strWork.ToString

        Get_Sys_MAP_INI = intRet
    End Function

    Public Function Put_Sys_MAP() As Integer
        Dim intRet As Integer = 0

        Put_Sys_MAP = intRet
    End Function

    ''' <summary>
    ''' Writes both keys to the same INI file that Get_Sys_MAP_INI reads. The API results are
    ''' ignored, so it always returns 0.
    ''' </summary>
    Public Function Put_Sys_MAP_INI() As Integer
        Dim intRet As Integer = 0
        Dim intResult As Integer
        Dim strWork As New System.Text.StringBuilder
        Dim strINIPath As String

        strWork.Capacity = 256

        strINIPath = System.Windows.Forms.Application.StartupPath
        If strINIPath.EndsWith("\") = False Then
            strINIPath = strINIPath & "\"
        End If

        strINIPath = strINIPath & Get_AppExeName2() & ".ini"

        intResult = WritePrivateProfileString("MAP", "Type", intMapType.ToString, strINIPath)

        intResult = WritePrivateProfileString("MAP", "EXEName", strMAPExeName, strINIPath)

        Put_Sys_MAP_INI = intRet
    End Function

    Public Function Show_MAP(ByVal strWAdd As String) As Integer
        Dim ProcObj As Process
        Dim ErrMsg As String = ""

        Show_MAP = 0

        ProcObj = New Process
        Try
            '外部プロセスを操作するための設定を行う(32bitアプリケーション)
            ProcObj.StartInfo.UseShellExecute = False
            ProcObj.StartInfo.RedirectStandardOutput = False
            ProcObj.StartInfo.FileName = strMAPExeName

            ProcObj.StartInfo.Arguments = Create_MAP_Par(strWAdd, intMapType)

            ProcObj.StartInfo.CreateNoWindow = True
            ProcObj.StartInfo.WindowStyle = ProcessWindowStyle.Normal

            '指定したファイルを起動する
            ProcObj.Start()

        Catch ex As Exception
            Show_MAP = -1
        Finally
            ' Dispose only releases this object's handle; the started program keeps running.
            ProcObj.Dispose()
        End Try
    End Function
End Module
