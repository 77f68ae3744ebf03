' Sets up the form's four grids: the main list, two summary grids keyed by the suffixes "F" and
' "M", and an editable detail grid. Each grid is wrapped in a JS_GridCol built from MenuID plus a
' suffix, given its flags, and then CreatePanel is called. Only the main list builds SQL filter
' clauses.
#Region "Using"
Imports System.ComponentModel
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports Cyvotor.CZ
Imports Cyvotor.Dock
Imports Cyvotor.Libs
Imports System.Data.SqlClient
#End Region

Partial Public Class OM_frmProcessingCompared
    Inherits Libs.JS_Form

#Region "Init Grid"
    Private Sub Grid()
        With New JS_GridCol(MenuID, dgvList)
            With dgvList
                .AutoGenerateColumns = False
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .IsUsedID = True
                .IsUseAdvMenu = True
                .IsUseSearchBar = True
                .IsUseSummaryBar = False
                .ReadOnly = True
                .CreatePanel()

                ' OpenListID picks the SQLNoRow clause: "01" filters on today's date, "02" on the
                ' current PeriodID, and anything else uses an empty DocumentID.
                Select Case _AP.OpenListID
                    Case "01"
                        .SQLNoRow = "(C.DocumentDate=" & Funs.JS_fCDate(Today) & ")"
                    Case "02"
                        ' Single quotes are doubled so the value stays inside the SQL literal; for
                        ' example, Q1'A becomes Q1''A.
                        .SQLNoRow = "(C.PeriodID='" & Replace(_AP.PeriodID, "'", "''") & "')"
                    Case Else
                        .SQLNoRow = "(C.DocumentID='')"
                End Select

                .SQLException = "(C.TransID='" & Replace(TransID, "'", "''") & "')"
                ' When iPri is above 1, the clause is joined with AND, so rows must match both the
                ' transaction and the current user as creator. Otherwise only TransID filters.
                If iPri > 1 Then .SQLException &= " AND (C.CreatorID='" & Replace(JS_UserID, "'", "''") & "')"
            End With
        End With
    End Sub

    Private Sub GridF()
        With New JS_GridCol(MenuID & "F", dgvF)
            With dgvF
                .AutoGenerateColumns = False
                .IsUseSearchBar = False
                .IsUseSummaryBar = True
                .ReadOnly = True
                .IsViewUM = True
                .EnterMode = JS_Grid.EnterModeValue.MoveNext
                .CreatePanel()
            End With
        End With
    End Sub

    Private Sub GridM()
        With New JS_GridCol(MenuID & "M", dgvM)
            With dgvM
                .AutoGenerateColumns = False
                .IsUseSearchBar = False
                .IsUseSummaryBar = True
                .IsViewUM = True
                .ReadOnly = True
                .EnterMode = JS_Grid.EnterModeValue.MoveNext
                .CreatePanel()
            End With
        End With
    End Sub

    Private Sub GridD()
        With New JS_GridCol(MenuID & "D", dgvDetail)
            With dgvDetail
                .AutoGenerateColumns = False
                .IsUseSearchBar = False
                .IsUseSummaryBar = True
                ' This is the only one of the four grids left editable.
                .ReadOnly = False
                .EnterMode = JS_Grid.EnterModeValue.MoveNext
                .CreatePanel()
            End With

            ' The VATID column must be a JS_GridColComboEx, or the CType cast throws. Its list is
            ' limited by the filter ((IsAftVAT=0) AND (IsOutput=0)).
            ComboCF.JS_sCFVATList(CType(dgvDetail.Columns("VATID"), JS_GridColComboEx), "((IsAftVAT=0) AND (IsOutput=0))", True)
        End With
    End Sub
#End Region

End Class
