Imports System.Windows.Forms
Imports Cyvotor.CF
Imports Cyvotor.Libs
Imports Xunit

''' <summary>
''' The Libs calls every entry screen makes around its own save, against the SQL Server stand-in: the required
''' fields set with F12, the duplicate document number, and a document's state (approved, locked) and the rights
''' that follow from it.
''' </summary>
Public Class SavePathTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(ByVal _Fixture As SqlServerFixture)
        AppDomain.CurrentDomain.SetData("DataDirectory", _Fixture.StoreDir)
        Assert.Equal(0, CInt(Data.JS_sConnectString("")))
        Common.JS_UserID = "ADMIN" : Common.JS_IsAdmin = True
    End Sub

    <Fact>
    Public Sub RequiredField_IsRefusedOnlyOnceMarkedAndWhileEmpty()
        Using _Form As New CF_frmStoreList
            Dim _Rule As New JS_ControlRequire(_Form)
            _Rule.FormSave()
            Assert.False(_Rule.Check())
            ' As the F12 dialog does: the form's controls in a grid, one marked required, saved.
            Dim _Rows As DataTable = _Rule.DataLoad()
            Assert.Contains("txtStoreName", _Rows.AsEnumerable().Select(Function(r) r.Field(Of String)("ControlName")))
            _Rows.AsEnumerable().Single(Function(r) r.Field(Of String)("ControlName") = "txtStoreName")("IsRequire") = True
            Assert.True(_Rule.DataSave())
            ' Registering the controls again keeps the mark.
            _Rule.FormSave()
            Assert.True(_Rule.Check())
            _Form.Controls.Find("txtStoreName", True)(0).Text = "Kho 1"
            Assert.False(_Rule.Check())

            Assert.True(_Rule.DataDel())
            Assert.Equal(0, _Rule.DataLoad().Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Document_NumberTakenByAnotherIsADuplicateAndItsStateGivesTheRights()
        Assert.True(Data.JS_fExecuteNonQuery("INSERT INTO CB_tblPRRequest (MRowID, DocumentID, DocumentDate, TransID, CreatorID) " &
            "VALUES ('DUP1', 'DR-9', '2026-12-01', 'DR', 'ADMIN'); INSERT INTO CB_tblPRRequest (MRowID, DocumentID, DocumentDate, TransID, " &
            "CreatorID) VALUES ('DUP2', 'DR-9', '2026-12-01', 'DP', 'ADMIN')"))
        ' The list of duplicates is a modal dialog: it is closed as soon as it shows.
        Dim _Shown As New List(Of Integer)
        Dim _Timer As New Timer With {.Interval = 200}
        AddHandler _Timer.Tick, Sub()
                                    Dim _List As Form = Application.OpenForms("JS_frmErrorList")
                                    If _List Is Nothing Then Exit Sub
                                    _Shown.Add(CType(_List.Controls.Find("dgvList", True)(0), DataGridView).RowCount)
                                    _List.Close()
                                End Sub
        _Timer.Start()
        Try
            ' Another receipt request with the number is a duplicate; the payment request with it is of another kind.
            Assert.True(New JS_Document_Dup("NEW", "DR", "DR-9").IsDup())
            Assert.Equal({1}, _Shown)
            Assert.False(New JS_Document_Dup("DUP1", "DR", "DR-9").IsDup())
        Finally
            _Timer.Stop()
        End Try

        Dim _Entry As New JS_Entry("DR") With {.MenuAllow = New JS_MenuAllow("DR")}
        _Entry.MenuAllow.Allow()
        _Entry.EntryLoad("DUP1")
        Assert.True(_Entry.CanEdit AndAlso _Entry.CanAP AndAlso _Entry.CanLK AndAlso Not _Entry.CanUL)
        Assert.True(_Entry.Update(3, 1))
        Assert.True(_Entry.Update(1, 2))
        _Entry.EntryLoad("DUP1")
        Assert.True(_Entry.IsLocked AndAlso _Entry.iApp = 2)
        Assert.False(_Entry.CanEdit OrElse _Entry.CanDel OrElse _Entry.CanAP)
        Assert.True(_Entry.CanUL AndAlso _Entry.CanRL)
        Assert.Equal(1, Data.JS_fReturnDataTable("SELECT MRowID FROM CB_tblPRRequest WHERE (IsLocked = 1)", False).Rows.Count)
    End Sub
End Class
