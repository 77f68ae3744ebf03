' Looks up a typed entry ID through the stored procedure AP_spSearch and, on a match, hands the
' filled JS_MenuRun to MenuERP.JS_MenuERP before closing the dialog with OK. The OK button and
' Enter in txtMenuID run the same path. A miss clears the box and keeps the dialog open. Cancel or
' Escape closes it with Cancel.
Imports Cyvotor.Libs
Namespace Cyvotor.ERP
Public Class AP_frmSearch
    ''' <summary>
    ''' Runs on every activation, so the ID box is ready to be overwritten.
    ''' </summary>
    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call txtMenuID.Focus()
        Call txtMenuID.SelectAll()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim _Menu As Cyvotor.Libs.JS_MenuRun = New Cyvotor.Libs.JS_MenuRun
        If Search(txtMenuID.Text, _Menu) Then
            Call MenuERP.JS_MenuERP(_Menu)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            txtMenuID.Text = ""
            Exit Sub
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Fills the caller's _Menu in place and reports whether a row was found.
    ''' </summary>
    Private Function Search(ByVal _EntryID As String, ByRef _Menu As Cyvotor.Libs.JS_MenuRun) As Boolean
        ' Only an exactly empty string skips the query; a lone space still runs it.
        If _EntryID.Equals("") = True Then
            Return False
        End If

        Dim _Result As Boolean = False
        Dim _dt As DataTable = New DataTable
        _dt = Data.JS_fReturnDataTable("AP_spSearch", New String() {"@EntryID"}, New Object() {_EntryID}, True)
        ' Only the first row is read, and MRowID feeds both EntryID and RowID; zero rows leave
        ' _Menu untouched.
        If _dt.Rows.Count > 0 Then
            _Menu.IsThrilldown = True
            _Menu.MenuID = _dt.Rows(0).Item("TransID")
            _Menu.ModuleID = _dt.Rows(0).Item("ModuleID")
            _Menu.EntryID = _dt.Rows(0).Item("MRowID")
            _Menu.RowID = _dt.Rows(0).Item("MRowID")
            _Result = True
        End If
        Return _Result
    End Function

    Private Sub txtMenuID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMenuID.KeyDown
        ' Other keys pass through unchanged.
        If e.KeyCode = Keys.Enter Then
            Dim _Menu As Cyvotor.Libs.JS_MenuRun = New Cyvotor.Libs.JS_MenuRun
            If Search(txtMenuID.Text, _Menu) = True Then
                Call MenuERP.JS_MenuERP(_Menu)
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                txtMenuID.Text = ""
                Exit Sub
            End If
        End If
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub
End Class
End Namespace
