Imports System.IO
Imports System.Text

''' <summary>
''' Helpers shared by the forms: the exe's name and folder, the command line, file dialogs, and the
''' grid's output to CSV and to the Excel template.
''' </summary>
Module basCommon
    Public strPrinterName2 As String = ""

    ''' <summary>The exe's file name without extension; the INI is that name with .ini beside the exe.</summary>
    Public Function Get_AppExeName2() As String
        Return Path.GetFileNameWithoutExtension(Application.ExecutablePath)
    End Function

    ''' <summary>The exe's folder, without a trailing separator.</summary>
    Public Function Get_AppPath2() As String
        Return Application.StartupPath.TrimEnd("\"c, Path.DirectorySeparatorChar)
    End Function

    ''' <summary>The arguments after the exe, joined by spaces; "" when there are none.</summary>
    Public Function Get_CommandLine() As String
        Return String.Join(" ", Environment.GetCommandLineArgs().Skip(1))
    End Function

    ''' <summary>The program's INI file beside the exe.</summary>
    Public Function Get_INIPath() As String
        Return Get_AppPath2() & "\" & Get_AppExeName2() & ".ini"
    End Function

    Public Function File_Found(ByVal strPath As String) As Boolean
        Return File.Exists(strPath)
    End Function

    ''' <summary>Opens a document with the desktop's viewer: itself on Windows, elsewhere through xdg-open.</summary>
    Public Sub Open_Document(ByVal strPath As String)
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            Process.Start(strPath)
        Else
            Process.Start("xdg-open", """" & strPath.Replace("\", "/") & """")
        End If
    End Sub

    ''' <summary>Downloads strURL to strFile; returns "" on success, else the error's text.</summary>
    Public Function DownLoadFile_VBOnly(ByVal strURL As String, ByVal strFile As String) As String
        Try
            Using client As New System.Net.WebClient
                client.DownloadFile(strURL, strFile)
            End Using
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>Asks for a file to save; returns its path, "" when cancelled.</summary>
    Public Function Save_FileName(ByVal strDefault As String, ByVal strInitDir As String, ByVal strFilter As String, ByVal strTitle As String) As String
        Using dlg As New SaveFileDialog
            dlg.FileName = strDefault
            dlg.InitialDirectory = strInitDir
            dlg.Filter = strFilter
            dlg.Title = strTitle
            If dlg.ShowDialog() = DialogResult.OK Then Return dlg.FileName
        End Using
        Return ""
    End Function

    ''' <summary>Fills the combo with the installed printers; returns how many.</summary>
    Public Function Add_PrinterName2Comb(ByVal cmb As ComboBox) As Integer
        Try
            For Each strPrinter As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                cmb.Items.Add(strPrinter)
            Next
        Catch ex As Exception
            ' No printing system: the list stays empty and a name can still be typed.
        End Try
        Return cmb.Items.Count
    End Function

    ''' <summary>Writes the column headings and every row's formatted values as CSV in code page 932; 0 on success.</summary>
    Public Function DGV2CSV(ByVal dgv As DataGridView, ByVal strFileName As String) As Integer
        Try
            Using writer As New StreamWriter(strFileName, False, Encoding.GetEncoding(932))
                writer.WriteLine(String.Join(",", dgv.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText)))
                For Each row As DataGridViewRow In dgv.Rows
                    writer.WriteLine(String.Join(",", row.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.FormattedValue))))
                Next
            End Using
            Return 0
        Catch ex As Exception
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Fills the Excel template with the title, the column headings and the grid's rows,
    ''' intPageRows rows a page, each page a copy of the template's sheet; the columns listed in
    ''' strNumCols (1-based, between commas) go in as numbers. intPreview 0 previews, 1 prints on
    ''' strPrinterName2. intFileKind 1 is an .xls template, the only kind; the header and footer
    ''' notes and dates are not used by any caller. Returns 0 on success.
    ''' </summary>
    Public Function DGV2EXCEL4(ByVal xlsCtrl As VBReport.XlsReportCtrl.XlsReportCtrl, ByVal dgv As DataGridView, ByVal strTemplate As String, ByVal strTitle As String, ByVal intFileKind As Integer, ByVal intPageRows As Integer,
                               ByVal strHeadNote() As String, ByVal intHeadDate As Integer, ByVal strHeadText As String, ByVal strFootNote() As String, ByVal intFootDate As Integer, ByVal intPreview As Integer, ByVal strNumCols As String) As Integer
        Try
            xlsCtrl.Open(strTemplate)
            For intRow As Integer = 0 To dgv.Rows.Count - 1
                If intRow Mod intPageRows = 0 Then
                    xlsCtrl.NewPage()
                    xlsCtrl.SetCell(0, 0, strTitle)
                    For intCol As Integer = 0 To dgv.Columns.Count - 1
                        xlsCtrl.SetCell(1, intCol, dgv.Columns(intCol).HeaderText)
                    Next
                End If
                For intCol As Integer = 0 To dgv.Columns.Count - 1
                    Dim strValue As String = Convert.ToString(dgv.Rows(intRow).Cells(intCol).FormattedValue)
                    If strNumCols.Contains("," & (intCol + 1).ToString & ",") AndAlso IsNumeric(strValue) Then
                        xlsCtrl.SetCell(2 + intRow Mod intPageRows, intCol, CDbl(strValue))
                    Else
                        xlsCtrl.SetCell(2 + intRow Mod intPageRows, intCol, strValue)
                    End If
                Next
            Next
            If intPreview = 0 Then
                xlsCtrl.CtrlMode = VBReport.XlsReportCtrl.xlCtrlMode.xlCtrlPreview
            Else
                xlsCtrl.CtrlMode = VBReport.XlsReportCtrl.xlCtrlMode.xlCtrlPrint
            End If
            xlsCtrl.Output(strPrinterName2)
            Return 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return 1
        End Try
    End Function
End Module
