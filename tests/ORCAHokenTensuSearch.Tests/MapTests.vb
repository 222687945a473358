Imports System.Text

Public Class MapTests
    Private ReadOnly strFolder As String = Path.Combine(Path.GetTempPath(), "ORCAHokenTensuSearch.Tests")

    <Fact>
    Public Sub Map_Starts_The_Program_With_The_Rows_Address()
        Directory.CreateDirectory(strFolder)
        Dim strArgs As String = Path.Combine(strFolder, "args.txt")
        Dim strBrowser As String = Path.Combine(strFolder, "browser.sh")
        File.Delete(strArgs)
        File.WriteAllText(strBrowser, "#!/bin/sh" & vbLf & "printf '%s' ""$*"" > '" & strArgs & "'" & vbLf)
        Process.Start("chmod", "+x " & strBrowser).WaitForExit()
        Dim frm As frmMain = Open_Main()
        Try
            Add_Claims(209903, 2)
            frm.txtSMonth.Value = #3/1/2099#
            frm.cmdSearch.PerformClick()
            intMapType = 1
            strMAPExeName = strBrowser
            frm.dgvData.CurrentCell = frm.dgvData.Rows(1).Cells(0)
            frm.cmdMap.PerformClick()
            For i As Integer = 1 To 50
                If File.Exists(strArgs) AndAlso New FileInfo(strArgs).Length > 0 Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Equal(strGooglMap_Par & System.Web.HttpUtility.UrlEncode("熊本市1-1"), File.ReadAllText(strArgs))
        Finally
            Close_Main(frm)
        End Try
    End Sub

    <Fact>
    Public Sub Manual_Is_Handed_To_The_Desktops_Opener()
        Directory.CreateDirectory(strFolder)
        Dim strArgs As String = Path.Combine(strFolder, "opener.txt")
        Dim strOpener As String = Path.Combine(strFolder, "xdg-open")
        Dim strManual As String = Get_AppPath2() & "/manual.pdf"
        Dim strPath As String = Environment.GetEnvironmentVariable("PATH")
        File.Delete(strArgs)
        File.WriteAllText(strOpener, "#!/bin/sh" & vbLf & "printf '%s' ""$*"" > '" & strArgs & "'" & vbLf)
        Process.Start("chmod", "+x " & strOpener).WaitForExit()
        File.WriteAllText(strManual, "%PDF-1.4")
        Environment.SetEnvironmentVariable("PATH", strFolder & ":" & strPath)
        Dim frm As frmMain = Open_Main()
        Try
            Assert.True(frm.mnuHelpManual.Enabled)
            frm.mnuHelpManual.PerformClick()
            For i As Integer = 1 To 50
                If File.Exists(strArgs) AndAlso New FileInfo(strArgs).Length > 0 Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Equal(strManual, File.ReadAllText(strArgs))
        Finally
            Close_Main(frm)
            File.Delete(strManual)
            Environment.SetEnvironmentVariable("PATH", strPath)
        End Try
    End Sub

    <Fact>
    Public Sub Map_Settings_Are_Saved_And_Shown_Again()
        intMapType = 1 : strMAPExeName = ""
        Answer(Of frmOptionMap)(Sub(f)
                                    f.rdoBing.Checked = True
                                    f.txtExeName.Text = "/usr/bin/firefox"
                                    f.cmdOK.PerformClick()
                                End Sub)
        Using frm As New frmOptionMap
            frm.ShowDialog()
        End Using
        intMapType = 1 : strMAPExeName = ""
        Get_Sys_MAP_INI()
        Assert.Equal(3, intMapType)
        Assert.Equal("/usr/bin/firefox", strMAPExeName)

        Dim blnBing As Boolean
        Answer(Of frmOptionMap)(Sub(f)
                                    blnBing = f.rdoBing.Checked
                                    f.cmdCancel.PerformClick()
                                End Sub)
        Using frm As New frmOptionMap
            frm.ShowDialog()
        End Using
        Assert.True(blnBing)
    End Sub

    <Fact>
    Public Sub Version_Check_Compares_The_Page_With_This_Version()
        Dim strVersion As String = GetType(frmMain).Assembly.GetName().Version.ToString
        Dim strPage As String = Path.Combine(Path.GetTempPath(), "ORCA_HokenTensu_Search.html")
        basAutoUpdate.strUpdateURL = New Uri(strPage).AbsoluteUri

        File.WriteAllText(strPage, "<p>最新版 Ver-99.0.0.0 は公開中です。</p>", Encoding.GetEncoding(932))
        Assert.True(Check_Update())
        Assert.Equal("Ver-99.0.0.0", basAutoUpdate.strUpdate_Version)

        File.WriteAllText(strPage, "<p>最新版 Ver-" & strVersion & " は公開中です。</p>", Encoding.GetEncoding(932))
        Assert.False(Check_Update())

        Dim strShown As String = ""
        Answer(Of frmAbout2)(Sub(f)
                                 strShown = f.lblVersion.Text
                                 f.cmdOK.PerformClick()
                             End Sub)
        Using frm As New frmAbout2
            frm.ShowDialog()
        End Using
        Assert.Contains(strVersion, strShown)
    End Sub
End Class
