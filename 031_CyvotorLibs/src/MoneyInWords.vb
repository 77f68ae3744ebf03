''' <summary>
''' Spells a decimal money amount out in English or Vietnamese words, followed by a currency name
''' and any cents. MoneyByWord chooses the language and the currency wording and handles the sign.
''' CS_proNtoC splits the whole part into three-digit groups from the left and adds scale words,
''' while CS_proDoi3So reads one group and CS_DoiPhanLe reads the two cent digits. Both of those
''' readers call CS_proMangmoth digit by digit, passing a ByRef state k from one digit to the next
''' so that teen, "lẻ", "lăm" and "mốt" forms depend on the digit before. An amount of one or more
''' whose whole part is longer than 14 digits shows a message box and yields Nothing.
''' </summary>
Public Module MoneyInWords
    ''' <summary>
    ''' pLanguage "EG" selects English and any other value selects Vietnamese. VND, USD and EUR get
    ''' a Vietnamese name in Vietnamese output and keep their code in English, while any other code
    ''' is printed as given.
    ''' </summary>
    Public Function MoneyByWord(ByVal pMoney As Decimal, pLanguage As String, pCurrency As String) As String
        Dim _Lang, _Currency As String
        Dim typeLang As Integer
        If pLanguage.Equals("EG") Then typeLang = 0 Else typeLang = 1

        If pCurrency.Equals("VND") Then
            If typeLang = 1 Then
                _Currency = "đồng"
            Else
                _Currency = "VND"
            End If
        ElseIf pCurrency.Equals("USD") Then
            If typeLang = 1 Then
                _Currency = "đô la"
            Else
                _Currency = "USD"
            End If
        ElseIf pCurrency.Equals("EUR") Then
            If typeLang = 1 Then
                _Currency = "euro"
            Else
                _Currency = "EUR"
            End If
        Else
            _Currency = pCurrency
        End If
        ' The amount is read without its sign, and the sign word is added back below only when
        ' reading produced a result.
        _Lang = CS_proNtoC(Math.Abs(pMoney), typeLang, _Currency)
        ' A negative amount reads as its size after the minus word, e.g. -100 USD gives "Minus one
        ' hundred USD".
        If pMoney < 0 AndAlso _Lang IsNot Nothing Then _Lang = IIf(typeLang = 1, "Âm ", "Minus ") & LCase(Microsoft.VisualBasic.Left(_Lang, 1)) & Mid(_Lang, 2)
        Return _Lang
    End Function

    ''' <summary>
    ''' On entry _Lang is 1 for Vietnamese and 0 for English. In English the group loop below reuses
    ''' it as a position flag, and CS_proMangmoth reads that flag to decide on hyphens.
    ''' </summary>
    Private Function CS_proNtoC(ByVal _Number As Decimal, _Lang As Integer, _Currency As String) As String
        Dim _Decimal, _StrSo, _So3 As String
        Dim _Do, _Chuc, _DauCham, _Temp As Integer
        Dim _Dji, _KyTuCham As String
        Dim chiso As Integer
        _Decimal = ""
        _KyTuCham = ""
        ' Holds one scale word per group index counted from the right: 0 units, 1 thousand, 2
        ' million, 3 billion and 4 thousand again for thousands of billions. It is refilled on
        ' every call, so a previous call's language does not carry over.
        Static Mangso(4) As String
        Mangso(0) = ""
        Mangso(1) = IIf(_Lang = 1, "ngàn ", "thousand ")
        Mangso(2) = IIf(_Lang = 1, "triệu ", "million ")
        Mangso(3) = IIf(_Lang = 1, "tỷ ", "billion ")
        Mangso(4) = IIf(_Lang = 1, "ngàn ", "thousand ")

        If _Number = 0 Then
            If _Lang = 1 Then
                _StrSo = IIf(_Currency.Equals("VND") = False, String.Concat("Không ", _Currency), "Không đồng")
            Else
                _StrSo = IIf(_Currency.Equals("VND") = False, String.Concat("Zero ", _Currency), String.Concat("Zero ", _Currency))
            End If
        Else
            ' An amount under one reads as zero units plus cents. For example, 0.25 USD formats as
            ' "0.25", keeps "25" and gives "Zero USD and twenty five cents".
            If _Number < 1 Then
                _Decimal = Format(_Number, "0.00")
                _Decimal = Microsoft.VisualBasic.Right(_Decimal, 2)
                If _Lang = 1 Then
                    _StrSo = IIf(_Currency.Equals("VND") = False, String.Concat("Không ", _Currency), "Không đồng")
                Else
                    _StrSo = IIf(_Currency.Equals("VND") = False, String.Concat("Zero ", _Currency), String.Concat("Zero ", _Currency))
                End If
                _StrSo = _StrSo & IIf(_Lang = 1, " và ", " and ") & CS_DoiPhanLe(_Decimal, _Lang) & "cents"
            Else 'doi tu 1 tro len
                ' VND in English is rounded to whole units and gets no cents. Every other
                ' currency, including the Vietnamese "đồng", keeps two decimals.
                If _Currency.Equals("VND") = True Then
                    _Dji = _Number.ToString("0")
                Else
                    _Dji = _Number.ToString("0.00")
                    ' The third character from the right is the decimal separator of the current
                    ' culture, so it is found here instead of being assumed to be a dot.
                    _KyTuCham = Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Right(_Dji, 3), 1)
                End If
                'define decimal
                Dim _Sdji As Integer = Microsoft.VisualBasic.Len(_Dji)
                If _Currency.Equals("VND") = False Then
                    ' At this point _Sdji still counts the separator and two decimals, so 18
                    ' allows 15 whole digits, and the 14-digit check below is the tighter limit.
                    If _Sdji > 18 Then
                        GoTo KhongDocDuoc
                    End If
                    ' Splits "1234.56" at the separator: _Decimal becomes "56" and _Dji becomes
                    ' "1234", whose length then drives the grouping.
                    _DauCham = InStr(1, _Dji, _KyTuCham)
                    If _DauCham > 1 Then
                        _Decimal = Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Right(_Dji, _Sdji - _DauCham), 2)
                        _Dji = Microsoft.VisualBasic.Left(_Dji, _DauCham - 1)
                        _Sdji = Microsoft.VisualBasic.Len(_Dji)
                    Else
                        _Decimal = ""
                    End If
                End If
                'xac dinh so 3 chu so
                _StrSo = ""
                ' _Chuc is the width of the leading group and chiso is that group's scale index.
                ' For 1234567, seven digits give _Do 2 and _Chuc 1, so chiso starts at 2 and the
                ' groups are "1" (million), "234" (thousand) and "567".
                If _Sdji <= 14 Then
                    _Do = Fix(_Sdji / 3)
                    _Chuc = _Sdji Mod 3
                    If _Do >= 1 AndAlso _Chuc = 0 Then
                        chiso = _Do - 1
                    Else
                        chiso = _Do
                    End If
                    Dim Dem As Integer = 0
                    ' A length divisible by three means the leading group is a full three digits.
                    _Chuc = IIf(_Chuc = 0, 3, _Chuc)
                    While chiso >= 0
                        ' Group Dem ends at character Dem*3+_Chuc, and only the first group can be
                        ' shorter than three digits.
                        _Temp = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(_Dji, (Dem * 3) + _Chuc), IIf(Dem = 0,
                        _Chuc, 3))
                        ' Short leading groups are padded with spaces, so "1" becomes "  1".
                        _So3 = IIf(Dem = 0, _Temp.ToString().PadLeft(3), _Temp.ToString("000"))

                        ' In English only, _Lang marks the first group as 4 and the last as 3.
                        ' That value stays set for the cents read afterwards, and an amount with a
                        ' single group stays at 4.
                        If _Lang <> 1 Then
                            If Dem = 0 Then
                                _Lang = 4
                            ElseIf chiso = 0 Then
                                _Lang = 3
                            End If
                        End If
                        ' A "000" group adds no scale word except at index 3, so 1,000,000,000,000
                        ' reads "one thousand billion".
                        _StrSo = _StrSo & CS_proDoi3So(_So3, _Lang) & IIf(_So3 = "000" AndAlso chiso <> 3, "", Mangso(chiso))
                        chiso -= 1
                        Dem = Dem + 1
                    End While
                    _Sdji = Microsoft.VisualBasic.Len(_StrSo)
                    ' A one-digit fraction is read as tens, so "5" becomes "50".
                    If Microsoft.VisualBasic.Len(_Decimal) = 1 Then
                        _Decimal = _Decimal + "0"
                    End If
                    ' Capitalises the first character of the whole-number words.
                    _StrSo = UCase(Microsoft.VisualBasic.Left(_StrSo, 1)) & Microsoft.VisualBasic.Right(_StrSo, _Sdji - 1)
                    ' Vietnamese đồng reads "đồng chẵn" with cents in "xu", while other currencies
                    ' use "cents". Zero cents are left out entirely.
                    If _Lang = 1 Then
                        _StrSo = _StrSo & IIf(_Currency.Equals("đồng") = False, _Currency, "đồng chẵn") & IIf(Val(_Decimal) = 0, "", " " & CS_DoiPhanLe(_Decimal, _Lang) & IIf(_Currency.Equals("đồng") = False, "cents", " xu"))
                    Else
                        ' English joins the cents with "and". VND never has cents here because it
                        ' was formatted without decimals.
                        _StrSo = _StrSo & _Currency & IIf(Val(_Decimal) = 0, "", " and " & CS_DoiPhanLe(_Decimal, _Lang) & IIf(_Currency.Equals("VND") = False, "cents", " xu"))
                    End If
                Else
