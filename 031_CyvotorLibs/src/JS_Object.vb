''' <summary>
''' Loads a table of object rows for the current user once, keeps it in _Data, and hands out
''' filtered copies of it. The default property chooses a role filter from _Option (1 customer, 2
''' vendor, 3 employee), or returns a copy of every row for any other value. Each role filter then
''' narrows by _iAllow: 1 needs IsRead, 2 needs IsWrite, and any other value needs only the role
''' flag. All three filters drop locked rows. Results are copies, so callers can edit them without
''' touching the cache. Calling DataLoad again replaces the cache.
''' </summary>
Public Class JS_Object
    ''' <summary>
    ''' Cached result of DataLoad, read by every property. It stays Nothing until the first access
    ''' triggers a load.
    ''' </summary>
    Private _Data As DataTable
    ''' <summary>
    ''' Default property, so an instance can be indexed directly. For example, obj(2, 1) routes to
    ''' Customer(2) and yields the unlocked rows where IsCustomer and IsWrite are both True.
    ''' </summary>
    Default Public ReadOnly Property DataGet(ByVal _iAllow As Byte, ByVal _Option As Byte) As DataTable
        Get
            If _Data Is Nothing Then DataLoad()
            Select Case _Option
                Case 1
                    Return Customer(_iAllow)
                Case 2
                    Return Vendor(_iAllow)
                Case 3
                    Return Employee(_iAllow)
                Case Else
                    ' Copy duplicates both the schema and the rows, so changes to the returned
                    ' table never reach _Data.
                    Return _Data.Copy
            End Select
        End Get
    End Property
    Private ReadOnly Property Customer(ByVal _iAllow As Byte) As DataTable
        Get
            If _Data Is Nothing Then DataLoad()
            Select Case _iAllow
                Case 1 'Permit READ
                    ' Field(Of Boolean) needs each flag column to hold a real Boolean in every
                    ' row. A DBNull value makes it throw InvalidCastException.
                    Dim _Query = (From row In _Data Let IsCustomer = row.Field(Of Boolean)("IsCustomer") Let IsRead = row.Field(Of Boolean)("IsRead") Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                             Where IsCustomer AndAlso IsRead AndAlso IsLocked = False Select row)
                    ' CopyToDataTable throws on an empty sequence, so the count check comes first.
                    ' Clone returns the same columns with no rows, which means callers always get
                    ' a usable schema.
                    If _Query.Count > 0 Then
                        Return _Query.CopyToDataTable
                    Else
                        Return _Data.Clone()
                    End If
                Case 2 'Permit Write
                    Dim _Query = (From row In _Data Let IsCustomer = row.Field(Of Boolean)("IsCustomer") Let IsWrite = row.Field(Of Boolean)("IsWrite") Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                             Where IsCustomer AndAlso IsWrite AndAlso IsLocked = False Select row)
                    If _Query.Count > 0 Then
                        Return _Query.CopyToDataTable
                    Else
                        Return _Data.Clone()
                    End If
                ' Any _iAllow other than 1 or 2, such as 0 or 3, checks only the role flag and the
                ' lock flag.
                Case Else
                    Dim _Query = (From row In _Data Let IsCustomer = row.Field(Of Boolean)("IsCustomer") Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                                  Where IsCustomer AndAlso IsLocked = False Select row)
                    If _Query.Count > 0 Then
                        Return _Query.CopyToDataTable
                    Else
                        Return _Data.Clone()
                    End If
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Same read, write and default scheme as Customer, keyed on the IsVendor column instead.
    ''' </summary>
    Private ReadOnly Property Vendor(ByVal _iAllow As Byte) As DataTable
        Get
            If _Data Is Nothing Then DataLoad()
            Select Case _iAllow
                Case 1 'Permit READ
                    Dim _Query = (From row In _Data Let IsVendor = row.Field(Of Boolean)("IsVendor") Let IsRead = row.Field(Of Boolean)("IsRead") Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                             Where IsVendor AndAlso IsRead AndAlso IsLocked = False Select row)
                    If _Query.Count > 0 Then
                        Return _Query.CopyToDataTable
                    Else
                        Return _Data.Clone()
                    End If
                Case 2 'Permit Write
                    Dim _Query = (From row In _Data Let IsVendor = row.Field(Of Boolean)("IsVendor") Let IsWrite = row.Field(Of Boolean)("IsWrite") Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                             Where IsVendor AndAlso IsWrite AndAlso IsLocked = False Select row)
                    If _Query.Count > 0 Then
                        Return _Query.CopyToDataTable
                    Else
                        Return _Data.Clone()
                    End If
                Case Else
                    Dim _Query = (From row In _Data Let IsVendor = row.Field(Of Boolean)("IsVendor") Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                                  Where IsVendor AndAlso IsLocked = False Select row)
                    If _Query.Count > 0 Then
                        Return _Query.CopyToDataTable
                    Else
                        Return _Data.Clone()
                    End If
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Same scheme again, keyed on IsEmployee. Here 1 requires IsRead and 2 requires IsWrite, as in
    ''' the other filters.
    ''' </summary>
    Private ReadOnly Property Employee(ByVal _iAllow As Byte) As DataTable
        Get
            If _Data Is Nothing Then DataLoad()
            Select Case _iAllow
                Case 1
                    Dim _Query = (From row In _Data Let IsEmployee = row.Field(Of Boolean)("IsEmployee") Let IsRead = row.Field(Of Boolean)("IsRead") Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                             Where IsEmployee AndAlso IsRead AndAlso IsLocked = False Select row)
                    If _Query.Count > 0 Then
                        Return _Query.CopyToDataTable
                    Else
                        Return _Data.Clone()
                    End If
                Case 2
                    Dim _Query = (From row In _Data Let IsEmployee = row.Field(Of Boolean)("IsEmployee") Let IsWrite = row.Field(Of Boolean)("IsWrite") Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                             Where IsEmployee AndAlso IsWrite AndAlso IsLocked = False Select row)
                    If _Query.Count > 0 Then
                        Return _Query.CopyToDataTable
                    Else
                        Return _Data.Clone()
                    End If
                Case Else
                    Dim _Query = (From row In _Data Let IsEmployee = row.Field(Of Boolean)("IsEmployee") Let IsLocked = row.Field(Of Boolean)("IsLocked") _
                                  Where IsEmployee AndAlso IsLocked = False Select row)
                    If _Query.Count > 0 Then
                        Return _Query.CopyToDataTable
                    Else
                        Return _Data.Clone()
                    End If
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Public so a caller can refresh the cache. Later property calls see the new table because
    ''' none of them holds on to old rows.
    ''' </summary>
    Public Sub DataLoad()
        If _Data Is Nothing Then _Data = New DataTable
        ' Parameter names are matched to _Value by index, so both arrays must keep the same length
        ' and order.
        Dim _Key() As String = {"@UserID", "@Where"}
        Dim _Value() As Object = {Common.JS_UserID, ""}
        ' The returned table replaces whatever _Data held before, including the empty table
        ' created above.
        _Data = Data.JS_fReturnDataTable("CF_spObjectList_Get", _Key, _Value, True)
    End Sub
End Class
