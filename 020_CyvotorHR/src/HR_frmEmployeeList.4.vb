Imports Cyvotor.Libs
Imports DevComponents.DotNetBar
Imports System.Drawing

Imports System.IO               '文件操作
Imports System.Runtime.InteropServices  '内存操作

Partial Public Class HR_frmEmployeeList
    Inherits Libs.JS_Form

#Region "全局变量"
    Private WithEvents bds As BindingSource
    Private WithEvents pic As BindingSource
#End Region

#Region "私有方法"
    Private Sub Grid()
        Dim Col As New JS_GridCol(MenuID, Me.dgvList)

        With Me.dgvList

            ' Columns are not generated from the bound data source, so only columns defined on the
            ' grid are shown.
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False     '禁止自动添加行
            .AllowUserToDeleteRows = False  '禁止删除行

            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True

            .CreatePanel()      '查询条

            .SQLSelect = ""
            ' ISNULL maps a missing IsRead to 1, so rows with no value still meet this condition.
            ' The alias B must exist in the grid's query.
            .SQLException = "(ISNULL(B.IsRead,1)=1)"
            ' This is a string comparison, so codes are ordered character by character: Q01 and
            ' Q02 pass but Q03 does not. A NULL QuitID never satisfies it. The alias E must exist
            ' in the grid's query.
            .SQLNoRow = "(E.QuitID<='Q02')"
        End With

    End Sub
#End Region

End Class
