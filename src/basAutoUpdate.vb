Imports System.Net
Imports System.Text
Imports System.IO

Module basAutoUpdate
    Public strUpdateURL As String
    ''' <summary>
    ''' Check_Update sets both of these only when the page version differs from the running one. The
    ''' hash is empty when the page has no "SHA256:" followed by 64 hex digits, and then the
    ''' downloaded file can never pass the check in Download_Update_File.
    ''' </summary>
    Public strUpdate_Version As String
    Public strUpdate_SHA256 As String

    ''' <summary>
    ''' Returns 0 when there is no update, when the user declines, or when Download_Update_File
    ''' fails, since that function shows its own message. Returns 1 when Check_Update or another
    ''' step throws. The application restarts only after a verified download.
    ''' </summary>
    Function Auto_Update() As Integer
        Dim flgUpdate As Boolean = False
        Dim IntRet As Integer = 0

        flgUpdate = False
        Auto_Update = 0
        Try
            flgUpdate = Check_Update()
            If flgUpdate = True Then
                If MessageBox.Show("最新版 " & strUpdate_Version & "に更新しますか？", "更新確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    IntRet = Download_Update_File()
                    If IntRet = 0 Then
                        Application.Restart()
                    End If
                End If
            Else
                MessageBox.Show("最新のバージョンです。", "更新版なし", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Auto_Update = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Auto_Update = 1
        End Try
    End Function

    Public Function Check_Update() As Boolean
        Dim strHTML As String
        Dim intResult As Integer
        Dim strPage_Version As String = ""
        Dim strCurrent_Version As String = String.Format("Ver-{0}", My.Application.Info.Version.ToString)
        Dim intEndMark As Integer

        intResult = 0
        intEndMark = 0

        Check_Update = False

        Try
            'HTML取得   
            Using client As New WebClient
                ' Code page 932 is Japanese Shift-JIS, so the page text must use that encoding for
                ' the search below to match.
                client.Encoding = Encoding.GetEncoding(932)
                strHTML = client.DownloadString(basAutoUpdate.strUpdateURL)
            End Using

            '文字列を検索し、開始位置を返す。２つ目の引数で開始位置を指定している。  
            intResult = strHTML.IndexOf("Ver-", 0)
            If intResult >= 0 Then
                ' The page version runs from "Ver-" up to " は". If that marker is missing, IndexOf
                ' returns -1 and Substring throws, which ends in Auto_Update's error box.
                intEndMark = strHTML.IndexOf(" は", intResult)
                strPage_Version = strHTML.Substring(intResult, intEndMark - intResult)
            Else
                Throw New Exception("更新ページに版数がありません。")
            End If

            ' This is plain string inequality, so any difference, even a lower version on the
            ' page, counts as an update.
            If strPage_Version <> strCurrent_Version Then
                Check_Update = True
                basAutoUpdate.strUpdate_Version = strPage_Version
                '更新ファイルのSHA256（16進64桁）
                basAutoUpdate.strUpdate_SHA256 = RegularExpressions.Regex.Match(strHTML, "SHA256:\s*([0-9A-Fa-f]{64})").Groups(1).Value
            Else
                Check_Update = False
            End If
        Catch ex As Exception
            Throw
        End Try

    End Function

    Public Function Download_Update_File() As Integer
        Dim strAppPath As String
        Dim strAppName As String
        Dim strDLURL As String
        Dim strErrMsg As String
        Dim intRet As Integer = 0

        strAppName = Get_AppExeName2()
        strAppPath = Get_AppPath2() + "\"

        strDLURL = basAutoUpdate.strUpdateURL.Replace(".html", ".exe")
        strErrMsg = ""
        intRet = 0
        Try
            ' File.Move fails if the target exists, so an earlier ".old" copy is removed first.
            If File_Found(strAppPath & strAppName & ".old") = True Then
                File.Delete(strAppPath & strAppName & ".old")
            End If

            ' Moves the current executable aside so the download can take its name and so the old
            ' copy can be put back if verification fails.
            File.Move(strAppPath & strAppName & ".exe", strAppPath & strAppName & ".old")

            strErrMsg = DownLoadFile_VBOnly(strDLURL, strAppPath & strAppName & ".exe")
            '更新ページのSHA256と違うファイルは使わない
            If strErrMsg.Length = 0 AndAlso String.Compare(Get_SHA256(strAppPath & strAppName & ".exe"), strUpdate_SHA256, True) <> 0 Then
                strErrMsg = "更新ファイルが更新ページのSHA256と一致しません。"
            End If

            If strErrMsg.Length = 0 Then
                intRet = 0
            Else
                ' Rolls back by putting the previous executable under its own name again.
                File.Delete(strAppPath & strAppName & ".exe")
                File.Move(strAppPath & strAppName & ".old", strAppPath & strAppName & ".exe")

                MessageBox.Show(strErrMsg, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                intRet = 1
            End If
        Catch ex As Exception
            ' Any exception returns 1 without a message box.
            intRet = 1
        End Try

        Download_Update_File = intRet
    End Function

    Private Function Get_SHA256(ByVal strFile As String) As String
        Using sha As System.Security.Cryptography.SHA256 = System.Security.Cryptography.SHA256.Create()
            ' BitConverter gives pairs such as "AB-CD-..."; removing the hyphens leaves 64
            ' uppercase hex digits.
            Get_SHA256 = BitConverter.ToString(sha.ComputeHash(File.ReadAllBytes(strFile))).Replace("-", "")
        End Using
    End Function
End Module
