' Handles a purchase-order context menu click by building a menu-run descriptor for the current
' row and dispatching on the clicked item's Tag. "PO" opens the order form. "POS" and "POI" first
' run a stored procedure and then show a report that reads from a per-output temporary table. The
' report is shown only when that procedure call succeeds.
Imports Cyvotor.Libs
Imports Cyvotor.ALL
Imports Cyvotor.FR
Imports System.Windows.Forms
Imports System.Data.SqlClient

<System.ComponentModel.ToolboxItem(False)> _
Public Class PO_ContextMenu
    Inherits JS_ContextMenu
    Private Sub Me_MenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MenuClick
        Dim _FR As New JS_MenuRun
        With _FR
            .Load(MenuRun.ReportID)
            .ModuleID = "PI"
            .MenuID = "PO"
            .RowID = MenuRun.RowID
            ' JS_fEntryID receives the descriptor after ModuleID, MenuID and RowID are assigned.
            .EntryID = JS_fEntryID(_FR)
        End With

        ' A Tag other than the three listed cases does nothing.
        Select Case sender.Tag
            Case "PO" 'Đơn mua hàng -> mở form
                _FR.MenuID = "PO"
                MenuAll.JS_TransOpen(_FR)
            Case "POS"
                With _FR
                    .iOption = 9
                    .OptionText = "Đơn đặt hàng: " & _FR.EntryID
                End With
                ' The procedure runs first, so the report's SELECT reads the table filled for this
                ' entry; on failure no report opens.
                If RunPOS(_FR) Then
                    MenuFR.JS_MenuFR(_FR)
                End If
            Case "POI"
                With _FR
                    .iOption = 9
                    .OptionText = "Đơn đặt hàng: " & _FR.EntryID
                End With
                If RunPOI(_FR) Then
                    MenuFR.JS_MenuFR(_FR)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Returns True only if ExecuteNonQuery completes without an exception; errors are shown to the
    ''' user and give False.
    ''' </summary>
    Function RunPOS(ByVal _FR As JS_MenuRun) As Boolean
        With _FR
            ' With JS_OutputName "ABC", this becomes SELECT * FROM
            ' [zABC_PI_tmpPurchasingOrderPOS]; the same name is sent as @OutputName below.
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PI_tmpPurchasingOrderPOS]"
            .ReportID = "PIY52"
        End With
        Dim _Kq As Boolean = False
        Dim _Cnn As New SqlConnection(AP_Code.CNN())
        Dim _Cmd As New SqlCommand

        Try
            _Cnn.Open()
            With _Cmd
                .Connection = _Cnn
                ' A timeout of 0 lets the call wait without limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PI_rptPurchasingOrderPOS"
                .Parameters.AddWithValue("@SessionID", _FR.SessionID)
                .Parameters.AddWithValue("@Date1", _FR.Date1)
                .Parameters.AddWithValue("@Date2", _FR.Date2)
                .Parameters.AddWithValue("@POID", _FR.EntryID)
                .Parameters.AddWithValue("@ObjectID", _FR.ObjectID)
                .Parameters.AddWithValue("@BuymanID", _FR.EmployeeID)
                .Parameters.AddWithValue("@CreatorID", _FR.CreatorID)
                .Parameters.AddWithValue("@iOption", _FR.iOption)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            _Kq = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are released whether or not the call failed.
            _Cnn.Close()
            _Cnn.Dispose()
            _Cmd.Dispose()
        End Try


        Return _Kq
    End Function
    ''' <summary>
    ''' Mirrors RunPOS but sends only the entry ID and output name, so filters and iOption set by
    ''' the caller are not passed.
    ''' </summary>
    Function RunPOI(ByVal _FR As JS_MenuRun) As Boolean
        With _FR
            .SQL = "SELECT * FROM [z" & JS_OutputName & "_PI_tmpPurchasingOrderPOI]"
            .ReportID = "POI"
        End With
        Dim _Kq As Boolean = False
        Dim _Cnn As New SqlConnection(AP_Code.CNN())
        Dim _Cmd As New SqlCommand

        Try
            _Cnn.Open()
            With _Cmd
                .Connection = _Cnn
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "PI_rptPurchasingOrderPOI"
                .Parameters.AddWithValue("@POID", _FR.EntryID)
                .Parameters.AddWithValue("@OutputName", JS_OutputName)
                .ExecuteNonQuery()
            End With
            _Kq = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            _Cnn.Close()
            _Cnn.Dispose()
            _Cmd.Dispose()
        End Try


        Return _Kq
    End Function
End Class
