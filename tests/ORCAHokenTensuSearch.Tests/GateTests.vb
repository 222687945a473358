Imports System.Globalization

Public Class GateTests

    Private Function Run_Gate(ByVal action As Action(Of frmKaniPass)) As frmKaniPass
        ' Every gate gets a 10-day trial, so a FirstDay of today leaves 10 days, and one 10 days
        ' back leaves 10 - 10 = 0, which counts as over.
        intFreeDay = 10
        Dim gate As New frmKaniPass
        Answer(action)
        gate.ShowDialog()
        Return gate
    End Function

    <Fact>
    Public Sub First_Start_Writes_The_Day_And_Trial_Opens()
        ' With no INI, Get_TrialDaysLeft treats this as the first start: it writes today as
        ' FirstDay and returns the full 10 days.
        File.Delete(Get_INIPath())
        Dim strDays As String = ""
        Run_Gate(Sub(g)
                     strDays = g.lblDays.Text
                     g.cmdTrial.PerformClick()
                 End Sub)
        Assert.Contains("10", strDays)
        Assert.Equal(0, intUserComplet)
        Dim strBuf As New System.Text.StringBuilder(256)
        GetPrivateProfileString("KaniPass", "FirstDay", "", strBuf, 256, Get_INIPath())
        Assert.Equal(Date.Today.ToString("yyyy/MM/dd", CultureInfo.InvariantCulture), strBuf.ToString)
    End Sub

    <Fact>
    Public Sub Trial_Over_And_Refused_Passphrase_Keep_The_Gate_Shut()
        ' Ten days back leaves 0 days, so 試用 only shows the over message and does not close the
        ' gate.
        WritePrivateProfileString("KaniPass", "FirstDay", Date.Today.AddDays(-10).ToString("yyyy/MM/dd", CultureInfo.InvariantCulture), Get_INIPath())
        Dim strAfterTrial As String = "", strAfterEmpty As String = "", strAfterPass As String = ""
        Dim blnOpen As Boolean
        Run_Gate(Sub(g)
                     g.cmdTrial.PerformClick()
                     strAfterTrial = g.lblMessage.Text
                     ' The first click has an empty txtPass and gets the prompt to enter one; the
                     ' second is refused because Check_PassPhrase returns False for any input.
                     g.cmdPass.PerformClick()
                     strAfterEmpty = g.lblMessage.Text
                     g.txtPass.Text = "合言葉"
                     g.cmdPass.PerformClick()
                     strAfterPass = g.lblMessage.Text
                     blnOpen = g.Visible
                     ' Only cmdEnd closes the gate here, and it leaves -1, the value that ends the
                     ' program.
                     g.cmdEnd.PerformClick()
                 End Sub)
        Assert.Contains("終了", strAfterTrial)
        Assert.Contains("入力", strAfterEmpty)
        Assert.Contains("できません", strAfterPass)
        Assert.True(blnOpen)
        Assert.Equal(-1, intUserComplet)
    End Sub
End Class
