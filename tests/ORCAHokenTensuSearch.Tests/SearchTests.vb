''' <summary>
''' Checks how the main window's search turns the month, filters and sort order into grid rows, with
''' a totals row closing every non-empty result. Each step keeps the filters from the step before
''' unless it clears them, so the order of the searches matters. Rows are inserted inside the
''' transaction that Open_Main opens and Close_Main ends. The closing steps check anonymous masking,
''' a blank month and a query on a closed connection.
''' </summary>
Public Class SearchTests

    <Fact>
    Public Sub Search_Fills_The_Grid_By_Month_Filters_And_Order()
        Dim frm As frmMain = Open_Main()
        Try
            ' The window title marks trial use, because Open_Main passes through the trial gate.
            Assert.Equal("保険点数検索 - 試用中", frm.Text)
            strORCAIPAddress = "" : strORCAPassword = ""
            ' Get_Sys_ORCA2 must read back what Open_Main stored with Put_Sys_ORCA2, which proves
            ' the settings round-trip.
            Get_Sys_ORCA2()
            Assert.Equal("127.0.0.1", strORCAIPAddress)
            Assert.Equal("orca", strORCAPassword)
            Execute_Sql("INSERT INTO tbl_ptinf VALUES (900101,'ヤマダ','山田太郎','1','19500101','8600001','熊本市中央区','1-1','096-1'),(900102,'アベ','阿部花子','2','19600101','8600002','熊本市北区','2-2','096-2'),(900103,'イノウエ','井上一郎','1','19700101','8600003','熊本市東区','3-3','096-3')")
            ' The last claim is for patient 900101 in 209812, so the January 2099 searches must
            ' skip it.
            Execute_Sql("INSERT INTO tbl_seikyu_main VALUES (900101,'00123',209901,'2',1,'06123456','1','','',3,12345),(900102,'00045',209901,'1',2,'67123456','2','21123456','',10,54321),(900103,'00678',209901,'2',6,'39123456','1','','',1,800),(900101,'00123',209812,'2',1,'06123456','1','','',2,500)")

            ' A month that holds nothing first: the grid stays empty and the next search still works.
            frm.txtSMonth.Value = #1/1/2098#
            frm.cmdSearch.PerformClick()
            Assert.Equal(0, frm.dgvData.Rows.Count)
            Assert.Equal("結果  0件", frm.GroupBox2.Text)

            ' The 15th still selects 209901, because only the month counts.
            frm.txtSMonth.Value = #1/15/2099#
            frm.cmbOrder.Text = "外来入院＞保険点数 降順＞患者番号"
            frm.cmdSearch.PerformClick()
            Assert.Equal({"入院|00045|阿部花子|女|国保|67123456|家族|21123456||10|54,321|8600002|熊本市北区2-2|096-2",
                          "外来|00123|山田太郎|男|社保|06123456|本人|||3|12,345|8600001|熊本市中央区1-1|096-1",
                          "外来|00678|井上一郎|男|広域連合|39123456|本人|||1|800|8600003|熊本市東区3-3|096-3",
                          "||　＜＜合計＞＞　||  3件||||||67,466|||"}, Grid_Rows(frm.dgvData))
            Assert.Equal("結果  3件", frm.GroupBox2.Text)

            frm.cmbOrder.Text = "外来入院＞カナ氏名"
            frm.cmbSGainyu.Text = "外来のみ"
            frm.cmdSearch.PerformClick()
            ' Sorted by kana, イノウエ (00678) comes before ヤマダ (00123). The empty last entry is the
            ' totals row.
            Assert.Equal({"00678", "00123", ""}, Grid_Rows(frm.dgvData).Select(Function(r) r.Split("|"c)(1)))

            frm.cmbSGainyu.Text = "入院のみ"
            frm.cmdSearch.PerformClick()
            Assert.Equal({"00045", ""}, Grid_Rows(frm.dgvData).Select(Function(r) r.Split("|"c)(1)))

            frm.cmbSGainyu.Text = ""
            frm.cmbSSyubetu.Text = "広域連合"
            frm.cmdSearch.PerformClick()
            Assert.Equal({"00678", ""}, Grid_Rows(frm.dgvData).Select(Function(r) r.Split("|"c)(1)))

            frm.cmbSSyubetu.Text = ""
            ' Both ranges are inclusive. 00123 has 12345 points and 3 days and stays; 00045 (54321
            ' points) and 00678 (1 day) fall out.
            frm.txtSHoken1.Text = "800" : frm.txtSHoken2.Text = "12345"
            frm.txtSNissu1.Text = "3" : frm.txtSNissu2.Text = "10"
            frm.cmdSearch.PerformClick()
            Assert.Equal({"00123", ""}, Grid_Rows(frm.dgvData).Select(Function(r) r.Split("|"c)(1)))

            ' The anonymous mode masks patient numbers and names.
            strTokumeiMode = "1"
            frm.cmdSearch.PerformClick()
            ' The last two digits of the number become XX, and each character of the name after
            ' the first becomes 〇.
            Assert.StartsWith("外来|001XX|山〇〇〇|", Grid_Rows(frm.dgvData)(0))

            ' A blank month searches nothing: the grid keeps what it shows.
            frm.txtSMonth.Value = Nothing
            Assert.Equal("", frm.txtSMonth.Text)
            frm.txtSHoken1.Text = ""
            frm.cmdSearch.PerformClick()
            ' Two rows remain: 00123 and its totals row from the previous search.
            Assert.Equal(2, frm.dgvData.Rows.Count)

            ' A query that fails ends in Set_Data's error message.
            Dim strCaption As String = ""
            ' Closing the connection makes the next query fail.
            NpgsqlConn.Close()
            frm.txtSMonth.Value = #1/15/2099#
            Answer(Of Form)(Sub(box)
                                strCaption = box.Text
                                box.Close()
                            End Sub, "MessageBoxForm")
            frm.cmdSearch.PerformClick()
            Assert.Equal("エラー発生", strCaption)
        Finally
            strTokumeiMode = "0"
            Close_Main(frm)
        End Try
    End Sub
End Class
