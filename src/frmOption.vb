Imports System.Windows.Forms

Public Class frmOption
    ''' <summary>
    ''' Closes without changing the shared settings.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the choices into strTokumeiMode ("1" or "0") and strDefaultPrinter, then Put_Sys
    ''' persists them; its result is not checked.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim intRet As Integer = 0

        If chkTokumei.Checked = True Then
            strTokumeiMode = "1"
        Else
            strTokumeiMode = "0"
        End If
        strDefaultPrinter = cmbPrinter.Text

        intRet = Put_Sys()

        Me.Close()
    End Sub

    Private Sub frmOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intRet As Integer = 0

        Me.Icon = frmMain.Icon
        intRet = Add_PrinterName2Comb(cmbPrinter)

        ' Only sets the check box when the mode is "1"; otherwise it is left as it is.
        If strTokumeiMode = "1" Then
            chkTokumei.Checked = True
        End If

        cmbPrinter.Text = strDefaultPrinter

    End Sub
End Class
