Imports System.Text
Imports NPOI.HSSF.UserModel

Public Class OutputTests
    Private ReadOnly strFolder As String = Path.Combine(Path.GetTempPath(), "ORCAHokenTensuSearch.Tests")

    ''' <summary>Opens the main window and searches a month of 41 claims: 41 rows and the totals row.</summary>
    Private Function Open_Searched() As frmMain
        Directory.CreateDirectory(strFolder)
        Dim frm As frmMain = Open_Main()
        Add_Claims(209902, 41)
        frm.txtSMonth.Value = #2/1/2099#
        frm.cmdSearch.PerformClick()
        Return frm
    End Function

    <Fact>
    Public Sub CSV_Out_Saves_The_Grid_In_The_File_Picked()
        Dim frm As frmMain = Open_Searched()
        Dim strFile As String = Path.Combine(strFolder, "out.csv")
        Dim strCaption As String = ""
        ' Removing any earlier file makes the later read prove that this run wrote it.
        File.Delete(strFile)
        Try
            ' Both handlers wait on Application.Idle. The dialog's handler registers the
            ' message-box handler before pressing Save, so the box that follows the save is
            ' answered too. Both are queued before cmdOut is clicked, because the click blocks
            ' until the modal forms close.
            Answer(Of Form)(Sub(dlg)
                                Answer(Of Form)(Sub(box)
                                                    strCaption = box.Text
                                                    box.Close()
                                                End Sub, "MessageBoxForm")
                                ' The file-name box is found as the combo box whose text ends in
                                ' .csv, and it is overwritten with the full target path.
                                dlg.Controls.OfType(Of ComboBox).First(Function(c) c.Text.EndsWith(".csv")).Text = strFile
                                dlg.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                            End Sub, "DialogForm")
            frm.cmdOut.PerformClick()
            Dim lines As String() = File.ReadAllLines(strFile, Encoding.GetEncoding(932))
            Assert.Equal("CSV出力", strCaption)
            ' 43 lines: one header, the 41 claim rows and the totals row.
            Assert.Equal(43, lines.Length)
            Assert.Equal("外入,患者番号,氏名,性,保険区分,保険番号,本家,公費1,公費2,実日,保険点数,〒,住所,電話番号", lines(0))
            Assert.Equal("外来,00041,氏名41,男,社保,06,本人,,,1,1041,8600001,熊本市1-41,096", lines(1))
            ' The total is 41 × 1000 + (1 + … + 41) = 41000 + 861 = 41861.
            Assert.Equal(",,　＜＜合計＞＞　,,  41件,,,,,,41861,,,", lines(42))
            Assert.Equal("#,##0", frm.dgvData.Columns(10).DefaultCellStyle.Format)
        Finally
            Close_Main(frm)
        End Try
    End Sub

    <Fact>
    Public Sub Print_Fills_A_Template_Page_For_Each_41_Rows()
        Dim frm As frmMain = Open_Searched()
        ' Preview and print workbooks are written under the test folder, named after the template
        ' plus _preview or _print.
        frm.XlsReportCtrl1.TempPath = strFolder
        ' The template lies beside the exe, here the test host.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "保険点数検索2.xls"), Get_AppPath2() & "\保険点数検索2.xls", True)
        Try
            ' With preview checked, the workbook is saved as the _preview file that is read below.
            frm.chkPreview.Checked = True
            frm.cmdPrint.PerformClick()
            Dim book As HSSFWorkbook
            Using stream As New FileStream(Path.Combine(strFolder, "保険点数検索2_preview.xls"), FileMode.Open, FileAccess.Read)
                book = New HSSFWorkbook(stream)
            End Using
            ' Page 1 holds the 41 rows on sheet rows 2 to 42. The totals row spills onto page 2,
            ' whose header repeats on row 1.
            Assert.Equal(2, book.NumberOfSheets)
            Dim page1 = book.GetSheetAt(0), page2 = book.GetSheetAt(1)
            Assert.Equal("保険点数検索", page1.GetRow(0).GetCell(0).StringCellValue)
            Assert.Equal("保険点数", page2.GetRow(1).GetCell(10).StringCellValue)
            Assert.Equal("00041", page1.GetRow(2).GetCell(1).StringCellValue)
            Assert.Equal(1041.0, page1.GetRow(2).GetCell(10).NumericCellValue)
            ' Row 42 holds the last of the 41 rows, the claim with 1001 points.
            Assert.Equal(1001.0, page1.GetRow(42).GetCell(10).NumericCellValue)
            Assert.Equal("  41件", page2.GetRow(2).GetCell(4).StringCellValue)
            Assert.Equal(41861.0, page2.GetRow(2).GetCell(10).NumericCellValue)
            ' Nothing follows the totals, so page 2 has no row 3.
            Assert.Null(page2.GetRow(3))

            frm.chkPreview.Checked = False
            frm.cmdPrint.PerformClick()
            Assert.True(File.Exists(Path.Combine(strFolder, "保険点数検索2_print.xls")))

            ' With an empty grid printing is refused.
            Dim strCaption As String = ""
            frm.txtSMonth.Value = #1/1/2098#
            frm.cmdSearch.PerformClick()
            ' The handler is queued before the click so it can close the refusal box that the
            ' empty grid raises.
            Answer(Of Form)(Sub(box)
                                strCaption = box.Text
                                box.Close()
                            End Sub, "MessageBoxForm")
            frm.cmdPrint.PerformClick()
            Assert.Equal("保険点数検索発行不可", strCaption)
        Finally
            Close_Main(frm)
        End Try
    End Sub

    <Fact>
    Public Sub Options_Are_Saved_And_Shown_Again()
        ' Clearing the globals first means that what Get_Sys later reads can only come from the
        ' dialog's OK.
        strTokumeiMode = "0" : strDefaultPrinter = ""
        Show_Answered(Of frmOption)(Sub(f)
                                        f.chkTokumei.Checked = True
                                        f.cmbPrinter.Text = "PrinterA"
                                        f.cmdOK.PerformClick()
                                    End Sub)
        ' Cleared again so the asserts prove Get_Sys reloads the saved values.
        strTokumeiMode = "0" : strDefaultPrinter = ""
        Get_Sys()
        Assert.Equal("1", strTokumeiMode)
        Assert.Equal("PrinterA", strDefaultPrinter)

        Dim blnChecked As Boolean, strPrinter As String = ""
        Show_Answered(Of frmOption)(Sub(f)
                                        blnChecked = f.chkTokumei.Checked
                                        strPrinter = f.cmbPrinter.Text
                                        ' Cancel is used so that reopening only reads the options
                                        ' and writes nothing.
                                        f.cmdCancel.PerformClick()
                                    End Sub)
        ' Masking is switched off again so later tests see real numbers and names.
        strTokumeiMode = "0"
        Assert.True(blnChecked)
        Assert.Equal("PrinterA", strPrinter)
    End Sub
End Class
