' A selection dialog shows the rows of DataList in a grid where only a "Selected" check box can be
' edited, and returns OK once the ticks are written back into the table. On load it displays
' whatever table the caller assigned. The Add button replaces the table with the result of a
' stored procedure and rebuilds the grid. The caller reads DataList after a DialogResult of OK to
' see which rows were ticked.
Imports System.Data.SqlClient
Imports Cyvotor.Libs

Public Class JS_frmListSelect


    Public Property CFID As String
    Public Property SQLFillter As String = ""
    Public Property DataList As DataTable

#Region "Form Event"

    Private Sub Me_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        JS_sDictionary(Me.dgvList)
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.JS_ActionBar1.Status = 1
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.CloseEnable = True
        ' No query runs here, so DataList must already be assigned before the form loads, or
        ' GridCreate fails on its column count.
        DataLoad(False)

    End Sub
#End Region

#Region "Get Data out DB"
    Private Sub DataLoad(ByVal _IsReload As Boolean)
        If _IsReload Then
            ' Replaces the table the caller passed in, so the caller must read DataList again
            ' rather than keep its own reference.
            Me._DataList = JS_fReturnDataTable("AP_spSessionList_Load", _
                        New String() { _
                                       "@CFID" _
                                        , "@UserID" _
                                        , "@SQLFillter" _
                        } _
                    , New Object() _
                     { _
                        Me.CFID _
                        , JS_UserID _
                        , Me.SQLFillter _
                     } _
                    , True _
                )
        End If

        Me.GridCreate()
    End Sub
#End Region

#Region "Grid"

    Private Sub GridCreate()
        With Me.dgvList
            .Columns.Clear()
            .AutoColumnsName = True
            .AutoGenerateColumns = False
            .ReadOnly = False
        End With

        ' A table with no columns leaves the grid empty and unbound.
        If Me._DataList.Columns.Count <= 0 Then
            Exit Sub
        End If

        Dim ColCheck As DataGridViewCheckBoxColumn
        ColCheck = New DataGridViewCheckBoxColumn()
        With ColCheck
            .Name = "Selected"
            .DataPropertyName = "Selected"
            .Width = 50
        End With
        Me.dgvList.Columns.Add(ColCheck)

        Dim Col As DataGridViewTextBoxColumn

        For i As Int32 = 0 To Me._DataList.Columns.Count - 1

            If Me._DataList.Columns.Item(i).ColumnName = "Selected" Then
              Continue For
            End If

            Col = New DataGridViewTextBoxColumn()
            Col.Name = Me._DataList.Columns.Item(i).ColumnName
            Col.DataPropertyName = Me._DataList.Columns.Item(i).ColumnName
            Col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

            Me.dgvList.Columns.Add(Col)

            ' The check box column counts toward this limit, so at most two data columns are
            ' shown. For columns ID, Name, Date, only ID and Name appear.
            If Me.dgvList.Columns.Count >= 3 Then
                Exit For
            End If
        Next i

        ' Clearing the data source first makes the grid rebind even when the same table is
        ' assigned again.
        Me.dgvList.DataSource = Nothing
        Me.dgvList.DataSource = Me._DataList

        ColumnReadOnly()

    End Sub
#End Region

#Region "Actions"

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        DataLoad(True)
    End Sub

    Private Sub JS_ActionBar1_CloseClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.CloseClick
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
        ' Pushes a check box that is still being edited into its bound row before the rows are
        ' read.
        dgvList.CommitEdit(DataGridViewDataErrorContexts.Commit)

        For r As Integer = 0 To _DataList.Rows.Count - 1
            _DataList.Rows(r).EndEdit()
        Next

        ' Marks every row as unchanged, so the caller sees the ticks as current values and not
        ' through RowState.
        _DataList.AcceptChanges()

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

#End Region

#Region "Functions"
    Private Sub ColumnReadOnly()
        For i As Integer = 0 To dgvList.ColumnCount - 1
            Select Case dgvList.Columns(i).Name
                Case "Selected" : dgvList.CreateCheck("Selected")
                ' Every column except "Selected" is locked, so the ticks are the only thing the
                ' user can change.
                Case Else : dgvList.Columns(i).ReadOnly = True
            End Select
        Next
    End Sub
#End Region

End Class
