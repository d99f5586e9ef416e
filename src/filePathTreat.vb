''' <summary>
''' Wraps IO.Path.GetFileName; a path ending in a separator gives an empty string.
''' </summary>
Public Class filePathTreat
    '工作簿名：完整路径去掉文件夹，保留扩展名
    Public Function GetFileName(ByVal filePath As String) As String
        Return IO.Path.GetFileName(filePath)
    End Function
End Class
