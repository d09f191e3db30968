''' <summary>
''' 一个要下载的文件: 编号, 地址和保存的文件名
''' </summary>
Public Class DownFileData
    Public Property FileId As String
    Public Property FileUrl As String
    Public Property FileName As String
End Class
