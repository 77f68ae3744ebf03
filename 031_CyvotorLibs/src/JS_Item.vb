''' <summary>
''' Loads one item list through a stored procedure, filtered by application mode, and caches it in
''' _Data. Callers use the default indexed property to get filtered tables. Each private property
''' loads the cache on first use and keeps only unlocked rows that match its flag or category
''' columns. It returns a new table, or an empty clone when nothing matches, so callers never edit
''' the cache. Calling DataLoad again replaces the cache with fresh rows.
''' </summary>
Public Class JS_Item

    'public function
    Private _Data As DataTable
    Public Sub DataLoad()
        If _Data Is Nothing Then _Data = New DataTable
        ' The where clause passed to the procedure depends on AP_Application: 1 keeps rows with
        ' IsHRM=1, and any other value keeps rows with IsERP=1.
        _Data = Cyvotor.Libs.Data.JS_fReturnDataTable("CF_spItemList_Get", {"@Where"}, {IIf(AP_Application = 1, "WHERE (IsHRM=1)", "WHERE (IsERP=1)")}, True)

    End Sub

    ''' <summary>
    ''' Option 8, 0 and anything above 11 fall through to Case Else, which returns a copy of every
    ''' cached row, locked ones included; DataGet(8) is the same as DataGet(0).
    ''' </summary>
    Default Public ReadOnly Property DataGet(ByVal _Option As Byte) As DataTable
        Get
            ' Loading here lets the indexer work without an explicit DataLoad call; each private
            ' property repeats the check so it stays correct on its own.
            If _Data Is Nothing Then DataLoad()
            Select Case _Option
                Case 1 : Return Buy
                Case 2 : Return Sell
                Case 3 : Return FGood
                Case 4 : Return Item
                Case 5 : Return Material
                Case 6 : Return Good
                Case 7 : Return Part
                Case 9 : Return Scrap
                Case 10 : Return SellService
                Case 11 : Return SellItem
                Case Else
                    Return _Data.Copy
            End Select
        End Get
    End Property

    'private function
    Private ReadOnly Property Buy() As DataTable
        Get
            If _Data Is Nothing Then DataLoad()
            ' Field(Of Boolean) throws on DBNull, so IsBuy and IsLocked must hold values in every
            ' row.
            Dim im = From row As DataRow In _Data _
                     Let IsBuy = row.Field(Of Boolean)("IsBuy") _
                     Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                     Where IsBuy AndAlso Not IsLocked _
                     Select row
            ' CopyToDataTable throws on an empty sequence, hence the Count check; Clone gives an
            ' empty table with the same columns. Count and CopyToDataTable each run the query
            ' once.
            If im.Count > 0 Then Return im.CopyToDataTable Else Return _Data.Clone
        End Get
    End Property

    Private ReadOnly Property Sell() As DataTable
        Get
            If _Data Is Nothing Then DataLoad()

            Dim im = From row As DataRow In _Data _
                     Let IsSell = row.Field(Of Boolean)("IsSell") _
                     Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                     Where IsSell AndAlso Not IsLocked _
                     Select row
            If im.Count > 0 Then Return im.CopyToDataTable Else Return _Data.Clone
        End Get
    End Property

    Private ReadOnly Property FGood() As DataTable
        Get
            If _Data Is Nothing Then DataLoad()

            Dim im = From row As DataRow In _Data _
                     Let IsFGood = row.Field(Of Boolean)("IsFGood") _
                     Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                     Where IsFGood AndAlso Not IsLocked _
                     Select row
            If im.Count > 0 Then Return im.CopyToDataTable Else Return _Data.Clone
        End Get
    End Property

    Private ReadOnly Property Good() As DataTable
        Get
            If _Data Is Nothing Then DataLoad()

            ' Good and Scrap split unlocked finished-good rows by iFGood: 0 to 2 go to Good and 3
            ' goes to Scrap. A row with iFGood 4 lands in neither. iFGood must be a Byte column,
            ' or Field(Of Byte) throws.
            Dim im = From row As DataRow In _Data _
                     Let IsFGood = row.Field(Of Boolean)("IsFGood") _
                     Let iFGood = row.Field(Of Byte)("iFGood") _
                     Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                     Where IsFGood AndAlso Not IsLocked AndAlso iFGood < 3 _
                     Select row
            If im.Count > 0 Then Return im.CopyToDataTable Else Return _Data.Clone
        End Get
    End Property

    Private ReadOnly Property Scrap() As DataTable
        Get
            If _Data Is Nothing Then DataLoad()

            Dim im = From row As DataRow In _Data _
                     Let IsFGood = row.Field(Of Boolean)("IsFGood") _
                     Let iFGood = row.Field(Of Byte)("iFGood") _
                     Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                     Where IsFGood AndAlso Not IsLocked AndAlso iFGood = 3 _
                     Select row
            If im.Count > 0 Then Return im.CopyToDataTable Else Return _Data.Clone
        End Get
    End Property

    Private ReadOnly Property Item() As DataTable
        Get
            If _Data Is Nothing Then DataLoad()

            ' Any iItem above zero counts as an item, so Part (iItem = 2) and Material are subsets
            ' of this result.
            Dim im = From row As DataRow In _Data _
                     Let iItem = row.Field(Of Byte)("iItem") _
                     Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                     Where Not IsLocked AndAlso iItem > 0 _
                     Select row
            If im.Count > 0 Then Return im.CopyToDataTable Else Return _Data.Clone
        End Get
    End Property

    Private ReadOnly Property Part() As DataTable
        Get
            If _Data Is Nothing Then DataLoad()

            Dim im = From row As DataRow In _Data _
                     Let iItem = row.Field(Of Byte)("iItem") _
                     Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                     Where Not IsLocked AndAlso iItem = 2 _
                     Select row
            If im.Count > 0 Then Return im.CopyToDataTable Else Return _Data.Clone
        End Get
    End Property

    Private ReadOnly Property Material() As DataTable
        Get
            If _Data Is Nothing Then DataLoad()

            ' Material is Item minus rows whose iFGood is 1. For example, iItem 1 with iFGood 0 or
            ' 2 is kept, and iItem 1 with iFGood 1 is dropped.
            Dim im = From row As DataRow In _Data _
                     Let iItem = row.Field(Of Byte)("iItem") _
                     Let iFGood = row.Field(Of Byte)("iFGood") _
                     Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                     Where Not IsLocked AndAlso iItem > 0 AndAlso iFGood <> 1 _
                     Select row
            If im.Count > 0 Then Return im.CopyToDataTable Else Return _Data.Clone
        End Get
    End Property

#Region "--Hr"
    Private ReadOnly Property SellService() As DataTable
        Get
            If _Data Is Nothing Then DataLoad()
            ' SellService and SellItem split unlocked sellable rows on iItem: 0 means a service,
            ' above zero means an item. Every unlocked IsSell row therefore appears in exactly one
            ' of the two.
            Dim im = From row As DataRow In _Data _
                     Let IsSell = row.Field(Of Boolean)("IsSell") _
                     Let iItem = row.Field(Of Byte)("iItem") _
                     Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                     Where iItem = 0 AndAlso IsSell AndAlso Not IsLocked _
                     Select row
            If im.Count > 0 Then Return im.CopyToDataTable Else Return _Data.Clone
        End Get
    End Property

    Private ReadOnly Property SellItem() As DataTable
        Get
            If _Data Is Nothing Then DataLoad()
            ' Same filter as Sell, narrowed to rows with iItem above zero.
            Dim im = From row As DataRow In _Data _
                     Let IsSell = row.Field(Of Boolean)("IsSell") _
                     Let iItem = row.Field(Of Byte)("iItem") _
                     Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                     Where iItem > 0 AndAlso IsSell AndAlso Not IsLocked _
                     Select row
            If im.Count > 0 Then Return im.CopyToDataTable Else Return _Data.Clone
        End Get
    End Property

#End Region

End Class
