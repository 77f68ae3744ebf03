' Copies the production norm of one item size to a range of target sizes chosen on this dialog.
' The caller sets the item, colour and source size through the properties. Clicking Edit calls Run
' once for each target size, and each call runs one stored procedure in its own transaction, then
' writes an audit entry.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient
Public Class PM_frmProductionNormCopy2
    Dim _IV As New JS_IVSetup
    Public Property FItemID() As String
        Get
            Return txtFItemID.Text
        End Get
        Set(ByVal value As String)
            txtFItemID.Text = value
        End Set
    End Property
    Public Property FColorID() As String
        Get
            Return txtFColorID.Text
        End Get
        Set(ByVal value As String)
            txtFColorID.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the source size. The control's Decimal value is converted implicitly to Integer.
    ''' </summary>
    Public Property FItemSize() As Integer
        Get
            Return nudFItemSize.Value
        End Get
        Set(ByVal value As Integer)
            nudFItemSize.Value = value
        End Set
    End Property

    ''' <summary>
    ''' Both target pickers start at the setup's size bounds and are limited to them.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        nudSize1.Value = _IV.ItemSize1
        nudSize2.Value = _IV.ItemSize2

        nudSize1.Minimum = _IV.ItemSize1
        nudSize2.Minimum = _IV.ItemSize1

        nudSize1.Maximum = _IV.ItemSize2
        nudSize2.Maximum = _IV.ItemSize2


        JS_ActionBar1.Status = 1
        JS_ActionBar1.EditEnable = True
        JS_ActionBar1.CloseEnable = True

    End Sub

    ''' <summary>
    ''' Copies the norm from FItemSize to _Size. An error rolls back only this size and shows a
    ''' message. It does not stop the caller's loop.
    ''' </summary>
    Private Sub Run(ByVal _Size As Integer)
        Dim SQLCmd As New SqlCommand
        Dim CNN As New SqlConnection(AP_Code.CNN())
        Dim SQLTran As SqlTransaction = Nothing
        Try
            CNN.Open()
            SQLTran = CNN.BeginTransaction("A")
            With SQLCmd
                .Connection = CNN
                ' A timeout of 0 lets the procedure run without a time limit.
                .CommandTimeout = 0
                .Transaction = SQLTran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure

                .CommandText = "PM_spProductionNorm_CopySize"
                .Parameters.AddWithValue("@MRowID", RowID)
                .Parameters.AddWithValue("@FItemSize1", FItemSize)
                .Parameters.AddWithValue("@FItemSize2", _Size)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            SQLTran.Commit()
            ' Lưu nhật ký thao tác
            JS_sAuditLog(MenuAllow.MenuID, "Add", FItemID & "_" & FColorID, FItemSize)
        Catch ex As Exception
            ' The rollback has its own Try because SQLTran is still Nothing if Open fails.
            Try
                SQLTran.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Close()
            CNN.Dispose()
            SQLCmd.Dispose()
        End Try
    End Sub
    Private Sub JS_ActionBar1_EditClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        Dim i1 As Integer = nudSize1.Value
        Dim i2 As Integer = nudSize2.Value


        ' For example, 38 to 40 gives Run(38), Run(39) and Run(40). If the start is above the end,
        ' nothing runs, but the dialog still returns OK.
        For i As Integer = i1 To i2
            Run(i)
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
