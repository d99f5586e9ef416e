''' <summary>
''' Collects workbook paths into lvwMain, either from a file dialog or by drag-and-drop, then
''' converts each listed file to the format picked with the radio buttons, using ExcelCovert. Each
''' row has four columns: sequence number, file name from filePathTreat.GetFileName, a result column
''' and the full path. The conversion loop reads column 3 and writes column 2, so both ways of
''' adding rows must keep this column order. Clearing the list makes the next click open the dialog
''' again.
''' </summary>
Public Class Form1
#Region "变量"
    Dim filepaths As String()   '【2022-7修改】
#End Region


#Region "程序设计"
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Keys are the same integer format codes the radio buttons assign. They give the extension
        ' text shown in the result column, and a code missing here would throw at the lookup in
        ' the loop.
        Dim fileExt As New Dictionary(Of Integer, String)
        fileExt.Add(56, "xls")
        fileExt.Add(51, "xlsx")
        fileExt.Add(52, "xlsm")
        fileExt.Add(50, "xlsb")

        Dim fileFrmt As Integer = 0 'Excel.XlFileFormat
        '【2022-7修改】
        If rdobnxls.Checked Then
            fileFrmt = 56     '【2022-7修改】   Excel.XlFileFormat.xlExcel8
        ElseIf rdobnxlsx.Checked Then
            fileFrmt = 51     '【2022-7修改】  Excel.XlFileFormat.xlWorkbookDefault
        ElseIf rdobnxlsm.Checked Then
            fileFrmt = 52
        ElseIf rdobnxlsb.Checked Then
            fileFrmt = 50
        End If

        ' Zero is left only when no radio button is checked.
        If fileFrmt = 0 Then
            Label1.Text = "请选择需要转换成的目标格式！！！"  '【2022-7修改】
            Exit Sub
        End If
        '*****************************************************************************

        Dim pathTreat As New filePathTreat

        ' The dialog opens only when the list is empty. Otherwise the existing rows are converted
        ' as they are.
        If lvwMain.Items.Count = 0 Then '没有文件从而没有filepaths(i)   '【2022-7修改】
            Dim filepick As New OpenFileDialog
            With filepick
                .ShowReadOnly = False
                .Title = "请选择需要去除公式的工作簿"
                .Filter = "WPS表格文件(*.et)|*.et|Excel 工作簿(*.xlsx)|*.xlsx|Excel 启用宏的工作簿(*.xlsm)|*.xlsm|Excel电子表格97-2003工作簿(*.xls)|*.xls|所有格式（*.*）|*.*"   '对话框的文件类型
                .InitialDirectory = "C:\"
                .Multiselect = True '绑定多选框
                If .ShowDialog = DialogResult.OK Then
                    filepaths = filepick.FileNames
                    '【2022-7增加】
                    For Each item As String In filepaths '【2022-7修改】将lvwMain改为filepaths数组
                        Dim list2 As New ListViewItem
                        ' IndexOf returns the first match, so a repeated path gets its first
                        ' position's number. With three picked files the numbers are 1, 2 and 3.
                        list2.Text = Array.IndexOf(filepaths, item) + 1  '增加序号   '【2022-6 序号】   '对应于下面语句中list2.SubItems(0).text
                        list2.SubItems.Add(pathTreat.GetFileName(item))        '【2022-6 工作簿名】
                        list2.SubItems.Add("")                      '【2022-6 处理结果】
                        lvwMain.Items.Add(list2)   '添加一行
                        ' Adding the path after the row is in the list still makes it sub-item
                        ' index 3.
                        list2.SubItems.Add(item)      '添加文件路径
                    Next
                Else
                    ' Cancelling leaves the list empty and converts nothing.
                    Exit Sub
                End If
            End With
        End If

        ' One converter serves every row and is disposed after the loop.
        Dim converter As New ExcelCovert
        Dim fileName As String  '文件的路径+名
        For Each list2 As ListViewItem In lvwMain.Items
            fileName = list2.SubItems(3).Text
            Label1.Text = "正在处理" & fileName
            converter.Covert(fileName, fileFrmt) 'fileName表示路径+文件名的全称
            ' For code 51 this writes "已转换为 xlsx格式表格".
            list2.SubItems(2).Text = "已转换为 " + fileExt(fileFrmt) + "格式表格"
        Next
        converter.Dispose()
        Label1.Text = "转换完成！"    '【2022-7注释】
    End Sub


#End Region

#Region "基础操作"
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub Label4_Click(sender As System.Object, e As System.EventArgs)
        help.Show()
    End Sub

    Private Sub clr_Click(sender As System.Object, e As System.EventArgs) Handles clr.Click
        lvwMain.Items.Clear()   ' 清除列表 
        Label1.Text = "准备好了" '【2022-7修改】
    End Sub


    Private Sub lvwMain_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles lvwMain.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Only file-list drops are accepted. Anything else shows the no-drop cursor.
            e.Effect = DragDropEffects.Link
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub lvwMain_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles lvwMain.DragDrop
        filepaths = e.Data.GetData(DataFormats.FileDrop, False)
        Dim pathTreat As New filePathTreat
        For Each item As String In filepaths
            ' Dropped folders fail FileExists and get no row.
            If My.Computer.FileSystem.FileExists(item) Then
                Dim list2 As New ListViewItem
                ' Numbering continues from the current row count, so with three rows, two dropped
                ' files become 4 and 5.
                list2.Text = lvwMain.Items.Count + 1   '增加序号    '【2022-6 序号】   '对应于下面语句中list2.SubItems(0).text
                list2.SubItems.Add(pathTreat.GetFileName(item))        '【2022-6 工作簿名】
                list2.SubItems.Add("")                      '【2022-6 处理结果】
                list2.SubItems.Add(item)
                lvwMain.Items.Add(list2)   '添加一行
            End If
        Next
    End Sub

#End Region

    Private Sub Form1_HelpButtonClicked(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        help.Show()
    End Sub
End Class
