' Stand-in for VB-Report's XlsReportCtrl, a commercial Excel-template report renderer that no
' registry serves. It fills copies of the template's sheet through NPOI and, in place of a preview
' window or a printer, saves the filled workbook as an .xls in TempPath (the exe's folder when empty).
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace VBReport.XlsReportCtrl

    Public Enum xlCtrlMode
        xlCtrlPreview
        xlCtrlPrint
    End Enum

    Public Class XlsReportCtrl
        Inherits System.Windows.Forms.UserControl

        Public Property CtrlMode As xlCtrlMode
        Public Property TempPath As String = ""

        Private xlsBook As HSSFWorkbook
        Private xlsSheet As ISheet
        Private strTemplateName As String

        ''' <summary>Opens the template; a missing file raises FileNotFoundException.</summary>
        Public Sub Open(ByVal strTemplate As String)
            Using stream As New FileStream(strTemplate, FileMode.Open, FileAccess.Read)
                xlsBook = New HSSFWorkbook(stream)
            End Using
            strTemplateName = Path.GetFileNameWithoutExtension(strTemplate)
        End Sub

        ''' <summary>Starts a new page: a copy of the template's sheet.</summary>
        Public Sub NewPage()
            xlsSheet = xlsBook.CloneSheet(0)
        End Sub

        ''' <summary>Sets a cell of the current page: a number for Double, text for anything else.</summary>
        Public Sub SetCell(ByVal intRow As Integer, ByVal intCol As Integer, ByVal objValue As Object)
            Dim xlsRow As IRow = If(xlsSheet.GetRow(intRow), xlsSheet.CreateRow(intRow))
            Dim xlsCell As ICell = If(xlsRow.GetCell(intCol), xlsRow.CreateCell(intCol))
            If TypeOf objValue Is Double Then
                xlsCell.SetCellValue(CDbl(objValue))
            Else
                xlsCell.SetCellValue(CStr(objValue))
            End If
        End Sub

        ''' <summary>Previews or prints (by CtrlMode) the pages: saves them under a name that says which,
        ''' with the printer's name when printing, and returns the file's path.</summary>
        Public Function Output(ByVal strPrinterName As String) As String
            Dim strFolder As String = If(String.IsNullOrEmpty(TempPath), System.Windows.Forms.Application.StartupPath, TempPath)
            Dim strKind As String = "preview"
            If CtrlMode = xlCtrlMode.xlCtrlPrint Then strKind = "print" & If(String.IsNullOrEmpty(strPrinterName), "", "_" & strPrinterName)
            Dim strFile As String = Path.Combine(strFolder, strTemplateName & "_" & strKind & ".xls")
            xlsBook.RemoveSheetAt(0)
            Using stream As New FileStream(strFile, FileMode.Create, FileAccess.Write)
                xlsBook.Write(stream)
            End Using
            xlsBook = Nothing
            Return strFile
        End Function

    End Class

End Namespace
