' Keeps, for each form, a list of required controls in the database, keyed by the form's control
' Name. DataLoad or DataGet fills the shared _Data table from a stored procedure. DataSave writes
' the rows back through AP_spControlRequire_Save, and FormSave registers each JS_Combo and
' JS_TextBox through the same procedure, told apart by @IsControlSave. Check reloads the list,
' walks the form's control tree and passes each listed control to JS_fErrorPro. FormID must be
' set, by property or constructor, before any other call.
Imports System.Data.SqlClient
Public Class JS_ControlRequire
    ''' <summary>
    ''' Write-only. Every method casts it to Control to read the form's Name, so that cast must
    ''' succeed at run time.
    ''' </summary>
    Private _FormID As JS_Form
    Public WriteOnly Property FormID() As JS_Form
        Set(ByVal Value As JS_Form)
            _FormID = Value
        End Set
    End Property
    Private _Data As DataTable
    Public Property Data() As DataTable
        Get
            Return _Data
        End Get
        Set(ByVal Value As DataTable)
            _Data = Value
        End Set
    End Property
    ''' <summary>
    ''' DataLoad and DataGet differ only in the procedure they call. Both pass the form's Name and
    ''' replace _Data with the returned table.
    ''' </summary>
    Public Function DataLoad() As DataTable
        If _Data Is Nothing Then
            _Data = New DataTable
        End If
        _Data = JS_fReturnDataTable("AP_spControlRequire_Load", New String() {"@FormName"}, New Object() {CType(_FormID, Control).Name}, True)
        Return Data
    End Function
    Public Function DataGet() As DataTable
        If _Data Is Nothing Then
            _Data = New DataTable
        End If
        _Data = JS_fReturnDataTable("AP_spControlRequire_Get", New String() {"@FormName"}, New Object() {CType(_FormID, Control).Name}, True)
        Return Data
    End Function
    ''' <summary>
    ''' Requires _Data to be filled first. Returns True only when the adapter update finishes
    ''' without an exception; errors are shown to the user and give False.
    ''' </summary>
    Public Function DataSave() As Boolean
        Dim _Result As Boolean = False
        Dim cmdInsert As New SqlCommand
        Dim cmdDelete As New SqlCommand
        Dim CNN As New SqlConnection(AP_Code.CNN())
        Dim Adap As New SqlDataAdapter

        Dim BeginRow As Integer = 0
        ' Unchanged rows are marked Added so that GetChanges below picks them up, which resends
        ' the whole list rather than just the edits. Deleted rows are skipped and never sent.
        For i As Integer = BeginRow To _Data.Rows.Count - 1
            If _Data.Rows(i).RowState = DataRowState.Deleted Then
            Else
                If _Data.Rows(i).RowState = DataRowState.Unchanged Then
                    _Data.Rows(i).SetAdded()
                End If
                _Data.Rows(i).EndEdit()
            End If
        Next
        Try
            With Adap
                If CNN.State <> ConnectionState.Open Then CNN.Open()

                ' ControlName, IsSystem and IsRequire are bound per row through source-column
                ' mappings. @FormName and @IsControlSave = 0 are the same for every row, and
                ' UpdateCommand reuses this command.
                Adap.InsertCommand = cmdInsert
                With .InsertCommand
                    .Connection = CNN
                    .CommandTimeout = 0
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Clear()
                    .CommandText = "AP_spControlRequire_Save"
                    .Parameters.AddWithValue("@FormName", CType(_FormID, Control).Name)
                    .Parameters.Add("@ControlName", SqlDbType.VarChar, 100, "ControlName")
                    .Parameters.Add("@IsSystem", SqlDbType.Bit, 2, "IsSystem")
                    .Parameters.Add("@IsRequire", SqlDbType.Bit, 2, "IsRequire")
                    .Parameters.AddWithValue("@IsControlSave", 0)
                End With

                Adap.UpdateCommand = Adap.InsertCommand

                ' GetChanges returns Nothing when no row is Added or Modified, so Update is
                ' skipped. Update acts on this copy, so the rows in _Data keep their Added state
                ' afterwards.
                Dim dtInsert As DataTable = _Data.GetChanges(DataRowState.Added Or DataRowState.Modified)
                If Not dtInsert Is Nothing Then Adap.Update(dtInsert)

                _Result = True
            End With
        Catch Ex As Exception
            JS_sErrShow(Ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Dispose()
        End Try
        Return _Result
    End Function
    Public Function ControlSave(ByVal _ControlName As String) As Boolean
        Dim _Result As Boolean = False
        Dim cmd As New SqlCommand
        Dim CNN As New SqlConnection(AP_Code.CNN())
        Try
            With cmd
                If CNN.State <> ConnectionState.Open Then CNN.Open()
                .Connection = CNN
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "AP_spControlRequire_Save"
                .Parameters.AddWithValue("@FormName", CType(_FormID, Control).Name)
                .Parameters.AddWithValue("@ControlName", _ControlName)
                .Parameters.AddWithValue("@IsSystem", 0)
                .Parameters.AddWithValue("@IsRequire", 0)
                .Parameters.AddWithValue("@IsControlSave", 1)
                .ExecuteNonQuery()
                _Result = True
            End With
        Catch Ex As Exception
            JS_sErrShow(Ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Dispose()
        End Try
        Return _Result
    End Function
    Public Function DataDel() As Boolean
        Dim _Result As Boolean = False
        Dim cmd As New SqlCommand
        Dim CNN As New SqlConnection(AP_Code.CNN())
        Try
            With cmd
                If CNN.State <> ConnectionState.Open Then CNN.Open()
                .Connection = CNN
                .CommandTimeout = 0
                .CommandType = CommandType.StoredProcedure
                .Parameters.Clear()
                .CommandText = "AP_spControlRequire_Del"
                .Parameters.AddWithValue("@FormName", CType(_FormID, Control).Name)
                .ExecuteNonQuery()
                _Result = True
            End With
        Catch Ex As Exception
            JS_sErrShow(Ex.Message, "Thông báo lỗi ...")
        Finally
            CNN.Dispose()
        End Try
        Return _Result
    End Function
    ''' <summary>
    ''' Walks the control tree depth first. Each JS_Combo or JS_TextBox is saved by Name and not
    ''' searched further, and any other control is recursed into as a container. A form holding 10
    ''' such controls opens 10 connections.
    ''' </summary>
    Public Sub FormSave()
        For Each _Ctrl As Control In CType(_FormID, Control).Controls
            If TypeOf _Ctrl Is JS_Combo _
                OrElse TypeOf _Ctrl Is JS_TextBox Then
                ControlSave(_Ctrl.Name)
            Else
                LoopControl(_Ctrl)
            End If

        Next
    End Sub
    Private Sub LoopControl(ByVal _Ctrl As Control)
        For Each _CtrlChild As Control In _Ctrl.Controls
            If TypeOf _CtrlChild Is JS_Combo _
                OrElse TypeOf _CtrlChild Is JS_TextBox Then
                ControlSave(_CtrlChild.Name)
            Else
                LoopControl(_CtrlChild)
            End If

        Next
    End Sub

    ''' <summary>
    ''' Returns False at once when the form has no listed controls. Otherwise every control is
    ''' visited, and the result is True if any JS_fErrorPro call returned True. For example, a
    ''' listed JS_TextBox named txtName inside a panel is reached by LoopCheck, matched by
    ''' Check("txtName") and passed to JS_fErrorPro.
    ''' </summary>
    Public Function Check() As Boolean
        DataGet()
        If _Data.Rows.Count <= 0 Then
            Return False
        End If
        Dim _Ret As Boolean = False
        For Each _Ctrl As Control In CType(_FormID, Control).Controls
            If TypeOf _Ctrl Is JS_Combo _
                OrElse TypeOf _Ctrl Is JS_TextBox Then
                If Check(_Ctrl.Name) Then
                    If JS_fErrorPro(_Ctrl, 2, "") Then _Ret = True
                End If
            Else
                If LoopCheck(_Ctrl) Then _Ret = True
            End If

        Next
        Return _Ret
    End Function
    Private Function LoopCheck(ByVal _Ctrl As Control) As Boolean
        Dim _Ret As Boolean = False
        For Each _CtrlChild As Control In _Ctrl.Controls
            If TypeOf _CtrlChild Is JS_Combo _
                OrElse TypeOf _CtrlChild Is JS_TextBox Then
                If Check(_CtrlChild.Name) Then
                    If JS_fErrorPro(_CtrlChild, 2, "") Then _Ret = True
                End If
            Else
                If LoopCheck(_CtrlChild) Then _Ret = True
            End If

        Next
        Return _Ret
    End Function
    ''' <summary>
    ''' Returns True when at least one row in _Data has a ControlName equal to the given name. The
    ''' parameter has no declared type, so the comparison is late-bound.
    ''' </summary>
    Private Function Check(ByVal _ControlName) As Boolean
        Dim _Result As Boolean = False
        Dim dV As New DataView
        Dim qr = From row In _Data _
                 Where row.Field(Of String)("ControlName") = _ControlName _
                 Select row
        dV = qr.AsDataView
        If dV.Count > 0 Then
            _Result = True
        End If

        Return _Result
    End Function
    Public Sub New()
    End Sub
    Public Sub New(ByVal _Form As JS_Form)
        _FormID = _Form
    End Sub
End Class
