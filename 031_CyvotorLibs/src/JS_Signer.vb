Public Class JS_Signer
    Public Property [Director]() As String
    Public Property Chief() As String
    Public Property Cashier() As String
    Public Property Payer() As String
    Public Property Payee() As String
    Public Property Stockman() As String
    Public Property QC() As String
    Public Property Shipper() As String
    Public Property Receiver() As String
    Public Property Creator() As String
    ''' <summary>
    ''' 开发商地址
    ''' </summary>
    Public Property DevAddress() As String

    Private Sub Load()
        Dim dt As New DataTable
        dt = Data.JS_fReturnDataTable("AP_spSigner_Get", New String() {"@BranchID"}, New Object() {Common.JS_BranchID}, True)
        ' With no rows nothing is assigned, so every property keeps the empty string set in New.
        If dt.Rows.Count > 0 Then
            Director = Funs.JS_fIsNull(dt.Rows(0).Item("Director"), "")
            Chief = Funs.JS_fIsNull(dt.Rows(0).Item("Chief"), "")
            Cashier = Funs.JS_fIsNull(dt.Rows(0).Item("Cashier"), "")
            Payer = Funs.JS_fIsNull(dt.Rows(0).Item("Payer"), "")
            Payee = Funs.JS_fIsNull(dt.Rows(0).Item("Payee"), "")
            Stockman = Funs.JS_fIsNull(dt.Rows(0).Item("Stockman"), "")
            QC = Funs.JS_fIsNull(dt.Rows(0).Item("QC"), "")
            Shipper = Funs.JS_fIsNull(dt.Rows(0).Item("Shipper"), "")
            Receiver = Funs.JS_fIsNull(dt.Rows(0).Item("Receiver"), "")
            Creator = Funs.JS_fIsNull(dt.Rows(0).Item("Creator"), "")
            DevAddress = Funs.JS_fIsNull(dt.Rows(0).Item("DevAddress"), "")
        End If
    End Sub

    Public Sub New()
        Director = ""
        Chief = ""
        Cashier = ""
        Payer = ""
        Payee = ""
        Stockman = ""
        QC = ""
        Shipper = ""
        Receiver = ""
        Creator = ""
        DevAddress = ""
        ' Load runs last so that its values replace the empty defaults; if it ran earlier, the
        ' assignments above would reset them to empty.
        Load()
    End Sub
End Class
