Imports Cyvotor

''' <summary>
''' Kết nối cơ sở dữ liệu tự động đánh mã
''' </summary>
Public Class JS_Automatic


#Region "Properties"
    ''' <summary>
    ''' Field initializer reads JS_BranchID once, when the object is created; later changes to
    ''' JS_BranchID do not reach an existing instance.
    ''' </summary>
    Private _BranchID As String = JS_BranchID
    ''' <summary>
    ''' Chi nhánh đang hoạt động 
    ''' </summary>
    Public Property BranchID() As String
        Get
            Return Me._BranchID
        End Get
        Set(ByVal value As String)
            Me._BranchID = value
        End Set
    End Property
    ''' <summary>
    ''' Default 1. The only place this is read is the type 1 detail item, which adds "A" only when
    ''' iData is 0, so the default adds nothing there.
    ''' </summary>
    Private _iData As Byte = 1
    ''' <summary>
    ''' Lưu mã: 
    ''' [1]:Mã chi nhánh, [2]: Mã kho (nhà kho, mặc định đáng mã nhà kho), [3]: Năm không nhớ, [4]: Tháng không nhớ, [5]: Ngày không nhớ 
    ''' </summary>
    Public Property iData() As Byte
        Get
            Return Me._iData
        End Get
        Set(ByVal value As Byte)
            Me._iData = value
        End Set
    End Property
    Private _TransID As String
    ''' <summary>
    ''' Mã chương trình
    ''' </summary>
    Public Property TransID() As String
        Get
            Return Me._TransID
        End Get
        Set(ByVal value As String)
            Me._TransID = value
        End Set
    End Property
    ''' <summary>
    ''' Today is read when the object is created, so an instance kept past midnight still numbers
    ''' with the earlier day unless TransDate is set.
    ''' </summary>
    Private _TransDate As Date = Today
    ''' <summary>
    ''' Ngày giao dịch
    ''' </summary>
    Public Property TransDate() As Date
        Get
            Return Me._TransDate
        End Get
        Set(ByVal value As Date)
            Me._TransDate = value
        End Set
    End Property
    Private _ObjectID As String = ""
    ''' <summary>
    ''' Mã đối tượng
    ''' </summary>
    Public Property ObjectID() As String
        Get
            Return Me._ObjectID
        End Get
        Set(ByVal value As String)
            Me._ObjectID = value
        End Set
    End Property
    Private _AccountID As String = ""
    ''' <summary>
    ''' Mã tài khoản
    ''' </summary>
    Public Property AccountID() As String
        Get
            Return Me._AccountID
        End Get
        Set(ByVal value As String)
            Me._AccountID = value
        End Set
    End Property
    Private _ProfileID As String = ""
    ''' <summary>
    ''' Mã hồ sơ
    ''' </summary>
    Public Property ProfileID() As String
        Get
            Return Me._ProfileID
        End Get
        Set(ByVal value As String)
            Me._ProfileID = value
        End Set
    End Property
    ''' <summary>
    ''' Chuỗi giá trị cố định đã tự động đánh mã
    ''' </summary>
    Public ReadOnly Property AutomaticText() As String
        Get
            ' These three read-only values are filled only by CreateID or ReAutoID; before either
            ' runs they hold the structure's defaults.
            Return _Info.AutomaticRunText
        End Get
    End Property
    ''' <summary>
    ''' Số tự đánh tiếp theo
    ''' </summary>
    Public ReadOnly Property MaxNumber() As Integer
        Get
            Return _Info.MaxNumber
        End Get
    End Property
    ''' <summary>
    ''' Giá trị mã hoàn chỉnh đã tự đánh
    ''' </summary>
    Public ReadOnly Property DocumentID() As String
        Get
            Return _Info.DocumentID
        End Get
    End Property
#End Region

