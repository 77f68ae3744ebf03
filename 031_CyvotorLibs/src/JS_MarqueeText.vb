' Shows a scrolling marquee made from unlocked proverbs, which are loaded once at construction.
' SayText picks a random row and records its RowID, text and creator. Tick adds one character per
' call to MarqueeText and moves on to a new random proverb when the current one is used up.
' MaxChar starts at 0 and limits the visible length, so the caller sets it before calling Tick.
Imports System

Public Class JS_MarqueeText
#Region "Private Variable"
    Private _dt As New DataTable()
    Private _RowID As String
    Private _CreatorID As String
    Private _Text As String
    Private _MarqueeText As String = ""
    Private _MaxChar As Integer
    Private _ItemCount As Integer
    ''' <summary>
    ''' Position in Text of the next character Tick appends, where 0 means a new proverb is fetched
    ''' first.
    ''' </summary>
    Private _StartIndex As Integer = 0
#End Region

#Region "Properties"
    Public Property RowID() As String
        Get
            Return _RowID
        End Get
        Set(ByVal Value As [String])
            _RowID = Value
        End Set
    End Property

    Public Property CreatorID() As String
        Get
            Return _CreatorID
        End Get
        Set(ByVal Value As [String])
            _CreatorID = Value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return _Text
        End Get
        Set(ByVal Value As [String])
            _Text = Value
        End Set
    End Property

    Public Property MarqueeText() As String
        Get
            Return _MarqueeText
        End Get
        Set(ByVal Value As [String])
            _MarqueeText = Value
        End Set
    End Property

    Public Property MaxChar() As Integer
        Get
            Return _MaxChar
        End Get
        Set(ByVal Value As Integer)
            _MaxChar = Value
        End Set
    End Property

    Public Property ItemCount() As Integer
        Get
            Return _ItemCount
        End Get
        Set(ByVal Value As Integer)
            _ItemCount = Value
        End Set
    End Property
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Can be called again to reload the table, and ItemCount then reflects the new row count.
    ''' </summary>
    Public Sub DataLoad()
        Dim sSQL As String
        sSQL = "SELECT * FROM UT_tblProverb WHERE (IsLocked=0)"
        _dt = JS_fReturnDataTable(sSQL, False)
        ItemCount = _dt.Rows.Count
    End Sub
#End Region

#Region "Public Methods"
    Public Sub New()
        DataLoad()
    End Sub

    Public Function SayText() As String
        Dim iIndex As Integer
        Dim oRandom As Random

        If _dt Is Nothing Then
            Return ""
        End If

        If _dt.Rows.Count <= 0 Then
            Return ""
        End If

        oRandom = New Random
        ' The upper bound is exclusive, so iIndex falls in 0 through Rows.Count minus 1.
        iIndex = oRandom.Next(0, _dt.Rows.Count)
        RowID = _dt.Rows(iIndex)("RowID")
        Text = _dt.Rows(iIndex)("MarqueeText")
        CreatorID = _dt.Rows(iIndex)("CreatorID")
        Return Text
    End Function

    Public Sub Tick()
        ' A trailing space separates proverbs. If SayText returns "", Text becomes " " with length
        ' 1, so the loop still exits and blanks scroll.
        Do
            If _StartIndex = 0 Then Text = SayText() & " "
            If _StartIndex < Text.Length Then Exit Do
            _StartIndex = 0
        Loop
        ' The trim runs before the append, so the length settles at MaxChar+1: with MaxChar 5,
        ' "abcdef" becomes "bcdef" and then gains one more character.
        If MarqueeText.Length > MaxChar Then MarqueeText = MarqueeText.Substring(MarqueeText.Length - MaxChar, MaxChar)
        MarqueeText &= Text.Substring(_StartIndex, 1)
        _StartIndex += 1
    End Sub
#End Region
End Class
