''' <summary>
''' iData of the item list a quotation prints (AP_ItemList): 1 for the document's item lines.
''' </summary>
Public Enum HT_itemfrom As Byte
    CTHH = 1
End Enum

''' <summary>
''' iData of the quotation's automatic number (JS_Automatic): 1, the numbering symbol.
''' </summary>
Public Enum HT_typeID As Byte
    KY_HIEU = 1
End Enum
