' Lets the user pick asset documents for one object and send their detail lines to a temporary
' save procedure. The list grid and the header controls share one BindingSource, so moving to
' another document changes txtMRowID, whose TextChanged handler reloads the detail grid for that
' document. Searches go through Find, which saves a branch-filter session keyed by RowID before
' calling the find procedure. On the Edit action a fresh RowID is generated and SaveDetail writes
' every detail row under that session key; only when it succeeds does the form close with
' DialogResult OK.
#Region " Imports ... "
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports DevComponents.DotNetBar
Imports Cyvotor.ALL
#End Region

Public Class FA_frmReturnAssetFAB
    Inherits Libs.JS_Form

#Region " Declare Data Variables ... "
    ''' <summary>
    ''' Filters the document list; must be set before the form loads, because Grid reads it into the
    ''' fixed SQL condition.
    ''' </summary>
    Public Property ObjectID() As String
    Public ReadOnly Property RowSelected() As DataRow
        Get
            ' This is only valid while at least one document is listed. On an empty list
            ' there is no current row and the row lookup fails.
            Return CType(bds.Current, DataRowView).Row
        End Get
    End Property
#End Region

#Region " Declare Local variables ... "
    ''' <summary>
    ''' Supplies OpenListID and PeriodID, which pick the default list condition in Grid.
    ''' </summary>
    Private _AP As New JS_APSetup
    Private _dtList As New DataTable
    Private _dtDetail As New DataTable
    ''' <summary>
    ''' Shared by dgvList and the header bindings, so the list selection drives every bound header
    ''' field.
    ''' </summary>
    Private bds As New BindingSource
#End Region

#Region " Functions & Subs Local ...  "
    'Grid
    Private Sub Grid()
        With New JS_GridCol("FN", dgvList)

            With dgvList
                .AutoGenerateColumns = False
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .IsUsedID = True
                .IsUseAdvMenu = True
                .IsUseSearchBar = True
                .IsUseSummaryBar = False
                .ReadOnly = True
                .CreatePanel()
                ' Default list condition by setup: "01" limits the list to documents dated today,
                ' "02" to the current period. Any other value uses a condition on an empty
                ' DocumentID.
                Select Case _AP.OpenListID
                    Case "01"
                        .SQLNoRow = "(G.DocumentDate=" & JS_fCDate(Today) & ")"
                    Case "02"
                        .SQLNoRow = "(G.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
                    Case Else
                        .SQLNoRow = "(G.DocumentID='')"
                End Select

                ' Always added on top of the user's search: only documents with IsPT=0 that belong
                ' to this form's ObjectID. Single quotes are doubled so the value stays inside the
                ' SQL literal.
                .SQLException = "(P.IsPT=0)"
                .SQLException &= " AND (G.ObjectID='" & Replace(ObjectID, "'", "''") & "')"
            End With

        End With
    End Sub
    'GridDetail
    Private Sub GridDetail()
        With New JS_GridCol("FNFUD", dgvDetail)

            With dgvDetail
                .AutoGenerateColumns = False
                .ReadOnly = False
                .EnterMode = JS_Grid.EnterModeValue.MoveNext

                ' The only column the user is meant to change; its value is sent as @Selected in
                ' SaveDetail.
                .CreateCheck("Selected")



            End With
        End With
    End Sub
    Private Sub Bind()
        With txtMRowID
            ' Binding MRowID into a text box gives the TextChanged event that loads the detail for
            ' each newly current document.
            .DataBindings.Add(New Binding("Text", bds, "MRowID", True))
        End With
        With txtDocumentID
            .DataBindings.Add(New Binding("Text", bds, "DocumentID", True))
        End With
        With cldDocumentDate
            .DataBindings.Add(New Binding("Value", bds, "DocumentDate", True))
        End With
        With txtMemoVN
            .DataBindings.Add(New Binding("Text", bds, "MemoVN", True))
        End With
        With cmbObjectID
            .DataBindings.Add(New Binding("Text", bds, "ObjectID", True))
        End With
        With txtCreatorID
            .DataBindings.Add(New Binding("Text", bds, "CreatorID", True))
        End With
    End Sub
    Private Sub dgvList_FindClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.FindClick
        Find(dgvList.SQLWhere, "")
    End Sub
    ''' <summary>
    ''' Stores a session for RowID that allows every BranchID code ("%"), and the find procedure
    ''' uses it with the two where clauses. If that save fails, the search stops and the grid keeps
    ''' its previous rows.
    ''' </summary>
    Private Sub Find(ByVal _Where1 As String, ByVal _Where2 As String)
        Dim oSS As New JS_Session
        With oSS
            .CFID = "BranchID"
            .SessionID = RowID
            .CodeID = "%"
            .iAllow = 1
            If Not .Save12 Then Return
        End With
        Dim s_ParamName() As String = {"@SessionID", "@Where1", "@Where2", "@OutputName"}
        Dim s_ParamValue() As Object = {RowID, _Where1, _Where2, JS_OutputName}
        _dtList = JS_fReturnDataTable("FA_spNewAsset_Find", s_ParamName, s_ParamValue, True)
        ' The new table replaces the BindingSource data, so the header bindings follow the new
        ' list without being rebound.
        bds.DataSource = _dtList
        dgvList.DataSource = bds
    End Sub
