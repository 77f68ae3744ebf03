' Handles the cash and printing buttons of the selling form and keeps a VIP customer record. Cash
' opens one of two dialogs depending on the sign of the pay amount. Printing either runs the
' invoice menu directly or first saves a list of document IDs under a session, prints by that
' session and then deletes the list. VIP details are filled in from the database when the mobile
' number is validated, and SaveVIP writes them back inside a transaction.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Data
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Common.AP_Code
Imports Cyvotor.ALL
Imports Cyvotor.CZ
Imports System.Data.SqlClient

Partial Public Class RM_frmSellingItem
    Inherits Cyvotor.Libs.JS_Form

#Region " Khai bao bien "


#End Region

    Private Sub btnCash_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCash.Click
        CashReceipt()
    End Sub
    Private Sub CashReceipt()
        ' A negative pay amount opens RM_frmSellingItemPV with the amount unchanged; zero or more
        ' opens RM_frmSellingItemRV.
        If nudBasePayAmt.Value < 0 Then
            Dim f As New RM_frmSellingItemPV
            With f
                .RowID = lblMRowID.Text
                .Payer = CStr(txtVIPName.Text)
                .PayAmt = nudBasePayAmt.Value
                .BillAmt = nudBaseAmtAftVAT.Value
                .ShiftID = cmbShiftID.Text
                .ShowDialog(Me)
            End With
        Else
            Dim f As New RM_frmSellingItemRV
            With f
                .RowID = lblMRowID.Text
                .Payer = CStr(txtVIPName.Text)
                ' The receipt never exceeds the bill: paying 120 on a bill of 100 passes 100,
                ' paying 80 passes 80. CDec is needed because IIf returns Object.
                .PayAmt = CDec(IIf(nudBasePayAmt.Value > nudBaseAmtAftVAT.Value, nudBaseAmtAftVAT.Value, nudBasePayAmt.Value))
                .BillAmt = nudBaseAmtAftVAT.Value
                .ShiftID = cmbShiftID.Text
                .ShowDialog(Me)
            End With
        End If
    End Sub

    Private Sub Print(ByVal _PrintID As String)
        ' Only the exact ID "Inv" takes the direct path, so btnBill1 also lands here when the
        ' form's MenuID is "Inv".
        Select Case _PrintID
            Case "Inv"
                Dim j As New JS_MenuRun
                With j
                    .MenuID = _PrintID
                    .TransID = TransID
                    .EntryID = lblMRowID.Text
                    .CanPrt = CanPrt
                End With
                MenuCZ.JS_PrintCZ(j)
            Case Else
                Dim DocumentList As New AP_DocumentList
                With DocumentList
                    .SessionID = RowID
                    ' On tab 1 only the open entry is printed; otherwise each selected cell in the
                    ' DocumentID column adds its row's MRowID.
                    If sptList.SelectedTabIndex = 1 Then
                        .RowAdd(lblMRowID.Text)
                    Else
                        With dgvList
                            For i As Integer = 0 To .SelectedCells.Count - 1
                                If .Columns(.SelectedCells(i).ColumnIndex).Name.Equals("DocumentID") Then
                                    DocumentList.RowAdd(CStr(dgvList.Item("MRowID", dgvList.SelectedCells(i).RowIndex).Value))
                                End If
                            Next
                        End With
                    End If
                    ' The list must be saved before printing because the report reads the
                    ' documents through SessionID.
                    .Save()
                End With
                Dim j As New JS_MenuRun
                With j
                    .ModuleID = "RM"
                    ' "GJ" is used as its own menu; every other report runs under the form's
                    ' MenuID.
                    .MenuID = If(_PrintID = "GJ", _PrintID, MenuID)
                    .ReportID = _PrintID
                    .SessionID = DocumentList.SessionID
                    .EntryID = lblMRowID.Text
                    .CanPrt = CanPrt
                End With
                MenuCZ.JS_PrintCZ(j)
                ' The saved list is removed after printing so the session holds no leftover rows.
                DocumentList.Del()
        End Select
    End Sub

    Private Sub btnBill1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBill1.Click
        Print(MenuID)
    End Sub

    Private Sub btnBill2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBill2.Click
        Print("BILL")
    End Sub

    Private Sub cmbVIPTypeID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVIPTypeID.SelectedIndexChanged
        ' Shows the second column of the chosen VIP type row as its name.
        txtVIPTypeName.Text = CStr(cmbVIPTypeID.ColValue(1))
    End Sub

    Private Sub txtVIPMobile_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVIPMobile.Validated
        Dim _VIPMobile = CStr(txtVIPMobile.Text)

        Dim tblVIP As New DataTable
        ' The lookup matches on the mobile number; only the first returned row is used.
        tblVIP = JS_fReturnDataTable("RM_spVIPList_Find", New String() {"@VIPMobile"}, New Object() {txtVIPMobile.Text}, True)

        If tblVIP.Rows.Count > 0 Then
            lblVIPRowID.Text = CStr(JS_fIsNull(tblVIP.Rows(0)("VIPRowID"), ""))
            txtVIPName.Text = JS_fIsNull(tblVIP.Rows(0)("VIPName"), "")
            txtVIPAddress.Text = JS_fIsNull(tblVIP.Rows(0)("VIPAddress"), "")
            cmbVIPTypeID.Text = CStr(JS_fIsNull(tblVIP.Rows(0)("VIPTypeID"), ""))
            txtVIPEmail.Text = JS_fIsNull(tblVIP.Rows(0)("VIPEmail"), "")
        Else
            ' An unknown number gets a fresh row ID, so a later SaveVIP inserts a new VIP under
            ' that ID.
            lblVIPRowID.Text = JS_NewID()
            txtVIPMobile.Text = _VIPMobile
        End If

    End Sub

    Private Function SaveVIP() As Boolean
        SaveVIP = False
        Dim cmd As New SqlCommand
        Dim conn As New SqlConnection(AP_Code.CNN())
        Dim tran As SqlTransaction = Nothing
        Try
            conn.Open()
            tran = conn.BeginTransaction("A")
            With cmd
                .Connection = conn
                ' A timeout of 0 lets the command wait without limit.
                .CommandTimeout = 0
                .Transaction = tran
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "RM_spVIPList_Insert"
                .Parameters.AddWithValue("@VIPRowID", lblVIPRowID.Text)
                .Parameters.AddWithValue("@VIPMobile", txtVIPMobile.Text)
                .Parameters.AddWithValue("@VIPName", txtVIPName.Text)
                .Parameters.AddWithValue("@Birthday", cldBirthday.Value)
                .Parameters.AddWithValue("@VIPAddress", txtVIPAddress.Text)
                .Parameters.AddWithValue("@VIPEmail", txtVIPEmail.Text)
                .Parameters.AddWithValue("@VIPTypeID", cmbVIPTypeID.Text)
                .Parameters.AddWithValue("@BranchID", JS_BranchID)
                .Parameters.AddWithValue("@CreatorID", JS_UserID)
                .ExecuteNonQuery()
            End With
            ' The result turns True only after the commit succeeds; any exception leaves it False.
            tran.Commit()
            bds.EndEdit()
            SaveVIP = True
        Catch ex As Exception
            Try
                ' The rollback has its own Try because tran is still Nothing if Open or
                ' BeginTransaction failed. Its error is dropped so the original message is the one
                ' shown.
                tran.Rollback()
            Catch ex1 As Exception

            End Try
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released whether the save succeeds or fails.
            conn.Close()
            conn.Dispose()
            cmd.Dispose()
        End Try
    End Function
End Class
