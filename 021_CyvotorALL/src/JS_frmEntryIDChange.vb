Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Common
Imports System.Data.SqlClient

''' <summary>
''' Dialog for giving a posted document a new number. DialogResult is set to OK only after the save
''' commits and the audit entry is written. Escape sets Cancel.
''' </summary>
Public Class JS_frmEntryIDChange

#Region " Public Properties "

    ''' <summary>
    ''' Gets or sets Transaction Name
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property TransName() As String
        Get
            Return txtTransName.Text
        End Get
        Set(ByVal value As String)
            txtTransName.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets EntryID1
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property EntryID1() As String
        Get
            Return txtEntryID1.Text
        End Get
        Set(ByVal value As String)
            txtEntryID1.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets EntryID2
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property EntryID2() As String
        Get
            ' The new-number box forces typed input to upper case, ASCII, and at most 15
            ' characters.
            Return txtEntryID2.Text
        End Get
        Set(ByVal value As String)
            txtEntryID2.Text = value
        End Set
    End Property

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Handles the SaveClick event of the JS_ActionBar1 control.
    ''' </summary>
    ''' <param name="Sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    ''' <remarks></remarks>
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        '//BEFORE SAVE
        If Not BefSave() Then
            Return
        End If
        '//SAVE
        If Not Save() Then
            ' Returning here skips the audit log and leaves the dialog open, so a failed save is
            ' never logged.
            Return
        End If
        '//AFTER SAVED
        JS_sAuditLog(TransID, "Changed ID", Me.EntryID1 & "-" & Me.EntryID2, 0D)
        '//DIALOG OK
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Befores the save.
    ''' </summary>
    ''' <returns>Boolean.</returns>
    ''' <remarks></remarks>
    Private Function BefSave() As Boolean
        '//EMPTY EntryID2
        If JS_fErrorPro(txtEntryID2, 2, "") Then
            Return False
        End If
        '//DUPLICATE OLD AND NEW EntryID
        If String.Compare(txtEntryID1.Text, txtEntryID2.Text) = 0 Then
            Call AP_Err.SetError(txtEntryID2, "Anh/Chị phải nhập số chứng từ mới.")
            txtEntryID2.Focus()
            Return False
        End If
        '//DUPLICATE ENTRYID
        If JS_DupEntryID(TransID, RowID, txtEntryID2.Text) Then
            Call AP_Err.SetError(txtEntryID2, "Số chứng từ đã tồn tại.")
            txtEntryID2.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Saves this instance.
    ''' </summary>
    ''' <returns>Boolean.</returns>
    ''' <remarks></remarks>
    Private Function Save() As Boolean
        Dim blnNotErr As Boolean = False
        Dim objCMD As New SqlCommand
        ' Open runs inside the Try, so a connection failure is shown by JS_sErrShow.
        Dim objConn As New SqlConnection(AP_Code.CNN())
        Dim objMyTrans As SqlTransaction = Nothing
        Try
            '//OPEN CONNECTION
            Call objConn.Open()
            '//INIT TRANSACTION
            ' The stored procedure's changes run in one transaction, so they commit or roll back
            ' together.
            objMyTrans = objConn.BeginTransaction("A")
            '// Run SQL
            With objCMD
                .Connection = objConn
                ' Zero means no timeout, so a blocked procedure waits indefinitely.
                .CommandTimeout = 0
                .Transaction = objMyTrans

                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "AP_spEntryIDChanged"
                .Parameters.AddWithValue("@TransID", TransID)
                .Parameters.AddWithValue("@MRowID", Me.RowID)
                .Parameters.AddWithValue("@EntryID1", Me.EntryID1)
                .Parameters.AddWithValue("@EntryID2", Me.EntryID2)

                .ExecuteNonQuery()
            End With
            '// submit all changes.
            Call objMyTrans.Commit()
            blnNotErr = True
        Catch ex As Exception
            ' Rollback has its own Try so that a failing rollback cannot hide the original error
            ' shown next.
            Try
                Call objMyTrans.Rollback()
            Catch ex1 As Exception
            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            objConn.Close()
            objConn.Dispose()
            objCMD.Dispose()

        End Try
        Return blnNotErr
    End Function

    ''' <summary>
    ''' Handles the Activated event of the JS_frmEntryIDChange control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    ''' <remarks></remarks>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires every time the form regains focus, so focus always returns to the new
        ' number.
        Call txtEntryID2.Focus()
        JS_ActionBar1.CloseEnable = True
    End Sub

    ''' <summary>
    ''' Handles the KeyDown event of the JS_frmEntryIDChange control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="System.Windows.Forms.KeyEventArgs" /> instance containing the event data.</param>
    ''' <remarks></remarks>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' KeyPreview is on, so Escape reaches the form even while a text box has focus.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

#End Region

End Class
