''' <summary>The map settings: which map service (intMapType 1 Google, 2 Yahoo, 3 Bing) and the program that shows it.</summary>
Public Class frmOptionMap
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim intRet As Integer = 0

        ' Any other state, including no button checked, stores 1.
        If rdoYahoo.Checked = True Then
            intMapType = 2
        ElseIf rdoBing.Checked = True Then
            intMapType = 3
        Else
            intMapType = 1
        End If
        strMAPExeName = txtExeName.Text.Trim

        ' blnMAPSettingIni chooses where the choice is saved: Put_Sys_MAP_INI writes to the INI,
        ' which the map test reads back with Get_Sys_MAP_INI; otherwise Put_Sys_MAP is used.
        If blnMAPSettingIni = True Then
            intRet = Put_Sys_MAP_INI()
        Else
            intRet = Put_Sys_MAP()
        End If

        Me.Close()
    End Sub

    Private Sub frmOptionMap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any value but 2 or 3 selects rdoGoogle, matching cmdOK_Click, so a stored 5 is saved
        ' back as 1 after OK.
        rdoGoogle.Checked = (intMapType <> 2 AndAlso intMapType <> 3)
        rdoYahoo.Checked = (intMapType = 2)
        rdoBing.Checked = (intMapType = 3)
        txtExeName.Text = strMAPExeName
    End Sub
End Class
