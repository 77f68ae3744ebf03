' Builds and saves a batch of balance-adjustment entries, one per row returned by
' CB_spCashBalAdj_Load for the chosen date, branch, iData value, OrglID and rate. Add validates
' the header, loads the rows, then classifies each row into PV, RV, BP or BR and numbers it per
' class. Save creates one fresh RowID as a session key, shared in order by RequiredSub, SaveDetail
' and Save. SaveDetail stages every grid row through CB_spCashBalAdjTmp_Save, then
' CB_spCashBalAdj_Save posts that session in a transaction. The form reloads after posting.
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.ALL

Public Class CB_frmCashBalAdj
    ''' <summary>
    ''' Rows bound to dgvList; DataLoad replaces it and SaveDetail writes its rows, so grid edits
    ''' reach the save through this table.
    ''' </summary>
    Dim _dt As New DataTable
    ''' <summary>
    ''' Read only for BaseID, which Me_Load uses to leave that ID out of the OrglID list.
    ''' </summary>
    Dim _AP As New JS_APSetup
#Region " Danh Mục "
    Private Sub Grid()
        Dim Col As New JS_GridCol(MenuID, dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUsedID = False
            .IsUseAdvMenu = False
            .IsUseSearchBar = False
            .IsUseSummaryBar = True
            .ReadOnly = False
            .CreatePanel()
        End With
    End Sub
    ''' <summary>
    ''' Fills every lookup combo before the first load, then sets Status to 0 and the date to today.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Grid()
        JS_sAPBranchList(cmbBranchID, "", False, True)
        JS_sAPSystemList(cmbiData, "iData", "(CodeID=1)")

        JS_sCFAccountList(cmbOffAcctID, "", True, True)
        JS_sCFPRTypeList(cmbPRTypeID1, "(iPRType=1)", True)
        JS_sCFPRTypeList(cmbPRTypeID2, "(iPRType=2)", True)
        JS_sCFForgList(cmbOrglID, "(ForgID!='" & _AP.BaseID & "')")

        JS_sCFJobList(cmbJobID, "", True, True)
        JS_sCFCostList(cmbCostID, "", True, True)

        JS_sCFACode1List(cmbACode1ID, "", True, True)
        JS_sCFACode2List(cmbACode2ID, "", True, True)
        JS_sCFACode3List(cmbACode3ID, "", True, True)
        JS_sCFACode4List(cmbACode4ID, "", True, True)
        JS_sCFACode5List(cmbACode5ID, "", True, True)

        ' DataLoad sets Status again from the row count, and AddClick sets it to 2 after
        ' classifying rows.
        Status = 0

        cldDocumentDate.Value = Today
    End Sub
#End Region

#Region " Add "
    ''' <summary>
    ''' Uses Or rather than OrElse, so JS_fErrorPro runs on every listed control even after one
    ''' fails, and each failure is flagged in a single pass. A True result from JS_fErrorPro counts
    ''' as an error here.
    ''' </summary>
    Private Function BefDetail() As Boolean
        AP_Err.Clear()
        BefDetail = True
        If JS_fErrorPro(nudOrglRate, 2, "") Or JS_fErrorPro(cmbPRTypeID1, 2, "") Or JS_fErrorPro(cmbPRTypeID2, 2, "") Or JS_fErrorPro(cmbOrglID, 2, "") Or JS_fErrorPro(cmbiData, 2, "") _
                Or JS_fErrorPro(txtMemoVN, 2, "") Or JS_fErrorPro(cmbOffAcctID, 2, "") Or JS_fErrorPro(cmbBranchID, 2, "") Then
            BefDetail = False
        End If

        ' ControlRequire must also pass, independent of the field checks above.
        If Not ControlRequire() Then BefDetail = False
    End Function

    ''' <summary>
    ''' Sub-codes are required per offset account: the account is registered under the current RowID
    ''' session, saved and checked. Each Is flag then makes its matching combo mandatory. All
    ''' flagged combos are checked, not just the first failure. RowID must already be set by the
    ''' caller.
    ''' </summary>
    Private Function RequiredSub() As Boolean
        RequiredSub = True

        Dim Req As New AP_RequireSubAcct
        With Req
            .SessionID = RowID

            .RowAdd(cmbOffAcctID.Text)
            .Save()
            .Check()

            If .IsJob Then
                If JS_fErrorPro(cmbJobID, 2, "") Then
                    RequiredSub = False
                End If
            End If

            If .IsCost Then
                If JS_fErrorPro(cmbCostID, 2, "") Then
                    RequiredSub = False
                End If
            End If

            If .IsACode1 Then
                If JS_fErrorPro(cmbACode1ID, 2, "") Then
                    RequiredSub = False
                End If
            End If

            If .IsACode2 Then
                If JS_fErrorPro(cmbACode2ID, 2, "") Then
                    RequiredSub = False
                End If
            End If

            If .IsACode3 Then
                If JS_fErrorPro(cmbACode3ID, 2, "") Then
                    RequiredSub = False
                End If
            End If

            If .IsACode4 Then
                If JS_fErrorPro(cmbACode4ID, 2, "") Then
                    RequiredSub = False
                End If
            End If

            If .IsACode5 Then
                If JS_fErrorPro(cmbACode5ID, 2, "") Then
                    RequiredSub = False
                End If
            End If
        End With
    End Function

    ''' <summary>
    ''' Binds _dt to the grid and sets Status to 1 when rows came back, else 0.
    ''' </summary>
    Private Sub DataLoad()
        Dim Key() As String = {"@DateBal", "@BranchID", "@OrglID", "@OrglRate", "@iData"}
        ' CByte converts the iData text and throws if it is not a whole number from 0 to 255.
        Dim Value() As Object = {cldDocumentDate.Value, cmbBranchID.Text, cmbOrglID.Text, nudOrglRate.Value, CByte(cmbiData.Text)}

        _dt = JS_fReturnDataTable("CB_spCashBalAdj_Load", Key, Value, True)
        ' Clearing the source first forces the grid to rebind even when the same DataTable
        ' reference is returned.
        dgvList.DataSource = Nothing
        dgvList.DataSource = _dt

        If dgvList.RowCount > 0 Then
            Status = 1
        Else
            Status = 0
        End If
    End Sub

    ''' <summary>
    ''' Stops without classifying when validation fails or no rows load, so Status stays at 0 or 1
    ''' from DataLoad.
    ''' </summary>
    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        If Not BefDetail() Then
            Exit Sub
        End If

        DataLoad()

        If dgvList.RowCount <= 0 Then
            Exit Sub
        End If

        ' SetTransID must run before SetDocID, because numbering picks rows by the TransID it
        ' writes.
        SetTransID()
        SetDocID("PV")
        SetDocID("RV")
        SetDocID("BP")
        SetDocID("BR")
        Status = 2
    End Sub

    Private Sub cmbOffAcctID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOffAcctID.SelectedIndexChanged
        txtOffAcctName.Text = cmbOffAcctID.ColValue(1)
    End Sub

    Private Sub cmbPRTypeID1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPRTypeID1.SelectedIndexChanged
        txtPRTypeName1.Text = cmbPRTypeID1.ColValue(1)
    End Sub

    Private Sub cmbPRTypeID2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPRTypeID2.SelectedIndexChanged
        txtPRTypeName2.Text = cmbPRTypeID2.ColValue(1)
    End Sub

    ''' <summary>
    ''' Picking an OrglID copies its ToDayRate into the rate box, overwriting any rate the user
    ''' typed.
    ''' </summary>
    Private Sub cmbOrglID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrglID.SelectedIndexChanged
        nudOrglRate.Value = cmbOrglID.ColValue("ToDayRate")
    End Sub

    ''' <summary>
    ''' Order matters: a new RowID is made first so RequiredSub, SaveDetail and Save all use the
    ''' same session. Any failing step stops the chain before posting, and a successful post is
    ''' logged and reloaded.
    ''' </summary>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        RowID = JS_NewID()

        If Not BefDetail() Then
            Exit Sub
        End If
        If Not RequiredSub() Then
            Exit Sub
        End If
        If Not SaveDetail(RowID) Then
            Exit Sub
        End If
        If Save() Then
            JS_sAuditLog(MenuID, "Add", "", 0)
            DataLoad()
        End If
    End Sub

    Private Function Save() As Boolean
        Save = False
        ' The whole post runs in one stored procedure call under one transaction, keyed only by
        ' the session, date and creator.
        Dim CNN As New SqlConnection(AP_Code.CNN)
        Dim CMD As New SqlCommand
        Dim Tran As SqlTransaction = Nothing
        Try
            CNN.Open()
            Tran = CNN.BeginTransaction("A")
            With CMD
                .Connection = CNN
                .CommandTimeout = 0
                .Transaction = Tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CB_spCashBalAdj_Save"
                .Parameters.AddWithValue("@SessionID", RowID)
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With

            Tran.Commit()
            Save = True
        Catch ex As Exception
            ' Rollback sits in its own Try so a rollback failure, or a missing transaction when
            ' Open failed, does not hide the original message.
            Try
                Tran.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
            CNN.Dispose()
            CMD.Dispose()
        End Try
    End Function

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
    End Sub

    ''' <summary>
    ''' Returns True only when every staged row was sent; any error is shown and returns False,
    ''' which stops SaveClick before Save.
    ''' </summary>
    Private Function SaveDetail(ByVal _SessionID As String) As Boolean
        SaveDetail = False

        Dim i As Integer
        Dim CNN As New SqlConnection(AP_Code.CNN)
        Dim CMST, CMD As New SqlCommand
        Dim dAda As New SqlDataAdapter
        Try
            ' Pushes a pending cell edit into _dt so the typed value is saved.
            dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)

            For i = 0 To _dt.Rows.Count - 1
                With _dt.Rows(i)
                    If .RowState = DataRowState.Deleted Then
                    Else
                        ' Unchanged rows are marked Added so GetChanges below picks them up;
                        ' without this only edited rows would be staged. Deleted rows are left
                        ' alone and are not sent.
                        If .RowState = DataRowState.Unchanged Then
                            .SetAdded()
                        End If
                        .EndEdit()
                    End If
                End With
            Next

            If CNN.State <> ConnectionState.Open Then
                CNN.Open()
            End If

            dAda.InsertCommand = CMST
            With dAda.InsertCommand
                .Connection = CNN
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "CB_spCashBalAdjTmp_Save"
                ' Parameters given a source column take each row's value, while AddWithValue
                ' parameters carry the same header value for every row.
                .Parameters.Add("@MRowID", SqlDbType.VarChar, 50, "MRowID")
                .Parameters.Add("@DocumentID", SqlDbType.VarChar, 50, "DocumentID")
                .Parameters.AddWithValue("@DocumentDate", cldDocumentDate.Value)

                .Parameters.AddWithValue("@OrglID", cmbOrglID.Text)
                .Parameters.AddWithValue("@OrglRate", nudOrglRate.Value)
                .Parameters.AddWithValue("@MemoVN", txtMemoVN.Text)
                .Parameters.AddWithValue("@MemoEG", txtMemoEG.Text)
                .Parameters.Add("@TransID", SqlDbType.VarChar, 50, "TransID")
                .Parameters.AddWithValue("@BranchID", cmbBranchID.Text)
                .Parameters.AddWithValue("@iData", cmbiData.Text)
                .Parameters.Add("@CashAcctID", SqlDbType.VarChar, 50, "AccountID")
                .Parameters.AddWithValue("@OffAcctID", cmbOffAcctID.Text)

                .Parameters.Add("@BaseDiff", SqlDbType.Decimal, 50, "BaseDiff")
                .Parameters.Add("@PRTypeID", SqlDbType.VarChar, 50, "PRTypeID")

                .Parameters.AddWithValue("@JobID", cmbJobID.Text)
                .Parameters.AddWithValue("@CostID", cmbCostID.Text)
                .Parameters.AddWithValue("@ACode1ID", cmbACode1ID.Text)
                .Parameters.AddWithValue("@ACode2ID", cmbACode2ID.Text)
                .Parameters.AddWithValue("@ACode3ID", cmbACode3ID.Text)
                .Parameters.AddWithValue("@ACode4ID", cmbACode4ID.Text)
                .Parameters.AddWithValue("@ACode5ID", cmbACode5ID.Text)

                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 0, "Remarks")
                .Parameters.Add("@AutomaticText", SqlDbType.VarChar, 50, "AutomaticText")

                .Parameters.AddWithValue("@SessionID", _SessionID)
            End With

            ' Modified rows go through the same procedure as added rows, so every row is staged by
            ' one command.
            dAda.UpdateCommand = dAda.InsertCommand
            Dim Ds As DataTable = _dt.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not (Ds Is Nothing) Then
                dAda.Update(Ds)
            End If

            SaveDetail = True
        Catch ex As Exception
            Call JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
            CNN.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Re-runs classification and numbering on the current rows without reloading them, so grid
    ''' edits to BaseDiff are reflected.
    ''' </summary>
    Private Sub btnID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnID.Click
        If dgvList.RowCount <= 0 Then
            Exit Sub
        End If
        SetTransID()
        SetDocID("PV")
        SetDocID("RV")
        SetDocID("BP")
        SetDocID("BR")
    End Sub

    ''' <summary>
    ''' Accounts whose ID starts with "111" get PV or RV, all others BP or BR. A BaseDiff above zero
    ''' picks PV or BP with PRTypeID2; zero or below picks RV or BR with PRTypeID1. Example: account
    ''' 1121 with BaseDiff -50 becomes BR.
    ''' </summary>
    Private Sub SetTransID()
        Dim i As Integer
        With dgvList
            For i = 0 To .RowCount - 1
                If .Item("AccountID", i).Value.ToString.StartsWith("111") Then
                    If .Item("BaseDiff", i).Value > 0 Then
                        .Item("TransID", i).Value = "PV"
                        .Item("PRTypeID", i).Value = cmbPRTypeID2.Text
                    Else
                        .Item("TransID", i).Value = "RV"
                        .Item("PRTypeID", i).Value = cmbPRTypeID1.Text
                    End If
                Else
                    If .Item("BaseDiff", i).Value > 0 Then
                        .Item("TransID", i).Value = "BP"
                        .Item("PRTypeID", i).Value = cmbPRTypeID2.Text
                    Else
                        .Item("TransID", i).Value = "BR"
                        .Item("PRTypeID", i).Value = cmbPRTypeID1.Text
                    End If
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Rows of one TransID get consecutive numbers from the next available value. Example:
    ''' MaxNumber 5 with three PV rows passes 5, 6 and 7 to CreateID in grid order.
    ''' </summary>
    Private Sub SetDocID(ByVal _TransID As String)
        Dim MyclsNum As JS_Automatic
        Dim MaxNumber As Integer = 0

        MyclsNum = New JS_Automatic()

        With MyclsNum
            .BranchID = cmbBranchID.Text
            .TransID = _TransID
            .iData = cmbiData.Text
            .ObjectID = ""
            .TransDate = cldDocumentDate.Value
            ' If no starting number can be made, this TransID's rows keep their previous
            ' DocumentID and AutomaticText.
            If .CreateID() Then
                MaxNumber = .MaxNumber
            Else
                Exit Sub
            End If
        End With

        Dim i As Integer
        With dgvList
            For i = 0 To .RowCount - 1
                ' Compares the TransID written by SetTransID, so rows edited to another value
                ' after classification are skipped.
                If .Item("TransID", i).Value.ToString.Equals(_TransID) Then
                    MyclsNum.CreateID(MaxNumber)
                    .Item("DocumentID", i).Value = MyclsNum.DocumentID
                    .Item("AutomaticText", i).Value = MyclsNum.AutomaticText
                    MaxNumber += 1
                End If
            Next
        End With
    End Sub
#End Region
End Class