#Region "Structures"
    ''' <summary>
    ''' Kiểu cấu trúc dữ liệu chương trình tự động đánh mã
    ''' </summary>
    Private Structure AutomaticInfo
        ''' <summary>
        ''' Mã ghi nhớ chương trình tự động đánh mã
        ''' </summary>
        Dim AutomaticID As String
        ''' <summary>
        ''' True [Đánh số đầu đánh]: Số tự đánh nằm đầu hoặc cuối chuỗi ký tự cố định
        ''' </summary>
        Dim IsNumberFront As Boolean
        ''' <summary>
        ''' Độ dài của số tự đánh
        ''' </summary>
        Dim iNumberLen As Byte
        ''' <summary>
        ''' Độ dài của giá trị mã hoàn chỉnh
        ''' </summary>
        Dim iFullLen As Byte
        ''' <summary>
        ''' Chuỗi giá trị cố định đã tự động đánh mã
        ''' </summary>
        Dim AutomaticRunText As String
        ''' <summary>
        ''' Giá trị cố định dùng để kiểm tra số lớn nhất đã có
        ''' </summary>
        Dim AutomaticRunID As String
        ''' <summary>
        ''' Số tự đánh tiếp theo
        ''' </summary>
        Dim MaxNumber As Integer
        ''' <summary>
        ''' Giá trị mã hoàn chỉnh đã tự đánh
        ''' </summary>
        Dim DocumentID As String
    End Structure
#End Region

    ''' <summary>
    ''' Working state for one numbering run, shared by the private steps below, so they must run in
    ''' the order CreateID uses.
    ''' </summary>
    Private _Info As AutomaticInfo

#Region "Functions"
    ''' <summary>
    ''' Load dữ liệu tự động đánh vào biến cấu trúc
    ''' </summary>
    Private Function AutomaticLoad() As Boolean
        Dim Result As Boolean = False
        Dim AutomaticTable As New DataTable
        ' LEFT JOIN keeps a setup row even without a matching pattern; its A columns are then null
        ' and fall back to the defaults below.
        Dim SQL As String = "SELECT A.AutomaticID, A.IsNumberFront, A.iNumberLen, A.iFullLen FROM AP_tblAutomaticSetup S LEFT JOIN AP_tblAutomatic A ON A.AutomaticID=S.AutomaticID WHERE (S.RunID=@RunID)" ' Bảng giá trị chương trình tự đánh mã

        Try
            AutomaticTable = JS_fReturnDataTable(SQL, New String() {"@RunID"}, New Object() {Me.TransID}, False)
            If AutomaticTable.Rows.Count > 0 Then
                _Info.AutomaticID = JS_fIsNull(AutomaticTable.Rows(0)("AutomaticID"), "")
                _Info.IsNumberFront = JS_fIsNull(AutomaticTable.Rows(0)("IsNumberFront"), False)
                ' Null column defaults match the no-row branch: 4 digits, 12 characters in total.
                _Info.iNumberLen = JS_fIsNull(AutomaticTable.Rows(0)("iNumberLen"), 4)
                _Info.iFullLen = JS_fIsNull(AutomaticTable.Rows(0)("iFullLen"), 12)
            Else
                _Info.AutomaticID = ""
                _Info.IsNumberFront = False
                _Info.iNumberLen = 4
                _Info.iFullLen = 12
            End If
            Result = True

        Catch Ex As Exception
            ' Errors are only shown, and False makes CreateID stop before any later step runs.
            JS_fMsgBox(Ex.Message, MsgBoxStyle.OkCancel, JS_Enum.JS_MsgImage.StopOrQuit, JS_Enum.JS_MsgButton.CancelOnly)
        Finally

        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Tạo ra giá trị cố định của chương trình
    ''' </summary>
    Private Function AutomationFix() As Boolean
        Dim Result As Boolean = False
        Dim Automitem As New DataTable
        ' ORDER BY iOrder fixes the order in which the pieces are joined into the code.
        Dim SQL As String = "SELECT iAutomatic, FixText, FixLen, IsID, IsRun FROM AP_tblAutomaticDetail WHERE (AutomaticID=@AutomaticID) ORDER BY iOrder" 'Bảng chi tiết chương trình tự đánh mã

        Try
            Automitem = JS_fReturnDataTable(SQL, New String() {"@AutomaticID"}, New Object() {_Info.AutomaticID}, False)
            Dim _iAutomatic As Byte
            Dim _Text As String
            Dim _IsID, _IsRun As Boolean
            Dim _Sum As String
            Dim _SumID As String = ""
            ' Two prefixes are built side by side. IsRun items form the text used to find the
            ' highest existing number; IsID items form the text that goes into the final code.
            Dim _SumRun As String = ""

            If Automitem.Rows.Count > 0 Then
                For i As Integer = 0 To Automitem.Rows.Count - 1
                    _iAutomatic = Automitem.Rows(i)("iAutomatic")
                    _Text = JS_fIsNull(Automitem.Rows(i)("FixText"), "")
                    _IsID = Automitem.Rows(i)("IsID")
                    _IsRun = Automitem.Rows(i)("IsRun")

                    ' Each detail row adds to one or both prefixes depending on its IsRun and IsID
                    ' flags.
                    Select Case _iAutomatic
                        Case 1
                            If iData = 0 Then
                                _SumRun &= IIf(_IsRun = True, "A", "")
                            End If
                            If iData = 0 Then
                                _SumID &= IIf(_IsID = True, "A", "")
                            End If
                        Case 2, 3, 5, 6, 7
                            ' Type 2 falls to the Case Else in CodeID, so it adds the branch's
                            ' CodeID.
                            _SumRun &= IIf(_IsRun = True, CodeID(_iAutomatic), "")
                            _SumID &= IIf(_IsID = True, CodeID(_iAutomatic), "")
                        Case 4
                            Select Case _Text
                                Case "YY"
                                    _Sum = Strings.Right(Me.TransDate.Year.ToString, 2)
                                Case "YYYY"
                                    _Sum = Me.TransDate.Year.ToString()
                                Case "YYYYMM"
                                    ' Month is left-padded to two digits: month 3 becomes "03", so
                                    ' the result is the four-digit year followed by "03".
                                    _Sum = Me.TransDate.Year & StrDup(2 - Me.TransDate.Month.ToString.Length, "0") & Me.TransDate.Month.ToString()
                                Case "YMM"
                                    ' Last digit of the year plus the two-digit month, for example
                                    ' the year's last digit followed by "03" for month 3.
                                    _Sum = Strings.Right(Me.TransDate.Year.ToString, 1) & StrDup(2 - Me.TransDate.Month.ToString.Length, "0") & Me.TransDate.Month.ToString()
                                Case "YYMMDD"
                                    _Sum = Me.TransDate.ToString("yyMMdd")
                                Case Nothing
                                    _Sum = ""
                                Case Else
                                    ' Any unlisted format falls back to two-digit year plus
                                    ' two-digit month.
                                    _Sum = Me.TransDate.ToString("yyMM") ' Đánh mặc định là Năm-Tháng
                            End Select
                            _SumRun &= IIf(_IsRun = True, _Sum, "")
                            _SumID &= IIf(_IsID = True, _Sum, "")
                        Case Else
                            _SumRun &= IIf(_IsRun = True, _Text, "")
                            _SumID &= IIf(_IsID = True, _Text, "")
                    End Select

                Next
            Else
                ' No detail rows means the prefix is TransID, then yyMM, then "-". Both prefixes
                ' are then identical.
                _SumRun = Me.TransID & Me.TransDate.ToString("yyMM") & "-"
                _SumID = Me.TransID & Me.TransDate.ToString("yyMM") & "-"
            End If

            _Info.AutomaticRunText = _SumRun
            _Info.AutomaticRunID = _SumID
            Result = True

        Catch Ex As Exception
            JS_fMsgBox(Ex.Message, MsgBoxStyle.OkCancel, JS_Enum.JS_MsgImage.StopOrQuit, JS_Enum.JS_MsgButton.CancelOnly)
        Finally

        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Lấy giá trị động hoặc mặc định 
    ''' </summary>
    Private Function CodeID(ByVal _iAutomatic As Byte) As String
        Dim CodeTable As New DataTable
        Dim SQL As String
        Dim Value As String
        ' Type number picks the lookup table; types 3, 5, 6 and 7 key on TransID, ObjectID,
        ' AccountID and ProfileID, and every other type keys on BranchID.
        Select Case _iAutomatic
            Case 3
                SQL = "SELECT CodeID FROM AP_tblAutomaticSetup WHERE (RunID=@ID)"
                Value = Me.TransID
            Case 5
                SQL = "SELECT CodeID FROM CF_tblObjectList WHERE (ObjectID=@ID)"
                Value = Me.ObjectID
            Case 6
                SQL = "SELECT CodeID FROM CF_tblAccountList WHERE (AccountID=@ID)"
                Value = Me.AccountID
            Case 7
                SQL = "SELECT CodeID FROM AP_tblProfileList WHERE (ProfileID=@ID)"
                Value = Me.ProfileID
            Case Else
                SQL = "SELECT CodeID FROM AP_tblBranchList WHERE (BranchID=@ID)"
                Value = Me.BranchID
        End Select
        CodeTable = JS_fReturnDataTable(SQL, New String() {"@ID"}, New Object() {Value}, False)

        ' A missing row or a null CodeID gives "", so that piece adds nothing to the prefix.
        If CodeTable.Rows.Count > 0 Then
            Return JS_fIsNull(CodeTable.Rows(0)(0), "")
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Tạo giá trị số tự động đánh
    ''' </summary>
    Private Function AutomaticNumber() As Boolean
        Dim Result As Boolean = False
        Dim MasterTable As String = JS_fMasterTable(TransID)
        Dim PrimaryID As String = JS_fPrimaryID(TransID)
        Dim AutoField As String = JS_fAutomaticText(TransID)
        Dim Languages As New DataTable
        ' Table, key and field names come from TransID lookups and are placed inside brackets;
        ' only the run text goes in as a parameter.
        Dim SQL As String = "SELECT TOP(1) [" & PrimaryID & "] FROM [" & MasterTable & "] WHERE ([" & AutoField & "] LIKE @RunText) ORDER BY [" & PrimaryID & "] DESC"
        Try
            ' Matches on the IsRun prefix, not the IsID prefix used to build DocumentID.
            Languages = JS_fReturnDataTable(SQL, New String() {"@RunText"}, New Object() {Me._Info.AutomaticRunText}, False)
            ' Đưa giá trị vào biến cấu trúc ()
            Dim ID As String = ""
            If Languages.Rows.Count > 0 Then
                ' ID stays "" when no row matches, and is passed to Js_fNumber as it is.
                ID = Languages.Rows(0)(0)
            End If
            Me._Info.MaxNumber = Convert.ToInt32(Js_fNumber(ID, Me._Info.IsNumberFront))
            ' Next number is one above the number read from the highest existing key.
            Me._Info.MaxNumber += 1
            Result = True
        Catch Ex As Exception
            JS_fMsgBox(Ex.Message, MsgBoxStyle.OkCancel, JS_Enum.JS_MsgImage.StopOrQuit, JS_Enum.JS_MsgButton.CancelOnly)
        End Try
        Return Result
    End Function
#End Region

#Region "New"
    ''' <summary>
    ''' Khởi tạo tự động đánh mã
    ''' </summary>
    Public Sub New()
    End Sub
