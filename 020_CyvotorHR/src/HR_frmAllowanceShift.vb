Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common

''' <summary>
''' The allowance of each shift for an allowance type paid by shift (the types other than A01 and A09).
''' </summary>
Public Class HR_frmAllowanceShift
    
#Region " Biến và thuộc tính"
    Private _AllowanceID As String
    ''' <summary>
    ''' Must be set before the form loads, since DataLoad and Save both filter by it.
    ''' </summary>
    Public Property AllowanceID()
        Get
            Return _AllowanceID
        End Get
        Set(value)
            _AllowanceID = value
        End Set
    End Property

    ''' <summary>
    ''' The name lives only in the text box, so setting it before the form loads fills the box
    ''' directly, and reading it returns whatever the box currently shows.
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
    ''' <summary>
    ''' Unlike AllowanceName, the type ID has no control of its own and is held only in a field.
    ''' </summary>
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
        ' One row per shift with the allowance it gets.
        dgvList.DataSource = Data.JS_fReturnDataTable("HR_spAllowanceShift_Load", New String() {"@AllowanceID"}, New Object() {AllowanceID}, True)
        ' Status goes back to 1 after every load, so both Undo and a successful Save end the edit
        ' and return the grid to viewing.
        Status = 1
    End Sub
#End Region

#Region " Form Event"

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The column layout comes from JS_GridCol, and AutoGenerateColumns is off, so only the
        ' defined columns appear.
        Dim _Col As New JS_GridCol("HRASH", dgvList)
        With dgvList
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
        End With
        ' DataLoad runs after the grid is configured, so the loaded table fills the predefined
        ' columns.
        DataLoad()
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Edit only switches the status. Cell values reach the database only through Save.
        Status = 3
    End Sub

    Private Sub JS_ActionBar1_UndoClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.UndoClick
        ' Undo discards unsaved cell edits by reloading the rows from the database.
        DataLoad()
    End Sub

    Private Sub JS_ActionBar1_StatusChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.StatusChanged
        ' Only the allowance of each shift is entered, and only while editing.
        For Each _Col As DataGridViewColumn In dgvList.Columns
            ' For example, in status 3 the AllowanceValue column gets ReadOnly False and every
            ' other column gets True. In status 1, every column is read-only.
            _Col.ReadOnly = Status < 2 OrElse _Col.Name <> "AllowanceValue"
        Next
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        ' A failed save keeps the edits on screen. A successful one reloads, so the grid shows the
        ' stored values.
        If Save() = False Then Exit Sub
        DataLoad()
    End Sub

    Private Function Save() As Boolean
        Save = False
        ' This commits a value still in the cell editor into the table before GetChanges reads it.
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Dim _dt As DataTable = dgvList.DataSource
        Dim cnn As New SqlClient.SqlConnection(AP_Code.CNN)
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        ' If Open fails, Tran is still Nothing. The Rollback in Catch then throws inside its own
        ' Try and is ignored, so the original error message is the one shown.
        Dim Tran As SqlClient.SqlTransaction = Nothing
        Try
            cnn.Open()
            Tran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn
                .CommandTimeout = 0
                .Transaction = Tran
                .CommandType = CommandType.StoredProcedure
                .CommandText = "HR_spAllowanceShift_Save"
                .Parameters.AddWithValue("@AllowanceID", AllowanceID)
                ' These two parameters name source columns, so da.Update fills them from each row.
                ' @AllowanceID stays the same for every row.
                .Parameters.Add("@ShiftID", SqlDbType.VarChar, 50, "ShiftID")
                .Parameters.Add("@AllowanceValue", SqlDbType.Decimal, 28, "AllowanceValue")
            End With
            da.UpdateCommand = cmd
            ' One command serves both inserts and updates, so the stored procedure receives every
            ' changed shift the same way.
            da.InsertCommand = cmd
            ' Only added and modified rows are sent. When nothing changed, GetChanges returns
            ' Nothing, nothing is sent, and the commit still makes Save return True.
            Dim _Change As DataTable = _dt.GetChanges(DataRowState.Added Or DataRowState.Modified)
            If _Change IsNot Nothing Then da.Update(_Change)
            Tran.Commit()
            Save = True
        Catch ex As Exception
            Try
                Tran.Rollback()
            Catch exx As Exception
            End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Function
#End Region

End Class
