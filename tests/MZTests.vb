Imports System.Reflection
Imports Cyvotor.Libs
Imports Cyvotor.MZ
Imports Xunit

''' <summary>
''' The rules of 012_CyvotorMZ that hold before anything is saved: a cost centre's allocation map
''' (MZ_frmJobMap) needs a ratio on each child centre, and a centre is never its own child.
''' </summary>
Public Class MZTests

    Public Sub New()
        AppDomain.CurrentDomain.SetData("DataDirectory", SqlServerFixture.BinDir)
    End Sub

    <Fact>
    Public Sub JobMap_EachChildNeedsARatioAndIsNotItsOwnParent()
        Using _Form As New MZ_frmJobMap
            Dim _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
            Dim _Map As New DataTable
            _Map.Columns.Add("JobIDC", GetType(String)) : _Map.Columns.Add("JobName", GetType(String))
            _Map.Columns.Add("Ratio", GetType(Decimal))
            _Map.Rows.Add("J2", "Xưởng 2", 0.4D) : _Map.Rows.Add("J3", "Xưởng 3", 0.6D)
            ' The spare blank row that RowAdd keeps at the end is not checked.
            _Map.Rows.Add(DBNull.Value, DBNull.Value, 0D)
            Dim _Grid As JS_Grid = GetType(MZ_frmJobMap).GetProperty("dgvDetail", _Flags).GetValue(_Form, Nothing)
            _Grid.DataSource = _Map
            _Form.CreateControl()
            CType(GetType(MZ_frmJobMap).GetProperty("txtJobIDP", _Flags).GetValue(_Form, Nothing), Control).Text = "J1"
            Dim _BefSave As MethodInfo = GetType(MZ_frmJobMap).GetMethod("BefSave", _Flags)
            Assert.True(CBool(_BefSave.Invoke(_Form, Nothing)))

            _Map.Rows(1)("Ratio") = 0D
            _Map.Rows(0)("JobIDC") = "J1"
            Assert.False(CBool(_BefSave.Invoke(_Form, Nothing)))
            Assert.NotEqual("", _Grid.Item("Ratio", 1).ErrorText)
            Assert.NotEqual("", _Grid.Item("JobIDC", 0).ErrorText)
        End Using
    End Sub
End Class
