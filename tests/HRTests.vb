Imports System.Reflection
Imports Cyvotor.HR
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The rules of 020_CyvotorHR's allowance list that hold before anything is read or saved: health and
''' jobless insurance follow social insurance, and iApp 2 or more is an approved allowance.
''' </summary>
Public Class HRTests

    Public Sub New()
        AppDomain.CurrentDomain.SetData("DataDirectory", SqlServerFixture.BinDir)
    End Sub

    Private Shared Function Member(ByVal _Obj As Object, ByVal _Name As String) As Object
        Return _Obj.GetType().GetProperty(_Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(_Obj, Nothing)
    End Function

    <Fact>
    Public Sub AllowanceList_InsuranceFollowsSocialInsuranceAndApprovalFollowsiApp()
        Using _Form As New HR_frmAllowanceList
            Dim _SI As JS_CheckBox = Member(_Form, "chkIsSI")
            _SI.Checked = True
            Assert.True(CType(Member(_Form, "chkIsHI"), JS_CheckBox).Checked)
            Assert.True(CType(Member(_Form, "chkIsJL"), JS_CheckBox).Checked)
            _SI.Checked = False
            Assert.False(CType(Member(_Form, "chkIsJL"), JS_CheckBox).Checked)

            Dim _iApp As JS_NumericUpDown = Member(_Form, "nudiApp")
            Dim _App As JS_CheckBox = Member(_Form, "chkIsApp")
            _iApp.Value = 2
            Assert.True(_App.Checked)
            _iApp.Value = 1
            Assert.False(_App.Checked)
        End Using
    End Sub
End Class
