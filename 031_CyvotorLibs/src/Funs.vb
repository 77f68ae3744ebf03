''' <summary>
''' Shared helpers for a Windows Forms business application: money and date text, message boxes and
''' required-field checks shown over AP_MainForm, lookups in the setup, period and system-list
''' tables through JS_fReturnDataTable, and file and byte conversions. Several lookups read
''' dbo.AP_tblAutomaticSetup by RunID. JS_fEntryID and JS_DupEntryID then build a second query from
''' the returned master table, row-ID column and primary-ID column. Validation helpers either mark a
''' control through AP_Err and return a flag, or show the offending rows in JS_frmErrorList.
''' JS_fSystemListGet loads AP_SystemList once and serves later calls from that cached table.
''' </summary>
Public Module Funs
   '---------------------------- Hàm ----------------------------
   Public Function JS_fMoneyByWord(ByVal _Number As Decimal, ByVal _LangID As String, ByVal _OrglID As String) As String
      ' The case-sensitive language test sends only "EG" to MoneyInWords. Every other language ID
      ' falls through to JS_DocSoVN, whose OrglID and Number must be set before ToWord is read.
      If _LangID.Equals("EG") Then Return MoneyInWords.MoneyByWord(_Number, _LangID, _OrglID)
      Dim VND As New JS_DocSoVN
      With VND
         .OrglID = _OrglID : .Number = _Number
      End With
      Return VND.ToWord
   End Function
   ''' <summary>
   ''' This overload uses a fixed title. Both overloads show the dialog modally, owned by
   ''' AP_MainForm, and return the button the user pressed.
   ''' </summary>
   Public Function JS_fMsgBox(ByVal _Msg As String, ByVal _DialogResult As MsgBoxStyle, ByVal _Image As JS_Enum.JS_MsgImage, ByVal _Button As JS_Enum.JS_MsgButton) As DialogResult
      Dim _frm As New JS_frmMsgShow
      With _frm
         .Title = "Thông báo..." : .Msg = _Msg : .ButtonStyle = _DialogResult : .ImageShow = _Image : .Button = _Button
         Return .ShowDialog(AP_MainForm)
      End With
   End Function
   Public Function JS_fMsgBox(ByVal _Title As String, ByVal _Msg As String, ByVal _DialogResult As MsgBoxStyle, ByVal _Image As JS_Enum.JS_MsgImage, ByVal _Button As JS_Enum.JS_MsgButton) As DialogResult
      Dim FMSg As New JS_frmMsgShow
      With FMSg
         .Title = _Title : .Msg = _Msg : .ButtonStyle = _DialogResult : .ImageShow = _Image : .Button = _Button
         Return .ShowDialog(AP_MainForm)
      End With
   End Function
   ''' <summary>
   ''' Keeps only the unbroken run of digits at the start (_IsLeft True) or the end of the text,
   ''' testing each character on its own. Example: "INV0042" with _IsLeft False collects 2, 4, 0, 0,
   ''' stops at "V", and returns 42. With _IsLeft True the first character "I" stops the scan, so
   ''' the result is 0. _Text must not be Nothing, because Equals is called on it.
   ''' </summary>
   Public Function Js_fNumber(ByVal _Text As String, ByVal _IsLeft As Boolean) As Decimal
      Dim _Temp As String = "", _Char As String = "", i As Integer
      If _Text.Equals("") Then Return 0
      If _IsLeft Then
         For i = 0 To _Text.Length - 1
            _Char = _Text.Substring(i, 1)
            If Not IsNumeric(_Char) Then Exit For
            _Temp &= _Char
         Next
      Else
         ' Counts down from Length to 1 and reads index i - 1, so the zero-based Substring index
         ' stays in range while digits are prepended.
         For i = _Text.Length To 1 Step -1
            _Char = _Text.Substring(i - 1, 1)
            If Not IsNumeric(_Char) Then Exit For
            _Temp = _Char & _Temp
         Next
      End If
      ' The digit run must fit in a Decimal, because CDec converts it.
      If IsNumeric(_Temp) Then Return CDec(_Temp)
      Return 0
   End Function
   ''' <summary>
   ''' DBNull, Nothing and an empty string all yield _Replace. Booleans, numbers and dates are
   ''' returned unchanged even when they are False or 0, so 0 stays 0 rather than becoming _Replace.
   ''' </summary>
   Public Function JS_fIsNull(ByVal _Expression As Object, Optional ByVal _Replace As Object = "") As Object
      If _Expression Is DBNull.Value OrElse _Expression Is Nothing Then Return _Replace
      ' The string comparison below runs only for values that are not Boolean, numeric or date, so
      ' it never coerces those types.
      If Not TypeOf _Expression Is Boolean AndAlso Not IsNumeric(_Expression) AndAlso Not IsDate(_Expression) Then
         If _Expression = "" Then Return _Replace
      End If
      Return _Expression
   End Function
   ''' <summary>
   ''' Null or empty input is replaced by 0, which IIf treats as False, giving 0; a True value gives
   ''' 1.
   ''' </summary>
   Public Function JS_fC01(ByVal TF As Object) As Byte
      Return IIf(JS_fIsNull(TF, 0), 1, 0)
   End Function
   Public Function JS_fABS(ByVal _Number As Decimal) As Decimal
      If _Number < 0 Then Return -1 * _Number
      Return _Number
   End Function
   ''' <summary>
   ''' Wraps the date in single quotes in year-month-day order, ready to splice into SQL text. Any
   ''' time part is dropped.
   ''' </summary>
   Public Function JS_fCDate(ByVal value As Date) As String
      Return "'" & value.ToString("yyyy-MM-dd") & "'"
   End Function
   ''' <summary>
   ''' Returns True when the control holds no value, after marking it in AP_Err and focusing it. A
   ''' _Status below 2 skips the check. Each supported control type is reduced to text in _Temp,
   ''' then label 100 decides. Unsupported types return False without touching AP_Err.
   ''' </summary>
   Public Function JS_fErrorPro(ByRef Ctrl As Object, Optional ByVal _Status As Byte = 2, Optional ByVal _Msg As String = "") As Boolean
      If _Status < 2 Then Return False
      Dim _Temp As String = Nothing
      If TypeOf (Ctrl) Is JS_Combo Then
         ' A combo with no selected item counts as empty even when text has been typed into it.
         If Ctrl.SelectedIndex < 0 Then _Temp = "" : GoTo 100
         _Temp = JS_fIsNull(Ctrl.Text, "") : GoTo 100
      ElseIf TypeOf (Ctrl) Is JS_ComboEx Then
         If Ctrl.SelectedIndex < 0 Then _Temp = "" : GoTo 100
         _Temp = JS_fIsNull(Ctrl.Text, "") : GoTo 100
      ElseIf TypeOf (Ctrl) Is JS_TextBox OrElse TypeOf (Ctrl) Is DevComponents.DotNetBar.Controls.TextBoxX Then
         _Temp = Ctrl.Text : GoTo 100
      ElseIf TypeOf (Ctrl) Is JS_Date Then
         ' A date control counts as empty when its Value is not a date.
         _Temp = IIf(IsDate(Ctrl.Value), Ctrl.Value, "") : GoTo 100
      ElseIf TypeOf (Ctrl) Is JS_NumericUpDown Then
         ' A numeric up-down holding 0 counts as empty.
         _Temp = IIf(Ctrl.value <> 0, Ctrl.value.ToString, "") : GoTo 100
      End If
      Return False
