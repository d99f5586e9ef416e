''' <summary>
''' Converts workbooks through late-bound Excel automation: Excel is started when an instance is
''' created, each Covert call opens, saves and closes one workbook, and Excel keeps running until
''' Dispose calls Quit.
''' </summary>
Public Class ExcelCovert
    Dim app As Object = CreateObject("Excel.Application")   '后期绑定 Excel

    Public Sub New()
        app.DisplayAlerts = False   '目标文件已存在时直接替换，不弹出提示
    End Sub

    'fileName：源工作簿的路径+文件名；fileFrmt：Excel.XlFileFormat 的值
    Public Sub Covert(ByVal fileName As String, ByVal fileFrmt As Integer)
        Dim ext As String
        Select Case fileFrmt
            Case 56 : ext = "xls"
            Case 51 : ext = "xlsx"
            Case 52 : ext = "xlsm"
            ' Every other code, such as 50, gets the xlsb extension.
            Case Else : ext = "xlsb"
        End Select
        Dim wb As Object = app.Workbooks.Open(fileName)
        wb.SaveAs(IO.Path.ChangeExtension(fileName, ext), fileFrmt)   '保存在源文件旁，同名
        wb.Close(False)
    End Sub

    Public Sub Dispose()
        app.Quit()
    End Sub
End Class
