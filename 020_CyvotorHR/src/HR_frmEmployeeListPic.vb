' Sizes the form to the screen's working area, loads employees that have a picture row into a
' table behind one binding source, and binds the picture box's Image to it so moving through
' records with the action bar changes the photo.
Imports Cyvotor.Libs

Public Class HR_frmEmployeeListPic

    Private WithEvents bds As New Windows.Forms.BindingSource

    Private Sub HR_frmEmployeeListPic_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Lấy lại kích thước màn hình
        Me.Top = 0
        Me.Left = 0
        Me.Width = My.Computer.Screen.WorkingArea.Width
        Me.Height = My.Computer.Screen.WorkingArea.Height
        '-----------------------------------------------------------------------------------
        'Load Dữ liệu
        DataLoad()
        'Databind
        Me.PictureBox1.DataBindings.Add(New Windows.Forms.Binding("Image", bds, "Picture", True))
    End Sub

    Private Sub DataLoad()
        Dim dt As New DataTable
        Dim s As String
        ' The inner join drops employees without a picture; QuitID is compared as text, so only
        ' values sorting at or below 'Q02' are kept.
        s = "SELECT E.EmpRowID, E.EmployeeID, E.EmployeeName, P.Picture " & _
            "FROM HR_tblEmployeeList E INNER JOIN HR_tblEmployeePic P ON P.EmpRowID = E.EmpRowID " & _
            "WHERE (E.QuitID<='Q02')"
        dt = Cyvotor.Libs.Data.JS_fReturnDataTable(s, False)
        bds.DataSource = dt
        JS_ActionBar1.BindingBar = bds
    End Sub
End Class
