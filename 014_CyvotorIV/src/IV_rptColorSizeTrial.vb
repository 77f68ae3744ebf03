' Collects period, item, color/size and location filters, runs a stored procedure that fills a
' temporary table, then passes the run settings to the report viewer. Load sets the defaults. The
' print click builds one JS_MenuRun, saves the selection lists under its session, and opens the
' report only if every save and the procedure succeed. The filter option switches between the
' color list and the location box, and this also decides what is sent as ColorID.
Imports System.Data
Imports System.Data.SqlClient
Imports Cyvotor.ALL
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.FR.MenuFR
Imports Cyvotor.Libs.Subs

Public Class IV_rptColorSizeTrial

#Region "Declare"
    ''' <summary>
    ''' Created in code rather than on the form. Load limits it to inventory accounts, and print
    ''' saves it with the session.
    ''' </summary>
    Dim CF_AccountSelect1 As New CF_AccountSelect
    Private _AP As New JS_APSetup
#End Region

#Region "Me_Load"
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AP_PeriodDate1.Data("")
        CF_ItemList1.Data(0)
        CF_ColorList1.Data("")
        CF_AccountSelect1.CFID = "AccountID"
        CF_AccountSelect1.SQLFillter = "(IsInv=1)"
        Status = 1
        JS_ActionBar1.PrintEnable = True
        ' When iPri is positive, quantity mode is forced on and the user cannot change it.
        If iPri > 0 Then
            optQty.IsChecked = True
            optQty.EnableChk = False
        End If
        optGroup.Value = 3

        optQty.Visible = _AP.IsVolQty
        ' The filter defaults to 2 (location) when location tracking is set up, and to 1 (color)
        ' otherwise.
        optFillter.Value = IIf(_AP.IsLocation, 2, 1)

    End Sub
#End Region

#Region "In"
    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick

        ' Tag carries the location filter: "%" when opt1 is checked, otherwise the typed location
        ' ID.
        If opt1.Checked = True Then
            grbLocation.Tag = "%"
        Else
            grbLocation.Tag = txtLocationID.Text
        End If

        Dim _FR As New JS_MenuRun
        With _FR
            ' Checking quantity adds 2 to the option value, so a value of 1 becomes 3.
            .iOption = IIf(optQty.IsChecked = True, optQty.Value + 2, optQty.Value)
            ' Joins the option digits, so group 3, option 3 and filter 2 give MenuID & ".332".
            .ReportID = MenuID & "." & optGroup.Value.ToString & CInt(.iOption).ToString & optFillter.Value.ToString
            .ModuleID = "IV"
            .SessionID = RowID
            .PeriodID1 = AP_PeriodDate1.PeriodID1
            .PeriodID2 = AP_PeriodDate1.PeriodID2
            .Date1 = AP_PeriodDate1.Date1
            .Date2 = AP_PeriodDate1.Date2
            .BranchID = AP_BranchSelect1.Text
            .ItemID = CF_ItemList1.Text
            ' With filter 2 the location tag is sent in ColorID; otherwise the selected color is
            ' sent.
            .ColorID = IIf(optFillter.Value = 2, grbLocation.Tag, CF_ColorList1.Text)
            .iData = JS_iData1.Value
            .IsItemSize = CF_ColorList1.IsSize
            .ItemSize1 = CF_ColorList1.ItemSize1
            .ItemSize2 = CF_ColorList1.ItemSize2
            .OptionText = AP_BranchSelect1.TextSelected & CF_StoreSelect1.TextSelected & CF_ItemGrpSelect1.TextSelected & CF_ItemList1.TextSelected
            .CanPrt = CanPrt
            ' The same JS_OutputName is passed to the procedure as @OutputName, so the report
            ' reads the table it filled.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_IV_tmpColorSizeTrial]"
        End With

        ' Each save runs only if the one before it succeeded. The first failure stops the chain
        ' silently, and the report opens only when RunSP also returns True.
        If AP_BranchSelect1.Save(_FR.SessionID) = False Then

        ElseIf CF_AccountSelect1.Save(_FR.SessionID) = False Then

        ElseIf CF_StoreSelect1.Save(_FR.SessionID) = False Then

        ElseIf CF_ItemGrpSelect1.SaveN(_FR.SessionID) = False Then

        ElseIf RunSP(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only after ExecuteNonQuery completes. Any exception is shown to the user and
    ''' the function returns False.
    ''' </summary>
    Private Function RunSP(ByVal _FR As JS_MenuRun) As Boolean
        RunSP = False
        Dim _mySqlCommand As New SqlCommand
        With _mySqlCommand
            Dim _myConnectionCommand As New SqlConnection(AP_Code.CNN)
            Try
                _myConnectionCommand.Open()
                With _mySqlCommand
                    .Connection = _myConnectionCommand
                    ' A timeout of 0 lets a long report run without a time limit.
                    .CommandTimeout = 0
                    .Parameters.Clear()
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "IV_rptColorSizeTrial"

                    .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                    .Parameters.AddWithValue("@Date1", _FR.Date1)
                    .Parameters.AddWithValue("@Date2", _FR.Date2)
                    .Parameters.AddWithValue("@ItemID", _FR.ItemID)
                    .Parameters.AddWithValue("@ColorID", _FR.ColorID)
                    .Parameters.AddWithValue("@IsSize", _FR.IsItemSize)
                    .Parameters.AddWithValue("@ItemSize1", _FR.ItemSize1)
                    .Parameters.AddWithValue("@ItemSize2", _FR.ItemSize2)
                    .Parameters.AddWithValue("@iData", _FR.iData)
                    ' These two values are read from the controls directly, not from _FR.
                    .Parameters.AddWithValue("@iDetail", optFillter.Value)
                    .Parameters.AddWithValue("@iGroup", optGroup.Value)
                    .Parameters.AddWithValue("@OutputName", JS_OutputName)
                    .ExecuteNonQuery()
                End With
                Return True
            Catch ex As Exception
                JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Finally
                _myConnectionCommand.Close()
                _myConnectionCommand.Dispose()
                _mySqlCommand.Dispose()
            End Try

        End With
    End Function

#End Region

    ''' <summary>
    ''' Filter 2 shows the location box; any other value shows the color list.
    ''' </summary>
    Private Sub optFillter_ValueChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles optFillter.ValueChanged
        CF_ColorList1.Visible = IIf(optFillter.Value = 2, False, True)
        grbLocation.Visible = IIf(optFillter.Value = 2, True, False)
    End Sub
End Class
