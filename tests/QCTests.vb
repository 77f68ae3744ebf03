Imports System.Reflection
Imports Cyvotor.Libs
Imports Cyvotor.QC
Imports Xunit

''' <summary>
''' The rules of 026_CyvotorQC's check categories that hold before anything is saved: "Sao chép"
''' adds a copy of the current category, which starts unlocked, and puts the screen in add mode.
''' </summary>
Public Class QCTests

    Public Sub New()
        AppDomain.CurrentDomain.SetData("DataDirectory", SqlServerFixture.BinDir)
    End Sub

    <Fact>
    Public Sub CheckingCate_CopyAddsAnUnlockedCopyInAddMode()
        Using _Form As New QC_frmCheckingCate
            Dim _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
            Dim _List As QC_clsCheckingCate = GetType(QC_frmCheckingCate).GetField("_List", _Flags).GetValue(_Form)
            _List.DataList = New DataTable
            For Each _Col As String In {"CateID", "CateName1", "CateName2"}
                _List.DataList.Columns.Add(_Col, GetType(String))
            Next
            For Each _Col As String In {"IsCalcPer", "IsDebt", "IsLocked"}
                _List.DataList.Columns.Add(_Col, GetType(Boolean))
            Next
            _List.DataList.Rows.Add("KT1", "Kiểm tra nhập", "Receipt check", True, False, True)
            _List.BindSource.DataSource = _List.DataList
            _Form.CreateControl()
            GetType(QC_frmCheckingCate).GetMethod("Bind", _Flags).Invoke(_Form, Nothing)

            Dim _Copy As New ToolStripMenuItem With {.Tag = "Copy"}
            GetType(QC_frmCheckingCate).GetMethod("JS_ActionBar1_SubItemClick", _Flags).Invoke(_Form, New Object() {_Copy, EventArgs.Empty})

            Assert.Equal(2, _List.DataList.Rows.Count)
            Assert.Equal(1, _List.BindSource.Position)
            Assert.Equal("Receipt check", _List.DataList.Rows(1)("CateName2"))
            Assert.False(CType(GetType(QC_frmCheckingCate).GetProperty("chkIsLocked", _Flags).GetValue(_Form, Nothing), CheckBox).Checked)
            Assert.Equal(2, CInt(CType(GetType(QC_frmCheckingCate).GetProperty("JS_ActionBar1", _Flags).GetValue(_Form, Nothing), JS_ActionBar).Status))
        End Using
    End Sub
End Class
