''' <summary>
''' Values the processing screens pass to JS_Entry.Update (AP_spEntryUpdate @iMenu, @iValue), the
''' approval level of iApp and the item kind of iFGood.
''' </summary>
Friend Enum EnumEntryID As Byte
    IsApp = 1
    IsClose = 2
    IsLock = 3
End Enum

Friend Enum EnumEntryStatus As Byte
    NotClose = 0
    NotLock = 0
    IsClose = 1
    IsLock = 1
    NotApp = 1
    IsApp = 2
End Enum

''' <summary>
''' Constants rather than an enum: the iApp combo finds its row by the value's text ("1", "2").
''' </summary>
Friend NotInheritable Class EnumiAppType
    Public Const NotApp As Byte = 1
    Public Const IsApp As Byte = 2
End Class

Friend Enum EnumProdOMGoods As Byte
    Cover = 3
End Enum
