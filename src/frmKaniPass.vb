''' <summary>
''' The trial gate, shown before the main window: the trial days left, the members' page where the
''' passphrase is found, and 認証 / 試用 / 終了. It leaves its answer in intUserComplet.
''' </summary>
Public Class frmKaniPass
    Private intDaysLeft As Integer

    Private Sub frmKaniPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        intUserComplet = -1
        intDaysLeft = Get_TrialDaysLeft()
        If intDaysLeft > 0 Then
            lblDays.Text = "試用期間の残り日数は " & intDaysLeft.ToString & " 日です。"
        Else
            lblDays.Text = "試用期間は終了しました。"
        End If
        lblMemberHP.Text = strMemberHP
    End Sub

    Private Sub cmdPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPass.Click
        If txtPass.Text.Length = 0 Then
            lblMessage.Text = "合言葉を入力して下さい。"
        ElseIf Check_PassPhrase(strProductID1, strProductID2, intPassHoushiki, txtPass.Text) Then
            intUserComplet = 1
            Me.Close()
        Else
            lblMessage.Text = "合言葉が確認できませんでした。"
        End If
    End Sub

    Private Sub cmdTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTrial.Click
        If intDaysLeft > 0 Then
            intUserComplet = 0
            Me.Close()
        Else
            lblMessage.Text = "試用期間は終了しました。合言葉を入力して下さい。"
        End If
    End Sub

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        intUserComplet = -1
        Me.Close()
    End Sub
End Class
