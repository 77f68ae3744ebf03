' Writes VAT invoice detail rows into one of two Excel templates and saves the result under the
' Personal folder. IsOutput picks the BR320 or MV320 template, the R or V group codes and the
' column set. Export must call GroupLoad and DetailLoad first, because the column array and both
' tables come from them. For each group, its sorted rows fill consecutive sheet rows from row 18,
' inserting rows as needed, followed by a three-row gap. No separate numbering column is written;
' iRank is written as the first data column.
Imports Cyvotor.Libs
Imports System.Data
Imports System.IO
Public Class VatListExporter320

#Region "##### Variable #####"
    Private _iStep As Integer = 3
    ''' <summary>
    ''' Not read by Export in this class; data starts at _iFirsCol.
    ''' </summary>
    Private _iSTTCol As Integer = 1
    ''' <summary>
    ''' Data starts in column 2, so iRank goes to column 2 and InvCode to column 3.
    ''' </summary>
    Private _iFirsCol As Integer = 2
    ''' <summary>
    ''' First sheet row written for the first group.
    ''' </summary>
    Private _iFirsRow As Integer = 18
    Private _dtGroup As DataTable = New DataTable
    Private _dtDetail As DataTable = New DataTable
    ''' <summary>
    ''' Column names in the order they are written across the row; GroupLoad fills this array before
    ''' Export uses it.
    ''' </summary>
    Private _HTKKCol() As String
#End Region

#Region "##### Properties #####"
    Private _FileName As String
    ''' <summary>
    ''' Detail query set by the caller; it must expose GroupID, iRank, InvDate, InvNo and every name
    ''' in _HTKKCol.
    ''' </summary>
    Private _SQL As String
    Private _IsOutput As Boolean

    Public Property SQL() As String
        Get
            Return _SQL
        End Get
        Set(ByVal value As String)
            _SQL = value
        End Set
    End Property
    Public Property IsOutput() As Boolean
        Get
            Return _IsOutput
        End Get
        Set(ByVal value As Boolean)
            _IsOutput = value
        End Set
    End Property
#End Region

#Region "##### Methods #####"
    Private Sub GroupLoad()
        Dim sSQL As String
        ' The output set has ten columns and group codes starting with R. The input set inserts
        ' VATPer for eleven columns and uses codes starting with V.
        If IsOutput Then
            _HTKKCol = New String() {"iRank", "InvCode", "InvSeri", "InvNo", "InvDate", "InvName", "TaxCode", "InvRemarks", "BaseAmtBefVAT", "BaseAmtVAT"}
            _FileName = Application.StartupPath + "\Report\BR320.xls"
            sSQL = "SELECT CodeID AS GroupID, CodeName AS GroupName FROM dbo.AP_ftSystemList('VATGroupID') WHERE (CodeID LIKE 'R%') ORDER BY CodeID"
        Else
            _HTKKCol = New String() {"iRank", "InvCode", "InvSeri", "InvNo", "InvDate", "InvName", "TaxCode", "InvRemarks", "BaseAmtBefVAT", "VATPer", "BaseAmtVAT"}
            _FileName = Application.StartupPath + "\Report\MV320.xls"
            sSQL = "SELECT CodeID AS GroupID, CodeName AS GroupName FROM dbo.AP_ftSystemList('VATGroupID') WHERE (CodeID LIKE 'V%') ORDER BY CodeID"
        End If
        _dtGroup = Data.JS_fReturnDataTable(sSQL, False)
    End Sub
    Private Sub DetailLoad()
        _dtDetail = Data.JS_fReturnDataTable(SQL, False)
    End Sub
    Private Function ExcelFile() As Object
        Dim xlWB As Object = IELib.JS_fOpenExcel(_FileName)
        Return xlWB
    End Function
    Public Sub Export()
        GroupLoad()
        DetailLoad()
        ' Nothing is opened when the detail query returns no rows; the user only sees a message.
        If (_dtDetail.Rows.Count <= 0) Then
            Funs.JS_fMsgBox("Không có gì để Export cả.", MsgBoxStyle.OkOnly, JS_Enum.JS_MsgImage.Information, JS_Enum.JS_MsgButton.OK)
            Exit Sub
        End If
        Dim rn As Integer = _iFirsRow
        Try
            Dim xlWB, xlWS
            xlWB = ExcelFile()
            xlWS = xlWB
            xlWS.Visible = True
            xlWS.Sheets(1).Select()
            For Each GroupRow As DataRow In _dtGroup.Rows
                ' GroupID values are compared as exact strings, so case or padding differences
                ' keep a detail row out of the group.
                Dim sGroupID As String = GroupRow("GroupID")
                ' Sort order within a group: iRank, then InvDate, then InvNo; the typed Field
                ' calls require non-null values for these columns.
                Dim rowData As IEnumerable(Of DataRow) = _
                                                From row In _dtDetail _
                                                Let GroupID = row.Field(Of String)("GroupID") _
                                                Where GroupID.Equals(sGroupID) _
                                                Order By row.Field(Of Integer)("iRank"), row.Field(Of DateTime)("InvDate"), row.Field(Of String)("InvNo") _
                                                Select row
                ' An empty group leaves no rows but still consumes the _iStep gap.
                If (rowData.Count > 0) Then
                    Dim tblDetail As DataTable = New DataTable
                    tblDetail = rowData.CopyToDataTable()
                    For rowID As Integer = 0 To tblDetail.Rows.Count - 1
                        For j As Integer = 0 To _HTKKCol.Length - 1
                            ' Example: with 10 output columns, j runs 0 to 9 and fills columns 2
                            ' to 11 of row rn.
                            xlWS.Cells(rn, j + _iFirsCol) = tblDetail.Rows(rowID)(_HTKKCol(j))
                        Next
                        ' After the last record rn stays on that record's row. For 2 records
                        ' starting at 18, rn ends at 19 and the next group starts at 22.
                        If (rowID = tblDetail.Rows.Count - 1) Then
                            Exit For
                        Else
                            ' A whole row inserted under the current record moves the rest of the
                            ' template down by one.
                            xlWS.Rows(rn + 1 & ":" & rn + 1).Select()
                            xlWS.Selection.Insert(Shift:=-4121)
                            rn += 1
                        End If
                    Next
                End If
                rn += _iStep
            Next
            xlWS = Nothing
            ' The output name reuses the template's file name, so BR320.xls or MV320.xls is
            ' written into the Personal folder.
            Dim TaiKhoan As FileInfo = New FileInfo(_FileName)
            Dim fileXLS As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            fileXLS += "\" + TaiKhoan.Name
            TaiKhoan = Nothing
            TaiKhoan = New FileInfo(fileXLS)
            ' An earlier export with the same name is removed before SaveAs.
            If Funs.JS_fFileExists(fileXLS) Then
                TaiKhoan.Delete()
            End If
            xlWB.ActiveWorkbook.SaveAs(Filename:=fileXLS)
            xlWB = Nothing
            TaiKhoan = Nothing
        Catch ex As Exception
            ' Errors from opening, filling or saving all surface as a message with the exception
            ' text.
            Subs.JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        End Try
    End Sub
#End Region

End Class
