Partial Class HR_frmEmployeeList
    Inherits Libs.JS_Form

    'Windows Form Designer generated code
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'JS_Label34
        '
        Me.JS_Label34.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label34.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label34.ForeColor = System.Drawing.Color.White
        Me.JS_Label34.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label34.GradientRightToLeft = False
        Me.JS_Label34.Location = New System.Drawing.Point(216, 109)
        Me.JS_Label34.Name = "JS_Label34"
        Me.JS_Label34.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label34.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label34.TabIndex = 20
        Me.JS_Label34.Text = "Web/Blogs:"
        Me.JS_Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label34.UseGradient = False
        '
        'txtP_Twitter
        '
        Me.txtP_Twitter.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtP_Twitter.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Twitter.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtP_Twitter.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Twitter.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Twitter.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Twitter.Border.Class = "TextBoxBorder"
        Me.txtP_Twitter.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtP_Twitter.FocusHighlightEnabled = True
        Me.txtP_Twitter.IsASCII = False
        Me.txtP_Twitter.Location = New System.Drawing.Point(299, 87)
        Me.txtP_Twitter.LockedEdit = True
        Me.txtP_Twitter.MaxLength = 50
        Me.txtP_Twitter.Name = "txtP_Twitter"
        Me.txtP_Twitter.PreventEnterBeep = True
        Me.txtP_Twitter.Size = New System.Drawing.Size(144, 20)
        Me.txtP_Twitter.TabIndex = 19
        '
        'JS_Label33
        '
        Me.JS_Label33.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label33.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label33.ForeColor = System.Drawing.Color.White
        Me.JS_Label33.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label33.GradientRightToLeft = False
        Me.JS_Label33.Location = New System.Drawing.Point(216, 87)
        Me.JS_Label33.Name = "JS_Label33"
        Me.JS_Label33.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label33.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label33.TabIndex = 18
        Me.JS_Label33.Text = "Twitter"
        Me.JS_Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label33.UseGradient = False
        '
        'txtP_Facebook
        '
        Me.txtP_Facebook.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtP_Facebook.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Facebook.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtP_Facebook.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Facebook.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Facebook.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Facebook.Border.Class = "TextBoxBorder"
        Me.txtP_Facebook.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtP_Facebook.FocusHighlightEnabled = True
        Me.txtP_Facebook.IsASCII = False
        Me.txtP_Facebook.Location = New System.Drawing.Point(299, 54)
        Me.txtP_Facebook.LockedEdit = True
        Me.txtP_Facebook.MaxLength = 50
        Me.txtP_Facebook.Name = "txtP_Facebook"
        Me.txtP_Facebook.PreventEnterBeep = True
        Me.txtP_Facebook.Size = New System.Drawing.Size(144, 20)
        Me.txtP_Facebook.TabIndex = 17
        '
        'JS_Label32
        '
        Me.JS_Label32.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label32.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label32.ForeColor = System.Drawing.Color.White
        Me.JS_Label32.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label32.GradientRightToLeft = False
        Me.JS_Label32.Location = New System.Drawing.Point(216, 54)
        Me.JS_Label32.Name = "JS_Label32"
        Me.JS_Label32.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label32.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label32.TabIndex = 16
        Me.JS_Label32.Text = "Facebook"
        Me.JS_Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label32.UseGradient = False
        '
        'txtP_Skype
        '
        Me.txtP_Skype.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtP_Skype.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Skype.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtP_Skype.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Skype.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Skype.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Skype.Border.Class = "TextBoxBorder"
        Me.txtP_Skype.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtP_Skype.FocusHighlightEnabled = True
        Me.txtP_Skype.IsASCII = False
        Me.txtP_Skype.Location = New System.Drawing.Point(299, 32)
        Me.txtP_Skype.LockedEdit = True
        Me.txtP_Skype.MaxLength = 50
        Me.txtP_Skype.Name = "txtP_Skype"
        Me.txtP_Skype.PreventEnterBeep = True
        Me.txtP_Skype.Size = New System.Drawing.Size(144, 20)
        Me.txtP_Skype.TabIndex = 15
        '
        'JS_Label31
        '
        Me.JS_Label31.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label31.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label31.ForeColor = System.Drawing.Color.White
        Me.JS_Label31.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label31.GradientRightToLeft = False
        Me.JS_Label31.Location = New System.Drawing.Point(216, 32)
        Me.JS_Label31.Name = "JS_Label31"
        Me.JS_Label31.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label31.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label31.TabIndex = 14
        Me.JS_Label31.Text = "Skype:"
        Me.JS_Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label31.UseGradient = False
        '
        'txtP_EmailLive
        '
        Me.txtP_EmailLive.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtP_EmailLive.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_EmailLive.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtP_EmailLive.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_EmailLive.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_EmailLive.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_EmailLive.Border.Class = "TextBoxBorder"
        Me.txtP_EmailLive.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtP_EmailLive.FocusHighlightEnabled = True
        Me.txtP_EmailLive.IsASCII = False
        Me.txtP_EmailLive.Location = New System.Drawing.Point(299, 10)
        Me.txtP_EmailLive.LockedEdit = True
        Me.txtP_EmailLive.MaxLength = 50
        Me.txtP_EmailLive.Name = "txtP_EmailLive"
        Me.txtP_EmailLive.PreventEnterBeep = True
        Me.txtP_EmailLive.Size = New System.Drawing.Size(144, 20)
        Me.txtP_EmailLive.TabIndex = 13
        '
        'JS_Label30
        '
        Me.JS_Label30.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.ForeColor = System.Drawing.Color.White
        Me.JS_Label30.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label30.GradientRightToLeft = False
        Me.JS_Label30.Location = New System.Drawing.Point(216, 10)
        Me.JS_Label30.Name = "JS_Label30"
        Me.JS_Label30.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label30.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.TabIndex = 12
        Me.JS_Label30.Text = "Live mail:"
        Me.JS_Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label30.UseGradient = False
        '
        'txtP_EmailGmail
        '
        Me.txtP_EmailGmail.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtP_EmailGmail.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_EmailGmail.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtP_EmailGmail.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_EmailGmail.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_EmailGmail.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_EmailGmail.Border.Class = "TextBoxBorder"
        Me.txtP_EmailGmail.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtP_EmailGmail.FocusHighlightEnabled = True
        Me.txtP_EmailGmail.IsASCII = False
        Me.txtP_EmailGmail.Location = New System.Drawing.Point(91, 131)
        Me.txtP_EmailGmail.LockedEdit = True
        Me.txtP_EmailGmail.MaxLength = 50
        Me.txtP_EmailGmail.Name = "txtP_EmailGmail"
        Me.txtP_EmailGmail.PreventEnterBeep = True
        Me.txtP_EmailGmail.Size = New System.Drawing.Size(119, 20)
        Me.txtP_EmailGmail.TabIndex = 11
        '
        'JS_Label29
        '
        Me.JS_Label29.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.ForeColor = System.Drawing.Color.White
        Me.JS_Label29.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label29.GradientRightToLeft = False
        Me.JS_Label29.Location = New System.Drawing.Point(8, 131)
        Me.JS_Label29.Name = "JS_Label29"
        Me.JS_Label29.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label29.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.TabIndex = 10
        Me.JS_Label29.Text = "Gmail:"
        Me.JS_Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label29.UseGradient = False
        '
        'txtP_EmailYahoo
        '
        Me.txtP_EmailYahoo.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtP_EmailYahoo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_EmailYahoo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtP_EmailYahoo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_EmailYahoo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_EmailYahoo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_EmailYahoo.Border.Class = "TextBoxBorder"
        Me.txtP_EmailYahoo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtP_EmailYahoo.FocusHighlightEnabled = True
        Me.txtP_EmailYahoo.IsASCII = False
        Me.txtP_EmailYahoo.Location = New System.Drawing.Point(91, 109)
        Me.txtP_EmailYahoo.LockedEdit = True
        Me.txtP_EmailYahoo.MaxLength = 50
        Me.txtP_EmailYahoo.Name = "txtP_EmailYahoo"
        Me.txtP_EmailYahoo.PreventEnterBeep = True
        Me.txtP_EmailYahoo.Size = New System.Drawing.Size(119, 20)
        Me.txtP_EmailYahoo.TabIndex = 9
        '
        'JS_Label28
        '
        Me.JS_Label28.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label28.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label28.ForeColor = System.Drawing.Color.White
        Me.JS_Label28.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label28.GradientRightToLeft = False
        Me.JS_Label28.Location = New System.Drawing.Point(8, 109)
        Me.JS_Label28.Name = "JS_Label28"
        Me.JS_Label28.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label28.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label28.TabIndex = 8
        Me.JS_Label28.Text = "Yahoo:"
        Me.JS_Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label28.UseGradient = False
        '
        'txtP_OfficeEmail
        '
        Me.txtP_OfficeEmail.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtP_OfficeEmail.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_OfficeEmail.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtP_OfficeEmail.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_OfficeEmail.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_OfficeEmail.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_OfficeEmail.Border.Class = "TextBoxBorder"
        Me.txtP_OfficeEmail.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtP_OfficeEmail.FocusHighlightEnabled = True
        Me.txtP_OfficeEmail.IsASCII = False
        Me.txtP_OfficeEmail.Location = New System.Drawing.Point(91, 87)
        Me.txtP_OfficeEmail.LockedEdit = True
        Me.txtP_OfficeEmail.MaxLength = 50
        Me.txtP_OfficeEmail.Name = "txtP_OfficeEmail"
        Me.txtP_OfficeEmail.PreventEnterBeep = True
        Me.txtP_OfficeEmail.Size = New System.Drawing.Size(119, 20)
        Me.txtP_OfficeEmail.TabIndex = 7
        '
        'JS_Label27
        '
        Me.JS_Label27.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.ForeColor = System.Drawing.Color.White
        Me.JS_Label27.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label27.GradientRightToLeft = False
        Me.JS_Label27.Location = New System.Drawing.Point(8, 87)
        Me.JS_Label27.Name = "JS_Label27"
        Me.JS_Label27.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label27.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.TabIndex = 6
        Me.JS_Label27.Text = "Email công ty:"
        Me.JS_Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label27.UseGradient = False
        '
        'txtP_HomeTel
        '
        Me.txtP_HomeTel.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtP_HomeTel.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_HomeTel.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtP_HomeTel.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_HomeTel.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_HomeTel.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_HomeTel.Border.Class = "TextBoxBorder"
        Me.txtP_HomeTel.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtP_HomeTel.FocusHighlightEnabled = True
        Me.txtP_HomeTel.IsASCII = False
        Me.txtP_HomeTel.Location = New System.Drawing.Point(91, 54)
        Me.txtP_HomeTel.LockedEdit = True
        Me.txtP_HomeTel.MaxLength = 50
        Me.txtP_HomeTel.Name = "txtP_HomeTel"
        Me.txtP_HomeTel.PreventEnterBeep = True
        Me.txtP_HomeTel.Size = New System.Drawing.Size(119, 20)
        Me.txtP_HomeTel.TabIndex = 5
        '
        'JS_Label26
        '
        Me.JS_Label26.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.ForeColor = System.Drawing.Color.White
        Me.JS_Label26.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label26.GradientRightToLeft = False
        Me.JS_Label26.Location = New System.Drawing.Point(8, 54)
        Me.JS_Label26.Name = "JS_Label26"
        Me.JS_Label26.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label26.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.TabIndex = 4
        Me.JS_Label26.Text = "Điện thoại nhà:"
        Me.JS_Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label26.UseGradient = False
        '
        'txtP_OfficeTel
        '
        Me.txtP_OfficeTel.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtP_OfficeTel.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_OfficeTel.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtP_OfficeTel.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_OfficeTel.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_OfficeTel.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_OfficeTel.Border.Class = "TextBoxBorder"
        Me.txtP_OfficeTel.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtP_OfficeTel.FocusHighlightEnabled = True
        Me.txtP_OfficeTel.IsASCII = False
        Me.txtP_OfficeTel.Location = New System.Drawing.Point(91, 32)
        Me.txtP_OfficeTel.LockedEdit = True
        Me.txtP_OfficeTel.MaxLength = 50
        Me.txtP_OfficeTel.Name = "txtP_OfficeTel"
        Me.txtP_OfficeTel.PreventEnterBeep = True
        Me.txtP_OfficeTel.Size = New System.Drawing.Size(119, 20)
        Me.txtP_OfficeTel.TabIndex = 3
        '
        'JS_Label25
        '
        Me.JS_Label25.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.ForeColor = System.Drawing.Color.White
        Me.JS_Label25.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label25.GradientRightToLeft = False
        Me.JS_Label25.Location = New System.Drawing.Point(8, 32)
        Me.JS_Label25.Name = "JS_Label25"
        Me.JS_Label25.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label25.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.TabIndex = 2
        Me.JS_Label25.Text = "Điện thoại cty:"
        Me.JS_Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label25.UseGradient = False
        '
        'txtP_Mobile
        '
        Me.txtP_Mobile.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtP_Mobile.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Mobile.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtP_Mobile.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Mobile.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Mobile.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtP_Mobile.Border.Class = "TextBoxBorder"
        Me.txtP_Mobile.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtP_Mobile.FocusHighlightEnabled = True
        Me.txtP_Mobile.IsASCII = False
        Me.txtP_Mobile.Location = New System.Drawing.Point(91, 10)
        Me.txtP_Mobile.LockedEdit = True
        Me.txtP_Mobile.MaxLength = 50
        Me.txtP_Mobile.Name = "txtP_Mobile"
        Me.txtP_Mobile.PreventEnterBeep = True
        Me.txtP_Mobile.Size = New System.Drawing.Size(119, 20)
        Me.txtP_Mobile.TabIndex = 1
        '
        'JS_Label24
        '
        Me.JS_Label24.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.ForeColor = System.Drawing.Color.White
        Me.JS_Label24.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label24.GradientRightToLeft = False
        Me.JS_Label24.Location = New System.Drawing.Point(8, 10)
        Me.JS_Label24.Name = "JS_Label24"
        Me.JS_Label24.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label24.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.TabIndex = 0
        Me.JS_Label24.Text = "Điện thoại dd:"
        Me.JS_Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label24.UseGradient = False
        '
        'JS_Label22
        '
        Me.JS_Label22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JS_Label22.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.ForeColor = System.Drawing.Color.White
        Me.JS_Label22.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label22.GradientRightToLeft = False
        Me.JS_Label22.Location = New System.Drawing.Point(0, 100)
        Me.JS_Label22.Name = "JS_Label22"
        Me.JS_Label22.Size = New System.Drawing.Size(1344, 2)
        Me.JS_Label22.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.TabIndex = 28
        Me.JS_Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label22.UseGradient = False
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.cmbNationID)
        Me.JS_Panel1.Controls.Add(Me.cmbReligionID)
        Me.JS_Panel1.Controls.Add(Me.cmbEthnicID)
        Me.JS_Panel1.Controls.Add(Me.cmbMaritalID)
        Me.JS_Panel1.Controls.Add(Me.cmbDegreeID)
        Me.JS_Panel1.Controls.Add(Me.cmbIDProvinceID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label71)
        Me.JS_Panel1.Controls.Add(Me.JS_Label70)
        Me.JS_Panel1.Controls.Add(Me.JS_Label21)
        Me.JS_Panel1.Controls.Add(Me.JS_Label20)
        Me.JS_Panel1.Controls.Add(Me.JS_Label19)
        Me.JS_Panel1.Controls.Add(Me.JS_Label18)
        Me.JS_Panel1.Controls.Add(Me.cldPassportDue)
        Me.JS_Panel1.Controls.Add(Me.JS_Label17)
        Me.JS_Panel1.Controls.Add(Me.txtPassportPlace)
        Me.JS_Panel1.Controls.Add(Me.JS_Label14)
        Me.JS_Panel1.Controls.Add(Me.cldPassportDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label15)
        Me.JS_Panel1.Controls.Add(Me.txtPassportNo)
        Me.JS_Panel1.Controls.Add(Me.JS_Label16)
        Me.JS_Panel1.Controls.Add(Me.txtIDPlace)
        Me.JS_Panel1.Controls.Add(Me.JS_Label13)
        Me.JS_Panel1.Controls.Add(Me.cldIDDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label12)
        Me.JS_Panel1.Controls.Add(Me.txtIDNumber)
        Me.JS_Panel1.Controls.Add(Me.JS_Label11)
        Me.JS_Panel1.Location = New System.Drawing.Point(8, 108)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(524, 160)
        Me.JS_Panel1.TabIndex = 26
        Me.JS_Panel1.Value = 0
        '
        'cmbNationID
        '
        Me.cmbNationID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbNationID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbNationID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbNationID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbNationID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbNationID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbNationID.Border.Class = "TextBoxBorder"
        Me.cmbNationID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbNationID.Cached = Nothing
        Me.cmbNationID.CacheID = Nothing
        Me.cmbNationID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbNationID.ColumnHeadersVisible = True
        Me.cmbNationID.ColumnShow = CType(2, Byte)
        Me.cmbNationID.FillterVisible = False
        Me.cmbNationID.FocusHighlightEnabled = True
        Me.cmbNationID.iAllow = CType(0, Byte)
        Me.cmbNationID.iOption = CType(0, Byte)
        Me.cmbNationID.IsASCII = True
        Me.cmbNationID.IsEmbed = False
        Me.cmbNationID.IsUseSP = False
        Me.cmbNationID.Location = New System.Drawing.Point(441, 131)
        Me.cmbNationID.LockedEdit = True
        Me.cmbNationID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbNationID.Name = "cmbNationID"
        Me.cmbNationID.PreventEnterBeep = True
        Me.cmbNationID.RowHeadersVisible = True
        Me.cmbNationID.SelectedIndex = -1
        Me.cmbNationID.SelectedValue = ""
        Me.cmbNationID.Size = New System.Drawing.Size(76, 20)
        Me.cmbNationID.SQLSearchID = Nothing
        Me.cmbNationID.SQLTableName = ""
        Me.cmbNationID.SQLValueMember = Nothing
        Me.cmbNationID.TabIndex = 25
        '
        'cmbReligionID
        '
        Me.cmbReligionID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbReligionID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbReligionID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbReligionID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbReligionID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbReligionID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbReligionID.Border.Class = "TextBoxBorder"
        Me.cmbReligionID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbReligionID.Cached = Nothing
        Me.cmbReligionID.CacheID = Nothing
        Me.cmbReligionID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbReligionID.ColumnHeadersVisible = True
        Me.cmbReligionID.ColumnShow = CType(2, Byte)
        Me.cmbReligionID.FillterVisible = False
        Me.cmbReligionID.FocusHighlightEnabled = True
        Me.cmbReligionID.iAllow = CType(0, Byte)
        Me.cmbReligionID.iOption = CType(0, Byte)
        Me.cmbReligionID.IsASCII = True
        Me.cmbReligionID.IsEmbed = False
        Me.cmbReligionID.IsUseSP = False
        Me.cmbReligionID.Location = New System.Drawing.Point(441, 109)
        Me.cmbReligionID.LockedEdit = True
        Me.cmbReligionID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbReligionID.Name = "cmbReligionID"
        Me.cmbReligionID.PreventEnterBeep = True
        Me.cmbReligionID.RowHeadersVisible = True
        Me.cmbReligionID.SelectedIndex = -1
        Me.cmbReligionID.SelectedValue = ""
        Me.cmbReligionID.Size = New System.Drawing.Size(76, 20)
        Me.cmbReligionID.SQLSearchID = Nothing
        Me.cmbReligionID.SQLTableName = ""
        Me.cmbReligionID.SQLValueMember = Nothing
        Me.cmbReligionID.TabIndex = 23
        '
        'cmbEthnicID
        '
        Me.cmbEthnicID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbEthnicID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbEthnicID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbEthnicID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbEthnicID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbEthnicID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbEthnicID.Border.Class = "TextBoxBorder"
        Me.cmbEthnicID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbEthnicID.Cached = Nothing
        Me.cmbEthnicID.CacheID = Nothing
        Me.cmbEthnicID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbEthnicID.ColumnHeadersVisible = True
        Me.cmbEthnicID.ColumnShow = CType(2, Byte)
        Me.cmbEthnicID.FillterVisible = False
        Me.cmbEthnicID.FocusHighlightEnabled = True
        Me.cmbEthnicID.iAllow = CType(0, Byte)
        Me.cmbEthnicID.iOption = CType(0, Byte)
        Me.cmbEthnicID.IsASCII = True
        Me.cmbEthnicID.IsEmbed = False
        Me.cmbEthnicID.IsUseSP = False
        Me.cmbEthnicID.Location = New System.Drawing.Point(280, 130)
        Me.cmbEthnicID.LockedEdit = True
        Me.cmbEthnicID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbEthnicID.Name = "cmbEthnicID"
        Me.cmbEthnicID.PreventEnterBeep = True
        Me.cmbEthnicID.RowHeadersVisible = True
        Me.cmbEthnicID.SelectedIndex = -1
        Me.cmbEthnicID.SelectedValue = ""
        Me.cmbEthnicID.Size = New System.Drawing.Size(76, 20)
        Me.cmbEthnicID.SQLSearchID = Nothing
        Me.cmbEthnicID.SQLTableName = ""
        Me.cmbEthnicID.SQLValueMember = Nothing
        Me.cmbEthnicID.TabIndex = 21
        '
        'cmbMaritalID
        '
        Me.cmbMaritalID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbMaritalID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbMaritalID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbMaritalID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbMaritalID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbMaritalID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbMaritalID.Border.Class = "TextBoxBorder"
        Me.cmbMaritalID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbMaritalID.Cached = Nothing
        Me.cmbMaritalID.CacheID = Nothing
        Me.cmbMaritalID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbMaritalID.ColumnHeadersVisible = True
        Me.cmbMaritalID.ColumnShow = CType(2, Byte)
        Me.cmbMaritalID.FillterVisible = False
        Me.cmbMaritalID.FocusHighlightEnabled = True
        Me.cmbMaritalID.iAllow = CType(0, Byte)
        Me.cmbMaritalID.iOption = CType(0, Byte)
        Me.cmbMaritalID.IsASCII = True
        Me.cmbMaritalID.IsEmbed = False
        Me.cmbMaritalID.IsUseSP = False
        Me.cmbMaritalID.Location = New System.Drawing.Point(280, 108)
        Me.cmbMaritalID.LockedEdit = True
        Me.cmbMaritalID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbMaritalID.Name = "cmbMaritalID"
        Me.cmbMaritalID.PreventEnterBeep = True
        Me.cmbMaritalID.RowHeadersVisible = True
        Me.cmbMaritalID.SelectedIndex = -1
        Me.cmbMaritalID.SelectedValue = ""
        Me.cmbMaritalID.Size = New System.Drawing.Size(76, 20)
        Me.cmbMaritalID.SQLSearchID = Nothing
        Me.cmbMaritalID.SQLTableName = ""
        Me.cmbMaritalID.SQLValueMember = Nothing
        Me.cmbMaritalID.TabIndex = 19
        '
        'cmbDegreeID
        '
        Me.cmbDegreeID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbDegreeID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDegreeID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbDegreeID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDegreeID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDegreeID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDegreeID.Border.Class = "TextBoxBorder"
        Me.cmbDegreeID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbDegreeID.Cached = Nothing
        Me.cmbDegreeID.CacheID = Nothing
        Me.cmbDegreeID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbDegreeID.ColumnHeadersVisible = True
        Me.cmbDegreeID.ColumnShow = CType(2, Byte)
        Me.cmbDegreeID.FillterVisible = False
        Me.cmbDegreeID.FocusHighlightEnabled = True
        Me.cmbDegreeID.iAllow = CType(0, Byte)
        Me.cmbDegreeID.iOption = CType(0, Byte)
        Me.cmbDegreeID.IsASCII = True
        Me.cmbDegreeID.IsEmbed = False
        Me.cmbDegreeID.IsUseSP = False
        Me.cmbDegreeID.Location = New System.Drawing.Point(92, 108)
        Me.cmbDegreeID.LockedEdit = True
        Me.cmbDegreeID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbDegreeID.Name = "cmbDegreeID"
        Me.cmbDegreeID.PreventEnterBeep = True
        Me.cmbDegreeID.RowHeadersVisible = True
        Me.cmbDegreeID.SelectedIndex = -1
        Me.cmbDegreeID.SelectedValue = ""
        Me.cmbDegreeID.Size = New System.Drawing.Size(119, 20)
        Me.cmbDegreeID.SQLSearchID = Nothing
        Me.cmbDegreeID.SQLTableName = ""
        Me.cmbDegreeID.SQLValueMember = Nothing
        Me.cmbDegreeID.TabIndex = 17
        '
        'cmbIDProvinceID
        '
        Me.cmbIDProvinceID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbIDProvinceID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbIDProvinceID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbIDProvinceID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbIDProvinceID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbIDProvinceID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbIDProvinceID.Border.Class = "TextBoxBorder"
        Me.cmbIDProvinceID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbIDProvinceID.Cached = Nothing
        Me.cmbIDProvinceID.CacheID = Nothing
        Me.cmbIDProvinceID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbIDProvinceID.ColumnHeadersVisible = True
        Me.cmbIDProvinceID.ColumnShow = CType(2, Byte)
        Me.cmbIDProvinceID.FillterVisible = False
        Me.cmbIDProvinceID.FocusHighlightEnabled = True
        Me.cmbIDProvinceID.iAllow = CType(0, Byte)
        Me.cmbIDProvinceID.iOption = CType(0, Byte)
        Me.cmbIDProvinceID.IsASCII = True
        Me.cmbIDProvinceID.IsEmbed = False
        Me.cmbIDProvinceID.IsUseSP = False
        Me.cmbIDProvinceID.Location = New System.Drawing.Point(441, 10)
        Me.cmbIDProvinceID.LockedEdit = True
        Me.cmbIDProvinceID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbIDProvinceID.Name = "cmbIDProvinceID"
        Me.cmbIDProvinceID.PreventEnterBeep = True
        Me.cmbIDProvinceID.RowHeadersVisible = True
        Me.cmbIDProvinceID.SelectedIndex = -1
        Me.cmbIDProvinceID.SelectedValue = ""
        Me.cmbIDProvinceID.Size = New System.Drawing.Size(76, 20)
        Me.cmbIDProvinceID.SQLSearchID = Nothing
        Me.cmbIDProvinceID.SQLTableName = ""
        Me.cmbIDProvinceID.SQLValueMember = Nothing
        Me.cmbIDProvinceID.TabIndex = 5
        '
        'JS_Label71
        '
        Me.JS_Label71.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label71.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label71.ForeColor = System.Drawing.Color.White
        Me.JS_Label71.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label71.GradientRightToLeft = False
        Me.JS_Label71.Location = New System.Drawing.Point(8, 108)
        Me.JS_Label71.Name = "JS_Label71"
        Me.JS_Label71.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label71.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label71.TabIndex = 16
        Me.JS_Label71.Text = "Trình độ:"
        Me.JS_Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label71.UseGradient = False
        '
        'JS_Label70
        '
        Me.JS_Label70.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label70.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label70.ForeColor = System.Drawing.Color.White
        Me.JS_Label70.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label70.GradientRightToLeft = False
        Me.JS_Label70.Location = New System.Drawing.Point(362, 10)
        Me.JS_Label70.Name = "JS_Label70"
        Me.JS_Label70.Size = New System.Drawing.Size(76, 20)
        Me.JS_Label70.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label70.TabIndex = 4
        Me.JS_Label70.Text = "Mã tỉnh cấp:"
        Me.JS_Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label70.UseGradient = False
        '
        'JS_Label21
        '
        Me.JS_Label21.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.ForeColor = System.Drawing.Color.White
        Me.JS_Label21.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label21.GradientRightToLeft = False
        Me.JS_Label21.Location = New System.Drawing.Point(362, 131)
        Me.JS_Label21.Name = "JS_Label21"
        Me.JS_Label21.Size = New System.Drawing.Size(76, 20)
        Me.JS_Label21.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.TabIndex = 24
        Me.JS_Label21.Text = "Quốc tịch"
        Me.JS_Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label21.UseGradient = False
        '
        'JS_Label20
        '
        Me.JS_Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.ForeColor = System.Drawing.Color.White
        Me.JS_Label20.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label20.GradientRightToLeft = False
        Me.JS_Label20.Location = New System.Drawing.Point(362, 109)
        Me.JS_Label20.Name = "JS_Label20"
        Me.JS_Label20.Size = New System.Drawing.Size(76, 20)
        Me.JS_Label20.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.TabIndex = 22
        Me.JS_Label20.Text = "Tôn giáo:"
        Me.JS_Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label20.UseGradient = False
        '
        'JS_Label19
        '
        Me.JS_Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.ForeColor = System.Drawing.Color.White
        Me.JS_Label19.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label19.GradientRightToLeft = False
    End Sub

End Class
