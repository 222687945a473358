' Main search form that lets the user pick a target month and optional filters, builds a SELECT
' over the billing and patient tables from those choices, and fills a 14-column grid with one row
' per claim plus a trailing total row. Load runs first: it shows the password dialog, reads
' settings, lays out the grid columns through Set_Grid, and opens the shared Npgsql connection.
' Search then hands the SQL to Set_Data, which reads the shared NpgsqlDataRdr after
' Execute_QueryNpgSQL runs. The map, CSV and print buttons all work from the grid's fixed column
' positions: column 10 holds the points and column 12 the address.
Imports System.IO
Imports Npgsql

Public Class frmMain

    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click

        Me.Close()

    End Sub


    ''' <summary>
    ''' Sends the address in column 12 of the current row to Show_MAP. That cell holds home_adrs and
    ''' home_banti joined together by Set_Data. The total row leaves column 12 unset, so selecting
    ''' it, or having no current row (Y = -1), exits without opening a map.
    ''' </summary>
    Private Sub cmdMap_Click(sender As Object, e As EventArgs) Handles cmdMap.Click

        Dim intRtn As Integer
        Dim iGyou As Integer
        Dim strAddress As String

        '現在の行を取得する
        iGyou = Me.dgvData.CurrentCellAddress.Y
        '行が取得できた場合、郵便番号と住所を取得する
        If iGyou < 0 OrElse Me.dgvData.Rows(iGyou).Cells(12).Value Is Nothing Then
            Exit Sub
        End If
        strAddress = Me.dgvData.Rows(iGyou).Cells(12).Value.ToString.Trim

        '地図閲覧
        intRtn = Show_MAP(strAddress)

    End Sub

    ''' <summary>
    ''' Saves the grid as CSV under a default name made of the search title, today's date as
    ''' yyyyMMdd and ".csv", starting in the application folder. It does nothing when the grid is
    ''' empty or the user cancels the dialog, which gives an empty file name.
    ''' </summary>
    Private Sub cmdOut_Click(sender As Object, e As EventArgs) Handles cmdOut.Click

        Dim intRtn As Integer
        Dim strFilter As String = "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"
        Dim strFileName As String

        'データ件数が０件時
        If Me.dgvData.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Drops digit grouping on the points column for the export, so 12345 goes out as 12345
        ' instead of 12,345. The grid format is restored after the save whether it succeeded or
        ' failed.
        Me.dgvData.Columns(10).DefaultCellStyle.Format = "###0"

        '保存ファイル名を取得する
        strFileName = Save_FileName(("保険点数検索" & System.DateTime.Today.ToString("yyyyMMdd") & ".csv"), Get_AppPath2, strFilter, "保存するファイル名")
        If strFileName.Length > 0 Then
            'CSVファイルに出力
            intRtn = DGV2CSV(Me.dgvData, strFileName)
            If intRtn = 0 Then
                MessageBox.Show(strFileName & "で保存しました。", "CSV出力", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("エラーが発生しました。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

        Me.dgvData.Columns(10).DefaultCellStyle.Format = "#,##0"

    End Sub

    ''' <summary>
    ''' Sends the grid to the Excel report template. A cleared Preview check passes 1 for
    ''' intPreview; when checked, 0 is passed. The points column gets the same ungrouped format
    ''' switch used by the CSV export.
    ''' </summary>
    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click

        Dim intRtn As Integer
        Dim intPreview As Integer = 0
        Dim strKome() As String

        If Me.dgvData.Rows.Count = 0 Then
            'エラーメッセージ
            MessageBox.Show("検索を行って実行して下さい。", "保険点数検索発行不可", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        strPrinterName2 = strDefaultPrinter
        'プレビュー有か無し時
        If chkPreview.Checked = False Then
            intPreview = 1
        End If

        Me.dgvData.Columns(10).DefaultCellStyle.Format = "###0"

        'Excelに出力（エクセルファイル.xls:1,シート名:41,ヘッダー見出し:なし,フッダー日付なし
        intRtn = DGV2EXCEL4(Me.XlsReportCtrl1, Me.dgvData, Get_AppPath2() & "\保険点数検索2.xls", "保険点数検索", 1, 41, strKome, 0, "", strKome, 0, intPreview, ",11,")

        Me.dgvData.Columns(10).DefaultCellStyle.Format = "#,##0"

    End Sub

    ''' <summary>
    ''' Builds the query in parts: strSQL3 holds the column list, strSQL2 the join on ptid, strSQL4
    ''' the WHERE filters and strSQL5 the ORDER BY. Nothing runs unless both the month and the sort
    ''' order have text. Each optional filter is appended with AND only when its control has a
    ''' recognised value.
    ''' </summary>
    Private Sub cmdSearch_Click(sender As Object, e As EventArgs) Handles cmdSearch.Click

        Dim intRTN As Integer
        Dim strSQL1 As String
        Dim strSQL2 As String
        Dim strSQL3 As String = ""
        Dim strSQL4 As String = ""
        Dim strSQL5 As String = ""

        'バラメータエラー時
        If Me.txtSMonth.Text.Length = 0 Then
            Exit Sub
        End If

        If Me.cmbOrder.Text.Length = 0 Then
            Exit Sub
        Else
            strSQL3 = "SELECT tbl_seikyu_main.*,kananame,name,sex,birthday,home_post,home_adrs,home_banti,home_tel1"
            strSQL2 = " FROM tbl_seikyu_main INNER JOIN tbl_ptinf ON tbl_seikyu_main.ptid=tbl_ptinf.ptid"

            ' Removes the slashes so the month text is compared against sryym as a plain run of
            ' digits, inserted without quotes.
            strSQL1 = Me.txtSMonth.Text.Replace("/", "")
            strSQL4 = " WHERE sryym=" & strSQL1
            '入院外来区分
            If Me.cmbSGainyu.Text.Length > 0 Then
                If Me.cmbSGainyu.Text = "外来のみ" Then
                    strSQL4 = strSQL4 & " AND nyugaikbn='2'"
                ElseIf Me.cmbSGainyu.Text = "入院のみ" Then
                    strSQL4 = strSQL4 & " AND nyugaikbn='1'"
                End If
            End If
            If Me.cmbSSyubetu.Text.Length > 0 Then
                If Me.cmbSSyubetu.Text = "社保" Then
                    strSQL4 = strSQL4 & " AND teisyutusaki=1"
                ElseIf Me.cmbSSyubetu.Text = "国保" Then
                    strSQL4 = strSQL4 & " AND teisyutusaki=2"
                ElseIf Me.cmbSSyubetu.Text = "労災" Then
                    strSQL4 = strSQL4 & " AND teisyutusaki=3"
                ElseIf Me.cmbSSyubetu.Text = "自賠責" Then
                    strSQL4 = strSQL4 & " AND teisyutusaki=4"
                ElseIf Me.cmbSSyubetu.Text = "公害" Then
                    strSQL4 = strSQL4 & " AND teisyutusaki=5"
                ElseIf Me.cmbSSyubetu.Text = "広域連合" Then
                    strSQL4 = strSQL4 & " AND teisyutusaki=6"
                End If
            End If
            ' A range filter is added only when both bounds are present and numeric. For example,
            ' 100 and 500 give "AND totalten Between 100 and 500". If either bound is blank or
            ' non-numeric, that filter is silently skipped.
            If Me.txtSHoken1.Text.Length > 0 AndAlso Me.txtSHoken2.Text.Length > 0 Then
                If IsNumeric(Me.txtSHoken1.Text) = True AndAlso IsNumeric(Me.txtSHoken2.Text) = True Then
                    strSQL4 = strSQL4 & " AND totalten Between " & Me.txtSHoken1.Text & " and " & Me.txtSHoken2.Text
                End If
            End If
            If Me.txtSNissu1.Text.Length > 0 AndAlso Me.txtSNissu2.Text.Length > 0 Then
                If IsNumeric(Me.txtSNissu1.Text) = True AndAlso IsNumeric(Me.txtSNissu2.Text) = True Then
                    strSQL4 = strSQL4 & " AND jnissu Between " & Me.txtSNissu1.Text & " and " & Me.txtSNissu2.Text
                End If
            End If

            ' Every sort choice puts nyugaikbn first, so 入院 ('1') rows come before 外来 ('2') rows.
            ' If the combo text matches none of these strings, strSQL5 stays empty and the query
            ' has no ORDER BY.
            If Me.cmbOrder.Text = "外来入院＞保険点数 降順＞患者番号" Then
                strSQL5 = " ORDER BY nyugaikbn,totalten DESC,ptnum"
            ElseIf Me.cmbOrder.Text = "外来入院＞保険点数 降順＞カナ氏名" Then
                strSQL5 = " ORDER BY nyugaikbn,totalten DESC,kananame"
            ElseIf Me.cmbOrder.Text = "外来入院＞保険点数 降順＞患者番号(デジット)" Then
                ' The "デジット" orders sort on the last two characters of ptnum before the full
                ' number. For ptnum "12345", LENGTH is 5, the start is 5-2+1 = 4, and the key is
                ' "45".
                strSQL5 = " ORDER BY nyugaikbn,totalten DESC,SUBSTR(ptnum,LENGTH(ptnum)-2+1,LENGTH(ptnum)),ptnum"
            ElseIf Me.cmbOrder.Text = "外来入院＞保険点数 昇順＞患者番号" Then
                strSQL5 = " ORDER BY nyugaikbn,totalten,ptnum"
            ElseIf Me.cmbOrder.Text = "外来入院＞保険点数 昇順＞カナ氏名" Then
                strSQL5 = " ORDER BY nyugaikbn,totalten,kananame"
            ElseIf Me.cmbOrder.Text = "外来入院＞保険点数 昇順＞患者番号(デジット)" Then
                strSQL5 = " ORDER BY nyugaikbn,totalten,SUBSTR(ptnum,LENGTH(ptnum)-2+1,LENGTH(ptnum)),ptnum"
            ElseIf Me.cmbOrder.Text = "外来入院＞患者番号" Then
                strSQL5 = " ORDER BY nyugaikbn,ptnum"
            ElseIf Me.cmbOrder.Text = "外来入院＞カナ氏名" Then
                strSQL5 = " ORDER BY nyugaikbn,kananame"
            ElseIf Me.cmbOrder.Text = "外来入院＞患者番号(デジット)" Then
                strSQL5 = " ORDER BY nyugaikbn,SUBSTR(ptnum,LENGTH(ptnum)-2+1,LENGTH(ptnum)),ptnum"
            End If

            'SQL生成
            intRTN = Set_Data(strSQL3 & strSQL2 & strSQL4 & strSQL5)
        End If

    End Sub

    ''' <summary>
    ''' Startup sequence: the password dialog, then the command-line check, then the licence-state
    ''' check, then settings and grid setup, then the database connection. Any exception skips the
    ''' remaining steps and goes to the Catch below.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim intRtn As Integer
        Dim frmKani As frmKaniPass
        Dim strComma As String

        Try
            intFreeDay = 10

            '商品IDを設定します
            strProductID1 = "U"
            strProductID2 = "Z"
            '合言葉の方式を設定します
            intPassHoushiki = 1
            '簡易パスワードを行わない時、下記で表示するURLを空けないようにする
            '会員様専用URLを設定します
            strMemberHP = "http://www.vendor.example/pass/member_orca_hokentensu_search.htm"
            '簡易パスワードを有り時
            frmKani = New frmKaniPass
            frmKani.ShowInTaskbar = False       'タスクバーに表示
            frmKani.ShowDialog(Me)        '子フォームを表示
            frmKani.Dispose()

            'コマンドライン
            strComma = Get_CommandLine()
            ' When the command line contains the token Debug55, both intUserComplet and
            ' intDebugMode are set to 1. The token is then removed, and only the remaining text is
            ' kept in strStartUpCommand.
            If strComma.Length > 0 AndAlso strComma.IndexOf("Debug55") >= 0 Then
                intUserComplet = 1
                intDebugMode = 1
                'コマンドライン引数を削除
                strComma = strComma.Replace("Debug55", "").Trim
            End If
            strStartUpCommand = strComma

            'パスワード入力無し（簡易パスワードが有る時とフォームでパスワード入力が有り時）
            If intUserComplet = -1 Then
                End
            End If

            '初回起動時、試用期間   (パスワードあり)初回起動時、試用期間
            If intUserComplet = 0 Then
                Me.Text = Me.Text & " - 試用中"
            End If

            'Rev.1.40 Sys取得
            intRtn = Get_Sys()

            'MAP設定データの取得
            If blnMAPSettingIni = True Then
                intRtn = Get_Sys_MAP_INI()
            Else
                intRtn = Get_Sys_MAP()
            End If

            'データグリッド明細タイトル初期設定
            intRtn = Set_Grid()

            'ORCA_DB連携設定データの取得
            intRtn = Get_Sys_ORCA2()

            ' The manual menu item is enabled only when manual.pdf exists in the application
            ' folder.
            Me.mnuHelpManual.Enabled = File.Exists(Get_AppPath2() & "\manual.pdf")

            '対象年月初期値
            Me.txtSMonth.Value = System.DateTime.Today
            Me.txtSMonth.Value = Nothing

            'ORCAのIPチェック
            If strORCAIPAddress.Length = 0 Then
                MessageBox.Show("ORCAの接続設定を行って下さい。", "初回起動", MessageBoxButtons.OK, MessageBoxIcon.Information)
                frmORCASetting2_2.ShowDialog(Me)
            End If

            'NpgConne設定
            strNpgsqlConnection = Create_Connection_Npgsql2()
            'ORCAデータベース接続開始
            'コンストラクタ
            NpgsqlConn = New NpgsqlConnection(strNpgsqlConnection)
            NpgsqlCmd = New NpgsqlCommand
            NpgsqlConn.Open()

            Me.txtSMonth.Value = System.DateTime.Today

        Catch ex As System.Exception
            'ORCAに接続できません
            If ex.Message.IndexOf("接続の確立に失敗") >= 0 Then
                MessageBox.Show("ORCAに接続できません。", "ORCA接続エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                NpgsqlConnOpen = False
            Else
                MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End Try

    End Sub

    Private Sub mnuFileEnd_Click(sender As Object, e As EventArgs) Handles mnuFileEnd.Click

        Me.Close()

    End Sub

    Private Sub mnuHelpAbout_Click(sender As Object, e As EventArgs) Handles mnuHelpAbout.Click

        Dim frmAbout As frmAbout2

        frmAbout = New frmAbout2
        frmAbout.ShowInTaskbar = False       'タスクバーに表示
        frmAbout.ShowDialog(Me)        '子フォームを表示
        frmAbout.Dispose()

    End Sub

    Private Sub mnuHelpManual_Click(sender As Object, e As EventArgs) Handles mnuHelpManual.Click

        'pdfファイルを開く
        Open_Document(Get_AppPath2() & "\manual.pdf")

    End Sub

    ''' <summary>
    ''' Stores the update page address in the shared strUpdateURL before calling Auto_Update, which
    ''' is called with no arguments.
    ''' </summary>
    Private Sub mnuHelpVerUp_Click(sender As Object, e As EventArgs) Handles mnuHelpVerup.Click

        Dim intRtn As Integer = 0

        '自動アップデートの確認URLを設定します

        'URLは実在するファイルを設定して下さい
        Dim strWWWURL As String = "http://www.vendor.example/update/ORCA_HokenTensu_Search.html"

        strUpdateURL = strWWWURL
        '自動アップデート
        intRtn = Auto_Update()

    End Sub

    Private Sub mnuToolMap_Click(sender As Object, e As EventArgs) Handles mnuToolMap.Click

        Dim frmSet As frmOptionMap
        frmSet = New frmOptionMap
        frmSet.ShowInTaskbar = False       'タスクバーに表示
        frmSet.ShowDialog(Me)        '子フォームを表示
        frmSet.Dispose()

    End Sub

    Private Sub mnuToolOption_Click(sender As Object, e As EventArgs) Handles mnuToolOption.Click

        Dim frmSet As frmOption
        frmSet = New frmOption
        frmSet.ShowInTaskbar = False       'タスクバーに表示
        frmSet.ShowDialog(Me)        '子フォームを表示
        frmSet.Dispose()

    End Sub

    Private Sub mnuToolORCA_Click(sender As Object, e As EventArgs) Handles mnuToolORCA.Click

        Dim frmSet As frmORCASetting2_2
        frmSet = New frmORCASetting2_2
        frmSet.ShowInTaskbar = False       'タスクバーに表示
        frmSet.ShowDialog(Me)        '子フォームを表示
        frmSet.Dispose()

    End Sub

    'データーを表示
    Private Function Set_Data(ByVal strWWSQL As String) As Integer

        Dim intRtn As Integer = 0
        Dim iGyo As Integer = 0
        Dim intCount As Integer = 0
        Dim i As Integer = 0
        Dim intSum1 As Integer = 0
        Dim strWork As String
        Dim dcmlTotalten As Decimal = 0

        Try
            'マウスポインタをビジー状態にする
            Cursor.Current = Cursors.WaitCursor

            '"検索結果一覧表"クリア処理
            With Me.dgvData
                .Visible = False
                '明細部クリア
                If .Rows.Count > 0 Then
                    ' The upper bound Rows.Count is read once when the loop starts, and
                    ' RemoveAt(0) always takes the first row. Three rows therefore mean three
                    ' removals, and the grid ends up empty.
                    For i = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                '一覧表表示
                .Visible = True
            End With

            ' SQL文の実行
            intRtn = Execute_QueryNpgSQL(strWWSQL, 1)

            ' Rows are added only when the reader exists and has data. With no data, the grid
            ' stays empty, no total row is added, and the result label shows 0件.
            If Not NpgsqlDataRdr Is Nothing AndAlso NpgsqlDataRdr.HasRows Then
                iGyo = -1
                intCount = 0

                With Me.dgvData
                    .Visible = False

                    Do While NpgsqlDataRdr.Read

                        iGyo = iGyo + 1
                        '明細部空行作成
                        .Rows.Add()

                        If NpgsqlDataRdr("nyugaikbn").ToString.Trim = "1" Then
                            .Rows(iGyo).Cells(0).Value = "入院"
                        ElseIf NpgsqlDataRdr("nyugaikbn").ToString.Trim = "2" Then
                            .Rows(iGyo).Cells(0).Value = "外来"
                        End If
                        ' With strTokumeiMode "0", ptnum and name are shown as read. Any other
                        ' mode passes them through Convert_Tokumei, with 3 and "X" for the number
                        ' and 1 and "〇" for the name.
                        If strTokumeiMode = "0" Then
                            .Rows(iGyo).Cells(1).Value = NpgsqlDataRdr("ptnum").ToString.Trim
                            .Rows(iGyo).Cells(2).Value = NpgsqlDataRdr("name").ToString.Trim
                        Else
                            .Rows(iGyo).Cells(1).Value = Convert_Tokumei(NpgsqlDataRdr("ptnum").ToString.Trim, 3, "X")
                            .Rows(iGyo).Cells(2).Value = Convert_Tokumei(NpgsqlDataRdr("name").ToString.Trim, 1, "〇")
                        End If
                        ' Any sex value other than "2", including an empty one, is shown as 男.
                        strWork = "男"
                        If NpgsqlDataRdr("sex").ToString = "2" Then
                            strWork = "女"
                        End If
                        .Rows(iGyo).Cells(3).Value = strWork

                        ' The teisyutusaki codes 1 to 6 use the same labels as the 種別 filter in
                        ' cmdSearch, and an unknown code leaves the cell blank.
                        strWork = ""
                        If NpgsqlDataRdr("teisyutusaki").ToString = "1" Then
                            strWork = "社保"
                        ElseIf NpgsqlDataRdr("teisyutusaki").ToString = "2" Then
                            strWork = "国保"
                        ElseIf NpgsqlDataRdr("teisyutusaki").ToString = "3" Then
                            strWork = "労災"
                        ElseIf NpgsqlDataRdr("teisyutusaki").ToString = "4" Then
                            strWork = "自賠責"
                        ElseIf NpgsqlDataRdr("teisyutusaki").ToString = "5" Then
                            strWork = "公害"
                        ElseIf NpgsqlDataRdr("teisyutusaki").ToString = "6" Then
                            strWork = "広域連合"
                        End If
                        .Rows(iGyo).Cells(4).Value = strWork
                        .Rows(iGyo).Cells(5).Value = NpgsqlDataRdr("hknjanum").ToString.Trim
                        strWork = ""
                        If NpgsqlDataRdr("honkzkkbn").ToString.Trim = "1" Then
                            strWork = "本人"
                        ElseIf NpgsqlDataRdr("honkzkkbn").ToString.Trim = "2" Then
                            strWork = "家族"
                        End If
                        .Rows(iGyo).Cells(6).Value = strWork
                        .Rows(iGyo).Cells(7).Value = NpgsqlDataRdr("kohnum1").ToString.Trim
                        .Rows(iGyo).Cells(8).Value = NpgsqlDataRdr("kohnum2").ToString.Trim
                        .Rows(iGyo).Cells(9).Value = NpgsqlDataRdr("jnissu").ToString.Trim

                        ' Points are kept as Decimal in the cell, so the column's #,##0 or ###0
                        ' format applies to them. The same value is added to intSum1 for the total
                        ' row.
                        dcmlTotalten = CDec(NpgsqlDataRdr("totalten"))
                        .Rows(iGyo).Cells(10).Value = dcmlTotalten

                        .Rows(iGyo).Cells(11).Value = NpgsqlDataRdr("home_post").ToString.Trim
                        ' The address and the street number are joined with no separator. This
                        ' joined text is what cmdMap passes to the map.
                        .Rows(iGyo).Cells(12).Value = NpgsqlDataRdr("home_adrs").ToString.Trim & NpgsqlDataRdr("home_banti").ToString.Trim
                        .Rows(iGyo).Cells(13).Value = NpgsqlDataRdr("home_tel1").ToString.Trim

                        intSum1 = intSum1 + dcmlTotalten

                        intCount = intCount + 1

                        '動作中にメッセージを処理（動作中に明細が表示させる)
                        Application.DoEvents()
                    Loop

                    '空行作成
                    .Rows.Add()
                    iGyo = iGyo + 1
                    .Rows(iGyo).Cells(0).Value = ""
                    .Rows(iGyo).Cells(1).Value = ""
                    .Rows(iGyo).Cells(2).Value = "　＜＜合計＞＞　"
                    .Rows(iGyo).Cells(3).Value = ""
                    .Rows(iGyo).Cells(4).Value = "  " & intCount.ToString & "件"
                    .Rows(iGyo).Cells(5).Value = ""
                    .Rows(iGyo).Cells(6).Value = ""
                    .Rows(iGyo).Cells(7).Value = ""
                    .Rows(iGyo).Cells(8).Value = ""
                    .Rows(iGyo).Cells(9).Value = ""
                    .Rows(iGyo).Cells(10).Value = intSum1
                    .Visible = True
                End With

                NpgsqlDataRdr.Close()
            End If

            GroupBox2.Text = "結果" & "  " & intCount.ToString & "件"

            intRtn = 0

        Catch ex As System.Exception
            ' On error the grid is made visible again, since the loop may have hidden it partway
            ' through.
            Me.dgvData.Visible = True
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        'マウスポインタを元に戻す
        Cursor.Current = Cursors.Default

        Return intRtn

    End Function

    '結果一覧データグリッド明細表示（タイトル事前設定）
    Private Function Set_Grid() As Integer

        Dim intRtn As Integer = 0

        'マウスポインタをビジー状態にする
        Cursor.Current = Cursors.WaitCursor

        Try
            '結果一覧表
            With Me.dgvData
                .Visible = False
                '行ヘッダーの幅を調節
                .RowHeadersWidth = 24
                '行ヘッダーの文字位置を中央に設定
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                '項目タイトル表示
                '列0
                .Columns.Add("column1", "外入")
                .Columns(0).HeaderText = "外入"
                .Columns(0).Width = 45
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                '列1
                .Columns.Add("column2", "患者番号")
                .Columns(1).HeaderText = "患者番号"
                .Columns(1).Width = 75
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '列2
                .Columns.Add("column3", "氏名")
                .Columns(2).HeaderText = "氏名"
                .Columns(2).Width = 110
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '列3
                .Columns.Add("column4", "性別")
                .Columns(3).HeaderText = "性"
                .Columns(3).Width = 30
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                '列4
                .Columns.Add("column5", "保険区分")
                .Columns(4).HeaderText = "保険区分"
                .Columns(4).Width = 85
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '列5
                .Columns.Add("column6", "保険番号")
                .Columns(5).HeaderText = "保険番号"
                .Columns(5).Width = 80
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column7", "本家")
                .Columns(6).HeaderText = "本家"
                .Columns(6).Width = 45
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns.Add("column8", "公費1")
                .Columns(7).HeaderText = "公費1"
                .Columns(7).Width = 80
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column9", "公費2")
                .Columns(8).HeaderText = "公費2"
                .Columns(8).Width = 80
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column10", "実日数")
                .Columns(9).HeaderText = "実日"
                .Columns(9).Width = 60
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns.Add("column11", "保険点数")
                .Columns(10).HeaderText = "保険点数"
                .Columns(10).Width = 90
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns.Add("column12", "郵便番号")
                .Columns(11).HeaderText = "〒"
                .Columns(11).Width = 70
                .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column13", "住所")
                .Columns(12).HeaderText = "住所"
                .Columns(12).Width = 180
                .Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column14", "電話番号")
                .Columns(13).HeaderText = "電話番号"
                .Columns(13).Width = 90
                .Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                '列２を固定し、列１はスクロールしないようにする
                .Columns(2).Frozen = True
                '列２の右側に境界線を表示する
                .Columns(2).DividerWidth = 1

                ' #,##0 is the grid's normal points format, for example 12,345. The CSV and print
                ' handlers switch it to ###0 only for the duration of their output.
                Me.dgvData.Columns(10).DefaultCellStyle.Format = "#,##0"
            End With

            'ソート機能。
            For Each column As DataGridViewColumn In dgvData.Columns
                ' Header clicks cannot reorder the rows, so the order set by the query's ORDER BY
                ' and the position of the total row are kept.
                column.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            '一覧表選択時、行単位で行う
            Me.dgvData.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            '一覧表表示
            Me.dgvData.Visible = True

            intRtn = 0

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            intRtn = -1
        End Try

        Return intRtn

    End Function

End Class
