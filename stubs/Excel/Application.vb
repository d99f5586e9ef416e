' 替身：Excel 自动化对象 "Excel.Application" 的简化替代品，只有 ExcelCovert 调用的成员。
' 本机没有 Excel，读写工作簿交给 NPOI：读 .xls/.xlsx/.xlsm，写 .xls(56)、.xlsx(51)、.xlsm(52)；
' 不能写 .xlsb(50)。

<Runtime.InteropServices.ProgId("Excel.Application")>
Public Class Application
    ''' <summary>
    ''' Nothing in the stub reads this field, so SaveAs always overwrites; Excel prompts before
    ''' replacing when it is True.
    ''' </summary>
    Public DisplayAlerts As Boolean = True
    Public ReadOnly Workbooks As New Workbooks

    Public Sub Quit()
        '替身不占用任何进程，无事可做
    End Sub
End Class

Public Class Workbooks
    Public Function Open(ByVal fileName As String) As Workbook
        '整个读入内存，转换成同一格式时可以覆盖源文件
        Return New Workbook(WorkbookFactory.Create(New MemoryStream(File.ReadAllBytes(fileName))))
    End Function
End Class

Public Class Workbook
    Private ReadOnly source As IWorkbook

    Friend Sub New(ByVal source As IWorkbook)
        Me.source = source
    End Sub

    Public Sub SaveAs(ByVal fileName As String, ByVal fileFormat As Integer)
        Dim target As IWorkbook
        Select Case fileFormat
            Case 56 : target = New HSSFWorkbook()
            Case 51 : target = New XSSFWorkbook()
            Case 52 : target = New XSSFWorkbook(XSSFWorkbookType.XLSM)
            Case Else : Throw New NotSupportedException("FileFormat " & fileFormat & "：没有可用的库能写出该格式（如 .xlsb）")
        End Select
        ' Copies only values, formulas and number formats, unlike Excel's SaveAs, which also keeps
        ' fonts, fills, column widths and merged cells.
        Dim styles As New Dictionary(Of String, ICellStyle)
        For i As Integer = 0 To source.NumberOfSheets - 1
            Dim sheet As ISheet = source.GetSheetAt(i)
            Dim copy As ISheet = target.CreateSheet(sheet.SheetName)
            For Each row As IRow In sheet
                Dim newRow As IRow = copy.CreateRow(row.RowNum)
                For Each cell As ICell In row
                    Dim newCell As ICell = newRow.CreateCell(cell.ColumnIndex)
                    Select Case cell.CellType
                        Case CellType.Numeric : newCell.SetCellValue(cell.NumericCellValue)
                        Case CellType.String : newCell.SetCellValue(cell.StringCellValue)
                        Case CellType.Boolean : newCell.SetCellValue(cell.BooleanCellValue)
                        Case CellType.Formula : newCell.SetCellFormula(cell.CellFormula)
                        Case CellType.Error : newCell.SetCellErrorValue(cell.ErrorCellValue)
                    End Select
                    Dim format As String = cell.CellStyle.GetDataFormatString()
                    If Not styles.ContainsKey(format) Then
                        styles(format) = target.CreateCellStyle()
                        styles(format).DataFormat = target.CreateDataFormat().GetFormat(format)
                    End If
                    newCell.CellStyle = styles(format)
                Next
            Next
        Next
        Using stream As New FileStream(fileName, FileMode.Create)
            target.Write(stream)
        End Using
    End Sub

    ''' <summary>
    ''' Ignores saveChanges; Excel saves the workbook first when it is True.
    ''' </summary>
    Public Sub Close(ByVal saveChanges As Boolean)
        source.Close()
    End Sub
End Class
