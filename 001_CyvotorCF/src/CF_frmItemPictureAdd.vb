' A dialog form for adding a picture to an item: the user picks an image file, previews it,
' chooses a colour, and saves the picture bytes through a stored procedure. On load the colour
' list is filled, Add is enabled and Save is disabled. Each Add replaces the previewed image and
' enables Save only while an image is shown. Save sends the image with ItemID and the colour text,
' and returns OK to the caller only when the call succeeds.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Funs
Imports Cyvotor.Libs.Subs
Imports Cyvotor.Libs.Common.AP_Code
Imports Cyvotor.Libs.ComboCF

Public Class CF_frmItemPictureAdd
    Public Property ItemID As String
    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        JS_sCFColorList(cmbColorID, "", True)
        Status = 1
        JS_ActionBar1.AddEnable = True : JS_ActionBar1.SaveEnable = False
    End Sub

    Private Sub Me_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        ' The previewed image holds a GDI resource, so it is released when the form goes away.
        If picImage.Image IsNot Nothing Then picImage.Image.Dispose()
    End Sub

#Region "Grid Button"

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        Dim DialogOpen As New OpenFileDialog()
        With DialogOpen
            .Title = "Chọn file Image"
            .Filter = "Image file: *.jpg, *.png, *.bmp, *.gif |*.jpg; *.png; *.bmp; *.gif"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The file is read into memory, so it is not held open while this image is held.
                Dim OldImage As Image = picImage.Image
                picImage.Image = Image.FromStream(JS_sFile2Stream(.FileName))
                ' The old image is disposed only after the new one is assigned, so the box never
                ' shows a disposed image.
                If OldImage IsNot Nothing Then OldImage.Dispose()
            End If
        End With
        ' Cancelling the dialog keeps the current image, so Save stays enabled if one was already
        ' loaded.
        If picImage.Image Is Nothing Then
            JS_ActionBar1.SaveEnable = False
        Else
            JS_ActionBar1.SaveEnable = True
        End If
    End Sub

    Private Sub JS_ActionBar1_SaveClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.SaveClick
        If Save() Then
            ' Setting DialogResult closes a modal form with OK; after a failed save the form stays
            ' open.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
#End Region

#Region "   Private Function  "
    Private Function Save() As Boolean
        ' The result becomes True only after ExecuteNonQuery returns, so any exception inside the
        ' Try yields False.
        save = False
        Dim ImageByte() As Byte = Nothing
        ' This conversion runs before the Try, so an exception here is not caught by the handler
        ' below.
        ImageByte = JS_sFile2Byte(picImage.Image)
        Dim Cmd As New SqlClient.SqlCommand
        Dim Conn As New SqlClient.SqlConnection(AP_Code.CNN())
        Try
            Conn.Open()
            With Cmd
                .Connection = Conn
                ' A timeout of 0 lets the command run with no time limit.
                .CommandTimeout = 0
                .Parameters.Clear()
                .CommandType = CommandType.StoredProcedure
                .CommandText = "CF_spItemPicture_Save"

                .Parameters.AddWithValue("@RowID", RowID)
                .Parameters.AddWithValue("@ItemID", ItemID)
                ' The colour is sent as the combo box's displayed text.
                .Parameters.AddWithValue("@ColorID", cmbColorID.Text)
                .Parameters.AddWithValue("@Picture", ImageByte)
                .ExecuteNonQuery()
            End With
            Save = True
        Catch ex As Exception
            JS_sErrShow(ex.Message, "Thông báo lỗi ...")
        Finally
            ' The connection and command are closed and disposed whether the save succeeded or
            ' failed.
            Conn.Close() : Conn.Dispose() : Cmd.Dispose()
        End Try
    End Function
#End Region
End Class