#End Region

#Region " Functions & Subs  Detail ...  "
    Private Sub LoadDetail(ByVal _MRowID As String)
        _dtDetail = JS_fReturnDataTable("FA_spNewAssetDetail_Load", New String() {"@MRowID"}, New Object() {_MRowID}, True)
        dgvDetail.DataSource = _dtDetail
        ' With no detail lines, Edit is disabled, so SaveDetail cannot run on an empty table.
        If Not dgvDetail.RowCount > 0 Then
            JS_ActionBar1.EditEnable = False
            Status = 0
        Else
            Status = 1
            JS_ActionBar1.EditEnable = True
        End If
    End Sub
#End Region

#Region " Form Events ... "
    Private Sub Me_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        CanEdit = True
        Status = 1

        ' The grids are configured before the first search, so the default and fixed conditions
        ' are in place when dgvList.Find runs. Bind comes last, after the list has data.
        Grid()
        GridDetail()
        dgvList.Find()
        Bind()
    End Sub
    Private Sub txtMRowID_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtMRowID.TextChanged

        LoadDetail(txtMRowID.Text)
    End Sub
#End Region

#Region " Transaction ... "
    Private Function SaveDetail() As Boolean
        Dim bRet As Boolean = False

        Dim cmd As New SqlCommand
        Dim cmdD As New SqlCommand
        Dim cnn As New SqlConnection(AP_Code.CNN())
        Dim ada As New SqlDataAdapter
        Try
            ' Pushes a pending checkbox edit into _dtDetail. Without this, the box that was ticked
            ' last could still be only in the grid and be saved with its old value.
            dgvDetail.CommitEdit(DataGridViewDataErrorContexts.Commit)
            For i As Integer = 0 To _dtDetail.Rows.Count - 1
                With _dtDetail.Rows(i)
                    If .RowState = DataRowState.Deleted Then
                        Continue For
                    ' GetChanges returns only Added or Modified rows, so Unchanged rows are marked
                    ' Added to send every line. Example: three rows, two untouched and one ticked,
                    ' become two Added and one Modified, and GetChanges returns all three.
                    ElseIf .RowState = DataRowState.Unchanged Then
                        .SetAdded()
                    End If
                    .EndEdit()
                End With
            Next
            '-----------------------------------------------------
            If cnn.State <> ConnectionState.Open Then cnn.Open()
            '-----------------------------------------------------
            ada.InsertCommand = cmd
            With ada.InsertCommand
                .Connection = cnn
                ' Zero means the command waits without a time limit.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "FA_spNewAssetDetailTmp_Save"
                .Parameters.Add("@Selected", SqlDbType.Bit, 2, "Selected")
                ' Each parameter takes its value from the named column of the row being sent; here
                ' the row's RowID column goes into @SRowID.
                .Parameters.Add("@SRowID", SqlDbType.VarChar, 50, "RowID")
                .Parameters.Add("@AssetID", SqlDbType.VarChar, 30, "AssetID")
                .Parameters.Add("@CardID", SqlDbType.VarChar, 50, "CardID")
                .Parameters.Add("@CardNo", SqlDbType.VarChar, 30, "CardNo")
                .Parameters.Add("@InvQty", SqlDbType.Decimal, 20, "InvQty")
                .Parameters.Add("@InvUnit", SqlDbType.Decimal, 20, "InvUnit")
                .Parameters.Add("@OrglAmtBefDisc", SqlDbType.Decimal, 20, "OrglAmtBefDisc")
                .Parameters.Add("@BaseAmtBefDisc", SqlDbType.Decimal, 20, "BaseAmtBefDisc")
                .Parameters.Add("@DiscPercent", SqlDbType.Decimal, 20, "DiscPercent")
                .Parameters.Add("@OrglAmtDisc", SqlDbType.Decimal, 20, "OrglAmtDisc")
                .Parameters.Add("@BaseAmtDisc", SqlDbType.Decimal, 20, "BaseAmtDisc")
                .Parameters.Add("@ExcisePercent", SqlDbType.Decimal, 20, "ExcisePercent")
                .Parameters.Add("@ExciseOrglAmt", SqlDbType.Decimal, 20, "ExciseOrglAmt")
                .Parameters.Add("@ExciseBaseAmt", SqlDbType.Decimal, 20, "ExciseBaseAmt")
                .Parameters.Add("@ImpTaxPercent", SqlDbType.Decimal, 20, "ImpTaxPercent")
                .Parameters.Add("@ImpTaxOrglAmt", SqlDbType.Decimal, 20, "ImpTaxOrglAmt")
                .Parameters.Add("@ImpTaxBaseAmt", SqlDbType.Decimal, 20, "ImpTaxBaseAmt")
                .Parameters.Add("@VATID", SqlDbType.VarChar, 20, "VATID")
                .Parameters.Add("@OrglAmtBefVAT", SqlDbType.Decimal, 20, "OrglAmtBefVAT")
                .Parameters.Add("@BaseAmtBefVAT", SqlDbType.Decimal, 20, "BaseAmtBefVAT")
                .Parameters.Add("@OrglAmtVAT", SqlDbType.Decimal, 20, "OrglAmtVAT")
                .Parameters.Add("@BaseAmtVAT", SqlDbType.Decimal, 20, "BaseAmtVAT")
                .Parameters.Add("@FAAcctID", SqlDbType.VarChar, 30, "FAAcctID")
                .Parameters.Add("@DepAcctID", SqlDbType.VarChar, 30, "DepAcctID")
                .Parameters.Add("@ExpAcctID", SqlDbType.VarChar, 30, "ExpAcctID")
                .Parameters.Add("@FALife", SqlDbType.Int, 30, "FALife")
                .Parameters.Add("@UsedDate", SqlDbType.DateTime, 30, "UsedDate")
                .Parameters.Add("@StatusID", SqlDbType.VarChar, 30, "StatusID")
                .Parameters.Add("@DepartmentID", SqlDbType.VarChar, 30, "DepartmentID")
                .Parameters.Add("@UserID", SqlDbType.VarChar, 30, "UserID")
                .Parameters.Add("@Remarks", SqlDbType.NVarChar, 250, "Remarks")
                .Parameters.Add("@iRow", SqlDbType.Int, 250, "iRow")
                ' Same value for every row: the session key created in EditClick, which groups
                ' this batch in the temporary save.
                .Parameters.AddWithValue("@SessionID", RowID)
            End With
            ' Inserts and updates use the same procedure, so Added rows and Modified rows are sent
            ' the same way.
            ada.UpdateCommand = ada.InsertCommand
            Dim dt As DataTable = _dtDetail.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If Not dt Is Nothing Then
                ada.Update(dt)
            End If
            bRet = True
        Catch ex As Exception
            ' On any failure the message is shown and False is returned, so the form stays open.
            ' The Finally block still closes the connection.
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
        End Try
        Return bRet
    End Function
   
#End Region

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' A new RowID for each attempt means each save batch gets its own session key.
        RowID = JS_NewID()
        If SaveDetail() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

End Class
