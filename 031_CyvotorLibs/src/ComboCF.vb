''' <summary>
''' Loaders for the common (CF) master lists. Each public method fills a JS_ComboEx or a
''' JS_GridColComboEx with "SELECT ... FROM CF_tbl... [WHERE ...] ORDER BY id". _Where is a bare
''' condition from the program's own code, without the WHERE keyword; each flag adds one more
''' condition joined with AND. SQLSearchID is the list's menu ID in the CF menu, which the find
''' dialog uses for its grid layout.
''' </summary>
Public Module ComboCF

    ''' <summary>
    ''' Doubles every apostrophe so that a value stays inside one T-SQL string literal.
    ''' </summary>
    Private Function SqlText(ByVal sValue As String) As String
        ' Replace doubles each apostrophe, so a value such as O'Neil becomes O''Neil, and the
        ' closing quote the caller adds still ends the literal. Values the code itself wraps in
        ' quotes go through here: the AP base ID, the user ID and the store ID. The _Where
        ' conditions callers pass are joined as given and never pass through it.
        Return Replace(sValue, "'", "''")
    End Function

#Region "For JS_ComboEx"

    ''' <summary>
    ''' Fills a picker with accounts. _IsDetail keeps only detail accounts (IsParent=0), the ones a
    ''' document can post to; _IsLocked hides locked rows.
    ''' </summary>
    Public Sub JS_sCFAccountList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsDetail As Boolean = False, Optional ByVal _IsLocked As Boolean = False)
        ' The sort key is fixed for each list and is appended after any WHERE text, so the query
        ' always ends in ORDER BY AccountID, whichever filters are added.
        Dim strOrderBy As String = " ORDER BY AccountID"
        ' strWhere starts empty. If no filter applies it stays empty, and the query then has no
        ' WHERE clause at all.
        Dim strSql As String, strWhere As String = ""

        ' An empty _Where, the default, skips this step. The caller's text goes first, after "
        ' WHERE ", and gets no parentheses. A condition with OR needs its own parentheses: in SQL,
        ' "a OR b AND (IsParent=0)" means "a OR (b AND IsParent=0)".
        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        ' Every flag step uses the same pattern: " AND " if a WHERE has already been started,
        ' otherwise " WHERE ". With _Where="" and both flags True, the text becomes " WHERE
        ' (IsParent=0)" and then " WHERE (IsParent=0) AND (IsLocked=0)".
        If _IsDetail Then
            ' IIf evaluates both branches before it chooses one. That does no harm here, because
            ' both are plain strings, and & joins its Object result to the condition text.
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsParent=0)"
        End If
        ' With _IsLocked=True the code adds (IsLocked=0), so rows flagged as locked drop out. With
        ' the default False nothing is added, and locked rows stay in the list.
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        ' Example: _Where="(AccountID LIKE '11%')" with _IsDetail=True gives "SELECT * FROM
        ' CF_tblAccountList WHERE (AccountID LIKE '11%') AND (IsParent=0) ORDER BY AccountID".
        strSql = "SELECT * FROM CF_tblAccountList" & strWhere & strOrderBy

        ' Every property is set on the control passed in, and DataLoad is the last call, made
        ' after all of them. The method never reassigns cmb, so ByRef changes nothing here.
        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            ' SQLTableName and SQLValueMember repeat the table and key column used in the query
            ' and its ORDER BY. To change the list, change all of them together.
            .SQLTableName = "CF_tblAccountList"
            .SQLValueMember = "AccountID"
            ' Every JS_ComboEx loader in this module sets SQLException to an empty string. The
            ' JS_GridColComboEx overloads further down never set it.
            .SQLException = ""
            .SQLSearchID = "CFA"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Fills a picker with cash accounts. _IsDetail and _IsLocked work as in JS_sCFAccountList; _IsCash
    ''' keeps accounts with IsCash=1, and _IsForeign=False keeps only accounts in the base currency of
    ''' the AP setup.
    ''' </summary>
    Public Sub JS_sCFCashAcctList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsDetail As Boolean = False, Optional ByVal _IsLocked As Boolean = False, Optional ByVal _IsCash As Boolean = False, Optional ByVal _IsForeign As Boolean = True)
        ' The filter is built as in JS_sCFAccountList. Two more conditions follow (IsLocked=0):
        ' first (IsCash=1), then the base-currency test, each joined by the same AND-or-WHERE
        ' rule.
        Dim strOrderBy As String = " ORDER BY AccountID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        ' _IsDetail and _IsLocked come first, so their conditions always come before the cash and
        ' currency conditions in the final clause.
        If _IsDetail Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsParent=0)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If
        ' _IsCash adds (IsCash=1). With its default False, cash and non-cash accounts both appear,
        ' so the list then matches the plain account list.
        If _IsCash Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsCash=1)"
        End If
        ' The test is inverted. _IsForeign defaults to True, which adds nothing, so accounts in
        ' every currency are listed. Only an explicit False adds the OrglID condition.
        If Not _IsForeign Then
            ' Each call that reaches this line creates a new JS_APSetup just to read BaseID, then
            ' quotes the value and passes it through SqlText. With no _Where and all four flags
            ' set to filter, the clause is " WHERE (IsParent=0) AND (IsLocked=0) AND (IsCash=1)
            ' AND (OrglID='…')".
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(OrglID='" & SqlText(New JS_APSetup().BaseID) & "')"
        End If

        strSql = "SELECT * FROM CF_tblAccountList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblAccountList"
            .SQLValueMember = "AccountID"
            .SQLException = ""
            ' The cash-account picker reads the same table and uses the same search ID, CFA, as
            ' the full account picker, so both share one find-dialog layout.
            .SQLSearchID = "CFA"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The job picker uses the account picker's filter rules. Called with only _IsLocked:=True, the
    ''' query is "SELECT * FROM CF_tblJobList WHERE (IsLocked=0) ORDER BY JobID".
    ''' </summary>
    Public Sub JS_sCFJobList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsDetail As Boolean = False, Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY JobID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsDetail Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsParent=0)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        ' With every argument left at its default, the query has no WHERE: "SELECT * FROM
        ' CF_tblJobList ORDER BY JobID", and every job row loads, locked or parent rows included.
        strSql = "SELECT * FROM CF_tblJobList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblJobList"
            .SQLValueMember = "JobID"
            .SQLException = ""
            .SQLSearchID = "CFJ"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The cost picker follows the same pattern. With _Where="(CostID LIKE 'A%')" and
    ''' _IsDetail=True, the clause is " WHERE (CostID LIKE 'A%') AND (IsParent=0)" and the rows come
    ''' back in CostID order.
    ''' </summary>
    Public Sub JS_sCFCostList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsDetail As Boolean = False, Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY CostID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsDetail Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsParent=0)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblCostList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblCostList"
            .SQLValueMember = "CostID"
            .SQLException = ""
            .SQLSearchID = "CFC"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The five ACodeN pickers share this body. They differ only in table, key column and search ID
    ''' (CFA1 to CFA5). A change to the filter rules has to be repeated in each of them and in their
    ''' grid-column overloads.
    ''' </summary>
    Public Sub JS_sCFACode1List(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsDetail As Boolean = False, Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ACode1ID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsDetail Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsParent=0)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblACode1List" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblACode1List"
            .SQLValueMember = "ACode1ID"
            .SQLException = ""
            .SQLSearchID = "CFA1"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' With both flags set and no _Where, the query is "SELECT * FROM CF_tblACode2List WHERE
    ''' (IsParent=0) AND (IsLocked=0) ORDER BY ACode2ID".
    ''' </summary>
    Public Sub JS_sCFACode2List(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsDetail As Boolean = False, Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ACode2ID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsDetail Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsParent=0)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblACode2List" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblACode2List"
            .SQLValueMember = "ACode2ID"
            .SQLException = ""
            .SQLSearchID = "CFA2"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' _IsDetail drops rows whose IsParent is not 0. With its default False, those rows are listed
    ''' together with the rest, in ACode3ID order.
    ''' </summary>
    Public Sub JS_sCFACode3List(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsDetail As Boolean = False, Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ACode3ID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsDetail Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsParent=0)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblACode3List" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblACode3List"
            .SQLValueMember = "ACode3ID"
            .SQLException = ""
            .SQLSearchID = "CFA3"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' When both flags are False, only the caller's text forms the clause. For example, "(ACode4ID
    ''' LIKE '1%')" yields " WHERE (ACode4ID LIKE '1%') ORDER BY ACode4ID".
    ''' </summary>
    Public Sub JS_sCFACode4List(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsDetail As Boolean = False, Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ACode4ID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsDetail Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsParent=0)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblACode4List" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblACode4List"
            .SQLValueMember = "ACode4ID"
            .SQLException = ""
            .SQLSearchID = "CFA4"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Flags only ever narrow the list. Each one adds an AND condition and none removes one, so a
    ''' row must pass the caller's filter and every flag chosen.
    ''' </summary>
    Public Sub JS_sCFACode5List(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsDetail As Boolean = False, Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ACode5ID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsDetail Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsParent=0)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblACode5List" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblACode5List"
            .SQLValueMember = "ACode5ID"
            .SQLException = ""
            .SQLSearchID = "CFA5"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Fills a picker with stores through CF_ftStoreList, which returns each store with the current
    ''' user's IsRead and IsWrite rights, as AP_ftDepartmentList does for departments. Conditions are
    ''' added in the order: caller's filter, IsRead=1, IsWrite=1, IsLocked=0.
    ''' </summary>
    Public Sub JS_sCFStoreList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsRead As Boolean = True, Optional ByVal _IsWrite As Boolean = True, Optional ByVal _IsLocked As Boolean = False)
        ' _IsRead and _IsWrite default to True, so a call with no filter arguments already
        ' produces " WHERE (IsRead=1) AND (IsWrite=1)". Pass False for either one to drop that
        ' test.
        Dim strOrderBy As String = " ORDER BY StoreID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        ' IsRead and IsWrite are columns of the function's result, not of a stored table. They
        ' hold the rights of the user whose ID is passed to CF_ftStoreList below.
        If _IsRead Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsRead=1)"
        End If
        If _IsWrite Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsWrite=1)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        ' The user ID goes into the function call as a quoted argument, with its apostrophes
        ' doubled, and the WHERE filters the rows the function returns. For a user ID ADMIN and
        ' default flags: "SELECT * FROM CF_ftStoreList('ADMIN') WHERE (IsRead=1) AND (IsWrite=1)
        ' ORDER BY StoreID".
        strSql = "SELECT * FROM CF_ftStoreList('" & SqlText(JS_UserID) & "')" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            ' SQLTableName names the base table CF_tblStoreList, while SQLSource reads rows from
            ' CF_ftStoreList, so here the two name different objects.
            .SQLTableName = "CF_tblStoreList"
            .SQLValueMember = "StoreID"
            .SQLException = ""
            .SQLSearchID = "CFS"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The VAT picker has only the lock flag and no _IsDetail. With _IsLocked=True and no _Where,
    ''' the query is "SELECT * FROM CF_tblVATList WHERE (IsLocked=0) ORDER BY VATID".
    ''' </summary>
    Public Sub JS_sCFVATList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY VATID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblVATList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            ' Some pickers set FillterVisible and ColumnHeadersVisible to False: VAT, Forg,
            ' nation, payment, PR type, transporter, bank, stage, factory and UM. The account,
            ' cash, job, cost, ACode, store and color pickers set both to True.
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblVATList"
            .SQLValueMember = "VATID"
            .SQLException = ""
            .SQLSearchID = "CFV"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The color picker reads CF_tblItemColorList, whose name differs from the method's. ColorID is
    ''' the key in both the ORDER BY and SQLValueMember.
    ''' </summary>
    Public Sub JS_sCFColorList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ColorID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblItemColorList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblItemColorList"
            .SQLValueMember = "ColorID"
            .SQLException = ""
            .SQLSearchID = "CFCL"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' This loader takes no lock flag. Locked rows stay in the list unless the caller's _Where
    ''' leaves them out.
    ''' </summary>
    Public Sub JS_sCFForgList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "")
        Dim strOrderBy As String = " ORDER BY ForgID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If

        ' With _Where empty, strWhere stays "" and the query is simply "SELECT * FROM
        ' CF_tblForgList ORDER BY ForgID".
        strSql = "SELECT * FROM CF_tblForgList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblForgList"
            .SQLValueMember = "ForgID"
            .SQLException = ""
            .SQLSearchID = "CFF"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Example: _Where="(NationID LIKE 'A%')" with _IsLocked=True gives " WHERE (NationID LIKE
    ''' 'A%') AND (IsLocked=0)", sorted by NationID.
    ''' </summary>
    Public Sub JS_sCFNationList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY NationID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblNationList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblNationList"
            .SQLValueMember = "NationID"
            .SQLException = ""
            .SQLSearchID = "CFN"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The payment picker adds (IsLocked=0) only on request. Its search ID, CFPT, decides which
    ''' find-dialog layout the list uses.
    ''' </summary>
    Public Sub JS_sCFPaymentList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY PaymentID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblPaymentList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblPaymentList"
            .SQLValueMember = "PaymentID"
            .SQLException = ""
            .SQLSearchID = "CFPT"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' This picker and the JS_GridColComboEx overload below build the same query and set the same
    ''' visibility flags and search ID CFPR.
    ''' </summary>
    Public Sub JS_sCFPRTypeList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY PRTypeID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblPRTypeList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblPRTypeList"
            .SQLValueMember = "PRTypeID"
            .SQLException = ""
            .SQLSearchID = "CFPR"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The transporter picker takes no filter arguments, so its query is constant and lists every
    ''' row of CF_tblTransporterList in TransporterID order.
    ''' </summary>
    Public Sub JS_sCFTransporterList(ByRef cmb As JS_ComboEx)
        Dim strOrderBy As String = " ORDER BY TransporterID"
        Dim strSql As String = "SELECT * FROM CF_tblTransporterList" & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblTransporterList"
            .SQLValueMember = "TransporterID"
            .SQLException = ""
            .SQLSearchID = "CFTP"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The bank picker follows the shared pattern: the caller's condition first, then (IsLocked=0)
    ''' if asked, sorted by BankID.
    ''' </summary>
    Public Sub JS_sCFBankList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY BankID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblBankList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblBankList"
            .SQLValueMember = "BankID"
            .SQLException = ""
            .SQLSearchID = "CFB"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The stage picker uses search ID CPS. The grid-column overload below uses the same ID, so
    ''' both show the same find-dialog layout.
    ''' </summary>
    Public Sub JS_sCFStageList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY StageID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblStageList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblStageList"
            .SQLValueMember = "StageID"
            .SQLException = ""
            .SQLSearchID = "CPS"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The factory picker has only the caller filter and the lock flag. Its search ID is CPF.
    ''' </summary>
    Public Sub JS_sCFFactoryList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY FactoryID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblFactoryList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblFactoryList"
            .SQLValueMember = "FactoryID"
            .SQLException = ""
            .SQLSearchID = "CPF"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The UM picker builds "SELECT * FROM CF_tblUMList" plus any clause, ordered by UMID, and uses
    ''' search ID CFU.
    ''' </summary>
    Public Sub JS_sCFUMList(ByRef cmb As JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY UMID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblUMList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblUMList"
            .SQLValueMember = "UMID"
            .SQLException = ""
            .SQLSearchID = "CFU"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

#End Region

#Region "For JS_GridColComboEx"

    ''' <summary>
    ''' From here on the overloads take a JS_GridColComboEx, and Visual Basic picks the overload
    ''' from the type of the control passed in. The query text matches the JS_ComboEx version of the
    ''' same list, but these set no SQLException.
    ''' </summary>
    Public Sub JS_sCFAccountList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsDetail As Boolean = False, Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY AccountID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsDetail Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsParent=0)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblAccountList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblAccountList"
            .SQLValueMember = "AccountID"
            .SQLSearchID = "CFA"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' This grid-column job list uses the same filter rules as the picker version. Callers that
    ''' share one _Where between a picker and a grid column get the same rows in both.
    ''' </summary>
    Public Sub JS_sCFJobList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsDetail As Boolean = False, Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY JobID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsDetail Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsParent=0)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblJobList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblJobList"
            .SQLValueMember = "JobID"
            .SQLSearchID = "CFJ"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' With _IsDetail=True and _IsLocked=True, the clause is " WHERE (IsParent=0) AND
    ''' (IsLocked=0)", ordered by CostID.
    ''' </summary>
    Public Sub JS_sCFCostList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsDetail As Boolean = False, Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY CostID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsDetail Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsParent=0)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblCostList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblCostList"
            .SQLValueMember = "CostID"
            .SQLSearchID = "CFC"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The grid-column ACodeN loaders follow the same order as the picker versions: the caller's
    ''' condition, then (IsParent=0), then (IsLocked=0).
    ''' </summary>
    Public Sub JS_sCFACode1List(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsDetail As Boolean = False, Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ACode1ID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsDetail Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsParent=0)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblACode1List" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblACode1List"
            .SQLValueMember = "ACode1ID"
            .SQLSearchID = "CFA1"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' For example, _Where="(ACode2ID LIKE 'X%')" alone gives " WHERE (ACode2ID LIKE 'X%')", and no
    ''' flag condition is added.
    ''' </summary>
    Public Sub JS_sCFACode2List(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsDetail As Boolean = False, Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ACode2ID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsDetail Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsParent=0)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblACode2List" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblACode2List"
            .SQLValueMember = "ACode2ID"
            .SQLSearchID = "CFA2"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' As in the picker version, search ID CFA3 ties this column to the same find-dialog layout.
    ''' </summary>
    Public Sub JS_sCFACode3List(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsDetail As Boolean = False, Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ACode3ID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsDetail Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsParent=0)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblACode3List" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblACode3List"
            .SQLValueMember = "ACode3ID"
            .SQLSearchID = "CFA3"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The table and key column change together: CF_tblACode4List with ACode4ID in the query, ORDER
    ''' BY, SQLTableName and SQLValueMember.
    ''' </summary>
    Public Sub JS_sCFACode4List(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsDetail As Boolean = False, Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ACode4ID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsDetail Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsParent=0)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblACode4List" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblACode4List"
            .SQLValueMember = "ACode4ID"
            .SQLSearchID = "CFA4"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' This is the last of the ACodeN loaders, with search ID CFA5. The defaults add no condition,
    ''' so every row loads.
    ''' </summary>
    Public Sub JS_sCFACode5List(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsDetail As Boolean = False, Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ACode5ID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsDetail Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsParent=0)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblACode5List" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblACode5List"
            .SQLValueMember = "ACode5ID"
            .SQLSearchID = "CFA5"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The grid-column store list builds the same function call and rights filters as the picker
    ''' version, so by default it too shows only stores the current user can both read and write.
    ''' </summary>
    Public Sub JS_sCFStoreList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsRead As Boolean = True, Optional ByVal _IsWrite As Boolean = True, Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY StoreID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsRead Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsRead=1)"
        End If
        If _IsWrite Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsWrite=1)"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        ' As above, the user ID is quoted and passed through SqlText before being placed inside
        ' the function call.
        strSql = "SELECT * FROM CF_ftStoreList('" & SqlText(JS_UserID) & "')" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblStoreList"
            .SQLValueMember = "StoreID"
            .SQLSearchID = "CFS"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' Fills a grid column with the locations of one store; an empty _StoreID lists the locations of
    ''' every store.
    ''' </summary>
    Public Sub JS_sCFLocationList(ByRef cmb As JS_GridColComboEx, Optional ByVal _StoreID As String = "", Optional ByVal _IsLocked As Boolean = False)
        ' The location list exists only as a grid-column loader. Unlike the others, it takes a
        ' store ID value instead of a free condition.
        Dim strOrderBy As String = " ORDER BY LocationID"
        Dim strSql As String, strWhere As String = ""

        ' Because _StoreID is a value, the code wraps it as (StoreID='…') and doubles its
        ' apostrophes. Store S01 with _IsLocked=True gives " WHERE (StoreID='S01') AND
        ' (IsLocked=0)".
        If _StoreID <> "" Then
            strWhere = " WHERE (StoreID='" & SqlText(_StoreID) & "')"
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblLocationList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblLocationList"
            .SQLValueMember = "LocationID"
            .SQLSearchID = "CFL"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' This builds the same query and display flags as the VAT picker: filter and column headers
    ''' hidden, search ID CFV.
    ''' </summary>
    Public Sub JS_sCFVATList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY VATID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblVATList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblVATList"
            .SQLValueMember = "VATID"
            .SQLSearchID = "CFV"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' This grid-column color list reads CF_tblItemColorList with filter and headers shown,
    ''' matching the picker version.
    ''' </summary>
    Public Sub JS_sCFColorList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ColorID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblItemColorList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = True
            .RowHeadersVisible = True
            .ColumnHeadersVisible = True
            .SQLTableName = "CF_tblItemColorList"
            .SQLValueMember = "ColorID"
            .SQLSearchID = "CFCL"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The caller's condition is joined first, then (IsLocked=0) if asked, and the rows are sorted
    ''' by PRTypeID.
    ''' </summary>
    Public Sub JS_sCFPRTypeList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY PRTypeID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblPRTypeList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblPRTypeList"
            .SQLValueMember = "PRTypeID"
            .SQLSearchID = "CFPR"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' This uses the same search ID, CPS, as the stage picker above.
    ''' </summary>
    Public Sub JS_sCFStageList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY StageID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblStageList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblStageList"
            .SQLValueMember = "StageID"
            .SQLSearchID = "CPS"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The machine list exists only as a grid-column loader. It takes the caller filter and the
    ''' lock flag, sorts by MachineID and uses search ID CPM.
    ''' </summary>
    Public Sub JS_sCFMachineList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY MachineID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblMachineList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblMachineList"
            .SQLValueMember = "MachineID"
            .SQLSearchID = "CPM"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The province list appears only here. With _IsLocked=True and no _Where, the query is "SELECT
    ''' * FROM CF_tblProvinceList WHERE (IsLocked=0) ORDER BY ProvinceID".
    ''' </summary>
    Public Sub JS_sCFProvinceList(ByRef cmb As JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim strOrderBy As String = " ORDER BY ProvinceID"
        Dim strSql As String, strWhere As String = ""

        If _Where <> "" Then
            strWhere = " WHERE " & _Where
        End If
        If _IsLocked Then
            strWhere = IIf(strWhere <> "", strWhere & " AND ", " WHERE ") & "(IsLocked=0)"
        End If

        strSql = "SELECT * FROM CF_tblProvinceList" & strWhere & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblProvinceList"
            .SQLValueMember = "ProvinceID"
            .SQLSearchID = "CFP"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The pack list takes no filter arguments, so every row of CF_tblPackList loads, in PackID
    ''' order.
    ''' </summary>
    Public Sub JS_sCFPackList(ByRef cmb As JS_GridColComboEx)
        Dim strOrderBy As String = " ORDER BY PackID"
        Dim strSql As String = "SELECT * FROM CF_tblPackList" & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblPackList"
            .SQLValueMember = "PackID"
            .SQLSearchID = "CFPK"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' The query is constant: all rows of CF_tblComboList ordered by ComboID, with search ID CFCB.
    ''' </summary>
    Public Sub JS_sCFComboList(ByRef cmb As JS_GridColComboEx)
        Dim strOrderBy As String = " ORDER BY ComboID"
        Dim strSql As String = "SELECT * FROM CF_tblComboList" & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblComboList"
            .SQLValueMember = "ComboID"
            .SQLSearchID = "CFCB"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub

    ''' <summary>
    ''' This is also a constant query: every row of CF_tblItemAbcList sorted by AbcID, with filter
    ''' and headers hidden.
    ''' </summary>
    Public Sub JS_sCFItemAbcList(ByRef cmb As JS_GridColComboEx)
        Dim strOrderBy As String = " ORDER BY AbcID"
        Dim strSql As String = "SELECT * FROM CF_tblItemAbcList" & strOrderBy

        With cmb
            .ColumnShow = 2
            .FillterVisible = False
            .RowHeadersVisible = True
            .ColumnHeadersVisible = False
            .SQLTableName = "CF_tblItemAbcList"
            .SQLValueMember = "AbcID"
            .SQLSearchID = "CFABC"
            .SQLSource = strSql
            .DataLoad()
        End With
    End Sub
#End Region

End Module
