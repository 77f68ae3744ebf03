Imports System.Reflection
Imports Cyvotor.FM
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The rules of 027_CyvotorFM that hold without the database: the filter the report selectors hand to the report
''' procedures, and the check of a maintenance result's jobs before they are saved.
''' </summary>
Public Class FMTests

    Public Sub New()
        AppDomain.CurrentDomain.SetData("DataDirectory", SqlServerFixture.BinDir)
    End Sub
    Private Const _Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    <Fact>
    Public Sub Selectors_GiveTheFilterOfTheChosenOption()
        Using _Model As New FM_ModelList With {.TextTitle = "Model"}
            Assert.Equal("%", _Model.Text)
            Assert.Equal("Model: Tất cả; ", _Model.TextSelected)
            CType(GetType(FM_AssetList).GetProperty("txtID", _Flags).GetValue(_Model, Nothing), JS_TextBox).Text = "M*"
            _Model.Value = 2
            Assert.Equal("M%", _Model.Text)
            Assert.Equal("Model: M%; ", _Model.TextSelected)
        End Using
    End Sub

    <Fact>
    Public Sub ResultJob_AnUnfinishedPartNeedsAQuantity()
        Using _Form As New FM_frmMaintenanceResultJob
            Dim _Jobs As New DataTable
            _Jobs.Columns.Add("IsResulted", GetType(Boolean))
            _Jobs.Columns.Add("PartID", GetType(String))
            _Jobs.Columns.Add("InvQty", GetType(Decimal))
            _Jobs.Rows.Add(False, "P01", 2D)
            _Jobs.Rows.Add(True, "P02", 0D)
            _Jobs.Rows.Add(False, DBNull.Value, 0D)
            Dim _Grid As JS_Grid = GetType(FM_frmMaintenanceResultJob).GetProperty("dgvList", _Flags).GetValue(_Form, Nothing)
            _Grid.BindingContext = New BindingContext
            _Grid.DataSource = _Jobs
            Dim _JobCheck As MethodInfo = GetType(FM_frmMaintenanceResultJob).GetMethod("JobCheck", _Flags)
            Assert.True(CBool(_JobCheck.Invoke(_Form, Nothing)))

            _Jobs.Rows.Add(False, "P03", 0D)
            Assert.False(CBool(_JobCheck.Invoke(_Form, Nothing)))
            Assert.Equal("Ô này bắt buộc nhập.", _Grid.Item("InvQty", 3).ErrorText)
            Assert.Equal("", _Grid.Item("InvQty", 1).ErrorText)
        End Using
    End Sub
End Class
