' Renames a catalog code from an old value to a new one that the user enters. The properties fill
' and read the form's text boxes, and setting ID1 also records RowID, which Save sends as the old
' code. A save click runs BefSave, which validates the new code and checks whether it already
' exists in the catalog named by TransID. Save then runs that catalog's move procedure inside a
' transaction. An audit entry is written and the dialog closes with OK only after both steps
' succeed.
Imports Cyvotor.Libs.Common.AP_Err
Imports System.Data.SqlClient
Imports Cyvotor.Libs.Common.AP_Code

Public Class JS_frmCFIDChange

    Public Property CFName() As String
        Get
            Return CStr(Me.txtCFName.Text)
        End Get

        Set(ByVal Value As String)
            Me.txtCFName.Text = Value
        End Set
    End Property

    Public Property ID1() As String
        Get
            Return CStr(Me.txtID1.Text)
        End Get
        Set(ByVal Value As String)
            Me.txtID1.Text = Value
            ' Save passes RowID, not the text box, as @ID1, so ID1 must be assigned before the
            ' user saves.
            Me.RowID = Value
        End Set
    End Property

    Public Property ID2() As String
        Get
            Return CStr(Me.txtID2.Text)
        End Get
        Set(ByVal Value As String)
            Me.txtID2.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Because the property is a Byte, callers can set a length limit of at most 255 for the new
    ''' code.
    ''' </summary>
    Public Property MaxLen() As Byte
        Get
            Return CByte(Me.txtID2.MaxLength)
        End Get
        Set(ByVal Value As Byte)
            Me.txtID2.MaxLength = Value
        End Set
    End Property

