' Two settings classes each load the single active row of a setup table when constructed and write
' their properties back through a stored procedure inside a transaction. A third class converts an
' amount between an original value and a base value with a rate. The original ID's list entry
' decides whether the rate multiplies or divides, and results are rounded to decimal counts taken
' from JS_APSetup.
Imports System.Data.SqlClient
Public Class JS_PISetup
    Public Property IsPRAutoClose() As Boolean
    Public Property IsPOAutoClose() As Boolean
    Public Property IsPOClosedBySO() As Boolean
    Public Property iDenyOverDay() As Integer
    Public Property iDenyEarlyDay() As Integer
    Public Property IsDenyPIOverPO() As Boolean
    Public Property IsColorPO() As Boolean
    Public Property IsColorPR() As Boolean
    Public Property IsBuyPrice() As Boolean
    Public Sub New()
        ' These defaults stay in effect when PI_tblSetup has no row with IsActive=1. IsPRAutoClose
        ' is the only one that defaults to True.
        IsPRAutoClose = True
        IsPOAutoClose = False
        IsPOClosedBySO = False
        iDenyOverDay = 0
        iDenyEarlyDay = 0
        IsDenyPIOverPO = False
        IsColorPO = False
        IsColorPR = False
        IsBuyPrice = False
        Dim dt As New DataTable, sSQL As String = ""
        sSQL = "SELECT TOP(1) * FROM PI_tblSetup WHERE (IsActive=1)"
        dt = Data.JS_fReturnDataTable(sSQL, False)
        If dt.Rows.Count > 0 Then
            ' Each column is converted implicitly to the property's type, so these columns must
            ' hold non-null values of a compatible type.
            IsPRAutoClose = dt.Rows(0).Item("IsPRAutoClose")
            IsPOAutoClose = dt.Rows(0).Item("IsPOAutoClose")
            IsPOClosedBySO = dt.Rows(0).Item("IsPOClosedBySO")
            iDenyOverDay = dt.Rows(0).Item("iDenyOverDay")
            iDenyEarlyDay = dt.Rows(0).Item("iDenyEarlyDay")
            IsDenyPIOverPO = dt.Rows(0).Item("IsDenyPIOverPO")
            IsColorPO = dt.Rows(0).Item("IsColorPO")
            IsColorPR = dt.Rows(0).Item("IsColorPR")
            IsBuyPrice = dt.Rows(0).Item("IsBuyPrice")
        End If
    End Sub
    ''' <summary>
    ''' Declared without As, so it returns an Object that holds a Boolean. The result is True only
    ''' after the commit succeeds. Any exception triggers a rollback attempt, shows the message, and
    ''' returns False.
    ''' </summary>
    Public Function Save()
        Dim bOK As Boolean = False
        Dim cnn As New SqlConnection(Common.AP_Code.CNN), cmd As New SqlCommand
        Dim Sqltran As SqlTransaction = Nothing
        Try
            cnn.Open()
            Sqltran = cnn.BeginTransaction("A")
            With cmd
                ' A CommandTimeout of 0 makes ADO.NET wait with no time limit for the procedure to
                ' finish.
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = sqltran : .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure : .CommandText = "PI_spSetup_Save"
                .Parameters.AddWithValue("@IsPRAutoClose", IsPRAutoClose)
                .Parameters.AddWithValue("@IsPOAutoClose", IsPOAutoClose)
                .Parameters.AddWithValue("@IsPOClosedBySO", IsPOClosedBySO)
                .Parameters.AddWithValue("@iDenyEarlyDay", iDenyEarlyDay)
                .Parameters.AddWithValue("@iDenyOverDay", iDenyOverDay)
                .Parameters.AddWithValue("@IsDenyPIOverPO", IsDenyPIOverPO)
                .Parameters.AddWithValue("@IsColorPO", IsColorPO)
                .Parameters.AddWithValue("@IsColorPR", IsColorPR)
                .Parameters.AddWithValue("@IsBuyPrice", IsBuyPrice)
                ' Besides every setting, the current user's ID is sent as CreatorID.
                .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)
                .ExecuteNonQuery()
            End With
            sqltran.Commit() : bOK = True
        Catch ex As Exception
            ' The rollback sits in its own Try for two reasons. Sqltran is still Nothing if Open
            ' or BeginTransaction failed, and a failed rollback must not hide the original error
            ' message.
            Try : sqltran.Rollback() : Catch : End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' This runs on both success and failure, so the connection and command are released
            ' either way.
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
        Return bOK
    End Function
End Class

''' <summary>
''' Unlike JS_PISetup, this constructor sets no defaults. With no active row in OM_tblSetup, every
''' property keeps its type default: False or 0.
''' </summary>
Public Class JS_OMSetup
    Public Property IsOMNonePP() As Boolean
    Public Property iDenyEarlyDay() As Integer
    Public Property iDenyOverDay() As Integer
    ''' <summary>
    ''' Both of these are Decimal properties, and they are read and sent to OM_spSetup_Save as
    ''' decimals.
    ''' </summary>
    Public Property IsDenyOEOverOM() As Decimal
    Public Property IsDenyOFOverOM() As Decimal
    Public Property IsAllowOMChangeF() As Boolean
    Public Property IsAllowOMChangeM() As Boolean
    Public Property IsAllowOEChangeM() As Boolean
    Public Property IsAllowOFQtyEditM() As Boolean
    Public Property IsColorOM() As Boolean
    Public Property IsOMPrice() As Boolean
    Public Sub New()
        Dim dt As New DataTable, sSQL As String = ""
        sSQL = "SELECT TOP(1) * FROM OM_tblSetup WHERE (IsActive=1)"
        dt = Data.JS_fReturnDataTable(sSQL, False)
        If dt.Rows.Count > 0 Then
            IsOMNonePP = dt.Rows(0).Item("IsOMNonePP")
            IsAllowOMChangeF = dt.Rows(0).Item("IsAllowOMChangeF")
            IsAllowOMChangeM = dt.Rows(0).Item("IsAllowOMChangeM")
            IsAllowOEChangeM = dt.Rows(0).Item("IsAllowOEChangeM")
            IsAllowOFQtyEditM = dt.Rows(0).Item("IsAllowOFQtyEditM")
            iDenyEarlyDay = dt.Rows(0).Item("iDenyEarlyDay")
            iDenyOverDay = dt.Rows(0).Item("iDenyOverDay")
            IsDenyOEOverOM = dt.Rows(0).Item("IsDenyOEOverOM")
            IsDenyOFOverOM = dt.Rows(0).Item("IsDenyOFOverOM")
            IsColorOM = dt.Rows(0).Item("IsColorOM")
            IsOMPrice = dt.Rows(0).Item("IsOMPrice")
        End If
    End Sub
    ''' <summary>
    ''' Follows the same transaction, error and return pattern as JS_PISetup.Save, but calls
    ''' OM_spSetup_Save.
    ''' </summary>
    Public Function Save()
        Dim bOK As Boolean = False
        Dim cnn As New SqlConnection(Common.AP_Code.CNN), cmd As New SqlCommand
        Dim Sqltran As SqlTransaction = Nothing
        Try
            cnn.Open()
            Sqltran = cnn.BeginTransaction("A")
            With cmd
                .Connection = cnn : .CommandTimeout = 0 : .Transaction = sqltran : .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure : .CommandText = "OM_spSetup_Save"
                .Parameters.AddWithValue("@IsOMNonePP", IsOMNonePP)
                .Parameters.AddWithValue("@iDenyEarlyDay", iDenyEarlyDay)
                .Parameters.AddWithValue("@iDenyOverDay", iDenyOverDay)
                .Parameters.AddWithValue("@IsAllowOMChangeF", IsAllowOMChangeF)
                .Parameters.AddWithValue("@IsAllowOMChangeM", IsAllowOMChangeM)
                .Parameters.AddWithValue("@IsAllowOEChangeM", IsAllowOEChangeM)
                .Parameters.AddWithValue("@IsAllowOFQtyEditM", IsAllowOFQtyEditM)
                .Parameters.AddWithValue("@IsDenyOEOverOM", IsDenyOEOverOM)
                .Parameters.AddWithValue("@IsDenyOFOverOM", IsDenyOFOverOM)
                .Parameters.AddWithValue("@IsColorOM", IsColorOM)
                .Parameters.AddWithValue("@IsOMPrice", IsOMPrice)
                .Parameters.AddWithValue("@CreatorID", Common.JS_UserID)
                .ExecuteNonQuery()
            End With
            sqltran.Commit() : bOK = True
        Catch ex As Exception
            Try : sqltran.Rollback() : Catch : End Try
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            cnn.Close() : cnn.Dispose() : cmd.Dispose()
        End Try
        Return bOK
    End Function
End Class
''' <summary>
''' A caller sets OrglID, Rate and one of the two amounts, then calls Orgl2Base or Base2Orgl to fill
''' the other amount.
''' </summary>
Public Class JS_OrglConvert
    Dim _AP As JS_APSetup
    Public Property OrglID() As String
    Public ReadOnly Property BaseID() As String
        Get
            ' The constructor already creates _AP, so this only guards against it being Nothing.
            If _AP Is Nothing Then _AP = New JS_APSetup
            Return _AP.BaseID
        End Get
    End Property
    Public ReadOnly Property IsMultiply() As Boolean
        Get
            ' An empty or Nothing OrglID is overwritten with BaseID, so reading this property can
            ' change OrglID. Each read runs a database query.
            If OrglID = "" Then OrglID = BaseID
            Dim dt As New DataTable, sSQL As String = ""
            sSQL = "SELECT IsMultiply FROM CF_tblForgList WHERE (ForgID=@OrglID)"
            dt = Data.JS_fReturnDataTable(sSQL, New String() {"@OrglID"}, New Object() {OrglID}, False)
            If dt.Rows.Count > 0 Then
                ' When no list row matches, the code falls through to the Else branch and
                ' multiplication is assumed.
                Return dt.Rows(0).Item(0)
            Else : Return True
            End If
        End Get
    End Property
    Public Property Rate() As Decimal
    Public Property OrglAmt() As Decimal
        Get
            ' The getter rounds to _AP.DecOrgl, while the stored value keeps whatever precision
            ' the setter received.
            Return Math.Round(_OrglAmt, _AP.DecOrgl)
        End Get
        Set(ByVal value As Decimal)
            _OrglAmt = value
        End Set
    End Property
    Public Property BaseAmt() As Decimal
        Get
            Return Math.Round(_BaseAmt, _AP.DecBase)
        End Get
        Set(ByVal value As Decimal)
            _BaseAmt = value
        End Set
    End Property
    Public Sub New()
        _AP = New JS_APSetup
    End Sub
    ''' <summary>
    ''' Example: with Rate 25000 and IsMultiply True, an OrglAmt of 2 gives a BaseAmt of 50000. With
    ''' IsMultiply False, an OrglAmt of 50000 gives 2.
    ''' </summary>
    Public Sub Orgl2Base()
        ' A rate of 1 copies the amount and jumps straight to rounding, which skips the IsMultiply
        ' query.
        If Rate = 1 Then BaseAmt = OrglAmt : GoTo TiepTuc
        If IsMultiply Then
            BaseAmt = OrglAmt * Rate
        Else
            ' In divide mode, a Rate of 0 yields 0 instead of a division-by-zero exception.
            If Rate = 0 Then BaseAmt = 0 Else BaseAmt = OrglAmt / Rate
        End If
TiepTuc:
        BaseAmt = Math.Round(BaseAmt, _AP.DecBase)
    End Sub
    ''' <summary>
    ''' This is the inverse of Orgl2Base, so multiply mode divides here. Example: Rate 4 with
    ''' IsMultiply True turns a BaseAmt of 10 into an OrglAmt of 2.5.
    ''' </summary>
    Public Sub Base2Orgl()
        If Rate = 1 Then OrglAmt = BaseAmt : GoTo TiepTuc
        If IsMultiply Then
            If Rate = 0 Then OrglAmt = 0 Else OrglAmt = BaseAmt / Rate
        Else
            OrglAmt = BaseAmt * Rate
        End If
TiepTuc:
        ' Rounding uses _AP.DecOrgl, the same count the OrglAmt getter applies.
        OrglAmt = Math.Round(OrglAmt, _AP.DecOrgl)
    End Sub
    ''' <summary>
    ''' These backing fields hold unrounded values; only the property getters round.
    ''' </summary>
    Private _OrglAmt As Decimal
    Private _BaseAmt As Decimal
End Class
