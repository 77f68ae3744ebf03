' Shows a dialog that loads one menu record of the AP menu table, lets the user change it and
' saves it back through a stored procedure. The caller fills MenuID, ParentID, ParentName,
' MenuName and ModuleID before the form loads. On Load, DetailLoad writes the stored row for that
' MenuID over the text boxes, and Locked then decides which controls can be edited. Save runs
' BefSave's checks, sends every field to the save procedure, and closes the dialog with OK only
' when the procedure runs without an exception.
Namespace Cyvotor.ERP
''' <summary>
''' Thêm menu mới thuộc nhóm AP
''' </summary>
Public Class AP_frmMenuAdd
    ''' <summary>
    ''' ModuleID has no control behind it and is read only when saving, so the caller must set it
    ''' before Save is clicked.
    ''' </summary>
    Public Property ModuleID As String
    ''' <summary>
    ''' These four properties read and write the text boxes directly, so a value set before Load
    ''' stays only if DetailLoad finds no stored row for MenuID.
    ''' </summary>
    Public Property ParentID() As String
        Get
            Return txtParentID.Text
        End Get
        Set(ByVal Value As String)
            txtParentID.Text = Value
        End Set
    End Property

    Public Property ParentName() As String
        Get
            Return txtParentName.Text
        End Get
        Set(ByVal Value As String)
            txtParentName.Text = Value
        End Set
    End Property

    Public Property MenuID() As String
        Get
            Return txtMenuID.Text
        End Get
        Set(ByVal Value As String)
            txtMenuID.Text = Value
        End Set
    End Property

    Public Property MenuName() As String
        Get
            Return txtMenuNameVN.Text
        End Get
        Set(ByVal Value As String)
            txtMenuNameVN.Text = Value
        End Set
    End Property


#Region " Detail Load "
    ''' <summary>
    ''' Copies the first row returned for MenuID into the controls; when no row comes back, nothing
    ''' changes and the caller's preset values stay, which is how a new menu starts.
    ''' </summary>
    Private Sub DetailLoad()
        Dim dtbTmp As New DataTable
        dtbTmp = Libs.Data.JS_fReturnDataTable("AP_spMenuList_Get", New String() {"@MenuID"}, New Object() {MenuID}, True)
        If dtbTmp.Rows.Count > 0 Then
            txtMenuNameVN.Text = dtbTmp.Rows(0).Item("MenuNameVN")
            txtMenuNameEG.Text = dtbTmp.Rows(0).Item("MenuNameEG")
            txtParentID.Text = dtbTmp.Rows(0).Item("ParentID")
            txtParentName.Text = dtbTmp.Rows(0).Item("ParentName")
            chkIsERP.Checked = dtbTmp.Rows(0).Item("IsERP")
            chkIsSME.Checked = dtbTmp.Rows(0).Item("IsSME")
            chkIsHRM.Checked = dtbTmp.Rows(0).Item("IsHRM")
            chkIsAdd.Checked = dtbTmp.Rows(0).Item("IsAdd")
            chkIsEdit.Checked = dtbTmp.Rows(0).Item("IsEdit")
            chkIsDel.Checked = dtbTmp.Rows(0).Item("IsDel")
            chkIsPrint.Checked = dtbTmp.Rows(0).Item("IsPrt")
            chkIsApp.Checked = dtbTmp.Rows(0).Item("IsAP")
            chkIsCL.Checked = dtbTmp.Rows(0).Item("IsCL")
            chkIsLK.Checked = dtbTmp.Rows(0).Item("IsLK")
            chkIsPri.Checked = dtbTmp.Rows(0).Item("IsPri")
            nudOrderNo.Value = dtbTmp.Rows(0).Item("OrderNo")
            ' Only CZID, Remarks and Notes go through JS_fIsNull, which falls back to an empty
            ' string for them; every other column is assigned directly.
            txtCZID.Text = Libs.Funs.JS_fIsNull(dtbTmp.Rows(0).Item("CZID"), "")
            txtRemarks.Text = Libs.Funs.JS_fIsNull(dtbTmp.Rows(0).Item("Remarks"), "")
            txtNotes.Text = Libs.Funs.JS_fIsNull(dtbTmp.Rows(0).Item("Notes"), "")
            chkIsLocked.Checked = dtbTmp.Rows(0).Item("IsLocked")
        End If
    End Sub
#End Region



    ''' <summary>
    ''' Returns False to stop the save. Old error marks are cleared first so marks from an earlier
    ''' attempt do not linger. The duplicate MenuID lookup runs only when Status equals 2; any other
    ''' Status skips it.
    ''' </summary>
    Private Function BefSave() As Boolean
        Libs.Common.AP_Err.Clear()
        If Libs.Funs.JS_fErrorPro(txtMenuID, 2, "") OrElse Libs.Funs.JS_fErrorPro(txtMenuNameVN, 2, "") Then Return False
        If Status = 2 AndAlso Libs.Data.JS_fExistID(txtMenuID.Text, "AP_tblMenuList", "MenuID") Then
            Libs.Common.AP_Err.SetError(txtMenuID, "Mã menu bị trùng.")
            Return False
        End If
        Return True
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not BefSave() Then Exit Sub
        Dim sql As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN)
        Dim cmd As New SqlClient.SqlCommand
        Try
            ' The connection is opened only when its state is not already Open.
            If sql.State = ConnectionState.Open = False Then sql.Open()
            With cmd
                .Connection = sql
                ' A timeout of zero lets the procedure run with no time limit.
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .CommandText = "AP_spMenuList_Save"

                .Parameters.AddWithValue("MenuID", txtMenuID.Text)
                ' An empty parent makes the menu its own parent: MenuID "AP01" with a blank
                ' ParentID sends ParentID "AP01".
                .Parameters.AddWithValue("ParentID", IIf(txtParentID.Text = "", txtMenuID.Text, txtParentID.Text))
                .Parameters.AddWithValue("MenuNameVN", txtMenuNameVN.Text)
                .Parameters.AddWithValue("MenuNameEG", txtMenuNameEG.Text)
                .Parameters.AddWithValue("ModuleID", ModuleID)
                .Parameters.AddWithValue("IsERP", chkIsERP.Checked)
                .Parameters.AddWithValue("IsSME", chkIsSME.Checked)
                .Parameters.AddWithValue("IsHRM", chkIsHRM.Checked)
                .Parameters.AddWithValue("IsAdd", chkIsAdd.Checked)
                .Parameters.AddWithValue("IsEdit", chkIsEdit.Checked)
                .Parameters.AddWithValue("IsDel", chkIsDel.Checked)
                .Parameters.AddWithValue("IsPrt", chkIsPrint.Checked)
                .Parameters.AddWithValue("IsAP", chkIsApp.Checked)
                .Parameters.AddWithValue("IsCL", chkIsCL.Checked)
                .Parameters.AddWithValue("IsLK", chkIsLK.Checked)
                .Parameters.AddWithValue("IsPri", chkIsPri.Checked)
                .Parameters.AddWithValue("OrderNo", nudOrderNo.Value)
                .Parameters.AddWithValue("CZID", txtCZID.Text)
                .Parameters.AddWithValue("Remarks", txtRemarks.Text)
                .Parameters.AddWithValue("Notes", txtNotes.Text)
                .Parameters.AddWithValue("IsLocked", chkIsLocked.Checked)
                .ExecuteNonQuery()
            End With
            ' Reached only when ExecuteNonQuery did not throw; setting DialogResult closes a
            ' modally shown form and reports success to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' On failure the message is shown, DialogResult is left unset and the form stays open
            ' for another try.
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' Command and connection are disposed on both paths, because Finally runs after
            ' success and after a caught exception.
            cmd.Dispose()
            sql.Dispose()
        End Try
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' DetailLoad fills the values first; Locked changes only Enabled, never the values.
        DetailLoad()
        Locked()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#Region " Lock button "
    Private Sub Locked()
        ' Every field below follows the single JS_IsWelvoTro flag; when it is False the controls
        ' still show their values and Save still sends them, but the user cannot change them.
        txtMenuID.Enabled = Libs.Common.JS_IsWelvoTro
        txtMenuNameVN.Enabled = Libs.Common.JS_IsWelvoTro
        txtMenuNameEG.Enabled = Libs.Common.JS_IsWelvoTro
        chkIsERP.Enabled = Libs.Common.JS_IsWelvoTro
        chkIsSME.Enabled = Libs.Common.JS_IsWelvoTro
        chkIsHRM.Enabled = Libs.Common.JS_IsWelvoTro
        chkIsAdd.Enabled = Libs.Common.JS_IsWelvoTro
        chkIsEdit.Enabled = Libs.Common.JS_IsWelvoTro
        chkIsDel.Enabled = Libs.Common.JS_IsWelvoTro
        chkIsPrint.Enabled = Libs.Common.JS_IsWelvoTro
        chkIsApp.Enabled = Libs.Common.JS_IsWelvoTro
        chkIsCL.Enabled = Libs.Common.JS_IsWelvoTro
        chkIsLK.Enabled = Libs.Common.JS_IsWelvoTro
        chkIsPri.Enabled = Libs.Common.JS_IsWelvoTro
        nudOrderNo.Enabled = Libs.Common.JS_IsWelvoTro
        txtCZID.Enabled = Libs.Common.JS_IsWelvoTro
        txtRemarks.Enabled = Libs.Common.JS_IsWelvoTro
        txtNotes.Enabled = Libs.Common.JS_IsWelvoTro
        ' The lock flag stays editable for every user. All other fields follow JS_IsWelvoTro.
        chkIsLocked.Enabled = True
    End Sub
#End Region

End Class

End Namespace
