''' <summary>
''' Giá trị Thuế GTGT
''' </summary>
Public Class JS_VATCalc
#Region "Properties"
    Property VATID As String
    ''' <summary>
    ''' VATPer and IsAftVAT are read-only outside the class and are filled only by DataLoad through
    ''' their backing fields.
    ''' </summary>
    ReadOnly Property VATPer As Decimal
    ReadOnly Property IsAftVAT As Boolean
    Property IsOrgl As Boolean = True
    Property AmtCalcVAT As Decimal
    Property AmtBefVAT As Decimal
    Property AmtVAT As Decimal
    Property AmtAftVAT As Decimal
#End Region
#Region "Methods"
    Private Sub DataLoad()
        Dim dt As New DataTable
        dt = Data.JS_fReturnDataTable("SELECT VATPer, IsAftVAT FROM CF_tblVATList WHERE (VATID=@VATID)", New String() {"@VATID"}, _
                                      New Object() {VATID}, False)
        If dt.Rows.Count > 0 Then
            _VATPer = dt.Rows(0)("VATPer")
            _IsAftVAT = dt.Rows(0)("IsAftVAT")
        Else
            ' An unknown VATID means zero percent, with the amount treated as before VAT.
            _VATPer = 0
            _IsAftVAT = 0
        End If
    End Sub

    Public Sub Calc()
        ' The JS_APSetup object supplies the decimal count: DecOrgl when IsOrgl is True, otherwise
        ' DecBase.
        Dim obj As New JS_APSetup
        DataLoad()
        If IsAftVAT Then
            ' Here AmtCalcVAT includes VAT, so the net part is backed out. At 10 percent, 110
            ' gives 110 / 110 * 100 = 100 before rounding.
            AmtBefVAT = System.Decimal.Round(AmtCalcVAT / (100 + VATPer) * 100, IIf(IsOrgl, obj.DecOrgl, obj.DecBase))
        Else
            ' Here AmtCalcVAT is already the pre-VAT amount and is only rounded.
            AmtBefVAT = System.Decimal.Round(AmtCalcVAT, IIf(IsOrgl, obj.DecOrgl, obj.DecBase))
        End If
        ' VAT is taken from the rounded net amount, so 100 * 10 / 100 = 10, then rounded to the
        ' same decimals.
        AmtVAT = System.Decimal.Round(AmtBefVAT * VATPer / 100, IIf(IsOrgl, obj.DecOrgl, obj.DecBase))
        ' The total is not rounded again because both parts are already rounded, so 100 + 10 =
        ' 110.
        AmtAftVAT = AmtBefVAT + AmtVAT
    End Sub
#End Region
#Region "New Records"
    Public Sub New()
        MyBase.New()
    End Sub
#End Region
End Class
