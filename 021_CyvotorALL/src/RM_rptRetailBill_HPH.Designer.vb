<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RM_rptRetailBill_HPH
  Inherits AR_Report

  Public Sub New()
    MyBase.New()
    InitializeComponent()
  End Sub

  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
    End If
    MyBase.Dispose(disposing)
  End Sub

  'NOTE: The following procedure is required by the ActiveReports Designer
  'It can be modified using the ActiveReports Designer.
  'Do not modify it using the code editor.
  Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
  Friend WithEvents ReportHeader1 As DataDynamics.ActiveReports.ReportHeader
  Friend WithEvents ReportFooter1 As DataDynamics.ActiveReports.ReportFooter
  Friend WithEvents lblBranchName As DataDynamics.ActiveReports.Label
  Friend WithEvents Label6 As DataDynamics.ActiveReports.Label
  Friend WithEvents DocumentID As DataDynamics.ActiveReports.TextBox
  Friend WithEvents Label7 As DataDynamics.ActiveReports.Label
  Friend WithEvents Label8 As DataDynamics.ActiveReports.Label
  Friend WithEvents Label9 As DataDynamics.ActiveReports.Label
  Friend WithEvents Label10 As DataDynamics.ActiveReports.Label
  Friend WithEvents ItemName As DataDynamics.ActiveReports.TextBox
  Friend WithEvents InvQty As DataDynamics.ActiveReports.TextBox
  Friend WithEvents InvUnitAftVAT As DataDynamics.ActiveReports.TextBox
  Friend WithEvents BaseAmtAftVAT As DataDynamics.ActiveReports.TextBox
  Friend WithEvents Label11 As DataDynamics.ActiveReports.Label
  Friend WithEvents InvQtyH As DataDynamics.ActiveReports.TextBox
  Friend WithEvents BaseAmtAftVATH As DataDynamics.ActiveReports.TextBox
  Friend WithEvents Label12 As DataDynamics.ActiveReports.Label
  Friend WithEvents STT As DataDynamics.ActiveReports.TextBox
  Friend WithEvents DocumentDate As DataDynamics.ActiveReports.TextBox
  Friend WithEvents lblBranchAddress As DataDynamics.ActiveReports.Label
  Friend WithEvents lblBranchTel As DataDynamics.ActiveReports.Label

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(RM_rptRetailBill_HPH))
    Me.Detail1 = New DataDynamics.ActiveReports.Detail
    Me.ItemName = New DataDynamics.ActiveReports.TextBox
    Me.InvQty = New DataDynamics.ActiveReports.TextBox
    Me.InvUnitAftVAT = New DataDynamics.ActiveReports.TextBox
    Me.BaseAmtAftVAT = New DataDynamics.ActiveReports.TextBox
    Me.STT = New DataDynamics.ActiveReports.TextBox
    Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader
    Me.lblBranchName = New DataDynamics.ActiveReports.Label
    Me.Label6 = New DataDynamics.ActiveReports.Label
    Me.DocumentID = New DataDynamics.ActiveReports.TextBox
    Me.Label7 = New DataDynamics.ActiveReports.Label
    Me.Label8 = New DataDynamics.ActiveReports.Label
    Me.Label9 = New DataDynamics.ActiveReports.Label
    Me.Label10 = New DataDynamics.ActiveReports.Label
    Me.DocumentDate = New DataDynamics.ActiveReports.TextBox
    Me.lblBranchAddress = New DataDynamics.ActiveReports.Label
    Me.lblBranchTel = New DataDynamics.ActiveReports.Label
    Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter
    Me.Label11 = New DataDynamics.ActiveReports.Label
    Me.InvQtyH = New DataDynamics.ActiveReports.TextBox
    Me.BaseAmtAftVATH = New DataDynamics.ActiveReports.TextBox
    Me.Label12 = New DataDynamics.ActiveReports.Label
    CType(Me.ItemName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.InvQty, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.InvUnitAftVAT, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.BaseAmtAftVAT, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.STT, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblBranchName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DocumentID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DocumentDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblBranchAddress, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblBranchTel, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.InvQtyH, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.BaseAmtAftVATH, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Detail1
    '
    Me.Detail1.ColumnSpacing = 0.0!
    Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.ItemName, Me.InvQty, Me.InvUnitAftVAT, Me.BaseAmtAftVAT, Me.STT})
    Me.Detail1.Height = 0.2!
    Me.Detail1.Name = "Detail1"
    '
    'ItemName
    '
    Me.ItemName.Border.BottomColor = System.Drawing.Color.Black
    Me.ItemName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.ItemName.Border.LeftColor = System.Drawing.Color.Black
    Me.ItemName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.ItemName.Border.RightColor = System.Drawing.Color.Black
    Me.ItemName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.ItemName.Border.TopColor = System.Drawing.Color.Black
    Me.ItemName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.ItemName.DataField = "ItemName"
    Me.ItemName.Height = 0.2!
    Me.ItemName.Left = 0.15!
    Me.ItemName.Name = "ItemName"
    Me.ItemName.Style = "ddo-char-set: 1; font-size: 9pt; "
    Me.ItemName.Text = "ItemName"
    Me.ItemName.Top = 0.0!
    Me.ItemName.Width = 0.95!
    '
    'InvQty
    '
    Me.InvQty.Border.BottomColor = System.Drawing.Color.Black
    Me.InvQty.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.InvQty.Border.LeftColor = System.Drawing.Color.Black
    Me.InvQty.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.InvQty.Border.RightColor = System.Drawing.Color.Black
    Me.InvQty.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.InvQty.Border.TopColor = System.Drawing.Color.Black
    Me.InvQty.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.InvQty.DataField = "InvQty"
    Me.InvQty.Height = 0.2!
    Me.InvQty.Left = 1.1!
    Me.InvQty.Name = "InvQty"
    Me.InvQty.OutputFormat = resources.GetString("InvQty.OutputFormat")
    Me.InvQty.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; "
    Me.InvQty.Text = "InvQty"
    Me.InvQty.Top = 0.0!
    Me.InvQty.Width = 0.35!
    '
    'InvUnitAftVAT
    '
    Me.InvUnitAftVAT.Border.BottomColor = System.Drawing.Color.Black
    Me.InvUnitAftVAT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.InvUnitAftVAT.Border.LeftColor = System.Drawing.Color.Black
    Me.InvUnitAftVAT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.InvUnitAftVAT.Border.RightColor = System.Drawing.Color.Black
    Me.InvUnitAftVAT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.InvUnitAftVAT.Border.TopColor = System.Drawing.Color.Black
    Me.InvUnitAftVAT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.InvUnitAftVAT.DataField = "BillInvUnit"
    Me.InvUnitAftVAT.Height = 0.2!
    Me.InvUnitAftVAT.Left = 1.45!
    Me.InvUnitAftVAT.Name = "InvUnitAftVAT"
    Me.InvUnitAftVAT.OutputFormat = resources.GetString("InvUnitAftVAT.OutputFormat")
    Me.InvUnitAftVAT.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; "
    Me.InvUnitAftVAT.Text = "BillInvUnit"
    Me.InvUnitAftVAT.Top = 0.0!
    Me.InvUnitAftVAT.Width = 0.55!
    '
    'BaseAmtAftVAT
    '
    Me.BaseAmtAftVAT.Border.BottomColor = System.Drawing.Color.Black
    Me.BaseAmtAftVAT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.BaseAmtAftVAT.Border.LeftColor = System.Drawing.Color.Black
    Me.BaseAmtAftVAT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.BaseAmtAftVAT.Border.RightColor = System.Drawing.Color.Black
    Me.BaseAmtAftVAT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.BaseAmtAftVAT.Border.TopColor = System.Drawing.Color.Black
    Me.BaseAmtAftVAT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.BaseAmtAftVAT.DataField = "BillAmt"
    Me.BaseAmtAftVAT.Height = 0.2!
    Me.BaseAmtAftVAT.Left = 2.0!
    Me.BaseAmtAftVAT.Name = "BaseAmtAftVAT"
    Me.BaseAmtAftVAT.OutputFormat = resources.GetString("BaseAmtAftVAT.OutputFormat")
    Me.BaseAmtAftVAT.Style = "ddo-char-set: 1; text-align: right; font-size: 9pt; "
    Me.BaseAmtAftVAT.Text = "BillAmt"
    Me.BaseAmtAftVAT.Top = 0.0!
    Me.BaseAmtAftVAT.Width = 0.6!
    '
    'STT
    '
    Me.STT.Border.BottomColor = System.Drawing.Color.Black
    Me.STT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.STT.Border.LeftColor = System.Drawing.Color.Black
    Me.STT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.STT.Border.RightColor = System.Drawing.Color.Black
    Me.STT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.STT.Border.TopColor = System.Drawing.Color.Black
    Me.STT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.STT.Height = 0.2!
    Me.STT.Left = 0.1!
    Me.STT.Name = "STT"
    Me.STT.Style = "ddo-char-set: 1; text-align: center; font-size: 9pt; "
    Me.STT.Text = "-"
    Me.STT.Top = 0.0!
    Me.STT.Width = 0.05!
    '
    'ReportHeader1
    '
    Me.ReportHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblBranchName, Me.Label6, Me.DocumentID, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.DocumentDate, Me.lblBranchAddress, Me.lblBranchTel})
    Me.ReportHeader1.Height = 1.25!
    Me.ReportHeader1.Name = "ReportHeader1"
    '
    'lblBranchName
    '
    Me.lblBranchName.Border.BottomColor = System.Drawing.Color.Black
    Me.lblBranchName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblBranchName.Border.LeftColor = System.Drawing.Color.Black
    Me.lblBranchName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblBranchName.Border.RightColor = System.Drawing.Color.Black
    Me.lblBranchName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblBranchName.Border.TopColor = System.Drawing.Color.Black
    Me.lblBranchName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblBranchName.Height = 0.35!
    Me.lblBranchName.HyperLink = Nothing
    Me.lblBranchName.Left = 0.1!
    Me.lblBranchName.Name = "lblBranchName"
    Me.lblBranchName.Style = "ddo-char-set: 1; text-align: center; font-weight: bold; font-size: 9pt; white-space: inherit; vertical-align: middle; "
    Me.lblBranchName.Text = "CỬA HÀNG MẪU"
    Me.lblBranchName.Top = 0.0!
    Me.lblBranchName.Width = 2.5!
    '
    'Label6
    '
    Me.Label6.Border.BottomColor = System.Drawing.Color.Black
    Me.Label6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label6.Border.LeftColor = System.Drawing.Color.Black
    Me.Label6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label6.Border.RightColor = System.Drawing.Color.Black
    Me.Label6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label6.Border.TopColor = System.Drawing.Color.Black
    Me.Label6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label6.Height = 0.2!
    Me.Label6.HyperLink = Nothing
    Me.Label6.Left = 0.1!
    Me.Label6.Name = "Label6"
    Me.Label6.Style = "ddo-char-set: 1; font-weight: bold; font-size: 9pt; "
    Me.Label6.Text = "Số phiếu:"
    Me.Label6.Top = 0.8500001!
    Me.Label6.Width = 0.7!
    '
    'DocumentID
    '
    Me.DocumentID.Border.BottomColor = System.Drawing.Color.Black
    Me.DocumentID.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.DocumentID.Border.LeftColor = System.Drawing.Color.Black
    Me.DocumentID.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.DocumentID.Border.RightColor = System.Drawing.Color.Black
    Me.DocumentID.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.DocumentID.Border.TopColor = System.Drawing.Color.Black
    Me.DocumentID.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.DocumentID.DataField = "DocumentID"
    Me.DocumentID.Height = 0.2!
    Me.DocumentID.Left = 0.8!
    Me.DocumentID.Name = "DocumentID"
    Me.DocumentID.Style = "ddo-char-set: 1; font-size: 9pt; "
    Me.DocumentID.Text = "DocumentID"
    Me.DocumentID.Top = 0.8500001!
    Me.DocumentID.Width = 1.0!
    '
    'Label7
    '
    Me.Label7.Border.BottomColor = System.Drawing.Color.Black
    Me.Label7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
    Me.Label7.Border.LeftColor = System.Drawing.Color.Black
    Me.Label7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label7.Border.RightColor = System.Drawing.Color.Black
    Me.Label7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label7.Border.TopColor = System.Drawing.Color.Black
    Me.Label7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label7.Height = 0.2!
    Me.Label7.HyperLink = Nothing
    Me.Label7.Left = 0.1!
    Me.Label7.Name = "Label7"
    Me.Label7.Style = "ddo-char-set: 1; text-align: left; font-weight: bold; font-size: 9pt; "
    Me.Label7.Text = "Tên Hàng"
    Me.Label7.Top = 1.05!
    Me.Label7.Width = 1.0!
    '
    'Label8
    '
    Me.Label8.Border.BottomColor = System.Drawing.Color.Black
    Me.Label8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
    Me.Label8.Border.LeftColor = System.Drawing.Color.Black
    Me.Label8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label8.Border.RightColor = System.Drawing.Color.Black
    Me.Label8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label8.Border.TopColor = System.Drawing.Color.Black
    Me.Label8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label8.Height = 0.2!
    Me.Label8.HyperLink = Nothing
    Me.Label8.Left = 1.1!
    Me.Label8.Name = "Label8"
    Me.Label8.Style = "ddo-char-set: 1; text-align: center; font-weight: bold; font-size: 9pt; "
    Me.Label8.Text = "SL"
    Me.Label8.Top = 1.05!
    Me.Label8.Width = 0.35!
    '
    'Label9
    '
    Me.Label9.Border.BottomColor = System.Drawing.Color.Black
    Me.Label9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
    Me.Label9.Border.LeftColor = System.Drawing.Color.Black
    Me.Label9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label9.Border.RightColor = System.Drawing.Color.Black
    Me.Label9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label9.Border.TopColor = System.Drawing.Color.Black
    Me.Label9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label9.Height = 0.2!
    Me.Label9.HyperLink = Nothing
    Me.Label9.Left = 1.45!
    Me.Label9.Name = "Label9"
    Me.Label9.Style = "ddo-char-set: 1; text-align: center; font-weight: bold; font-size: 9pt; "
    Me.Label9.Text = "Đ.Giá"
    Me.Label9.Top = 1.05!
    Me.Label9.Width = 0.55!
    '
    'Label10
    '
    Me.Label10.Border.BottomColor = System.Drawing.Color.Black
    Me.Label10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
    Me.Label10.Border.LeftColor = System.Drawing.Color.Black
    Me.Label10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label10.Border.RightColor = System.Drawing.Color.Black
    Me.Label10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label10.Border.TopColor = System.Drawing.Color.Black
    Me.Label10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label10.Height = 0.2!
    Me.Label10.HyperLink = Nothing
    Me.Label10.Left = 2.0!
    Me.Label10.Name = "Label10"
    Me.Label10.Style = "ddo-char-set: 1; text-align: center; font-weight: bold; font-size: 9pt; "
    Me.Label10.Text = "T.Tiền"
    Me.Label10.Top = 1.05!
    Me.Label10.Width = 0.6!
    '
    'DocumentDate
    '
    Me.DocumentDate.Border.BottomColor = System.Drawing.Color.Black
    Me.DocumentDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.DocumentDate.Border.LeftColor = System.Drawing.Color.Black
    Me.DocumentDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.DocumentDate.Border.RightColor = System.Drawing.Color.Black
    Me.DocumentDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.DocumentDate.Border.TopColor = System.Drawing.Color.Black
    Me.DocumentDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.DocumentDate.DataField = "DocumentDate"
    Me.DocumentDate.Height = 0.2!
    Me.DocumentDate.Left = 1.8!
    Me.DocumentDate.Name = "DocumentDate"
    Me.DocumentDate.OutputFormat = resources.GetString("DocumentDate.OutputFormat")
    Me.DocumentDate.Style = "ddo-char-set: 1; font-size: 9pt; "
    Me.DocumentDate.Text = "DocumentDate"
    Me.DocumentDate.Top = 0.8500001!
    Me.DocumentDate.Width = 0.8!
    '
    'lblBranchAddress
    '
    Me.lblBranchAddress.Border.BottomColor = System.Drawing.Color.Black
    Me.lblBranchAddress.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblBranchAddress.Border.LeftColor = System.Drawing.Color.Black
    Me.lblBranchAddress.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblBranchAddress.Border.RightColor = System.Drawing.Color.Black
    Me.lblBranchAddress.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblBranchAddress.Border.TopColor = System.Drawing.Color.Black
    Me.lblBranchAddress.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblBranchAddress.Height = 0.3!
    Me.lblBranchAddress.HyperLink = Nothing
    Me.lblBranchAddress.Left = 0.1!
    Me.lblBranchAddress.Name = "lblBranchAddress"
    Me.lblBranchAddress.Style = "ddo-char-set: 1; text-align: center; font-weight: bold; font-size: 9pt; vertical-align: middle; "
    Me.lblBranchAddress.Text = "123 Đường Mẫu, Phường Mẫu, Quận Mẫu"
    Me.lblBranchAddress.Top = 0.35!
    Me.lblBranchAddress.Width = 2.5!
    '
    'lblBranchTel
    '
    Me.lblBranchTel.Border.BottomColor = System.Drawing.Color.Black
    Me.lblBranchTel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblBranchTel.Border.LeftColor = System.Drawing.Color.Black
    Me.lblBranchTel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblBranchTel.Border.RightColor = System.Drawing.Color.Black
    Me.lblBranchTel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblBranchTel.Border.TopColor = System.Drawing.Color.Black
    Me.lblBranchTel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.lblBranchTel.Height = 0.2!
    Me.lblBranchTel.HyperLink = Nothing
    Me.lblBranchTel.Left = 0.1!
    Me.lblBranchTel.Name = "lblBranchTel"
    Me.lblBranchTel.Style = "ddo-char-set: 1; text-align: center; font-weight: bold; font-size: 9pt; vertical-align: middle; "
    Me.lblBranchTel.Text = "Điện thoại: (000) 0 000 000"
    Me.lblBranchTel.Top = 0.65!
    Me.lblBranchTel.Width = 2.5!
    '
    'ReportFooter1
    '
    Me.ReportFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label11, Me.InvQtyH, Me.BaseAmtAftVATH, Me.Label12})
    Me.ReportFooter1.Height = 0.3958333!
    Me.ReportFooter1.Name = "ReportFooter1"
    '
    'Label11
    '
    Me.Label11.Border.BottomColor = System.Drawing.Color.Black
    Me.Label11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label11.Border.LeftColor = System.Drawing.Color.Black
    Me.Label11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label11.Border.RightColor = System.Drawing.Color.Black
    Me.Label11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label11.Border.TopColor = System.Drawing.Color.Black
    Me.Label11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
    Me.Label11.Height = 0.2!
    Me.Label11.HyperLink = Nothing
    Me.Label11.Left = 0.1!
    Me.Label11.Name = "Label11"
    Me.Label11.Style = "ddo-char-set: 1; text-align: left; font-weight: normal; font-size: 10pt; "
    Me.Label11.Text = "Tổng Cộng:"
    Me.Label11.Top = 0.0!
    Me.Label11.Width = 0.813!
    '
    'InvQtyH
    '
    Me.InvQtyH.Border.BottomColor = System.Drawing.Color.Black
    Me.InvQtyH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.InvQtyH.Border.LeftColor = System.Drawing.Color.Black
    Me.InvQtyH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.InvQtyH.Border.RightColor = System.Drawing.Color.Black
    Me.InvQtyH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.InvQtyH.Border.TopColor = System.Drawing.Color.Black
    Me.InvQtyH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
    Me.InvQtyH.DataField = "InvQty"
    Me.InvQtyH.Height = 0.2!
    Me.InvQtyH.Left = 0.8500001!
    Me.InvQtyH.Name = "InvQtyH"
    Me.InvQtyH.OutputFormat = resources.GetString("InvQtyH.OutputFormat")
    Me.InvQtyH.Style = "ddo-char-set: 1; text-align: right; font-weight: normal; font-size: 9pt; "
    Me.InvQtyH.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
    Me.InvQtyH.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
    Me.InvQtyH.Text = "InvQty"
    Me.InvQtyH.Top = 0.0!
    Me.InvQtyH.Width = 0.6!
    '
    'BaseAmtAftVATH
    '
    Me.BaseAmtAftVATH.Border.BottomColor = System.Drawing.Color.Black
    Me.BaseAmtAftVATH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.BaseAmtAftVATH.Border.LeftColor = System.Drawing.Color.Black
    Me.BaseAmtAftVATH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.BaseAmtAftVATH.Border.RightColor = System.Drawing.Color.Black
    Me.BaseAmtAftVATH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.BaseAmtAftVATH.Border.TopColor = System.Drawing.Color.Black
    Me.BaseAmtAftVATH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
    Me.BaseAmtAftVATH.DataField = "BillAmt"
    Me.BaseAmtAftVATH.Height = 0.2!
    Me.BaseAmtAftVATH.Left = 1.45!
    Me.BaseAmtAftVATH.Name = "BaseAmtAftVATH"
    Me.BaseAmtAftVATH.OutputFormat = resources.GetString("BaseAmtAftVATH.OutputFormat")
    Me.BaseAmtAftVATH.Style = "ddo-char-set: 1; text-align: right; font-weight: normal; font-size: 10pt; "
    Me.BaseAmtAftVATH.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
    Me.BaseAmtAftVATH.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
    Me.BaseAmtAftVATH.Text = "BaseAmtAftVAT"
    Me.BaseAmtAftVATH.Top = 0.0!
    Me.BaseAmtAftVATH.Width = 1.15!
    '
    'Label12
    '
    Me.Label12.Border.BottomColor = System.Drawing.Color.Black
    Me.Label12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label12.Border.LeftColor = System.Drawing.Color.Black
    Me.Label12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label12.Border.RightColor = System.Drawing.Color.Black
    Me.Label12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label12.Border.TopColor = System.Drawing.Color.Black
    Me.Label12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    Me.Label12.Height = 0.2!
    Me.Label12.HyperLink = Nothing
    Me.Label12.Left = 0.1!
    Me.Label12.Name = "Label12"
    Me.Label12.Style = "ddo-char-set: 1; text-align: center; font-weight: bold; font-size: 10pt; "
    Me.Label12.Text = "CẢM ƠN QUÝ KHÁCH"
    Me.Label12.Top = 0.2!
    Me.Label12.Width = 2.5!
    '
    'RM_rptRetailBill_HPH
    '
    Me.MasterReport = False
    Me.PageSettings.Collate = DataDynamics.ActiveReports.PageSettings.PrinterCollate.Collate
    Me.PageSettings.Margins.Bottom = 0.1!
    Me.PageSettings.Margins.Left = 0.0!
    Me.PageSettings.Margins.Right = 0.0!
    Me.PageSettings.Margins.Top = 0.1!
    Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait
    Me.PageSettings.PaperHeight = 11.0!
    Me.PageSettings.PaperWidth = 8.5!
    Me.PrintWidth = 2.7!
    Me.ScriptLanguage = "VB.NET"
    Me.Sections.Add(Me.ReportHeader1)
    Me.Sections.Add(Me.Detail1)
    Me.Sections.Add(Me.ReportFooter1)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; color: Black; font-size: 8pt; vertical-align: middle; ddo-char-set: 204; ", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic; ", "Heading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
    Me.UserData = "NO"
    CType(Me.ItemName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.InvQty, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.InvUnitAftVAT, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.BaseAmtAftVAT, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.STT, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblBranchName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DocumentID, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DocumentDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblBranchAddress, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblBranchTel, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.InvQtyH, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.BaseAmtAftVATH, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

  End Sub
End Class