100:  If _Temp = Nothing Then
         If _Msg = "" Then
            AP_Err.SetError(Ctrl, "Dữ liệu này bắt buộc nhập.")
         Else
            AP_Err.SetError(Ctrl, _Msg)
         End If
         AP_Err.SetIconAlignment(Ctrl, ErrorIconAlignment.MiddleLeft)
         Ctrl.Focus() : Return True
      Else
         ' Clears any earlier error on the control, so a corrected field loses its icon.
         AP_Err.SetError(Ctrl, "")
      End If
      Return False
   End Function
   ''' <summary>
   ''' Searches the open forms for a JS_Form with the same MenuID. On a match, it hands over the new
   ''' MenuRun when one is given, brings the existing form to focus and returns True, so the caller
   ''' can skip opening a second copy.
   ''' </summary>
   Public Function JS_FormLoaded(ByVal _Form As JS_Form) As Boolean
      For Each oForm In Application.OpenForms
         If Not TypeOf oForm Is JS_Form Then Continue For
         Dim fr As JS_Form = CType(oForm, JS_Form)
         If _Form.MenuID = fr.MenuID Then
            If _Form.MenuRun IsNot Nothing Then
               oForm.MenuRun = _Form.MenuRun
            End If
            oForm.Focus() : Return True
         End If
      Next
      Return False
   End Function
   ''' <summary>
   ''' Random.Next excludes its upper bound, so the defaults give values from 1000 to 9998.
   ''' </summary>
   Public Function JS_fRandomNumber(Optional ByVal Min As Integer = 1000, Optional ByVal Max As Integer = 9999) As Integer
      Dim rnd As New Random
      Return rnd.Next(Min, Max)
   End Function
   ''' <summary>
   ''' The returned English names are literal strings with mixed casing, so callers comparing them
   ''' must match the exact spelling.
   ''' </summary>
   Public Function JS_fWeekDayName(ByVal _Date As Date) As String
      Select Case _Date.DayOfWeek
         Case DayOfWeek.Sunday
            Return "SunDay"
         Case DayOfWeek.Monday
            Return "MonDay"
         Case DayOfWeek.Tuesday
            Return "Tuesday"
         Case DayOfWeek.Wednesday
            Return "Wednesday"
         Case DayOfWeek.Thursday
            Return "ThursDay"
         Case DayOfWeek.Friday
            Return "FriDay"
         Case Else
            Return "Saturday"
      End Select
   End Function
   ''' <summary>
   ''' Returns "" when RunID has no row or a null MasterTable. The two functions below fall back to
   ''' the fixed names "DocumentID" and "MRowID" in the same cases.
   ''' </summary>
   Public Function JS_fMasterTable(ByVal _RunID As String) As String
      Dim tb As New DataTable
      tb = JS_fReturnDataTable("SELECT MasterTable FROM dbo.AP_tblAutomaticSetup WHERE (RunID=@RunID)", {"@RunID"}, {_RunID}, False)
      If tb.Rows.Count > 0 Then Return JS_fIsNull(tb.Rows(0)("MasterTable"), "")
      Return ""
   End Function
   Public Function JS_fPrimaryID(ByVal _RunID As String) As String
      Dim tb As New DataTable
      tb = JS_fReturnDataTable("SELECT PrimaryID FROM dbo.AP_tblAutomaticSetup WHERE (RunID=@RunID)", {"@RunID"}, {_RunID}, False)
      If tb.Rows.Count > 0 Then Return JS_fIsNull(tb.Rows(0)("PrimaryID"), "DocumentID")
      Return "DocumentID"
   End Function
   Public Function JS_fMRowID(ByVal _RunID As String) As String
      Dim tb As New DataTable
      tb = JS_fReturnDataTable("SELECT MRowID FROM dbo.AP_tblAutomaticSetup WHERE (RunID=@RunID)", {"@RunID"}, {_RunID}, False)
      If tb.Rows.Count > 0 Then Return JS_fIsNull(tb.Rows(0)("MRowID"), "MRowID")
      Return "MRowID"
   End Function
   ''' <summary>
   ''' Uses the menu ID as the RunID to find the master table and its row-ID column. It then reads
   ''' DocumentID from the row whose row-ID column equals _FR.RowID. The column read is always
   ''' DocumentID, whatever PrimaryID is configured. The result is "" when no master table is
   ''' configured or no row matches.
   ''' </summary>
   Public Function JS_fEntryID(ByVal _FR As JS_MenuRun) As String
      Dim _MasterTable As String = JS_fMasterTable(_FR.MenuID), _MRowID As String = JS_fMRowID(_FR.MenuID)
      If _MasterTable.Equals("") Then Return ""
      Dim sSQL As String, tb As New DataTable
      ' Table and column names cannot be parameters, so they are bracketed into the text; only the
      ' row ID travels as @MRowID.
      sSQL = "SELECT DocumentID FROM [" & _MasterTable & "] WHERE ([" & _MRowID & "]=@MRowID)"
      tb = JS_fReturnDataTable(sSQL, {"@MRowID"}, {_FR.RowID}, False)
      If tb.Rows.Count > 0 Then Return JS_fIsNull(tb.Rows(0)("DocumentID"), "")
      Return ""
   End Function
   ''' <summary>
   ''' TOP(1) picks one row when periods containing the date overlap. When no period contains the
   ''' date, the current calendar year is returned instead.
   ''' </summary>
   Public Function JS_fYearID(ByVal _Date As Date) As Integer
      Dim tb As New DataTable
      Dim _SQL As String = "SELECT TOP(1) YearID FROM AP_tblPeriodList WHERE (@Date BETWEEN Date1 AND Date2)"
      tb = JS_fReturnDataTable(_SQL, {"@Date"}, {_Date}, False)
      If tb.Rows.Count > 0 Then Return CInt(tb.Rows(0)("YearID"))
      Return Today.Year
   End Function
   Public Function JS_fQuarterID(ByVal _Date As Date) As String
      Dim tb As New DataTable
      Dim _SQL As String = "SELECT TOP(1) QuarterID FROM AP_tblPeriodList WHERE (@Date BETWEEN Date1 AND Date2)"
      tb = JS_fReturnDataTable(_SQL, {"@Date"}, {_Date}, False)
      If tb.Rows.Count > 0 Then Return tb.Rows(0)("QuarterID")
      Return ""
   End Function
   ''' <summary>
   ''' This query has no TOP, so the first returned row wins when several periods contain the date.
   ''' The result is "" when none do.
   ''' </summary>
   Public Function JS_fPeriodID(ByVal _Date As Date) As String
      Dim tb As New DataTable
      Dim _SQL As String = "SELECT PeriodID FROM AP_tblPeriodList WHERE (@Date BETWEEN Date1 AND Date2)"
      tb = JS_fReturnDataTable(_SQL, {"@Date"}, {_Date}, False)
      If tb.Rows.Count > 0 Then Return tb.Rows(0)("PeriodID")
      Return ""
   End Function
   Public Function JS_fAutomaticText(ByVal _RunID As String) As String
      Dim tb As New DataTable, _SQL As String = "SELECT AutomaticText FROM dbo.AP_tblAutomaticSetup WHERE (RunID=@RunID)"
      tb = JS_fReturnDataTable(_SQL, {"@RunID"}, {_RunID}, False)
      If tb.Rows.Count > 0 Then Return JS_fIsNull(tb.Rows(0)("AutomaticText"), "AutomaticText")
      Return "AutomaticText"
   End Function
   ''' <summary>
   ''' _SQL is expected to return the duplicated rows, and True means none were found. When rows
   ''' exist, the user may open them in JS_frmErrorList, but False is returned whether or not they
   ''' choose to.
   ''' </summary>
   Public Function JS_fDuplicatedCheck(ByVal _SQL As String, Optional ByVal _Msg As String = "") As Boolean
      Dim tb As New DataTable
      tb = JS_fReturnDataTable(_SQL, False)
      If tb.Rows.Count > 0 Then
         If JS_fMsgBox("Một số dòng bị khai báo trùng nhiều lần (>=2). Nhấn ""Đồng ý"" để hiện danh sách những dòng bị trùng.", MsgBoxStyle.OkCancel, JS_Enum.JS_MsgImage.Warning, JS_Enum.JS_MsgButton.Both) = DialogResult.OK Then
            Dim _Frm As New JS_frmErrorList
            With _Frm
               If _Msg <> "" Then .Text = _Msg
               .Data = tb
               .ShowDialog(AP_MainForm)
            End With
         End If
         Return False
      End If
      Return True
   End Function
   ''' <summary>
   ''' An empty table is disposed here, so the caller must not use _Data after a True result.
   ''' </summary>
   Public Function JS_fDuplicatedCheck(ByVal _Data As DataTable, Optional ByVal _Msg As String = "") As Boolean
      If _Data.Rows.Count > 0 Then
         If JS_fMsgBox("Một số dòng bị khai báo trùng nhiều lần (>=2). Nhấn ""Đồng ý"" để hiện danh sách những dòng bị trùng.", MsgBoxStyle.OkCancel, JS_Enum.JS_MsgImage.Warning, JS_Enum.JS_MsgButton.Both) = DialogResult.OK Then
            Dim _Frm As New JS_frmErrorList
            With _Frm
               If _Msg <> "" Then .Text = _Msg
               .Data = _Data
               .ShowDialog(AP_MainForm)
            End With
         End If
         Return False
      Else
         _Data.Dispose()
      End If
      Return True
   End Function
   ''' <summary>
   ''' Infers 64-bit Windows from the presence of "Program Files (x86)" on the home drive.
   ''' </summary>
   Public Function JS_fIsOS64() As Boolean
      Dim _Path As String = Environ("HOMEDRIVE") & "\" & "Program Files (x86)"
      If JS_fFolderExists(_Path) Then Return True
      Return False
   End Function
   ''' <summary>
   ''' Starts Excel through COM and takes the first two characters of its Version string, so "14.0"
   ''' gives 14, then quits it. Any failure, including Excel not being installed, yields 11.
   ''' GC.Collect runs after the reference is cleared so the COM wrapper can be collected.
   ''' </summary>
   Public Function JS_fOfficeVersion() As Integer
      Dim Version As Integer
      Try
         Dim app As Object
         app = CreateObject("Excel.Application")
         Version = CInt(app.Version.ToString.Substring(0, 2))
         app.Application.Quit()
         app = Nothing
      Catch
         Version = 11
      End Try
      GC.Collect()
      '== 12: 2007
      '== 11: 2003
      '== 14: 2010
      Return Version
   End Function
   ''' <summary>
   ''' "EG" gives "Date: " plus dd/MM/yyyy. Otherwise day and month are padded to two digits, so day
   ''' 5 of month 3 gives "Ngày 05 Tháng 03 Năm " followed by the year.
   ''' </summary>
   Public Function JS_fDateInWord(ByVal _Date As Date, Optional ByVal _LangID As String = "VN") As String
      If _LangID.Equals("EG") Then Return "Date: " & _Date.ToString("dd/MM/yyyy")
      Dim _Day As String = "Ngày " & IIf(_Date.Day < 10, "0" & _Date.Day, _Date.Day)
      Dim _Month As String = _Day & " Tháng " & IIf(_Date.Month < 10, "0" & _Date.Month, _Date.Month)
      Dim _Year As String = _Month & " Năm " & _Date.Year
      Return _Year
   End Function
   ''' <summary>
   ''' Maps each Vietnamese accented vowel and d-stroke to its plain lowercase letter. Replace with
   ''' CompareMethod.Text is case-insensitive, so uppercase forms also become lowercase: "Đà" gives
   ''' "da". Every replacement swaps one character for one, so the length and the loop index stay
   ''' valid while the string changes.
   ''' </summary>
   Public Function JS_fNoneVN(ByVal _VNText As String) As String
      For i As Integer = 0 To _VNText.Length - 1
         Dim _Char As String = _VNText.Substring(i, 1)
         Select Case _Char.ToLower
            Case "đ", "ð"
               _VNText = Replace(_VNText, _Char, "d", 1, -1, CompareMethod.Text)
            Case "á", "à", "ả", "ã", "ạ", "â", "ă", "ấ", "ầ", "ẩ", "ẫ", "ậ", "ắ", "ằ", "ẳ", "ẵ", "ặ"
               _VNText = Replace(_VNText, _Char, "a", 1, -1, CompareMethod.Text)
            Case "é", "è", "ẻ", "ẽ", "ẹ", "ê", "ế", "ề", "ể", "ễ", "ệ"
               _VNText = Replace(_VNText, _Char, "e", 1, -1, CompareMethod.Text)
            Case "ó", "ò", "ỏ", "õ", "ọ", "ô", "ố", "ồ", "ổ", "ỗ", "ộ", "ớ", "ơ", "ờ", "ở", "ỡ", "ợ"
               _VNText = Replace(_VNText, _Char, "o", 1, -1, CompareMethod.Text)
            Case "ú", "ù", "ủ", "ũ", "ụ", "ư", "ứ", "ừ", "ử", "ữ", "ự"
               _VNText = Replace(_VNText, _Char, "u", 1, -1, CompareMethod.Text)
            Case "í", "ì", "ỉ", "ĩ", "ị"
               _VNText = Replace(_VNText, _Char, "i", 1, -1, CompareMethod.Text)
            Case "ý", "ỳ", "ỷ", "ỹ", "ỵ"
               _VNText = Replace(_VNText, _Char, "y", 1, -1, CompareMethod.Text)
         End Select
      Next
      Return _VNText
   End Function
   ''' <summary>
   ''' For other users, asks AP_spDateLocked_Get whether the date is allowed for the transaction. A
   ''' nonzero iReturn shows the permitted Date1 to Date2 range on the control and returns False.
   ''' The procedure must return at least one row, because Rows(0) is read directly.
   ''' </summary>
   Public Function JS_fDateVerified(ByVal cldDate As JS_Date, Optional ByVal _TransID As String = "CYVOTOR") As Object
      ' Admins and JS_IsWelvoTro users, and disabled date controls, bypass the lock check.
      If Not JS_IsAdmin AndAlso Not JS_IsWelvoTro Then
         If Not cldDate.Enabled Then Return True
         Dim _Data As New DataTable
         _Data = JS_fReturnDataTable("AP_spDateLocked_Get", {"@UserID", "@Date", "@TransID", "@iApp"}, {JS_UserID, cldDate.Value, _TransID, AP_Application}, True)
         If _Data.Rows(0)("iReturn") <> 0 Then
            AP_Err.SetError(cldDate, "Ngày nhập phài nằm trong khoảng Từ ngày: " & _Data.Rows(0)("Date1") & " - Đến ngày: " & _Data.Rows(0)("Date2"))
            Return False
         End If
      End If
      Return True
   End Function
   ''' <summary>
   ''' Runs the same stored-procedure check on a bare date, with no admin bypass and no error
   ''' display.
   ''' </summary>
   Public Function JS_fDateVerified(ByVal _Date As Date, Optional ByVal _TransID As String = "CYVOTOR") As Object
      Dim _Data As New DataTable
      _Data = JS_fReturnDataTable("AP_spDateLocked_Get", {"@UserID", "@Date", "@TransID", "@iApp"}, {JS_UserID, _Date, _TransID, AP_Application}, True)
      If _Data.Rows(0)("iReturn") <> 0 Then Return False
      Return True
   End Function
   ''' <summary>
   ''' A GUID in its 36-character hyphenated form has its final 12-hex-digit group starting at index
   ''' 24, so the ID is that uppercase group.
   ''' </summary>
   Public Function JS_NewID() As String
      Dim _TMP As String = Guid.NewGuid.ToString.ToUpper
      Return _TMP.Substring(24, 12)
   End Function
   Public Function JS_EmptyID() As String
      Return "000000000000"
   End Function
   ''' <summary>
   ''' Properties must be set before FactorGet, and Factor is read only afterwards. The conversion
   ''' and rounding wrappers below follow the same set, call, read order.
   ''' </summary>
   Public Function JS_fUMFactor(ByVal _ItemID As String, ByVal _UMID1 As String, ByVal _UMID2 As String, ByVal _Value As Decimal) As Decimal
      Dim _Unit As New JS_UMFactor
      With _Unit
         .ItemID = _ItemID : .UMID1 = _UMID1 : .UMID2 = _UMID2 : .Value = _Value
         '----------------------------------------------------------------------
         .FactorGet()
      End With
      Return _Unit.Factor
   End Function
   Public Function JS_fOrgl2Base(ByVal _OrglID As String, ByVal _OrglAmt As Decimal, ByVal _Rate As Decimal) As Decimal
      Dim _Convert As New JS_OrglConvert
      With _Convert
         .OrglID = _OrglID : .OrglAmt = _OrglAmt : .Rate = _Rate
         '------------------------------------------------------
         .Orgl2Base()
      End With
      Return _Convert.BaseAmt
   End Function
   Public Function JS_fBase2Orgl(ByVal _OrglID As String, ByVal _BaseAmt As Decimal, ByVal _Rate As Decimal) As Decimal
      Dim _Convert As New JS_OrglConvert
      With _Convert
         .OrglID = _OrglID : .BaseAmt = _BaseAmt : .Rate = _Rate
         '------------------------------------------------------
         .Base2Orgl()
      End With
      Return _Convert.OrglAmt
   End Function
   Public Function JS_fQtyRound(ByVal _UMID As String, ByVal _Value As Decimal) As Decimal
      Dim Round As New JS_UMRound
      With Round
         .UMID = _UMID : .ValueBef = _Value
         '--------------------------------
         .Round()
      End With
      Return Round.ValueAft
   End Function
   ''' <summary>
   ''' True means another row, with a different row ID, already uses _EntryID as its primary ID.
   ''' Excluding the row's own ID lets an edited record keep its number. MRowID and PrimaryID always
   ''' have non-empty defaults, so only a missing master table reaches the early True.
   ''' </summary>
   Public Function JS_DupEntryID(ByVal _TransID As String, ByVal _MRowID As String, ByVal _EntryID As String) As Boolean
      Dim _MasterTable As String = JS_fMasterTable(_TransID), _MasterRowID As String = JS_fMRowID(_TransID), _PrimaryID As String = JS_fPrimaryID(_TransID)
      If _MasterTable = "" OrElse _MasterRowID = "" OrElse _PrimaryID = "" Then Return True
      Dim sSql As String = "SELECT * FROM [" & _MasterTable & "] WHERE ([" & _PrimaryID & "]=@EntryID) AND ([" & _MasterRowID & "]<>@MRowID)"
      Dim tb As New DataTable
      tb = JS_fReturnDataTable(sSql, {"@EntryID", "@MRowID"}, {_EntryID, _MRowID}, False)
      If tb.Rows.Count > 0 Then Return True
      Return False
   End Function
   ''' <summary>
   ''' Left-pads to seven characters, so 42 gives "0000042"; values already seven or more characters
   ''' long are returned unchanged.
   ''' </summary>
   Public Function JS_fInvNo(ByVal _InvValue As Integer) As String
      If _InvValue.ToString.Length >= 7 Then Return CStr(_InvValue)
      Return StrDup(7 - _InvValue.ToString.Length, "0") & _InvValue.ToString
   End Function
   ''' <summary>
   ''' Left-pads _Text to _Max characters with the first character of _Ext, so "7", 3, "0" gives
   ''' "007". _Text must not be longer than _Max, because StrDup rejects a negative count.
   ''' </summary>
   Public Function JS_fStrDup(ByVal _Text As String, ByVal _Max As Byte, ByVal _Ext As String) As String
      Return StrDup(_Max - _Text.ToString.Length, _Ext) & _Text
   End Function
   ''' <summary>
   ''' Each non-empty store cell must match a StoreID row in the combo column's DataSource. Every
   ''' mismatch gets ErrorText and makes the column visible. The loop keeps going after the first
   ''' failure so all bad rows are marked. Read-only grids skip the check.
   ''' </summary>
   Public Function JS_fCheckStoreAllow(ByVal _dgv As JS_GridX, Optional ByVal _Column As String = "StoreID") As Boolean
      If _dgv.ReadOnly Then Return True
      Dim _Flag As Boolean = True
      Dim _Col As JS_GridColComboEx = CType(_dgv.Columns(_Column), JS_GridColComboEx)
      Dim _Data As DataTable = _Col.DataSource, _Value As String = ""
      With _dgv
         For i As Integer = 0 To .RowCount - 1
            _Value = JS_fIsNull(.Item(_Column, i).Value, "")
            If _Value.Equals("") Then Continue For
            Dim _Query = From _row In _Data
                         Where _row.Field(Of String)("StoreID").Equals(_Value)
                         Select _row
            If _Query.Count <= 0 Then
               .Item(_Column, i).ErrorText = "Mã kho bạn nhập không đúng."
               .Columns(_Column).Visible = True
               _Flag = False
            End If
         Next
      End With
      Return _Flag
   End Function
   ''' <summary>
   ''' Any row returned by CF_spLocationList_Check for the session is a line with a missing or wrong
   ''' location. Those rows are listed through JS_sErrorList and the result is False.
   ''' </summary>
   Public Function JS_fCheckLocation(ByVal _TransID As String, ByVal _SessionID As String) As Boolean
      Dim _Flag As Boolean = True
      Dim _Data As New DataTable
      _Data = JS_fReturnDataTable("CF_spLocationList_Check", {"@TransID", "@SessionID"}, {_TransID, _SessionID}, True)
      If _Data.Rows.Count > 0 Then
         _Flag = False
         JS_sErrorList(_Data, "Một số dòng Anh/Chị quên chọn Mã vị trí hoặc chọn sai. Vui lòng kiểm tra lại.")
      End If
      Return _Flag
   End Function
   ''' <summary>
   ''' Compares the local computer name with the SQL Server machine name. Hyphens become underscores
   ''' on both sides, and any instance suffix after a backslash is cut. For example, "DB-01" on both
   ''' sides becomes "DB_01" and matches; the comparison is case-sensitive.
   ''' </summary>
   Public Function JS_fIsServer() As Boolean
      Dim _Computer = Replace(Environ("ComputerName"), "-", "_")
      Dim _Server As String = ""
      Dim sSQL As String = "SELECT SERVERPROPERTY('MachineName')"
      '-----------------------------------------------------------
      _Server = JS_fReturn1Value(sSQL, False)
      _Server = Replace(_Server, "-", "_")
      If _Server.IndexOf("\") > 0 Then _Server = _Server.Substring(0, _Server.IndexOf("\"))
      If _Server.Equals(_Computer) Then Return True
      Return False
   End Function
   ''' <summary>
   ''' AP_SystemList is loaded on the first call and reused afterwards, so later changes to the
   ''' table are not seen until it is reset. The function returns CodeName for the matching
   ''' FillterID and CodeID pair, or "" when none matches.
   ''' </summary>
   Public Function JS_fSystemListGet(ByVal _FillterID As String, ByVal _CodeID As String) As String
      If AP_SystemList Is Nothing Then
         Dim sSQL As String = "SELECT * FROM AP_tblSystemList"
         AP_SystemList = New DataTable : AP_SystemList = JS_fReturnDataTable(sSQL, False)
      End If
      Dim _Query = From Row In AP_SystemList
                      Let FillterID = Row.Field(Of String)("FillterID"), _
                           CodeID = Row.Field(Of String)("CodeID"), _
                           CodeName = Row.Field(Of String)("CodeName")
                   Where FillterID.Equals(_FillterID) AndAlso CodeID.Equals(_CodeID)
                   Select Row
      If _Query.Count > 0 Then Return _Query(0)("CodeName")
      Return ""
   End Function
   
   ''' <summary>
   ''' Puts the larger side first and removes comma group separators, so 300 by 1200 gives
   ''' "1200-300". Zero or negative sides give "".
   ''' </summary>
   Public Function JS_fDimensionID(ByVal _Length As Integer, ByVal _Width As Integer) As String
      If _Length <= 0 OrElse _Width <= 0 Then Return ""
      Dim _Temp As String, _Value As Integer
      If _Length < _Width Then _Value = _Length : _Length = _Width : _Width = _Value
      _Temp = FormatNumber(_Length, 0) & "-" & FormatNumber(_Width, 0) : _Temp = Replace(_Temp, ",", "")
      Return _Temp
   End Function
   Public Function JS_fDimensionName(ByVal _Length As Integer, ByVal _Width As Integer) As String
      If _Length <= 0 OrElse _Width <= 0 Then Return ""
      Dim _Temp As String, _Value As Integer
      If _Length < _Width Then _Value = _Length : _Length = _Width : _Width = _Value
      ' Where the culture groups digits with commas, the commas become dots, so 1200 by 300 gives
      ' "D1.200 x R300".
      _Temp = "D" & FormatNumber(_Length, 0) & " x R" & FormatNumber(_Width, 0) : _Temp = Replace(_Temp, ",", ".")
      Return _Temp
   End Function
   '--------------------------------------------------------------------------
   Public Function ZZZ() As Boolean
      ' Creates the shared JS_Code encoder, then builds the connection string for the local
      ' compact database file. That string is replaced by its encrypted form, with JS_OutputName
      ' passed to Encrypt.
      Common.AP_Code = New JS_Code("<encryption-seed>")
      CNN.JS_CEC = "Data Source=|DataDirectory|\Cyvotor.Info.sdf;Password=<password>"
      CNN.JS_CEC = Common.AP_Code.Encrypt(CNN.JS_CEC, JS_OutputName)
   End Function
   '==========================================
   Public Function JS_fFileExists(ByVal sPath As String) As Boolean
      ' FileInfo.Exists is False for a directory path, and DirectoryInfo.Exists below is False for
      ' a file path.
      Dim fi As New System.IO.FileInfo(sPath)
      Return fi.Exists
   End Function
   Public Function JS_fFolderExists(ByVal sPath As String) As Boolean
      Dim pInfo As New System.IO.DirectoryInfo(sPath)
      Return pInfo.Exists
   End Function
   ''' <summary>
   ''' Always re-encodes the image as JPEG, whatever its source format. A Nothing image yields
   ''' Nothing.
   ''' </summary>
   Public Function JS_sFile2Byte(ByVal oImage As System.Drawing.Image) As Byte()
      Dim oMemoryStream As New System.IO.MemoryStream
      Dim oByte As Byte() = Nothing
      If oImage Is Nothing Then
         oMemoryStream = Nothing
      Else
         oImage.Save(oMemoryStream, System.Drawing.Imaging.ImageFormat.Jpeg)
         oByte = oMemoryStream.ToArray()
      End If
      Return oByte
   End Function
   ''' <summary>
   ''' Reads the whole file with one Read into a buffer of exactly Length bytes, since the array's
   ''' upper bound is Length - 1. The bytes are returned through a MemoryStream copy.
   ''' </summary>
   Public Function JS_sFile2Byte(ByVal sFileName As String) As Byte()
      'đọc file vào Stream
      Dim oFileStream As New System.IO.FileStream(sFileName, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Read)
      Dim oMemoryStream As New System.IO.MemoryStream
      Dim lBytes As Long = oFileStream.Length             'get file length
      Dim oByte(lBytes - 1) As Byte                       'set buffer length
      oFileStream.Read(oByte, 0, oByte.Length)
      oFileStream.Close()
      oMemoryStream = New System.IO.MemoryStream(oByte)
      Return oMemoryStream.ToArray()                      'convert stream 2 Byte()
   End Function
   ''' <summary>
   ''' Reads the file the same way but returns the MemoryStream itself, wrapping the buffer and
   ''' positioned at the start.
   ''' </summary>
   Public Function JS_sFile2Stream(ByVal sFileName As String) As System.IO.MemoryStream
      Dim oFileStream As New System.IO.FileStream(sFileName, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Read)
      Dim oMemoryStream As New System.IO.MemoryStream
      Dim lBytes As Long = oFileStream.Length             'get file length
      Dim oByte(lBytes - 1) As Byte                       'set buffer length
      oFileStream.Read(oByte, 0, oByte.Length)
      oFileStream.Close()
      oMemoryStream = New System.IO.MemoryStream(oByte)
      Return oMemoryStream
   End Function
   ''' <summary>
   ''' When sFileName is not an existing folder, the parent directory of the path is created first.
   ''' FileMode.Create then overwrites any existing file.
   ''' </summary>
   Public Sub JS_Byte2File(ByVal fileAsByte As Byte(), ByVal sFileName As String)
      If Not JS_fFolderExists(sFileName) Then
         Dim MyFolder As New IO.DirectoryInfo(sFileName)
         My.Computer.FileSystem.CreateDirectory(MyFolder.Parent.FullName)
      End If
      Dim oFileStream As System.IO.FileStream = _
         New System.IO.FileStream(sFileName, System.IO.FileMode.Create)
      oFileStream.Write(fileAsByte, 0, Convert.ToInt32(fileAsByte.Length))
      oFileStream.Seek(0, IO.SeekOrigin.Begin)
      oFileStream.Close()
   End Sub
   ''' <summary>
   ''' The stream wraps the given array directly and cannot grow beyond it.
   ''' </summary>
   Public Function JS_Byte2Stream(ByVal fileAsByte As Byte()) As IO.Stream
      Dim oMemoryStream As New IO.MemoryStream(fileAsByte)
      Return oMemoryStream
   End Function

End Module
