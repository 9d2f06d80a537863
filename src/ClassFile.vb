'待合并的文件及其排序键
Public Class ClassFile
    ''' <summary>
    ''' Each string field starts as Nothing until a caller assigns it.
    ''' </summary>
    Public path As String
    Public fileName As String
    Public strKey As String
    '文件名中没有数字时为 -1，排在最后
    Public intKey As Long = -1
End Class
