''' <summary>
''' Prints one of two transfer reports from the current menu context. Each print path fills a
''' JS_MenuRun descriptor, runs a stored procedure that writes rows into tables named from the
''' output name, and only after that succeeds passes the descriptor to FR.MenuFR.JS_MenuFR, whose
''' SQL strings read those tables. The Print button picks the path from opt1, and on load opt2 stays
''' visible only for menu "OE".
''' </summary>
Public Class CZ_frmProductionME
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "In Phiếu xuất NVL"
    ''' <summary>
    ''' Runs CZ_rptTransferItem for the current session and returns True only if ExecuteNonQuery
    ''' completes. Any exception is shown to the user and yields False, and the Finally block
    ''' releases the connection and command in both cases.
    ''' </summary>
    Private Function RunSP1(ByVal _FR As Cyvotor.Libs.JS_MenuRun) As Boolean
        Dim blnOK As Boolean = False
        Dim SQLCmd As New SqlClient.SqlCommand
        Dim SQLCnn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN())

        Try
            SQLCnn.Open()
            With SQLCmd
                .Connection = SQLCnn
                ' A timeout of zero removes the time limit, so a slow report build is not cut off.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptTransferItem"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            blnOK = True
        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Exit Try
        Finally
            SQLCnn.Close()
            SQLCnn.Dispose()
            SQLCmd.Dispose()
        End Try
        Return blnOK
    End Function

    Private Sub Print1()
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .ModuleID = "CZ"
            .ReportID = MenuID
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            ' The table name uses the same JS_OutputName passed as @OutputName, so the viewer
            ' reads the rows this run produced.
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_CZ_tmpTransferItem]"
        End With
        ' On failure the report is not shown and the form stays open without a dialog result.
        If RunSP1(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
#End Region

#Region "In Phiếu XK kiêm Hóa đơn VCNB"
    ''' <summary>
    ''' Uses the fixed report ID "InvIT" and carries EntryID, reading a header table through SQL and
    ''' a detail table through SQL1.
    ''' </summary>
    Private Sub Print2()
        Dim _FR As New Libs.JS_MenuRun
        With _FR
            .ModuleID = "CZ"
            .ReportID = "InvIT"
            .iOption = JS_Panel1.Value
            .CanPrt = MenuRun.CanPrt
            .SessionID = MenuRun.SessionID
            .EntryID = MenuRun.EntryID
            .SQL = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_CZ_tmpTransferInv]"
            .SQL1 = "SELECT * FROM [z" & Libs.Common.JS_OutputName & "_CZ_tmpTransferInvDetail]"
        End With
        If RunSP2(_FR) Then
            FR.MenuFR.JS_MenuFR(_FR)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Function RunSP2(ByVal _FR As Cyvotor.Libs.JS_MenuRun) As Boolean
        Dim blnOK As Boolean = False
        Dim SQLCmd As New SqlClient.SqlCommand
        Dim SQLCnn As New SqlClient.SqlConnection(Libs.Common.AP_Code.CNN())

        Try
            SQLCnn.Open()
            With SQLCmd
                .Connection = SQLCnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CZ_rptTransferInv"
                ' This procedure is keyed by the entry's row ID rather than by session.
                .Parameters.AddWithValue("@MRowID", _FR.EntryID)
                .Parameters.AddWithValue("@OutputName", Libs.Common.JS_OutputName)
                .ExecuteNonQuery()
            End With
            blnOK = True
        Catch ex As Exception
            Libs.Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
            Exit Try
        Finally
            SQLCnn.Close()
            SQLCnn.Dispose()
            SQLCmd.Dispose()
        End Try
        Return blnOK
    End Function
#End Region

    Private Sub JS_ActionBar1_PrintClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.PrintClick
        ' Any state other than opt1 checked runs the invoice report.
        If opt1.Checked Then
            Print1()
        Else
            Print2()
        End If
    End Sub

    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not MenuRun.MenuID.Equals("OE") Then opt2.Visible = False
    End Sub
End Class
