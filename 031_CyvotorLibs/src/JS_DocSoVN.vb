''' <summary>
''' Spells a Decimal amount out in Vietnamese words, followed by a currency name and a two-place
''' fractional part in xu or cen. ToWord drives the whole job. It first runs Analysis, which splits
''' the absolute value into a whole part and a rounded fraction and cuts the whole part into
''' three-digit groups stored in Group. ToWord then reads those groups from highest to lowest with
''' ReadGroup, which builds each one from ReadChar, ReadPosition and ReadUnit, and adds the sign,
''' ReadOrgl and ReadOdd. Analysis must run before any reader, because they all share iGroup, Group,
''' GroupEven and GroupOdd.
''' </summary>
Public Class JS_DocSoVN

    Public Property Number As Decimal
    ''' <summary>
    ''' Selects the currency word in ReadOrgl and, in ReadOdd, "xu" only for exactly "VND" and "cen"
    ''' for any other value.
    ''' </summary>
    Public Property OrglID As String = "VND"
    Public Property IsMinus As Boolean = False
    ''' <summary>
    ''' Number of three-digit groups in the whole part: 1 to 7, or 0 when the whole part has more
    ''' than 21 digits.
    ''' </summary>
    Private Property iGroup As Byte
    Private Property GroupEven As Decimal = 0 '// Nhóm chẵn
    ''' <summary>
    ''' Fraction of the absolute amount rounded to hundredths; once Analysis ends it is always below
    ''' 1.
    ''' </summary>
    Private Property GroupOdd As Decimal = 0 '// Nhóm lẻ
    ''' <summary>
    ''' Digit groups indexed 1 to iGroup, with the lowest group at 1; index 0 is left unused.
    ''' </summary>
    Private Group As String()

    Private Sub Analysis()
        Dim _Group As String, _Len As Integer, iGr As Integer
        ' Number is left as it was set: each read takes its sign into IsMinus and its size into
        ' _Number.
        IsMinus = Number < 0
        Dim _Number As Decimal = Math.Abs(Number)

        If _Number > 0 Then
            ' A whole amount leaves GroupOdd at 0. Otherwise the fraction is rounded to 2 places,
            ' e.g. 1234.567 gives GroupEven 1234 and GroupOdd 0.57. A Number of 0 skips this and
            ' reads "Không đồng chẵn".
            If _Number = Decimal.Round(_Number, 0) Then
                GroupEven = _Number
                GroupOdd = 0
            Else
                GroupEven = Decimal.Truncate(_Number)
                ' Decimal.Round rounds midpoints to even here, so a fraction of .565 becomes .56
                ' and .575 becomes .58.
                GroupOdd = Decimal.Round((_Number - GroupEven), 2)
                ' A fraction such as .996 rounds to 1.00; it is carried into the whole part so
                ' that ReadOdd never sees a count of 100.
                If GroupOdd >= 1 Then
                    GroupEven += 1
                    GroupOdd = 0
                End If
            End If
        Else
            GroupEven = 0
            GroupOdd = 0
        End If

        ' The "0" format gives plain digits with no separators, so the lengths below count digits
        ' only.
        _Group = GroupEven.ToString("0") '''Nhóm chẵn
        _Len = _Group.Length
        ' Each group holds three digits, so the count is the length divided by 3 and rounded up; 7
        ' digits give 3. Past 21 digits iGroup falls to 0, and the loop below makes no pass.
        If _Len <= 3 Then
            iGroup = 1
        Else : If _Len <= 6 Then
                iGroup = 2
            Else : If _Len <= 9 Then
                    iGroup = 3
                Else : If _Len <= 12 Then
                        iGroup = 4
                    Else : If _Len <= 15 Then
                            iGroup = 5
                        Else : If _Len <= 18 Then
                                iGroup = 6
                            Else : If _Len <= 21 Then
                                    iGroup = 7
                                Else
                                    iGroup = 0
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Group is recreated on every call, so groups left from an earlier, longer Number do not
        ' linger.
        ReDim Group(iGroup)

        ' The top group takes the 1 to 3 digits left over on the left, and lower groups are three
        ' digits counted from the right: "1234567" gives Group(3) "1", Group(2) "234" and Group(1)
        ' "567".
        For iGr = iGroup To 1 Step -1
            If (iGroup = 1) Then
                Group(iGr) = _Group
            Else : If (iGr = iGroup) Then
                    Group(iGr) = _Group.Substring(0, _Group.Length - (iGr - 1) * 3)
                Else : If (iGr = 1) Then
                        Group(iGr) = _Group.Substring(_Group.Length - 3, 3)
                    Else
                        Group(iGr) = _Group.Substring(_Group.Length - iGr * 3, 3)
                    End If
                End If
            End If
        Next
    End Sub

#Region "Public Interface"
    Public Function ToWord() As String
        Dim _Word As String = ""
        ' Analysis reruns on every call, so changing Number or OrglID between calls is picked up.
        Analysis()
        For iGr As Integer = iGroup To 1 Step -1
            ' For 1234567 in VND the pieces are "một triệu ", "hai trăm ba mươi bốn ngàn " and
            ' "năm trăm sáu mươi bảy ", ending as "Một triệu hai trăm ba mươi bốn ngàn năm trăm
            ' sáu mươi bảy đồng chẵn".
            _Word &= ReadGroup(Group(iGr), iGr)
        Next

        _Word = IIf(IsMinus, "Âm ", "") & _Word & ReadOrgl() & ReadOdd()
        ' ReadOdd returns text in every case, so _Word is never empty and its first character can
        ' be upper-cased without a length check.
        Return (_Word.Substring(0, 1).ToUpper & _Word.Substring(1, _Word.Length - 1))

    End Function
#End Region

#Region "Private Interface"
    Private Function ReadOdd() As String

        Dim _OddString As String = "" : Dim _Odd As String
        If GroupOdd = 0 Then
            _OddString = " chẵn"
        Else
            ' GroupOdd has at most two places and lies between 0 and 1, so this gives 1 to 99; for
            ' example, 0.57 becomes "57".
            _Odd = (GroupOdd * 100).ToString("0")

            Select Case CType(_Odd, Integer)
                ' One-digit counts are read bare, so 5 gives "năm xu".
                Case Is < 10 : _OddString = ReadChar(CInt(_Odd))
                Case 10 : _OddString = "mười "
                Case 11, 12, 13, 14, 16, 17, 18, 19 : _OddString = "mười " & ReadChar(_Odd.Substring(1, 1))
                Case 15 : _OddString = "mười lăm "
                ' Tens ending in 1 take "mốt", while 11 was caught above; 21 gives "hai mươi mốt
                ' ".
                Case 21, 31, 41, 51, 61, 71, 81, 91 : _OddString = ReadChar(_Odd.Substring(0, 1)) & "mươi mốt "
                Case Else
                    ' The counts left here are 20 to 99: the tens digit plus "mươi", then "lăm"
                    ' for a final 5, nothing for a final 0, or else the units digit. So 25 gives
                    ' "hai mươi lăm " and 57 gives "năm mươi bảy ".
                    _OddString = ReadChar(_Odd.Substring(0, 1)) & "mươi "
                    If _Odd.EndsWith("5") Then
                        _OddString &= "lăm "
                    Else : If Not _Odd.EndsWith("0") Then
                            _OddString &= ReadChar(_Odd.Substring(1, 1))
                        End If
                    End If
            End Select

            If OrglID.Equals("VND") Then
                _OddString = " và " & _OddString & "xu"
            Else
                _OddString = " và " & _OddString & "cen"
            End If

        End If

        Return _OddString
    End Function
    ''' <summary>
    ''' _Group holds one group's digits and _iGroup its index. Only the top group can be shorter
    ''' than three digits, and only lower groups (index below iGroup) can start with zeros, which is
    ''' why the zero rules test _iGroup &lt; iGroup.
    ''' </summary>
    Private Function ReadGroup(ByVal _Group As String, ByVal _iGroup As Byte) As String
        Dim _GroupWord As String = ""
        ' An all-zero lower group is silent and takes no unit, so 1000000 reads just "một triệu ".
        If _Group.Equals("000") And _iGroup < iGroup Then
            Return ""
        End If
        ' A lower group with two leading zeros reads "lẻ" plus its last digit; 1005 gives "một
        ' ngàn lẻ năm ".
        If _Group.StartsWith("00") And _iGroup < iGroup Then
            _GroupWord = "lẻ "
            _GroupWord &= ReadChar(CInt(_Group))
        Else
            ' Length minus 1 picks the branch: 0 for one digit, 1 for two, otherwise three. For
            ' Number 0 the single group "0" reads "không ".
            Select Case _Group.Length - 1
                Case 0
                    _GroupWord = ReadChar(CInt(_Group))
                ' Two-digit examples: "10" gives "mười ", "20" gives "hai mươi ", "11" gives "mười
                ' một ", "21" gives "hai mươi mốt ", "15" gives "mười lăm ", "25" gives "hai mươi
                ' lăm " and "34" gives "ba mươi bốn ".
                Case 1
                    If _Group.EndsWith("0") Then
                        If _Group.Substring(0, 1).Equals("1") Then
                            _GroupWord = "mười "
                        Else
                            _GroupWord = ReadChar(CInt(_Group.Substring(0, 1))) & ReadPosition(1)
                        End If
                    Else
                        If _Group.EndsWith("11") Then
                            _GroupWord = "mười một "
                        Else : If _Group.EndsWith("1") Then
                                _GroupWord = ReadChar(CInt(_Group.Substring(0, 1))) & ReadPosition(1) & "mốt "
                            Else : If _Group.EndsWith("15") Then
                                    _GroupWord = "mười lăm "
                                Else : If _Group.EndsWith("5") Then
                                        _GroupWord = ReadChar(CInt(_Group.Substring(0, 1))) & ReadPosition(1) & "lăm "
                                    Else
                                        If _Group.Substring(0, 1).Equals("1") Then
                                            _GroupWord = "mười "
                                            _GroupWord &= ReadChar(CInt(_Group.Substring(1, 1)))
                                        Else
                                            _GroupWord = ReadChar(CInt(_Group.Substring(0, 1))) & ReadPosition(1)
                                            _GroupWord &= ReadChar(CInt(_Group.Substring(1, 1)))
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Case Else '''//Nhóm 3 số hạng trăm
                    If _Group.EndsWith("00") Then
                        _GroupWord = ReadChar(CInt(_Group.Substring(0, 1))) & ReadPosition(2)
                    Else
                        ' Nonzero hundreds, zero tens and nonzero units read with "lẻ", so "105"
                        ' gives "một trăm lẻ năm ". This test sits before the endings 1 and 5 so
                        ' that "101" is not read as "một trăm không mươi mốt ".
                        If Not _Group.StartsWith("0") AndAlso Not _Group.EndsWith("0") AndAlso _Group.Substring(1, 1).Equals("0") Then
                            _GroupWord = ReadChar(CInt(_Group.Substring(0, 1))) & ReadPosition(2)
                            _GroupWord &= "lẻ "
                            _GroupWord &= ReadChar(CInt(_Group.Substring(2, 1)))
                        Else : If _Group.EndsWith("15") Then
                                _GroupWord = ReadChar(CInt(_Group.Substring(0, 1))) & ReadPosition(2)
                                _GroupWord &= "mười lăm "
                            Else : If _Group.EndsWith("10") Then
                                    _GroupWord = ReadChar(CInt(_Group.Substring(0, 1))) & ReadPosition(2)
                                    _GroupWord &= "mười "
                                Else : If _Group.Substring(1, 1).Equals("1") Then
                                        _GroupWord = ReadChar(CInt(_Group.Substring(0, 1))) & ReadPosition(2)
                                        _GroupWord &= "mười "
                                        _GroupWord &= ReadChar(CInt(_Group.Substring(2, 1)))
                                    Else : If _Group.EndsWith("1") Then
                                            _GroupWord = ReadChar(CInt(_Group.Substring(0, 1))) & ReadPosition(2)
                                            _GroupWord = _GroupWord & ReadChar(CInt(_Group.Substring(1, 1))) & ReadPosition(1)
                                            _GroupWord &= "mốt "
                                        Else : If _Group.EndsWith("0") Then
                                                _GroupWord = ReadChar(CInt(_Group.Substring(0, 1))) & ReadPosition(2)
                                                _GroupWord = _GroupWord & ReadChar(CInt(_Group.Substring(1, 1))) & ReadPosition(1)
                                            Else : If _Group.EndsWith("5") Then
                                                    _GroupWord = ReadChar(CInt(_Group.Substring(0, 1))) & ReadPosition(2)
                                                    _GroupWord = _GroupWord & ReadChar(CInt(_Group.Substring(1, 1))) & ReadPosition(1)
                                                    _GroupWord &= "lăm "
                                                Else
                                                    _GroupWord = ReadChar(CInt(_Group.Substring(0, 1))) & ReadPosition(2)
                                                    _GroupWord = _GroupWord & ReadChar(CInt(_Group.Substring(1, 1))) & ReadPosition(1)
                                                    _GroupWord &= ReadChar(CInt(_Group.Substring(2, 1)))
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
            End Select
        End If

        If _GroupWord.Equals("") Then
            Return _GroupWord
        Else
            ' The unit comes from the group's position, so group 3 adds "triệu " after its digits.
            Return _GroupWord & ReadUnit(_iGroup)
        End If


    End Function
    ''' <summary>
    ''' Single-digit strings are also passed in and converted to Byte; any value outside 0 to 9
    ''' gives an empty string.
    ''' </summary>
    Private Function ReadChar(ByVal _NumChar As Byte) As String
        Select Case _NumChar
            Case 0
                Return "không "
            Case 1
                Return "một "
            Case 2
                Return "hai "
            Case 3
                Return "ba "
            Case 4
                Return "bốn "
            Case 5
                Return "năm "
            Case 6
                Return "sáu "
            Case 7
                Return "bảy "
            Case 8
                Return "tám "
            Case 9
                Return "chín "
        End Select
        Return ""
    End Function
    ''' <summary>
    ''' Group 1, the lowest, takes no unit; groups 5 to 7 put ngàn, triệu or tỉ before "tỉ".
    ''' </summary>
    Private Function ReadUnit(ByVal _iGroup) As String
        Select Case _iGroup
            Case 2
                Return "ngàn "
            Case 3
                Return "triệu "
            Case 4
                Return "tỉ "
            Case 5
                Return "ngàn tỉ "
            Case 6
                Return "triệu tỉ "
            Case 7
                Return "tỉ tỉ "
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Position 1 is the tens place and position 2 the hundreds place.
    ''' </summary>
    Private Function ReadPosition(ByVal _Position As Byte)
        Select Case _Position
            Case 1
                Return "mươi "
            Case 2
                Return "trăm "
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Codes not listed are returned as they stand, so OrglID itself becomes the currency word.
    ''' </summary>
    Private Function ReadOrgl() As String
        Select Case OrglID
            Case "USD"
                Return "đô la"
            Case "VND"
                Return "đồng"
            Case "EUR"
                Return "euro"
            Case Else
                Return OrglID
        End Select
    End Function
#End Region
End Class
