' Prepares a FastReport report for display: it stores and restores per-language captions of its
' text objects, fills header text and parameters from branch, menu-run and signer data, places the
' branch logo and company block, and applies fonts, border colour and number formats from the
' application setup in _AP. The caller assigns ReportFR, plus FR for the methods that read
' menu-run values, before calling the FR_ methods, while FR_LangSave works on its own copy loaded
' from ReportFile. Captions are saved through a stored procedure keyed by FRRowID and read back
' from AP_tblFastReportLang under the same key, so both sides must use the same FRRowID. LangID
' picks which translated column is read back.
Imports System.Drawing

Public Class LangFR
    ''' <summary>
    ''' Application setup read by the font, print-date, logo and number-format code; one instance is
    ''' created per LangFR.
    ''' </summary>
    Dim _AP As New Cyvotor.Libs.JS_APSetup
    ''' <summary>
    ''' Menu-run settings supplying dates, periods, option text and view flags; nothing here assigns
    ''' it, so it must be set through FR before FR_Text, FR_Parameter or FR_Company.
    ''' </summary>
    Dim _FR As Cyvotor.Libs.JS_MenuRun
    Dim _ReportFR As FastReport.Report
    Dim _FRRowID As String
    Dim _ReportFile As String
    Dim _ReportName As String
    ''' <summary>
    ''' Starts from the application-wide language; in FR_LangLoad only the value "EG" selects the
    ''' English column, and any other value selects the VN column.
    ''' </summary>
    Dim _LangID As String = Libs.Common.JS_Lang

    '====================================================
    ' Khai bao bien
    '====================================================
    Public Property FR() As Cyvotor.Libs.JS_MenuRun
        Get
            Return _FR
        End Get
        Set(ByVal value As Cyvotor.Libs.JS_MenuRun)
            _FR = value
        End Set
    End Property
    Public Property ReportFR() As FastReport.Report
        Get
            Return _ReportFR
        End Get
        Set(ByVal value As FastReport.Report)
            _ReportFR = value
        End Set
    End Property

    Public Property FRRowID() As String
        Get
            Return _FRRowID
        End Get
        Set(ByVal value As String)
            _FRRowID = value
        End Set
    End Property
    Public Property ReportFile() As String
        Get
            Return _ReportFile
        End Get
        Set(ByVal value As String)
            _ReportFile = value
        End Set
    End Property

    Public Property ReportName() As String
        Get
            Return _ReportName
        End Get
        Set(ByVal value As String)
            _ReportName = value
        End Set
    End Property
    Public Property LangID() As String
        Get
            Return _LangID
        End Get
        Set(ByVal value As String)
            _LangID = value
        End Set
    End Property
    '====================================================
    ' Save Language
    '====================================================
    Public Sub FR_LangSave()
        Dim newFR As New FastReport.Report
        Dim objFR As Object
        Dim txtFR As FastReport.TextObject

        ' Works on a separate report loaded from ReportFile, so ReportFR is untouched; ReportName
        ' is then re-read from the loaded report's name with any ".frx" removed, e.g. "Sales.frx"
        ' becomes "Sales".
        newFR.Load(ReportFile)
        newFR.SetName(ReportName)
        ReportName = Replace(newFR.Name, ".frx", "")

        For Each objFR In newFR.AllObjects
            ' Only Text and Cell objects carry captions; company fields, the report title, the
            ' print date, empty texts and texts starting with "[" are skipped, and the empty check
            ' must stay before the Substring call, which cannot take a first character from an
            ' empty string.
            If objFR.BaseName = "Text" OrElse objFR.BaseName = "Cell" Then
                txtFR = objFR
                If txtFR.Name Like "txtCompany*" Then

                ElseIf txtFR.Name = "ReportName" Then

                ElseIf txtFR.Name = "PrintDate" Then

                ElseIf txtFR.Text = "" Then

                ElseIf txtFR.Text.ToString.Substring(0, 1) = "[" Then

                Else
                    Dim s_names() As String = {"@FRRowID", "@ReportName", "@TextBoxName", "@TextBoxText", "@TextVN", "@TextEG"}
                    ' The same design text is sent as the original, VN and EG values, so both
                    ' translations start out as the current caption; how existing rows are treated
                    ' is left to the stored procedure.
                    Dim s_values() As String = {FRRowID, ReportName, txtFR.Name, txtFR.Text, txtFR.Text, txtFR.Text}
                    Libs.Data.JS_fExecuteNonQueryNoTrans("AP_spFastReportLang_Save", s_names, s_values, True)
                End If
            End If
        Next
        newFR.Dispose()
    End Sub
    '====================================================
    ' Load Language
    '====================================================
    Public Sub FR_LangLoad()
        Dim sSQL As String
        Dim tblLang As New DataTable
        ' Rows are keyed by FRRowID, so the field must hold the same id that was used when the
        ' captions were saved.
        sSQL = "SELECT * FROM AP_tblFastReportLang WHERE (FRRowID=@FRRowID) ORDER BY TextBoxText"
        tblLang = Libs.Data.JS_fReturnDataTable(sSQL, New SqlClient.SqlParameter("@FRRowID", _FRRowID), False)
        For i As Integer = 0 To tblLang.Rows.Count - 1
            Dim sText As String
            ' Takes TextEG when LangID is exactly "EG", otherwise TextVN, with the saved original
            ' TextBoxText passed as the fallback for a null translation.
            If LangID.Equals("EG") Then
                sText = Libs.Funs.JS_fIsNull(tblLang.Rows(i)("TextEG"), tblLang.Rows(i)("TextBoxText"))
            Else
                sText = Libs.Funs.JS_fIsNull(tblLang.Rows(i)("TextVN"), tblLang.Rows(i)("TextBoxText"))
            End If
            ' Empty results and names no longer found in the loaded report are skipped, so renamed
            ' or deleted text boxes are passed over without error.
            If sText = "" Then Continue For

            Dim txtFR As FastReport.TextObject
            txtFR = ReportFR.FindObject(tblLang.Rows(i)("TextBoxName"))
            If txtFR Is Nothing Then Continue For
            txtFR.Text = sText

        Next
    End Sub

    '====================================================
    ' FastReport Text
    '====================================================
    Public Sub FR_Text()
        Dim txt As Object, txtFR As FastReport.TextObject
        Dim i As Byte
        For Each txt In ReportFR.AllObjects
            If txt.BaseName.Equals("Text") OrElse txt.BaseName.Equals("Cell") Then
                ' Font Size Text
                Font(txt)
                txtFR = txt
                Select Case txtFR.Name
                    Case "Date1"
                        txtFR.Text = _FR.Date1
                        ' Date and period boxes and their labels are shown only when the menu run
                        ' asks to view dates.
                        txtFR.Visible = _FR.IsViewDate
                    Case "Date2"
                        txtFR.Text = _FR.Date2
                        txtFR.Visible = _FR.IsViewDate
                    Case "lblDate1", "lblDate2"
                        txtFR.Visible = _FR.IsViewDate
                    Case "PeriodID1"
                        txtFR.Text = _FR.PeriodID1
                        txtFR.Visible = _FR.IsViewDate
                    Case "PeriodID2"
                        txtFR.Text = _FR.PeriodID2
                        txtFR.Visible = _FR.IsViewDate
                    Case "OptionText"
                        txtFR.Text = Libs.Funs.JS_fIsNull(_FR.OptionText, "")

                    Case "ReportName"
                        ' i is a Byte, so iData must lie between 0 and 255; with iData 3 and a
                        ' report named Sales the title reads "3.Sales".
                        i = _FR.iData
                        txtFR.Text = i & "." & ReportFR.Name

                    Case "PrintDate"
                        ' When printing the date is turned off in the setup, the date box gets
                        ' fixed text instead; otherwise its designed content stays.
                        If _AP.IsPrintDate = False Then txtFR.Text = "www.reportvendor.example"

                    Case Else

                End Select
            End If
        Next
    End Sub

    ' Set Font Size text
    Private Sub Font(ByVal _Object As Object)
        ' With black text enabled only fonts larger than 12 points are recoloured, e.g. a 14pt
        ' heading turns black while 10pt body text keeps its colour.
        If _AP.IsBlackText Then
            If _Object.Font.Size > 12 Then
                _Object.TextColor = Color.Black
            End If
        End If
        ' Chinh Font Size Text
        Dim _Font As New Font(_AP.FontName, _Object.Font.Size, _Object.Font.Style, GraphicsUnit.Point, _Object.Font.GdiCharSet)
        ' The font built above uses the setup's FontName with the old size, style and character
        ' set, so only the face changes.
        _Object.Font = _Font
    End Sub

    Public Sub FR_Parameter()
        ' Loads the current branch by Libs.Common.JS_BranchID and copies its details, the run's
        ' date range, periods, quarters and years, signer names and the logged-in user name into
        ' report parameters.
        Dim _Branch As New Cyvotor.Libs.JS_BranchInfo(Libs.Common.JS_BranchID)
        ReportFR.SetParameterValue("BranchName", _Branch.BranchName)
        ReportFR.SetParameterValue("BranchAddress", _Branch.Address)
        ReportFR.SetParameterValue("BranchTel", _Branch.Tel)
        ReportFR.SetParameterValue("BranchFax", _Branch.Fax)
        ReportFR.SetParameterValue("BranchTAXCode", _Branch.TAXCode)
        ReportFR.SetParameterValue("BranchInsurCode", _Branch.InsurCode)
        ReportFR.SetParameterValue("BranchDirector", _Branch.Director)
        ReportFR.SetParameterValue("BranchTitle", _Branch.Title)

        ReportFR.SetParameterValue("Date1", _FR.Date1)
        ReportFR.SetParameterValue("Date2", _FR.Date2)
        ReportFR.SetParameterValue("PeriodID1", _FR.PeriodID1)
        ReportFR.SetParameterValue("PeriodID2", _FR.PeriodID2)
        ReportFR.SetParameterValue("QuarterID1", _FR.QuarterID1)
        ReportFR.SetParameterValue("QuarterID2", _FR.QuarterID2)

        ReportFR.SetParameterValue("Year1", _FR.Year1)
        ReportFR.SetParameterValue("Year2", _FR.Year2)
        ReportFR.SetParameterValue("BaseID", _AP.BaseID)

        ' Takes the loaded report's Name, not the ReportName property.
        ReportFR.SetParameterValue("ReportName", ReportFR.Name)

        ReportFR.SetParameterValue("BaseID", _AP.BaseID)
        ReportFR.SetParameterValue("OptionText", _FR.OptionText)

        Dim _Signer As New Cyvotor.Libs.JS_Signer
        ReportFR.SetParameterValue("Director", _Signer.Director)
        ReportFR.SetParameterValue("Chief", _Signer.Chief)
        ReportFR.SetParameterValue("Cashier", _Signer.Cashier)

        ReportFR.SetParameterValue("Payer", _Signer.Payer)
        ReportFR.SetParameterValue("Payee", _Signer.Payee)

        ReportFR.SetParameterValue("Stockman", _Signer.Stockman)
        ReportFR.SetParameterValue("QC", _Signer.QC)
        ReportFR.SetParameterValue("Shipper", _Signer.Shipper)
        ReportFR.SetParameterValue("Receiver", _Signer.Receiver)

        ReportFR.SetParameterValue("Creator", _Signer.Creator)
        ReportFR.SetParameterValue("CreatorName", Libs.Common.JS_UserName)

    End Sub

    '====================================================
    ' FastReport Company
    '====================================================
    Public Sub FR_Company()
        Dim _Branch As Cyvotor.Libs.JS_BranchInfo
        Dim _PositionX As Integer = 0
        Dim _Logo As FastReport.PictureObject = ReportFR.FindObject("picLogo")
        Dim _Logo2 As FastReport.PictureObject = ReportFR.FindObject("picLogo2")

        ' Setup Report
        Dim txtName As FastReport.TextObject, txtAddress As FastReport.TextObject
        Dim txtTel As FastReport.TextObject

        ' Without a picLogo object the logo layout is skipped and company text starts at X = 0.
        If Not _Logo Is Nothing Then
            Select Case _AP.iPanel
                ' Mode 0 removes the logo space: ReportTitle1 shrinks by the logo height and each
                ' of its objects moves up by the same amount, e.g. a 120-unit band with a 40-unit
                ' logo becomes 80 and an object at Top 50 moves to 10; the method then returns, so
                ' the company block is not filled.
                Case 0
                    Dim Panel1 As FastReport.ReportTitleBand = ReportFR.FindObject("ReportTitle1")
                    Panel1.Height -= _Logo.Height
                    For Each oFR As Object In Panel1.AllObjects
                        oFR.Top = oFR.Top - _Logo.Height
                    Next
                    Exit Sub
                Case 1
                    ' Load Logo
                    _Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
                    Dim _B As Byte()
                    Dim _S As String
                    Dim _Tbl As DataTable
                    Dim _MS As IO.Stream

                    _B = Nothing
                    _S = "SELECT Logo FROM AP_tblBranchList WHERE (BranchID=@BranchID)"
                    ' Reads the Logo column of the first returned row for the current branch; a
                    ' DBNull leaves the picture objects as designed.
                    _Tbl = Libs.Data.JS_fReturnDataTable(_S, New String() {"@BranchID"}, New Object() {Libs.Common.JS_BranchID}, False)
                    If _Tbl.Rows(0).Item(0) Is DBNull.Value Then
                        _B = Nothing
                    Else
                        _B = _Tbl.Rows(0).Item(0)
                    End If

                    _MS = Nothing
                    If Not _B Is Nothing Then _MS = Libs.Funs.JS_Byte2Stream(_B)

                    If Not _MS Is Nothing Then
                        _Logo.Image = Image.FromStream(_MS)
                        ' The second logo gets its own stream built from the same bytes instead of
                        ' reusing the first logo's stream.
                        If Not _Logo2 Is Nothing Then _Logo2.Image = Image.FromStream(Libs.Funs.JS_Byte2Stream(_B))
                    End If

                    ' Company text is shifted right by the logo width so it sits beside the logo;
                    ' other iPanel values leave the offset at 0.
                    _PositionX = _Logo.Width

            End Select
        End If
        ' Thong tin cong ty
        If _FR.IsViewInfo = False Then Exit Sub

        ' Company info is filled only when the run asks for it; name, address and telephone are
        ' looked up in that order, and a missing box ends the method, leaving the later fields
        ' unchanged.
        _Branch = New Cyvotor.Libs.JS_BranchInfo(Libs.Common.JS_BranchID)
        txtName = ReportFR.FindObject("txtCompanyName")
        If txtName Is Nothing Then Exit Sub
        txtName.Text = _Branch.BranchName
        txtName.Left = _PositionX

        txtAddress = ReportFR.FindObject("txtCompanyAddress")
        If txtAddress Is Nothing Then Exit Sub
        txtAddress.Text = _Branch.Address
        txtAddress.Left = _PositionX

        txtTel = ReportFR.FindObject("txtCompanyTel")
        If txtTel Is Nothing Then Exit Sub
        ' Produces e.g. "Tel: 123 - Fax: 456", with an empty fax part when the fax is null;
        ' AutoShrink then reduces the font size to fit the box.
        txtTel.Text = "Tel: " & _Branch.Tel & " - " & "Fax: " & Libs.Funs.JS_fIsNull(_Branch.Fax, "")
        txtTel.Left = _PositionX
        txtTel.AutoShrink = FastReport.AutoShrinkMode.FontSize

    End Sub

    '====================================================
    ' FastReport Format
    '====================================================
    Public Sub FR_Format()
        Dim txt As Object
        For Each txt In ReportFR.AllObjects
            ' Line and Cell objects fall through and other non-Text objects are skipped, so Text,
            ' Cell and Line objects all get the steel-blue border, but only Text and Cell reach
            ' the number formatting.
            If txt.BaseName.Equals("Line") OrElse txt.BaseName.Equals("Cell") Then

            ElseIf txt.BaseName.Equals("Text") = False Then
                Continue For
            End If

            txt.Border.Color = Color.SteelBlue

            If txt.BaseName.Equals("Text") OrElse txt.BaseName.Equals("Cell") Then
                ' Number Format
                If txt.Format.Name.Equals("Number") = True Then
                    ' Number formats stop using the locale; unless HideValue is "NONE", the
                    ' separators then come from the setup.
                    txt.Format.UseLocale = False
                    If (txt.HideValue.Equals("NONE") = False) Then
                        txt.Format.DecimalSeparator = _AP.DecDecimal
                        txt.Format.GroupSeparator = _AP.DecGroup
                    End If

                    ' HideValue serves as a digits code: Q, B, O, U and R take DecQty, DecBase,
                    ' DecOrgl, DecPrice and DecRate, D1 to D6 set that many digits, e.g. "D3"
                    ' gives 3, and any other value keeps the designed count.
                    Select Case txt.HideValue
                        Case "Q"
                            txt.Format.DecimalDigits = _AP.DecQty
                        Case "B"
                            txt.Format.DecimalDigits = _AP.DecBase
                        Case "O"
                            txt.Format.DecimalDigits = _AP.DecOrgl
                        Case "U"
                            txt.Format.DecimalDigits = _AP.DecPrice
                        Case "R"
                            txt.Format.DecimalDigits = _AP.DecRate

                            ' So he thap phan
                        Case "D1"
                            txt.Format.DecimalDigits = 1
                        Case "D2"
                            txt.Format.DecimalDigits = 2
                        Case "D3"
                            txt.Format.DecimalDigits = 3
                        Case "D4"
                            txt.Format.DecimalDigits = 4
                        Case "D5"
                            txt.Format.DecimalDigits = 5
                        Case "D6"
                            txt.Format.DecimalDigits = 6

                        Case Else

                    End Select
                End If
            End If
        Next
    End Sub

End Class