#Region "Save"
    Private Sub JS_ActionBar1_SaveClick( _
ByVal Sender As System.Object, _
ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A failed check or a failed save exits here, so the dialog stays open with no audit entry
        ' and no OK result.
        If Not BefSave() Then Exit Sub
        If Not Save() Then Exit Sub
        ' The audit detail joins both codes with a hyphen, so renaming A01 to B02 logs "A01-B02".
        Libs.Subs.JS_sAuditLog(Me.MenuID, "Changed ID", ID1 & "-" & ID2, 0)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Function BefSave() As Boolean
        ' A True result from JS_fErrorPro on the new-code box stops the save before any other
        ' check runs.
        If Libs.Funs.JS_fErrorPro(Me.txtID2, 2, "") Then Return False

        ' String.Compare is case-sensitive here, so changing "abc" to "ABC" passes this check.
        If String.Compare(CStr(Me.txtID1.Text), CStr(Me.txtID2.Text)) = 0 Then
            Libs.Common.AP_Err.SetError(Me.txtID2, "Anh/Chị phải nhập mã mới.")
            Me.txtID2.Focus()
            Return False
        End If

        ' The new code already exists. With chkIsDel checked, the user is asked whether to merge
        ' the old code's data into it, and Yes falls through to Return True. Otherwise the save is
        ' blocked.
        If ExistID() Then
            Libs.Common.AP_Err.SetError(Me.txtID2, "Mã danh mục đã tồn tại.")
            Me.txtID2.Focus()

            If Me.chkIsDel.Checked Then
                If Libs.Funs.JS_fMsgBox("Mã Mới muốn đổi sang đã tồn tại. Anh/Chị có" & _
                    " muốn GỘP CHUNG DỮ LIỆU của của Mã " & Me.txtID1.Text & _
                    " cần sửa vào Mã " & Me.txtID2.Text & " không?", _
                     MsgBoxStyle.YesNo, Libs.JS_Enum.JS_MsgImage.Question, _
                     Libs.JS_Enum.JS_MsgButton.Both) = _
                     DialogResult.No Then Return False
            Else
                Libs.Common.AP_Err.SetError(Me.txtID2, "Mã danh mục đã tồn tại.")
                Me.txtID2.Focus()
                Return False
            End If
        End If
        Return True
    End Function

    Private Function Save() As Boolean
        Dim strSP As String = SP()
        ' An unmapped TransID returns an empty name, so Save ends with False and runs no command.
        If strSP.Equals("") Then Return False
        Dim blnTrans As Boolean = False
        'input ID1,ID2,IsDel
        'Biến text (SP)
        'Tạo tạm Connection và Command tạm SqlConnection, SqlCommand
        Dim sqlConn As New SqlConnection(Libs.Common.AP_Code.CNN())
        Dim sqlCommand As New SqlCommand
        Dim sqlTrans As SqlTransaction = Nothing

        Try
            sqlConn.Open()

            'Bắt đầu chuyển tác vụ
            sqlTrans = sqlConn.BeginTransaction("A")

            '========== Chuẩn bị thực thi lệnh cho phần 'Change' ==========
            With sqlCommand
                .Connection = sqlConn
                ' A timeout of 0 lets a long move or merge run without being cut off.
                .CommandTimeout = 0
                .Transaction = sqlTrans
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = strSP 'strSP là biến text (SP)
                .Parameters.AddWithValue("@ID1", RowID)
                .Parameters.AddWithValue("@ID2", ID2)
                .Parameters.AddWithValue("@IsDel", 1)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            'Thực hiện Commit
            sqlTrans.Commit()

            ' The flag becomes True only after a successful commit, and it is the value Save
            ' returns.
            blnTrans = True

        Catch ex As Exception
            ' sqlTrans is still Nothing if Open or BeginTransaction failed, so errors from
            ' Rollback are swallowed and the original message is shown.
            Try                                'Có lỗi, tiến hành Rollback
                sqlTrans.Rollback()
            Catch ex2 As Exception
            End Try
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' This runs on both commit and rollback, so the temporary connection and command are
            ' always released.
            sqlConn.Close()
            sqlConn.Dispose()
            sqlCommand.Dispose()
        End Try
        Return blnTrans
    End Function


    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.txtID2.Focus()
        ' Focus goes to the new-code box so the user can type at once.
        Me.JS_ActionBar1.CloseEnable = True
    End Sub

    Private Sub Me_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Setting DialogResult closes a form shown modally, and the caller receives Cancel.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Function ExistID() As Boolean
        Dim dtb As New DataTable
        Dim strTableName As String = "CF_spExisted"
        Dim aFields() As String = {"@CFID", "@ID"}
        ' Any row returned for this catalog and new code counts as an existing code.
        Dim aValues() As Object = {Me.TransID, Me.ID2}

        dtb = Libs.Data.JS_fReturnDataTable(strTableName, aFields, aValues, True)
        If dtb.Rows.Count > 0 Then Return True
        Return False
    End Function

    Private Function SP() As String
        ' Each supported catalog maps to its own move procedure, and other values get an empty
        ' name.
        Select Case Me.TransID
            Case "DepartmentID"
                Return "AP_spDepartmentList_Move"
            Case "AccountID"
                Return "CF_spAccountList_Move"
            Case "JobID"
                Return "CF_spJobList_Move"
            Case "CostID"
                Return "CF_spCostList_Move"
            Case "ColorID"
                Return "CF_spItemColorList_Move"
            Case "ItemID"
                Return "CF_spItemList_Move"
            Case "StoreID"
                Return "CF_spStoreList_Move"
            Case "ItemGrpID"
                Return "CF_spItemGrpList_Move"
            Case "ObjectID"
                Return "CF_spObjectList_Move"
            Case "PRTypeID"
                Return "CF_spPRTypeList_Move"
            Case "VATID"
                Return "CF_spVATList_Move"
            Case "AllowanceID"
                Return "HR_spAllowanceList_Move"
            Case "DetailID"
                Return "FM_spDetailList_Move"
            Case "FMAssetID"
                Return "FM_spAssetList_Move"
            Case "EmployeeID"
                Return "HR_spEmployeeList_Move"
            Case "StageID"
                Return "CF_spStageList_Move"
            Case "TransporterID"
                Return "CF_spTransporterList_Move"
            Case Else
                Return ""

        End Select
    End Function

#End Region

End Class
