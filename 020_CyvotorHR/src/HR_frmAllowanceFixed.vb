' Edits the fixed value of one allowance, identified by AllowanceID, which must be set before the
' form loads because loading queries by it. On load the value-ID combo is filled, then DataLoad
' copies the stored value ID and amount into the controls and sets Status to 1. Edit switches
' Status to 3, and Undo simply reloads. Save checks both controls against the current Status,
' writes them through the HR_spAllowanceFixed stored procedure inside a transaction, and reloads
' on success so the form shows what was stored.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

Public Class HR_frmAllowanceFixed
    
#Region " Biến và thuộc tính"
    ''' <summary>
    ''' Held in a field rather than a control, and used as the key for both the load query and the
    ''' stored procedure call.
    ''' </summary>
    Private _AllowanceID As String
    Public Property AllowanceID()
        Get
            Return _AllowanceID
        End Get
        Set(value)
            _AllowanceID = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the text box directly, so a value set before the form is shown appears on
    ''' screen.
    ''' </summary>
    Public Property AllowanceName()
        Get
            Return txtAllowanceName.Text
        End Get
        Set(value)
            txtAllowanceName.Text = value
        End Set
    End Property

    Private _AllowanceTypeID As String
    Public Property AllowanceTypeID()
        Get
            Return _AllowanceTypeID
        End Get
        Set(value)
            _AllowanceTypeID = value
        End Set
    End Property

    Public Property AllowanceTypeName()
        Get
            Return txtAllowanceTypeName.Text
        End Get
        Set(value)
            txtAllowanceTypeName.Text = value
        End Set
    End Property

#End Region

#Region " DataLoad "
    Private Sub DataLoad()
        Dim sSQL As String = "SELECT AllowanceValueID, " & _
                                    "AllowanceValue " & _
                             "FROM HR_tblAllowanceList WHERE AllowanceID=@AllowanceID"
        Dim dt As New DataTable
        dt = Data.JS_fReturnDataTable(sSQL, New String() {"@AllowanceID"}, New Object() {AllowanceID}, False)
        ' Only the first row is used. If no row matches, the controls keep whatever they already
        ' held, so a reload does not clear unsaved edits when the allowance has no row.
        If dt.Rows.Count > 0 Then
            cmbAllowanceValueID.Text = Funs.JS_fIsNull(dt.Rows(0).Item("AllowanceValueID"), "")
            nudAllowanceValue.Value = dt.Rows(0).Item("AllowanceValue")
        End If
        ' Reached whether or not a row was found, so every load, undo and successful save puts the
        ' form back in this state.
        Status = 1
    End Sub
#End Region

#Region " Form Event"

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ComboAP.JS_sAPSystemList(cmbAllowanceValueID, "AllowanceValueID", "")
        DataLoad()  ' Load dữ liệu Edit
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Status = 3
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        DataLoad()
    End Sub
    Private Function BefSave() As Boolean
        If Funs.JS_fErrorPro(cmbAllowanceValueID, Status, "") OrElse _
           Funs.JS_fErrorPro(nudAllowanceValue, Status, "") Then
            Return False
        End If
        Return True
    End Function

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' Validation runs first, and a failed save skips the reload, so the user's entries stay on
        ' screen to correct.
        If BefSave() = False Then Exit Sub
        If Save() = False Then Exit Sub
        DataLoad()
    End Sub

    Private Function Save() As Boolean
        Save = False

        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim cmd As New SqlClient.SqlCommand
        Dim Tran As SqlClient.SqlTransaction = Nothing
        Try
            cnn.Open()
            Tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Transaction = Tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_spAllowanceFixed"

                .Parameters.AddWithValue("@AllowanceID", AllowanceID)
                .Parameters.AddWithValue("@AllowanceValueID", cmbAllowanceValueID.Text)
                .Parameters.AddWithValue("@AllowanceValue", nudAllowanceValue.Value)
                .ExecuteNonQuery()
            End With
            Tran.Commit()           'Commit giao dịch
            Save = True
        Catch ex As Exception
            Try
                ' Any error from the rollback is swallowed, so the user sees the original failure
                ' message instead.
                Tran.Rollback()
            Catch exx As Exception
            End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Runs on success and on failure alike, so the connection and command are released
            ' either way.
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function

    Private Sub cmbAllowanceValueID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAllowanceValueID.SelectedIndexChanged
        ' Updates the name box whenever the selection changes, including changes caused by setting
        ' the combo's Text in DataLoad.
        txtAllowanceValueName.Text = cmbAllowanceValueID.ColValue(1)
    End Sub
#End Region

End Class
