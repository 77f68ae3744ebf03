' A lookup dialog that lists the rows of one database table in a read-only grid with a search bar
' and returns the value of one column from the row the user picks. The caller sets the SQL
' properties before the form loads, because the Load handler reads them to set up the grid. The
' grid's find action runs the query the grid builds and binds the rows it returns. Enter or a
' double-click stores the chosen value in SelectedText and sets DialogResult to Yes, which closes
' a dialog opened with ShowDialog.
Imports System.Collections.ObjectModel
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.Rendering
Imports DevComponents.DotNetBar
Imports Cyvotor.Dock

Public Class JS_frmComboFind
    Inherits JS_Form

    ''' <summary>
    ''' Backing fields for the SQL properties below. All start as empty strings, so a caller who
    ''' sets none of them gets an empty table name and an empty value-member column.
    ''' </summary>
    Private _SQLSearchID As String = "", _SQLValueMember As String = ""
    Private _SQLTableName As String = "", _SQLOrder As String = "", _SQLNoRow As String = ""
    Private _SQLException As String = "", _SQLResult As String = "", _SQLWhere As String = ""
    Private _Value As Collection(Of JS_SearchBarValue)
    Private _SelectedText As String = ""
    Private _IsNoRow As Boolean = True

    ''' <summary>
    ''' Sets up the grid from the current property values, so it must run after the caller has
    ''' assigned them. The table name is wrapped in brackets and any "]" inside it is doubled, so a
    ''' name such as Ord]ers becomes [Ord]]ers] in the SELECT.
    ''' </summary>
    Private Sub Grid()
        Dim gc1 As New JS_GridCol(Me.SQLSearchID, Me.dgvResult)
        With Me.dgvResult
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .IsUseSearchBar = True
            .IsUseSummaryBar = False
            .ReadOnly = True
            .CreatePanel()
            .SQLException = Me.SQLException
            .SQLOrder = Me.SQLOrder
            .SQLSelect = "SELECT * FROM [" & Replace(SQLTableName, "]", "]]") & "]"
        End With
    End Sub
    ''' <summary>
    ''' The form disposes itself on closing, so a closed instance cannot be shown again.
    ''' SelectedText is a plain field and can still be read after the close.
    ''' </summary>
    Private Sub Me_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Grid runs first, and then EnterMode is set so that pressing Enter raises EnterPress and does
    ''' not move to the next row.
    ''' </summary>
    Private Sub AP_frmSearchBar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Grid()
        Me.dgvResult.EnterMode = JS_Grid.EnterModeValue.Selected
    End Sub
    ''' <summary>
    ''' Runs the grid's own SQLResult, not this form's SQLResult property. The data source is set to
    ''' Nothing first so that the grid drops its old binding before the new table is bound.
    ''' </summary>
    Private Sub dgvResult_FindClick(sender As Object, e As EventArgs) Handles dgvResult.FindClick
        Dim dt As New DataTable
        dt = JS_fReturnDataTable(dgvResult.SQLResult, False)
        dgvResult.DataSource = Nothing
        dgvResult.DataSource = dt
    End Sub

    ''' <summary>
    ''' A double-click takes the same selection path as pressing Enter.
    ''' </summary>
    Private Sub dgvResult_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvResult.CellDoubleClick
        dgvResult_EnterPress()
    End Sub
    ''' <summary>
    ''' Reads the SQLValueMember column of the current row. The check skips the case where no cell
    ''' is current or the header row is current, and in that case the dialog stays open.
    ''' </summary>
    Private Sub dgvResult_EnterPress() Handles dgvResult.EnterPress
        If Me.dgvResult.CurrentCell IsNot Nothing AndAlso Me.dgvResult.CurrentCell.RowIndex >= 0 Then
            Dim s As String = Me.dgvResult.Item(Me.SQLValueMember, Me.dgvResult.CurrentRow.Index).Value.ToString
            _SelectedText = s
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub
    <ComponentModel.Browsable(False)> _
    Public Property SQLSearchID() As String
        Get
            Return _SQLSearchID
        End Get
        Set(ByVal value As String)
            _SQLSearchID = value
        End Set
    End Property
    <ComponentModel.Browsable(False)> _
    Public Property SQLValueMember() As String
        Get
            Return _SQLValueMember
        End Get
        Set(ByVal value As String)
            _SQLValueMember = value
        End Set
    End Property
    <ComponentModel.Browsable(False)> _
    Public Property SQLTableName() As String
        Get
            Return _SQLTableName
        End Get
        Set(ByVal value As String)
            _SQLTableName = value
        End Set
    End Property
    <ComponentModel.Browsable(False)> _
    Public Property SQLOrder() As String
        Get
            Return _SQLOrder
        End Get
        Set(ByVal value As String)
            _SQLOrder = value
        End Set
    End Property
    <ComponentModel.Browsable(False)> _
    Public Property SQLNoRow() As String
        Get
            Return _SQLNoRow
        End Get
        Set(ByVal value As String)
            _SQLNoRow = value
        End Set
    End Property
    <ComponentModel.Browsable(False)> _
    Public Property SQLException() As String
        Get
            Return _SQLException
        End Get
        Set(ByVal value As String)
            _SQLException = value
        End Set
    End Property
    <ComponentModel.Browsable(False)> _
    Public Property SQLResult() As String
        Get
            Return _SQLResult
        End Get
        Set(ByVal value As String)
            _SQLResult = value
        End Set
    End Property
    <ComponentModel.Browsable(False)> _
    Public Property SQLWhere() As String
        Get
            Return _SQLWhere
        End Get
        Set(ByVal value As String)
            _SQLWhere = value
        End Set
    End Property
    <ComponentModel.Browsable(False)> _
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Value() As Collection(Of JS_SearchBarValue)
        Get
            Return _Value
        End Get
        Set(ByVal value As Collection(Of JS_SearchBarValue))
            _Value = value
        End Set
    End Property
    ''' <summary>
    ''' Stays empty until a row has been chosen.
    ''' </summary>
    Public ReadOnly Property SelectedText As String
        Get
            Return _SelectedText
        End Get
    End Property
    ''' <summary>
    ''' Defaults to True.
    ''' </summary>
    Public Property IsNoRow() As Boolean
        Get
            Return _IsNoRow
        End Get
        Set(ByVal value As Boolean)
            _IsNoRow = value
        End Set
    End Property

End Class