#End Region

#Region "Sub"
    ''' <summary>
    ''' Tạo giá trị tự đánh
    ''' </summary>
    Public Function CreateID() As Boolean
        If Not (AutomaticLoad()) Then Return False
        If Not (AutomationFix()) Then Return False
        If Not (AutomaticNumber()) Then Return False
        If Not (CreatedID()) Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Tạo giá trị tự đánh
    ''' </summary>
    Public Function CreateID(ByVal _iNumber As Integer) As Boolean
        ' Set before the load steps, which never write MaxNumber, so the given number survives.
        ' The database maximum lookup is skipped, but CreatedID still moves past taken numbers.
        Me._Info.MaxNumber = _iNumber
        If Not (AutomaticLoad()) Then Return False
        If Not (AutomationFix()) Then Return False
        If Not (CreatedID()) Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Tạo giá trị mã tự đánh (Đánh lại số có giá trị nhỏ hơn)
    ''' </summary>
    Public Function ReAutoID(ByVal _iNumber As Integer) As Boolean
        ' Builds the code from the given number without asking whether it is already taken.
        Me._Info.MaxNumber = _iNumber
        If Not (AutomaticLoad()) Then Return False
        If Not (AutomationFix()) Then Return False
        Me._Info.DocumentID = ""
        If Me._Info.IsNumberFront Then
            Me._Info.DocumentID = StrDup(Me._Info.iFullLen - Me._Info.AutomaticRunID.Length - Me._Info.MaxNumber.ToString.Length, "0") & Me._Info.MaxNumber.ToString & Me._Info.AutomaticRunID 'Số đánh nằm đầu
        Else
            ' Zero padding fills up to iFullLen. For example, prefix "PX2401-" has 7 characters,
            ' number 5 has 1, and iFullLen 12 gives 4 zeros: "PX2401-00005". If the prefix and
            ' number are longer than iFullLen, the count is negative and StrDup throws.
            Me._Info.DocumentID = Me._Info.AutomaticRunID & StrDup(Me._Info.iFullLen - Me._Info.AutomaticRunID.Length - Me._Info.MaxNumber.ToString.Length, "0") & Me._Info.MaxNumber.ToString
        End If
        Return True
    End Function

    ''' <summary>
    ''' Kiểm tra dữ liệu tạo mã
    ''' </summary>
    Private Function CreatedID() As Boolean
        'Trả về giá trị mã hoàn chỉnh 
        Me._Info.DocumentID = ""
        If Me._Info.IsNumberFront Then
            Me._Info.DocumentID = StrDup(Me._Info.iFullLen - Me._Info.AutomaticRunID.Length - Me._Info.MaxNumber.ToString.Length, "0") & Me._Info.MaxNumber.ToString & Me._Info.AutomaticRunID 'Số đánh nằm đầu
        Else
            ' Same layout as ReAutoID. This method has no Try, so a StrDup exception goes to the
            ' caller of CreateID.
            Me._Info.DocumentID = Me._Info.AutomaticRunID & StrDup(Me._Info.iFullLen - Me._Info.AutomaticRunID.Length - Me._Info.MaxNumber.ToString.Length, "0") & Me._Info.MaxNumber.ToString
        End If

        'Đệ quy kiểm lại giá trị
        Dim MasterTable As String = JS_fMasterTable(TransID)
        Dim PrimaryID As String = JS_fPrimaryID(TransID)
        Call JS_fExistID(Me._Info.DocumentID, MasterTable, PrimaryID)
        ' Each taken code raises the number by one and rebuilds, so the recursion ends at the
        ' first code not found in the master table.
        If JS_fExistID(Me._Info.DocumentID, MasterTable, PrimaryID) = True Then
            Me._Info.MaxNumber += 1
            Call CreatedID()
        End If
        Return True
    End Function
#End Region
End Class
