' Edits a set of data-maintenance options (four check boxes and a folder path) held by a
' JS_DataMaint object. Load copies its values into the controls, and Save copies them back only
' after the folder is confirmed to exist.
Imports System.Windows.Forms
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.JS_Enum
Imports Cyvotor.Libs.JS_Const

Public Class DataMaint
    ''' <summary>
    ''' Created in Load and shared by Load, BefSave and SaveClick, so Save must not run before Load.
    ''' </summary>
    Private _Maint As JS_DataMaint
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _Maint = New JS_DataMaint
        Me.Status = 1
        Me.JS_ActionBar1.SaveEnable = True
        Me.chkClear.Checked = _Maint.IsClear
        Me.chkLog.Checked = _Maint.IsLog
        Me.chkData.Checked = _Maint.IsData
        Me.chkBak.Checked = _Maint.IsBak
        Me.txtPath.Text = _Maint.Path
    End Sub
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim Fol As FolderBrowserDialog = New FolderBrowserDialog
        With Fol
            .ShowNewFolderButton = True
            ' Only an OK result replaces the path, so cancelling keeps whatever is already typed.
            If .ShowDialog = DialogResult.OK Then
                Me.txtPath.Text = .SelectedPath()
            End If
        End With
    End Sub
#Region "Funtions"
    ''' <summary>
    ''' On a missing folder this warns, focuses the path box and returns False, so SaveClick exits
    ''' before changing any setting.
    ''' </summary>
    Private Function BefSave() As Boolean
        If _Maint.FolderExists(Me.txtPath.Text) = False Then
            JS_fMsgBox("Thư mục lưu dữ liệu dự phòng không tồn tại. Vui lòng kiểm tra lại.", MsgBoxStyle.OkCancel, JS_MsgImage.Warning, JS_MsgButton.OK)
            Me.txtPath.Focus()

            Return False

        End If

        Return True

    End Function
#End Region
    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If BefSave() = False Then Exit Sub

        With _Maint
            ' CType on a Boolean yields "True" or "False".
            .IsClear = CType(Me.chkClear.Checked, String)
            .IsLog = CType(Me.chkLog.Checked, String)
            .IsData = CType(Me.chkData.Checked, String)
            .IsBak = CType(Me.chkBak.Checked, String)
            .Path = Me.txtPath.Text
        End With

        ' If the form was opened with ShowDialog, this closes it and returns OK to the caller.
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
