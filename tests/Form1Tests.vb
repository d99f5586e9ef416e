'Form1 的各项工作，经由它自己的事件处理程序。窗体不是线程安全的：全部测试放在一个类里，逐个运行。
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets a fresh form and temp folder,
    ''' and Dispose removes both.
    ''' </summary>
    Private ReadOnly form As New Global.ExcelCovert.Form1
    ''' <summary>
    ''' The folder gets a random name under the temp path, and it holds every workbook a test makes
    ''' and each conversion output written beside it.
    ''' </summary>
    Private ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    Public Sub New()
        ' Show raises Load and creates the window before the tests drive any control.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        Directory.Delete(dir, True)
    End Sub

    Private ReadOnly Property List As ListView
        Get
            Return form.Controls("lvwMain")
        End Get
    End Property

    ''' <summary>
    ''' Invokes a non-public On... method by reflection, so the handlers attached to that event run
    ''' without real input; GetMethod throws if the name matches more than one such method.
    ''' </summary>
    Private Sub Raise(target As Control, handler As String, e As EventArgs)
        target.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Private Sub Drop(ParamArray paths As String())
        ' The FileDrop data carries the paths as a string array, as a shell drop does, and Link is
        ' both the allowed effect and the chosen one.
        Raise(List, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, paths), 0, 0, 0, DragDropEffects.Link, DragDropEffects.Link))
    End Sub

    ''' <summary>
    ''' Writes text, number, boolean, formula and date cells plus an empty second sheet, for either
    ''' NPOI workbook type.
    ''' </summary>
    Private Function MakeWorkbook(name As String, book As IWorkbook) As String
        Dim sheet As ISheet = book.CreateSheet("数据")
        Dim row As IRow = sheet.CreateRow(0)
        row.CreateCell(0).SetCellValue("文本")
        row.CreateCell(1).SetCellValue(12.5)
        row.CreateCell(2).SetCellValue(True)
        row.CreateCell(3).SetCellFormula("B1*2")
        row.CreateCell(4).SetCellValue(#2022-07-01#)
        ' The date is stored as a number, so only this format marks it as a date, and the
        ' conversion test checks that the format survives.
        row.GetCell(4).CellStyle = book.CreateCellStyle()
        row.GetCell(4).CellStyle.DataFormat = book.CreateDataFormat().GetFormat("yyyy-mm-dd")
        book.CreateSheet("第二页")
        Dim file As String = Path.Combine(dir, name)
        Using stream As New FileStream(file, FileMode.Create)
            book.Write(stream)
        End Using
        Return file
    End Function

    <Fact>
    Public Sub ConvertsEveryListedWorkbookBesideItsSource()
        Dim xls As String = MakeWorkbook("a.xls", New NPOI.HSSF.UserModel.HSSFWorkbook)
        Dim xlsx As String = MakeWorkbook("b.xlsx", New NPOI.XSSF.UserModel.XSSFWorkbook)
        Drop(xls, xlsx)
        CType(form.Controls("rdobnxlsx"), RadioButton).Checked = True
        CType(form.Controls("Button1"), Button).PerformClick()

        Assert.Equal("转换完成！", form.Controls("Label1").Text)
        For Each item As ListViewItem In List.Items
            Assert.Equal("已转换为 xlsx格式表格", item.SubItems(2).Text)
        Next
        ' For b.xlsx the target path equals the source, so this reads the overwritten file.
        For Each output As String In {Path.Combine(dir, "a.xlsx"), xlsx}
            Using book As IWorkbook = WorkbookFactory.Create(output)
                Assert.Equal({"数据", "第二页"}, {book.GetSheetName(0), book.GetSheetName(1)})
                Dim row As IRow = book.GetSheetAt(0).GetRow(0)
                Assert.Equal("文本", row.GetCell(0).StringCellValue)
                Assert.Equal(12.5, row.GetCell(1).NumericCellValue)
                Assert.True(row.GetCell(2).BooleanCellValue)
                Assert.Equal("B1*2", row.GetCell(3).CellFormula)
                Assert.Equal(#2022-07-01#, row.GetCell(4).DateCellValue.Value)
                Assert.True(DateUtil.IsCellDateFormatted(row.GetCell(4)))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub WithoutTargetFormatNothingIsConverted()
        Drop(MakeWorkbook("a.xls", New NPOI.HSSF.UserModel.HSSFWorkbook))
        CType(form.Controls("Button1"), Button).PerformClick()

        Assert.Equal("请选择需要转换成的目标格式！！！", form.Controls("Label1").Text)
        ' Only the dropped source is in the folder, so nothing was written.
        Assert.Single(Directory.GetFiles(dir))
        Assert.Equal("", List.Items(0).SubItems(2).Text)
    End Sub

    <Fact>
    Public Sub DroppedFilesAreNumberedAfterExistingRowsAndFoldersSkipped()
        Dim first As String = MakeWorkbook("a.xls", New NPOI.HSSF.UserModel.HSSFWorkbook)
        Drop(first)
        Dim second As String = MakeWorkbook("b.xlsx", New NPOI.XSSF.UserModel.XSSFWorkbook)
        ' With one row already listed, a.xls again and b.xlsx become rows 2 and 3, the folder gets
        ' no row, and the repeated path is accepted.
        Drop(first, Directory.CreateDirectory(Path.Combine(dir, "folder")).FullName, second)

        Assert.Equal(3, List.Items.Count)
        Assert.Equal({"2", "a.xls", "", first}, List.Items(1).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
        Assert.Equal({"3", "b.xlsx", "", second}, List.Items(2).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheList()
        Drop(MakeWorkbook("a.xls", New NPOI.HSSF.UserModel.HSSFWorkbook))
        CType(form.Controls("clr"), Button).PerformClick()

        Assert.Empty(List.Items)
        Assert.Equal("准备好了", form.Controls("Label1").Text)
    End Sub

    <Fact>
    Public Sub HelpButtonShowsTheHelpWindow()
        ' Raises HelpButtonClicked, as the title-bar help button would.
        Raise(form, "OnHelpButtonClicked", New ComponentModel.CancelEventArgs)

        ' Single fails unless exactly one open form is named help.
        Dim help As Form = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Name = "help")
        Assert.True(help.Visible)
        ' Dispose closes only the main form.
        help.Close()
    End Sub
End Class
