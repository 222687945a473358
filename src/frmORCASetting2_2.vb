''' <summary>The ORCA connection settings: shown from the globals, saved to them and to the INI.</summary>
Public Class frmORCASetting2_2
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim intRet As Integer = 0

        ' The globals are set first because Put_Sys_ORCA2 writes them to the INI, not the text
        ' boxes, and Create_Connection_Npgsql2 builds the next connection from the same globals.
        strORCAIPAddress = txtAddress.Text.Trim
        strORCAPort = txtPort.Text.Trim
        strORCADBName = txtDatabase.Text.Trim
        strORCAUser = txtUser.Text.Trim
        ' Only the password is left untrimmed, so leading or trailing spaces in it are kept.
        strORCAPassword = txtPassword.Text

        intRet = Put_Sys_ORCA2()

        Me.Close()
    End Sub

    Private Sub frmORCASetting2_2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtAddress.Text = strORCAIPAddress
        txtPort.Text = strORCAPort
        txtDatabase.Text = strORCADBName
        txtUser.Text = strORCAUser
        txtPassword.Text = strORCAPassword
    End Sub
End Class
