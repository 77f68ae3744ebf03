Imports System.Reflection
Imports Cyvotor.HT
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The rules of 030_CyvotorHT's report screens that hold before any data is read: the options the
''' time-sheet and overtime reports tie together.
''' </summary>
Public Class HTTests

    Public Sub New()
        AppDomain.CurrentDomain.SetData("DataDirectory", SqlServerFixture.BinDir)
    End Sub

    Private Shared Function Member(ByVal _Obj As Object, ByVal _Name As String) As Object
        Return _Obj.GetType().GetProperty(_Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(_Obj, Nothing)
    End Function

    <Fact>
    Public Sub OverTime_TheThresholdFollowsTheDayMonthOrYearFilter()
        Using _Form As New HT_rptOverTime
            Dim _Filter As JS_Option3 = Member(_Form, "optFillter")
            Dim _Hours As JS_NumericUpDown = Member(_Form, "nudWorkHourOT")
            _Filter.Value = 2
            Assert.Equal(30D, _Hours.Value)
            _Filter.Value = 3
            Assert.Equal(300D, _Hours.Value)
            _Filter.Value = 1
            Assert.Equal(4D, _Hours.Value)
        End Using
    End Sub

    <Fact>
    Public Sub ItemTime_AllWorkPrintsOnlyTheDetailedLayout()
        Using _Form As New HT_rptItemTime
            Dim _Filter As JS_Option3 = Member(_Form, "optFillter")
            Dim _Detail As JS_Option2 = Member(_Form, "optDetail")
            _Filter.Value = 3
            Assert.Equal(2, CInt(_Detail.Value))
            Assert.False(_Detail.Enabled)
            _Filter.Value = 1
            Assert.True(_Detail.Enabled)
        End Using
    End Sub
End Class
