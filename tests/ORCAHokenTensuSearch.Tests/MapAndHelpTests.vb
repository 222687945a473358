Imports System.Text

Public Class MapAndHelpTests
    ''' <summary>
    ''' The recorder scripts and their .args files live in this folder, which each test that writes
    ''' a recorder shares.
    ''' </summary>
    Private ReadOnly strFolder As String = Path.Combine(Path.GetTempPath(), "ORCAHokenTensuSearch.Tests")

    ''' <summary>Writes an executable script strName in the test folder that records its arguments; returns its path.</summary>
    Private Function Write_Recorder(ByVal strName As String) As String
        Directory.CreateDirectory(strFolder)
        Dim strScript As String = Path.Combine(strFolder, strName)
        ' The old record is deleted first, so Recorded_Args cannot return what an earlier run
        ' wrote.
        File.Delete(strScript & ".args")
        ' The script writes its arguments joined by spaces ($*) with no newline. Because the path
        ' is inside single quotes, the folder's path must not contain one.
        File.WriteAllText(strScript, "#!/bin/sh" & vbLf & "printf '%s' ""$*"" > '" & strScript & ".args'" & vbLf)
        ' The test waits for chmod so the script is executable before any test starts it.
        Process.Start("chmod", "+x " & strScript).WaitForExit()
        Return strScript
    End Function

    ''' <summary>Waits up to 5 seconds for the script to run; returns the arguments it recorded.</summary>
    Private Function Recorded_Args(ByVal strScript As String) As String
        Dim strArgs As String = strScript & ".args"
        ' 50 tries 100 ms apart make the 5 seconds. The length check matters because the shell's
        ' redirection creates the file empty before printf writes to it.
        For i As Integer = 1 To 50
            If File.Exists(strArgs) AndAlso New FileInfo(strArgs).Length > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' If the script never ran, the file is missing and ReadAllText throws, which fails the
        ' test.
        Return File.ReadAllText(strArgs)
    End Function

    <Fact>
    Public Sub Map_Starts_The_Program_With_The_Rows_Address()
        Dim strBrowser As String = Write_Recorder("browser.sh")
        Dim frm As frmMain = Open_Main()
        Try
            Add_Claims(209903, 2)
            frm.txtSMonth.Value = #3/1/2099#
            frm.cmdSearch.PerformClick()
            intMapType = 1
            ' The map program is the recorder, so what it records is exactly the argument the
            ' program hands over.
            strMAPExeName = strBrowser
            frm.dgvData.CurrentCell = frm.dgvData.Rows(1).Cells(0)
            frm.cmdMap.PerformClick()
            ' The argument must be strGoogleMap_Par followed by the second row's address encoded
            ' by HttpUtility.UrlEncode.
            Assert.Equal(strGoogleMap_Par & System.Web.HttpUtility.UrlEncode("熊本市1-1"), Recorded_Args(strBrowser))
        Finally
            Close_Main(frm)
        End Try
    End Sub

    <Fact>
    Public Sub Manual_Is_Handed_To_The_Desktops_Opener()
        ' Naming the recorder xdg-open and putting its folder first on PATH makes Open_Document's
        ' non-Windows branch start it instead of the desktop's opener.
        Dim strOpener As String = Write_Recorder("xdg-open")
        Dim strManual As String = Get_AppPath2() & "/manual.pdf"
        Dim strPath As String = Environment.GetEnvironmentVariable("PATH")
        File.WriteAllText(strManual, "%PDF-1.4")
        Environment.SetEnvironmentVariable("PATH", strFolder & ":" & strPath)
        Dim frm As frmMain = Open_Main()
        Try
            Assert.True(frm.mnuHelpManual.Enabled)
            frm.mnuHelpManual.PerformClick()
            ' Open_Document quotes the path, and those quotes are removed when the arguments are
            ' split, so the record equals strManual.
            Assert.Equal(strManual, Recorded_Args(strOpener))
        Finally
            Close_Main(frm)
            File.Delete(strManual)
            ' PATH is restored in Finally so that later processes do not find the recorder as
            ' xdg-open.
            Environment.SetEnvironmentVariable("PATH", strPath)
        End Try
    End Sub

    <Fact>
    Public Sub Map_Settings_Are_Saved_And_Shown_Again()
        intMapType = 1 : strMAPExeName = ""
        Show_Answered(Of frmOptionMap)(Sub(f)
                                           f.rdoBing.Checked = True
                                           f.txtExeName.Text = "/usr/bin/firefox"
                                           f.cmdOK.PerformClick()
                                       End Sub)
        ' The globals are reset after the dialog, so the asserts pass only if the values come back
        ' from the INI.
        intMapType = 1 : strMAPExeName = ""
        Get_Sys_MAP_INI()
        Assert.Equal(3, intMapType)
        Assert.Equal("/usr/bin/firefox", strMAPExeName)

        Dim blnBing As Boolean
        ' The second showing checks that frmOptionMap_Load selects rdoBing from the 3 read back.
        Show_Answered(Of frmOptionMap)(Sub(f)
                                           blnBing = f.rdoBing.Checked
                                           f.cmdCancel.PerformClick()
                                       End Sub)
        Assert.True(blnBing)
    End Sub

    <Fact>
    Public Sub Version_Check_Compares_The_Page_With_This_Version()
        Dim strVersion As String = GetType(frmMain).Assembly.GetName().Version.ToString
        Dim strPage As String = Path.Combine(Path.GetTempPath(), "ORCA_HokenTensu_Search.html")
        ' A file URI points the update check at the local page.
        basAutoUpdate.strUpdateURL = New Uri(strPage).AbsoluteUri

        File.WriteAllText(strPage, "<p>最新版 Ver-99.0.0.0 は公開中です。</p>", Encoding.GetEncoding(932))
        Assert.True(Check_Update())
        Assert.Equal("Ver-99.0.0.0", basAutoUpdate.strUpdate_Version)

        File.WriteAllText(strPage, "<p>最新版 Ver-" & strVersion & " は公開中です。</p>", Encoding.GetEncoding(932))
        Assert.False(Check_Update())

        Dim strShown As String = ""
        Show_Answered(Of frmAbout2)(Sub(f)
                                        strShown = f.lblVersion.Text
                                        f.cmdOK.PerformClick()
                                    End Sub)
        Assert.Contains(strVersion, strShown)
    End Sub

    <Fact>
    Public Sub Update_Takes_Only_The_File_Whose_SHA256_The_Page_Gives()
        ' The update overwrites the running program's own exe, so its bytes are kept to be
        ' restored in Finally.
        Dim strExe As String = Get_AppPath2() & "/" & Get_AppExeName2() & ".exe"
        Dim bytHost As Byte() = File.ReadAllBytes(strExe)
        Dim strPage As String = Path.Combine(strFolder, "ORCA_HokenTensu_Search.html")
        Directory.CreateDirectory(strFolder)
        ' The SHA-256 of the ASCII text "update".
        File.WriteAllText(strPage, "<p>最新版 Ver-99.0.0.0 は公開中です。 SHA256: 2937013f2181810606b2a799b05bda2849f3e369a20982a4138f0e0a55984ce4</p>", Encoding.GetEncoding(932))
        basAutoUpdate.strUpdateURL = New Uri(strPage).AbsoluteUri
        Dim strCaption As String = ""
        Try
            Assert.True(Check_Update())
            ' The test puts the update beside the page, under the page's name with .exe, and these
            ' contents do not match the SHA256 given on the page.
            File.WriteAllText(Path.ChangeExtension(strPage, ".exe"), "tampered")
            Answer(Of Form)(Sub(box)
                                strCaption = box.Text
                                box.Close()
                            End Sub, "MessageBoxForm")
            Assert.Equal(1, Download_Update_File())
            Assert.Equal("エラー発生", strCaption)
            ' A refused download must leave the exe unchanged byte for byte.
            Assert.True(File.ReadAllBytes(strExe).SequenceEqual(bytHost))

            File.WriteAllText(Path.ChangeExtension(strPage, ".exe"), "update")
            ' Contents that match the SHA256 are accepted, and the exe then holds them.
            Assert.Equal(0, Download_Update_File())
            Assert.Equal("update", File.ReadAllText(strExe))
        Finally
            ' The exe is written back only if it changed; File.Delete raises no error when no .old
            ' copy is there.
            If Not File.ReadAllBytes(strExe).SequenceEqual(bytHost) Then File.WriteAllBytes(strExe, bytHost)
            File.Delete(Path.ChangeExtension(strExe, ".old"))
        End Try
    End Sub
End Class
