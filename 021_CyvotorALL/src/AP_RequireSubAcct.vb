''' <summary>
''' Looks up, for the current session, which sub-account categories must be filled in, by calling
''' the stored procedure CZ_spRequireSubAcct and turning the columns of its first row into eleven
''' Boolean flags. Check then calls the inherited Del.
''' </summary>
Public Class AP_RequireSubAcct
    Inherits AP_DocumentList

    ''' <summary>
    ''' All flags start False and keep their earlier values when the procedure returns no rows.
    ''' </summary>
    Property IsCash As Boolean = False
    Property IsDebt As Boolean = False
    Property IsOpen As Boolean = False
    Property IsInv As Boolean = False
    Property IsJob As Boolean = False
    Property IsCost As Boolean = False
    Property IsACode1 As Boolean = False
    Property IsACode2 As Boolean = False
    Property IsACode3 As Boolean = False
    Property IsACode4 As Boolean = False
    Property IsACode5 As Boolean = False

    Public Sub Check()
        Dim _Table As New DataTable

        ' The SessionID inherited from the base class is the procedure's only parameter.
        _Table = Libs.Data.JS_fReturnDataTable("CZ_spRequireSubAcct", New String() {"@SessionID"}, New Object() {Me.SessionID}, True)
        If _Table.Rows.Count > 0 Then
            ' Only the first row is read, and any further rows are ignored.
            With _Table.Rows(0)
                ' JS_fIsNull is given a fallback of 0, so a flag becomes True only when its column
                ' value is greater than zero.
                Me.IsCash = Libs.Funs.JS_fIsNull(.Item("IsCash"), 0) > 0
                Me.IsDebt = Libs.Funs.JS_fIsNull(.Item("IsDebt"), 0) > 0
                Me.IsOpen = Libs.Funs.JS_fIsNull(.Item("IsOpen"), 0) > 0
                Me.IsInv = Libs.Funs.JS_fIsNull(.Item("IsInv"), 0) > 0
                Me.IsJob = Libs.Funs.JS_fIsNull(.Item("IsJob"), 0) > 0
                Me.IsCost = Libs.Funs.JS_fIsNull(.Item("IsCost"), 0) > 0
                Me.IsACode1 = Libs.Funs.JS_fIsNull(.Item("IsACode1"), 0) > 0
                Me.IsACode2 = Libs.Funs.JS_fIsNull(.Item("IsACode2"), 0) > 0
                Me.IsACode3 = Libs.Funs.JS_fIsNull(.Item("IsACode3"), 0) > 0
                Me.IsACode4 = Libs.Funs.JS_fIsNull(.Item("IsACode4"), 0) > 0
                Me.IsACode5 = Libs.Funs.JS_fIsNull(.Item("IsACode5"), 0) > 0
            End With
        End If
        ' Del runs whether or not a row was returned.
        Me.Del()
    End Sub

End Class
