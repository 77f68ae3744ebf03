Option Strict On
''' <summary>
''' Grid không tạo được tiêu đề như sql
''' Ân đi thanh cuộn ngang, dọc khác
''' Đưa Thanh tìm kiếm + Grid Xtop
''' </summary>
<ComponentModel.ToolboxItem(False)> _
Public Class JS_GridXTop
    Inherits JS_SearchBar

End Class
