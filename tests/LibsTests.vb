Imports System.IO
Imports System.Reflection
Imports System.IO.Compression
Imports System.Windows.Forms
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' Jobs of 031_CyvotorLibs that need no SQL Server: amounts in words, password hashes, the local
''' connection store (SQL Server Compact stand-in) and the message box.
''' </summary>
Public Class LibsTests

    <Fact>
    Public Sub AmountInWords_ReadsGroupsCurrencyAndCents()
        ' The Vietnamese reader with currency VND reads 1,234,567.5 group by group (millions,
        ' thousands, units) and then the fraction .5 as fifty cents ("năm mươi xu"), so the
        ' fraction is read as two digits, 0.50. Trim is applied because the reading can carry
        ' spaces at its ends.
        Dim _Doc As New JS_DocSoVN With {.Number = 1234567.5D, .OrglID = "VND"}
        Assert.Equal("Một triệu hai trăm ba mươi bốn ngàn năm trăm sáu mươi bảy đồng và năm mươi xu", _Doc.ToWord().Trim())
        ' A negative amount opens with the minus word, and a whole amount closes with "chẵn"
        ' (even), shown here for the USD code.
        Dim _Minus As New JS_DocSoVN With {.Number = -15D, .OrglID = "USD"}
        Assert.StartsWith("Âm mười lăm", _Minus.ToWord())
        Assert.EndsWith("chẵn", _Minus.ToWord().Trim())
        ' The same object is read again after Number changes, so ToWord builds its words from the
        ' current Number on each call.
        _Minus.Number = 15D
        Assert.StartsWith("Mười lăm", _Minus.ToWord())
        ' JS_fMoneyByWord with "EG" gives the English reading: a negative amount opens with
        ' "Minus" and the currency code is written after the words.
        Assert.Equal("Minus one hundred USD", Funs.JS_fMoneyByWord(-100D, "EG", "USD").Trim())
        ' With no OrglID set, the reading still ends in "đồng", and the empty units group of
        ' 115,000 adds no words between "ngàn" and the currency.
        Assert.Equal("Một trăm mười lăm ngàn đồng chẵn", New JS_DocSoVN With {.Number = 115000D}.ToWord().Trim())
        ' The fraction is rounded before it is read: 1.995 comes out as exactly two whole đồng
        ' with no cents, so the reading ends with "chẵn" rather than a cents part.
        Assert.Equal("Hai đồng chẵn", New JS_DocSoVN With {.Number = 1.995D}.ToWord().Trim())
    End Sub

    ''' <summary>A stock cost run's alert, raised on its worker thread, is made by the main form's thread, whose loop runs it.</summary>
    <Fact>
    Public Sub Alert_RaisedOnAWorkerThread_IsMadeByTheMainFormsThread()
        ' The form must be shown so that its handle exists on the test's thread; AP_MainForm is
        ' the form the alert is tied to.
        Using _Main As New Form
            _Main.Show() : Common.AP_MainForm = _Main
            Try
                ' Task.Run puts the alert call on a thread-pool thread, away from the thread that
                ' owns the main form.
                Dim _Worker As Threading.Tasks.Task = Threading.Tasks.Task.Run(Sub() Subs.JS_sShowAlert("Lỗi", "Thông báo"))
                ' Pumping messages here lets any call the worker sends to this thread run;
                ' blocking on the task with Wait would stall such a call.
                Do Until _Worker.IsCompleted : Application.DoEvents() : Loop
                ' Single also checks that exactly one alert was opened.
                Dim _Alert As JS_frmAlert = Application.OpenForms.OfType(Of JS_frmAlert)().Single()
                ' InvokeRequired being False means the alert's handle belongs to the test's
                ' thread, the one that owns the main form.
                Assert.False(_Alert.InvokeRequired)
                _Alert.Close()
            Finally
                ' AP_MainForm is cleared in Finally so that later tests do not send alerts to a
                ' disposed form.
                Common.AP_MainForm = Nothing
            End Try
        End Using
    End Sub

    ''' <summary>An English amount past a thousand whose last group ends in a tens word and a units digit joins them with a hyphen.</summary>
    <Fact>
    Public Sub AmountInWords_InEnglish_HyphenatesTheTensAndUnitsOfTheLastGroup()
        ' 1021 is read as "one thousand twenty-one USD": the last group's tens word and units word
        ' are joined by a hyphen.
        Assert.Contains("twenty-one USD", Funs.JS_fMoneyByWord(1021D, "EG", "USD"))
    End Sub

    ''' <summary>A schedule whose first row is not its earliest task starts in the month of the earliest task.</summary>
    <Fact>
    Public Sub Schedule_StartsInTheMonthOfItsEarliestTask()
        Dim _dt As New DataTable
        _dt.Columns.Add("Date1", GetType(Date))
        ' The rows are out of order: 5 December is first and 20 October is second.
        _dt.Rows.Add(New Date(2026, 12, 5)) : _dt.Rows.Add(New Date(2026, 10, 20))
        Dim _Schedule As New ScheduleTask
        _Schedule.CreateProject(_dt)
        ' The start is 1 October, so CreateProject takes the earliest Date1 over all rows, not the
        ' first row's, and moves it to the first day of its month.
        Assert.Equal(New Date(2026, 10, 1), _Schedule.Project.Start)
    End Sub

    <Fact>
    Public Sub PasswordHash_VerifiesOnlyTheSameTextAndSalt()
        ' The salt is given to the constructor, so one JS_Encryp instance encodes and verifies
        ' with that salt.
        Dim _Code As New JS_Encryp("SALT1")
        Dim _Hash As String = _Code.Encode("secret")
        ' A lower-cased copy of the hash still verifies, so the stored hash is compared without
        ' regard to case.
        Assert.True(_Code.VerifyCode("secret", _Hash.ToLower()))
        ' The password itself is compared with its case: "Secret" fails against the hash of
        ' "secret".
        Assert.False(_Code.VerifyCode("Secret", _Hash))
        ' The same text under another salt fails, so the salt is part of what is hashed.
        Assert.False(New JS_Encryp("SALT2").VerifyCode("secret", _Hash))
    End Sub

    <Fact>
    Public Sub LocalStore_SavesAndPicksTheActiveProfile()
        ' A fresh directory for each run keeps a store file from an earlier run from being read.
        Dim _Dir As String = Path.Combine(Path.GetTempPath(), "cyvotor-ce-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(_Dir)
        ' The script is copied into the new data directory before any JS_CECN call, since the
        ' store is looked up there.
        File.Copy(Path.Combine(SqlServerFixture.BinDir, "Cyvotor.Info.sql"), Path.Combine(_Dir, "Cyvotor.Info.sql"))
        ' "DataDirectory" is the AppDomain key that fills |DataDirectory| in connection strings,
        ' so the store is opened in the temporary directory.
        AppDomain.CurrentDomain.SetData("DataDirectory", _Dir)
        Try
            Dim _First As New JS_CECN With {.RowID = "A", .SQLServer = "srv1", .SQLData = "db1", .SQLUser = "u", .SQLPass = "p"}
            Assert.True(_First.Save(2))
            Dim _Second As New JS_CECN With {.RowID = "B", .SQLServer = "srv2", .SQLData = "db2", .SQLUser = "u", .SQLPass = "p"}
            ' SetActive is called on B before B is saved, and B is still the active profile once
            ' it is saved.
            Assert.True(_Second.SetActive())
            Assert.True(_Second.Save(2))

            Dim _Read As New JS_CECN
            ' DataGet with no RowID set loads the active profile, B rather than A, which was saved
            ' first.
            Assert.True(_Read.DataGet())
            Assert.Equal("B", _Read.RowID)
            Assert.Equal("db2", _Read.SQLData)
            ' DataLoad lists every saved profile, active or not.
            Assert.Equal(2, _Read.DataLoad().Rows.Count)

            ' Once the active profile B is deleted, DataGet falls back to the remaining profile A.
            Assert.True(_Read.Del("B"))
            Assert.True(_Read.DataGet())
            Assert.Equal("A", _Read.RowID)
        Finally
            ' The data directory is put back to the bin directory, where the other tests expect
            ' it.
            AppDomain.CurrentDomain.SetData("DataDirectory", SqlServerFixture.BinDir)
        End Try
    End Sub

    <Fact>
    Public Sub MessageBox_OpensAndReturnsTheButtonPressed()
        ' JS_fMsgBox blocks in a modal loop, so a timer on this thread is what reaches the box;
        ' its ticks run inside that loop every 300 ms.
        Dim _Timer As New Timer With {.Interval = 300}
        AddHandler _Timer.Tick, Sub()
                                    Dim _Box As Form = Application.OpenForms.OfType(Of JS_frmMsgShow)().FirstOrDefault()
                                    ' Ticks that come before the box has opened do nothing.
                                    If _Box Is Nothing Then Exit Sub
                                    ' The timer is stopped before the click so that no later tick
                                    ' runs while the box closes.
                                    _Timer.Stop()
                                    ' OkOnly hides the Cancel button, though the box still holds
                                    ' it, since Find returns it.
                                    Assert.False(_Box.Controls.Find("btnCancel", True)(0).Visible)
                                    CType(_Box.Controls.Find("btnOK", True)(0), IButtonControl).PerformClick()
                                End Sub
        _Timer.Start()
        ' The OK click made by the timer is what JS_fMsgBox returns.
        Assert.Equal(DialogResult.OK, Funs.JS_fMsgBox("Thông báo", MsgBoxStyle.OkOnly, JS_MsgImage.Information, JS_MsgButton.OKOnly))
    End Sub
    <Fact>
    Public Sub Dialog_IsActivatedOnceWhenShown()
        Using _Dialog As New JS_Form
            Dim _Activated As Integer = 0
            AddHandler _Dialog.Activated, Sub() _Activated += 1
            ' Closing the dialog in Shown ends ShowDialog right after its first showing, so only
            ' the activation that came with showing is counted.
            AddHandler _Dialog.Shown, Sub() _Dialog.Close()
            _Dialog.ShowDialog()
            ' Exactly one Activated event: showing the dialog must not raise it a second time.
            Assert.Equal(1, _Activated)
        End Using
    End Sub
    <Fact>
    Public Sub ListSearch_FindsByTheColumnTypedUnder()
        ' The list is placed on a form so that it has a parent for the panel CreatePanel builds.
        Using _Form As New Form, _List As New JS_GridX
            _Form.Controls.Add(_List)
            _List.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "MRowID", .DataPropertyName = "MRowID", .Visible = False})
            _List.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "DocumentID", .DataPropertyName = "DocumentID"})
            _List.CreatePanel()
            ' SQLNoRow and SQLException are both set so that the check can show which of them ends
            ' up in the WHERE clause.
            _List.SQLNoRow = "(G.DocumentID='')" : _List.SQLException = "(G.TransID='PV')"
            _List.Find(New JS_SearchBarValue("DocumentID", "PV"))
            ' A typed search gives a clause on the column's bare name with LIKE '%value%' on a
            ' Unicode literal, ANDed with SQLException; SQLNoRow is left out once there is a
            ' search value.
            Assert.Equal(" WHERE (DocumentID LIKE N'%PV%') AND (G.TransID='PV')", _List.SQLWhere)
            ' Enter in the bar, the second row selected: the screen's find lists one row, which is picked.
            Dim _bds As New BindingSource With {.DataSource = Documents("PV2612-00001", "PV2612-00002")}
            Dim _Label As New Label
            _Form.Controls.Add(_Label)
            ' The label bound to the BindingSource shows the DocumentID of its current row, which
            ' tells which row was picked.
            _Label.DataBindings.Add("Text", _bds, "DocumentID", True)
            _List.DataSource = _bds
            _Form.Show()
            ' Position 1 selects the second document before the find runs.
            _bds.Position = 1
            ' The handler swaps in a one-row table, as a screen's find does when its search
            ' matches a single document.
            AddHandler _List.FindClick, Sub(sender As Object, e As EventArgs) _bds.DataSource = Documents("PV2612-00001")
            _List.OnFindClick(_List, EventArgs.Empty)
            ' Making the only row's cell current moves the BindingSource to that row, so the label
            ' shows PV2612-00001 and not a stale second row.
            _List.CurrentCell = _List("DocumentID", 0)
            Assert.Equal("PV2612-00001", _Label.Text)
        End Using
    End Sub

    ''' <summary>
    ''' A list narrower than its columns: its totals bar shows a scroll bar and keeps the height its panel gives it, which
    ''' under Mono it fought for ever when it set one of its own (a screen stayed on 'Đang thực hiện. . .').
    ''' </summary>
    <Fact>
    Public Sub SummaryBar_OfAListNarrowerThanItsColumns_KeepsItsPanelsHeight()
        ' A 300-wide form holds five 100-wide columns, 500 in all, so the totals bar needs a
        ' horizontal scroll bar.
        Using _Form As New Form With {.Width = 300, .Height = 300}, _List As New JS_GridX With {.Dock = DockStyle.Fill, .IsUseSummaryBar = True, .AutoGenerateColumns = False}
            _Form.Controls.Add(_List)
            For Each _Name As String In {"MRowID", "DocumentID", "MemoVN", "ObjectID", "ObjectName"}
                _List.Columns.Add(New DataGridViewTextBoxColumn With {.Name = _Name, .DataPropertyName = _Name, .Width = 100})
            Next
            _List.CreatePanel()
            _Form.Show()
            _List.DataSource = Documents("PV2612-00001")
            ' Widening the form forces another layout pass after the data has arrived.
            _Form.Width += 20
            ' About 400 ms of message pumping lets repeated layout passes run; a bar that kept
            ' resizing itself would end with a height that differs from its panel's.
            For i As Integer = 1 To 20
                Application.DoEvents() : Threading.Thread.Sleep(20)
            Next
            Assert.True(_List.GridBottom.HorizontalBarVisible)
            ' The bar's height must equal its parent's client height, the height the panel gives
            ' it.
            Assert.Equal(_List.GridBottom.Parent.ClientSize.Height, _List.GridBottom.Height)
        End Using
    End Sub

    ''' <summary>
    ''' A list wider than its panel, holding hidden columns as every layout does (its keys), scrolled to the end of its totals
    ''' bar's scroll bar shows its last column, which under Mono stayed out of reach by the hidden columns' widths.
    ''' </summary>
    <Fact>
    Public Sub SummaryBar_ScrolledToItsEnd_ShowsTheLastColumn()
        ' Columns 0, 3, 6, 9, 12, 15 and 18 are hidden (i Mod 3 = 0), leaving 13 visible columns,
        ' 1300 wide, in a 600-wide form; column 19 is visible.
        Using _Form As New Form With {.Width = 600, .Height = 300}, _List As New JS_GridX With {.Dock = DockStyle.Fill, .IsUseSummaryBar = True, .AutoGenerateColumns = False}
            _Form.Controls.Add(_List)
            For i As Integer = 0 To 19
                _List.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "C" & i, .Width = 100, .Visible = i Mod 3 <> 0})
            Next
            _List.CreatePanel()
            _Form.Show()
            _List.DataSource = Documents("PV2612-00001")
            For i As Integer = 1 To 10
                Application.DoEvents()
            Next
            Dim _Bar As HScrollBar = _List.GridBottom.Controls.OfType(Of HScrollBar)().First()
            ' Maximum − LargeChange + 1 is the highest Value a user can reach by scrolling a
            ' ScrollBar.
            _Bar.Value = _Bar.Maximum - _Bar.LargeChange + 1
            ' Setting Value alone does not raise Scroll, so the protected OnScroll is called to
            ' raise it with a ThumbPosition event, as a finished drag would.
            GetType(ScrollBar).GetMethod("OnScroll", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(
                _Bar, {New ScrollEventArgs(ScrollEventType.ThumbPosition, _Bar.Value)})
            Application.DoEvents()
            ' A column that is not displayed has an empty display rectangle, whose Right is 0, so
            ' a Right between 1 and the client width means column 19 is on screen.
            Assert.InRange(_List.GetColumnDisplayRectangle(19, False).Right, 1, _List.ClientSize.Width)
        End Using
    End Sub

    ''' <summary>
    ''' Builds a table of string columns MRowID and DocumentID, each row holding the same id in
    ''' both.
    ''' </summary>
    Private Shared Function Documents(ParamArray _IDs() As String) As DataTable
        Dim _Table As New DataTable
        _Table.Columns.Add("MRowID") : _Table.Columns.Add("DocumentID")
        For Each _ID As String In _IDs
            _Table.Rows.Add(_ID, _ID)
        Next
        Return _Table
    End Function

    ''' <summary>A number typed in a grid's number cell and in a number box, each after the program has set their text.</summary>
    <Fact>
    Public Sub TypedNumber_ReachesTheCellAndTheBox()
        Using _Form As New Form, _Grid As New DataGridView With {.AutoGenerateColumns = False}, _Box As New JS_NumericUpDown
            _Form.Controls.AddRange({_Grid, _Box})
            _Grid.Columns.Add(New JS_GridColNumber With {.Name = "InvQty", .DataPropertyName = "InvQty"})
            Dim _dt As New DataTable
            ' The column's default of 10 fills the row that NewRow adds, so the cell starts at 10,
            ' as a value the program set.
            _dt.Columns.Add("InvQty", GetType(Decimal)).DefaultValue = 10D
            _dt.Rows.Add(_dt.NewRow())
            _Grid.DataSource = _dt
            _Box.Value = 10
            _Form.Show()
            _Grid.CurrentCell = _Grid(0, 0)
            ' BeginEdit(True) opens the editor with its text selected, as a cell the user starts
            ' typing in.
            _Grid.BeginEdit(True)
            ' The number cell's editor holds a TextBox; writing its Text stands for typing into
            ' it.
            _Grid.EditingControl.Controls.OfType(Of TextBox)().First().Text = "3"
            ' EndEdit must carry the typed 3 into the table and not keep the 10 the program set.
            _Grid.EndEdit()
            Assert.Equal(3D, _dt.Rows(0)("InvQty"))
            ' A number the grid hands its editor is the one it shows.
            _Grid.BeginEdit(True)
            ' Setting EditingControlFormattedValue is how the grid hands a value to its editor; 5
            ' must be what is committed.
            CType(_Grid.EditingControl, IDataGridViewEditingControl).EditingControlFormattedValue = "5"
            _Grid.EndEdit()
            Assert.Equal(5D, _dt.Rows(0)("InvQty"))
            ' With no decimal places, the text "7" is an exact value for the box.
            _Box.DecimalPlaces = 0
            _Box.Controls.OfType(Of TextBox)().First().Text = "7"
            ' Text written into the inner TextBox must reach Value even though the program had set
            ' Value to 10 beforehand.
            Assert.Equal(7D, _Box.Value)
        End Using
    End Sub

    ''' <summary>A picker's list opens whole under its box, with its scroll bar, and so again when opened a second time.</summary>
    <Fact>
    Public Sub Picker_ListOpensWholeUnderTheBox()
        ' The picker is built as at run time only when design mode is off; Finally turns it back
        ' on for the other tests.
        Common.JS_IsDesignMode = False
        Try
            ' The value member is ItemID and the filter row is hidden, so the list holds only the
            ' grid of items.
            Using _Form As New Form, _Box As New JS_ComboEx With {.SQLValueMember = "ItemID", .FillterVisible = False}
                _Form.Controls.Add(_Box)
                Dim _dt As New DataTable
                _dt.Columns.Add("ItemID") : _dt.Columns.Add("ItemName")
                For i As Integer = 1 To 12
                    ' Twelve items give the list more rows than it shows, so its vertical scroll
                    ' bar is needed.
                    _dt.Rows.Add("VT" & i.ToString("00"), "Vật tư " & i)
                Next
                _Box.DataLoad(_dt)
                _Form.Show()
                ' The drop-down is held in a private field and is read through reflection.
                Dim _Drop As ToolStripDropDown = GetType(JS_ComboEx).GetField("_dropDownlist", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(_Box)
                Dim _List As Control = _Drop.Items.OfType(Of ToolStripControlHost)().First().Control
                ' Of the list's grids, the one docked to Fill holds the items.
                Dim _Grid As DataGridView = _List.Controls.OfType(Of DataGridView)().First(Function(g) g.Dock = DockStyle.Fill)
                ' The first pass opens and closes the list and the second opens it again, so the
                ' checks after the loop see a list opened a second time.
                For i As Integer = 1 To 2
                    _Box.Dropdown(True)
                    Application.DoEvents()
                    If i = 1 Then _Box.Dropdown(False)
                Next
                Assert.Equal(Point.Empty, _List.Location)
                Assert.Equal(_List.Size, _Drop.Size)
                ' The grid ending short of the list's width leaves room for its scroll bar inside
                ' the list.
                Assert.True(_Grid.Right < _List.Width)
                Assert.True(_Grid.Controls.OfType(Of VScrollBar)().First().Visible)
            End Using
        Finally
            Common.JS_IsDesignMode = True
        End Try
    End Sub

    <Fact>
    Public Sub GridExport_WritesAWorkbookThroughExcel()
        Dim _Grid As New JS_Grid With {.Name = "dgvExport"}
        _Grid.Columns.Add("ItemID", "Mã hàng")
        _Grid.Columns.Add("ItemName", "Tên hàng")
        _Grid.Rows.Add("A01", "Bút bi")
        ' The export writes Book1.xlsx in the temporary folder; an earlier copy is deleted so only
        ' this export's file is read.
        Dim _File As String = Path.Combine(Path.GetTempPath(), "Book1.xlsx")
        If File.Exists(_File) Then File.Delete(_File)
        Dim _Export As New JS_Export2Excel(_Grid)
        _Export.Export()
        ' An .xlsx file is a zip archive, and its text cells, column headers included, go into
        ' xl/sharedStrings.xml.
        Using _Zip As ZipArchive = ZipFile.OpenRead(_File)
            Using _Reader As New StreamReader(_Zip.GetEntry("xl/sharedStrings.xml").Open())
                Dim _Text As String = _Reader.ReadToEnd()
                Assert.Contains("Tên hàng", _Text)
                Assert.Contains("Bút bi", _Text)
            End Using
        End Using
    End Sub

    ''' <summary>A search over a date or a number column where some row holds no value finds the row that holds it.</summary>
    <Fact>
    Public Sub TableSearch_PassesRowsWithoutAValue()
        Dim _dt As New DataTable
        _dt.Columns.Add("DocumentDate", GetType(Date)) : _dt.Columns.Add("InvQty", GetType(Decimal))
        _dt.Rows.Add(DBNull.Value, DBNull.Value)
        _dt.Rows.Add(New Date(2026, 12, 5), 5D)
        ' The first row holds DBNull in both columns; the search passes it and returns index 1,
        ' the second row.
        Assert.Equal(1, Data.JS_fFindInTable(_dt, "DocumentDate", New Date(2026, 12, 5)))
        ' An Integer 5 finds a Decimal 5, so values are compared across numeric types.
        Assert.Equal(1, Data.JS_fFindInTable(_dt, "InvQty", 5))
    End Sub

    ''' <summary>Deleting the current row through the list's menu hands the deleted-row handlers that row.</summary>
    <Fact>
    Public Sub GridMenuDelete_HandsTheDeletedRowToItsHandlers()
        Using _Form As New Form, _Grid As New JS_Grid With {.AllowUserToAddRows = False}
            _Form.Controls.Add(_Grid)
            _Grid.DataSource = Documents("A", "B", "C")
            _Form.Show()
            ' Row 1, document B, is made current before the delete.
            _Grid.CurrentCell = _Grid(1, 1)
            Dim _Current As DataGridViewRow = _Grid.CurrentRow, _Deleted As DataGridViewRow = Nothing
            AddHandler _Grid.UserDeletedRow, Sub(sender As Object, e As DataGridViewRowEventArgs) _Deleted = e.Row
            ' mnu_Click picks the delete by the menu item's Tag, so a new item tagged "mnuDel1"
            ' stands for the list's delete entry.
            GetType(JS_Grid).GetMethod("mnu_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(_Grid, {New ToolStripMenuItem With {.Tag = "mnuDel1"}, EventArgs.Empty})
            ' Same checks that the handler got the very row that was current, not a copy of it.
            Assert.Same(_Current, _Deleted)
            ' Only B leaves the bound table, and A and C stay in their order.
            Assert.Equal("A C", String.Join(" ", CType(_Grid.DataSource, DataTable).AsEnumerable().Select(Function(r) r("DocumentID"))))
        End Using
    End Sub

    ''' <summary>The grid bar's remove asks the grid's deleting-row handlers first, as the orders' locked lines need: a row they refuse stays.</summary>
    <Fact>
    Public Sub GridBarRemove_KeepsARowTheGridRefuses()
        Using _Form As New Form, _Grid As New JS_Grid With {.AllowUserToAddRows = False}, _Bar As New JS_GridBar
            _Form.Controls.AddRange({_Grid, _Bar})
            Dim _dt As DataTable = Documents("A", "B", "C")
            ' The bar and the grid share one table, so a row the bar removes leaves the grid's
            ' data too.
            _Grid.DataSource = _dt : _Bar.Data = _dt : _Bar.DataGrid = _Grid
            _Form.Show()
            ' The handler refuses any row whose DocumentID is B.
            AddHandler _Grid.UserDeletingRow, Sub(sender As Object, e As DataGridViewRowCancelEventArgs) e.Cancel = e.Row.Cells("DocumentID").Value.Equals("B")
            ' Row 2 (C) is removed before row 1 (B), so removing C first leaves index 1 still
            ' pointing at B.
            For Each _Row As Integer In {2, 1}
                _Grid.CurrentCell = _Grid(0, _Row)
                GetType(JS_GridBar).GetMethod("btnRemove_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(_Bar, {_Bar, EventArgs.Empty})
            Next
            ' C is gone and B stays: the bar asked the grid's deleting-row handlers and kept to
            ' their refusal.
            Assert.Equal("A B", String.Join(" ", _dt.AsEnumerable().Select(Function(r) r("DocumentID"))))
        End Using
    End Sub
End Class