' Reached when the whole part has more than 14 digits or through the jump above. MoneyByWord
' passes the Nothing result through unchanged.
KhongDocDuoc:
                    MsgBox("Không đọc được", MsgBoxStyle.OkOnly, Nothing)
                    Return Nothing
                End If
            End If
        End If
        Return _StrSo
    End Function

    ''' <summary>
    ''' Reads a two-character cents string from left to right, tens digit first, and shares
    ''' TrangThai with CS_proMangmoth across both digits. It returns Nothing for a zero value. In
    ''' Vietnamese, "25" gives "hai mươi lăm " and "15" gives "mười lăm ".
    ''' </summary>
    Private Function CS_DoiPhanLe(ByVal StrSo As String, _Lang As Integer) As String
        Dim StrDonVi, Temp As String
        Dim sdj, So, ChiSo, TrangThai As Integer
        Dim DocMot As Boolean
        Dim _DonVi As String = ""
        If Microsoft.VisualBasic.Val(StrSo) = 0 Then
            Exit Function
        End If
        TrangThai = 1
        sdj = 2
        StrDonVi = ""
        'bat dau tu trai sang phai
        For ChiSo = 1 To 2
            Temp = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(StrSo, ChiSo), 1)
            If Temp <> " " Then
                So = Microsoft.VisualBasic.Val(Temp)
                ' DocMot is True when the tens character is blank, 0 or 1, so a units 1 reads
                ' "một". After a tens digit from 2 to 9 it reads "mốt", as in "21" giving "hai
                ' mươi mốt ".
                If Microsoft.VisualBasic.Left(StrSo, 1) = " " OrElse CDbl(Microsoft.VisualBasic.Left(StrSo, 1)) = 0 OrElse CDbl(Microsoft.VisualBasic.Left(StrSo, 1)) = 1 Then
                    DocMot = True
                Else
                    DocMot = False
                End If
                Temp = CS_proMangmoth(DocMot, So, sdj, TrangThai, _Lang)
                If _Lang = 1 Then
                    ' Vietnamese adds "mươi" after a tens digit from 2 to 9, because a tens 1
                    ' already reads "mười".
                    _DonVi = IIf(sdj = 1, "", IIf(sdj = 3 AndAlso So <> 0, "trăm ", IIf(sdj = 2 AndAlso So <> 1 AndAlso So <> 0, "mươi ", "")))
                End If
                StrDonVi = StrDonVi + Temp + _DonVi
            End If
            sdj -= 1
        Next ChiSo
        Return StrDonVi
    End Function

    'chuyen doi 3 chu so
    Private Function CS_proDoi3So(ByVal StrSo As String, _Lang As Integer) As String
        ' Reads one three-character group, possibly left-padded with spaces, from hundreds (sdj 3)
        ' down to units (sdj 1), with ChiSo as the character position. Blank positions are
        ' skipped. Vietnamese "045" gives "không trăm bốn mươi lăm ", and English "105" in the
        ' last group gives "one hundred five ".
        Dim So, sdj, ChiSo, TrangThai As Integer
        TrangThai = 1
        ChiSo = 1
        Dim _So, Temp2, _DonVi As String
        _So = ""
        If StrSo = "000" Then Return ""
        For sdj = 3 To 1 Step -1
            Temp2 = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(StrSo, ChiSo), 1)
            If Temp2 <> " " Then
                So = Microsoft.VisualBasic.Val(Temp2)
                If ChiSo = 3 Then
                    ' The units digit uses the tens character to choose between "một" and "mốt"
                    ' for a 1.
                    Temp2 = CS_proMangmoth(IIf(Microsoft.VisualBasic.Mid(StrSo, 2, 1) = " " OrElse CDbl(Microsoft.VisualBasic.Mid(StrSo, 2, 1)) = 0 OrElse CDbl(Microsoft.VisualBasic.Mid(StrSo, 2, 1)) = 1, True, False), So, sdj, TrangThai, _Lang)
                Else
                    ' When the last two digits are 00 the tens digit is dropped, so Vietnamese
                    ' "500" gives "năm trăm " without "lẻ".
                    If Microsoft.VisualBasic.Right(StrSo, 2) = "00" And sdj = 2 Then
                        Temp2 = ""
                    Else
                        Temp2 = CS_proMangmoth(True, So, sdj, TrangThai, _Lang)
                    End If
                End If
                If _Lang = 1 Then
                    _DonVi = IIf(sdj = 1, "", IIf(sdj = 3 AndAlso So <> 0, "trăm ", IIf(sdj = 2 AndAlso So <> 1 AndAlso So <> 0, "mươi ", "")))
                Else
                    ' English adds "hundred" only after a non-zero hundreds digit.
                    _DonVi = IIf(sdj <> 3, "", IIf(So <> 0, "hundred ", ""))
                End If

                _So = _So & Temp2 & _DonVi
            End If
            ChiSo += 1
        Next sdj
        Return _So
    End Function

    ''' <summary>
    ''' Returns the word for one digit, where chiso is the digit and hang is its place (3 hundreds,
    ''' 2 tens, 1 units). k arrives from the previous digit and is reset here for the next one.
    ''' _Lang is ByRef so that CS_proDoi3So's copy can be switched to 2.
    ''' </summary>
    Private Function CS_proMangmoth(ByVal pMuoi As Boolean, ByVal chiso As Integer, ByVal hang As Integer, ByRef k As Integer, ByRef _Lang As Integer) As String
        Dim TempNN As String
        Dim _Decimal As String = ""
        If _Lang = 1 Then
            Select Case chiso
                ' A zero tens digit sets k to 4 for the "lẻ" prefix, and a zero hundreds digit
                ' sets k to 5 for "không trăm". Both values are used further down in this same
                ' call.
                Case 0
                    If hang = 2 Then
                        k = 4
                    ElseIf hang = 3 Then
                        k = 5
                    End If
                Case 1
                    _Decimal = IIf(hang = 2, "mười ", IIf(pMuoi, "một ", "mốt "))
                Case 2
                    _Decimal = CStr("hai ")
                Case 3
                    _Decimal = CStr("ba ")
                Case 4
                    _Decimal = CStr("bốn ")
                Case 5
                    ' k is 0 or 2 after a tens digit, so a units 5 reads "lăm", as in "25" and
                    ' "15"; otherwise it reads "năm".
                    _Decimal = IIf(k = 0, "lăm ", IIf(k = 2, "lăm ", "năm "))
                Case 6
                    _Decimal = CStr("sáu ")
                Case 7
                    _Decimal = CStr("bảy ")
                Case 8
                    _Decimal = CStr("tám ")
                Case 9
                    _Decimal = CStr("chín ")
                Case Else
                    _Decimal = CStr("")
            End Select
            If k = 4 Then
                TempNN = "lẻ " & _Decimal
            ElseIf k = 5 Then
                TempNN = "không trăm " & _Decimal
            Else
                TempNN = _Decimal
            End If
            'xu ly so 10-20
            k = 1
            ' A tens digit of 1 or 5 sets k to 2 and one of 2 to 9 sets k to 0, and either value
            ' makes a following 5 read "lăm".
            If hang = 2 Then
                If chiso = 1 Or chiso = 5 Then
                    k = 2
                ElseIf chiso <> 1 AndAlso chiso <> 0 Then
                    k = 0
                End If
            End If
        Else ''EG
            Select Case chiso
                Case 0
                    ' In English, k is 0 only after a tens digit of 1, which turns the units digit
                    ' into a teen word, or into "ten" for a 0.
                    _Decimal = IIf(hang = 1 AndAlso k = 0, "ten ", "")
                Case 1
                    _Decimal = IIf(hang = 2, "", IIf(hang = 1 AndAlso k = 0, "eleven", "one"))
                Case 2
                    _Decimal = IIf(hang = 2, "twenty", IIf(hang = 1 AndAlso k = 0, "twelve", "two"))
                Case 3
                    _Decimal = IIf(hang = 2, "thirty", IIf(hang = 1 AndAlso k = 0, "thirteen", "three"))
                Case 4
                    _Decimal = IIf(hang = 2, "forty", IIf(hang = 1 AndAlso k = 0, "fourteen", "four"))
                Case 5
                    _Decimal = IIf(hang = 2, "fifty", IIf(hang = 1 AndAlso k = 0, "fifteen", "five"))
                Case 6
                    _Decimal = IIf(hang = 2, "sixty", IIf(hang = 1 AndAlso k = 0, "sixteen", "six"))
                Case 7
                    _Decimal = IIf(hang = 2, "seventy", IIf(hang = 1 AndAlso k = 0, "seventeen", "seven"))
                Case 8
                    _Decimal = IIf(hang = 2, "eighty", IIf(hang = 1 AndAlso k = 0, "eighteen", "eight"))
                Case 9
                    _Decimal = IIf(hang = 2, "ninety", IIf(hang = 1 AndAlso k = 0, "nineteen", "nine"))
            End Select
            ' With _Lang 3 (the last group), a units word after a tens word is hyphenated, giving
            ' "forty-five". After a zero tens digit _Lang becomes 2, so "105" ends in "five" with
            ' no hyphen.
            If _Lang = 3 AndAlso hang = 1 AndAlso chiso <> 0 AndAlso k <> 0 Then
                _Decimal = "-" + _Decimal + " "
            ElseIf _Lang = 3 Then
                If chiso <> 0 AndAlso hang = 2 Then
                    ' The units digit that follows supplies the space or the hyphen.
                ElseIf chiso = 0 AndAlso hang = 2 Then
                    _Lang = 2
                Else
                    _Decimal = _Decimal + " "
                End If
            ElseIf hang = 2 AndAlso chiso = 1 Then

            Else
                If chiso <> 0 Then
                    _Decimal = _Decimal + " "
                End If
            End If
            'xu ly so 10-20
            k = 1
            ' English k is 0 after a tens digit of 1, 2 after a zero tens digit, and 1 otherwise.
            If hang = 2 Then
                If chiso = 1 Then
                    k = 0
                ElseIf chiso = 0 Then
                    k = 2
                End If
            End If
            TempNN = _Decimal
        End If
        Return TempNN
    End Function

End Module
