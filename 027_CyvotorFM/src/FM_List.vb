Module FM_List
    ''' <summary>
    ''' The caller's control is filled in place. _Where is a bare condition without the WHERE
    ''' keyword. Setting _IsLocked to True restricts rows to those whose IsLocked is 0, so locked
    ''' entries drop out of the list.
    ''' </summary>
    Public Sub FM_sAssetGrpList(ByRef cmb As Libs.JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim Where As String = ""
        ' The WHERE keyword is added here so callers never write it, and the AND below joins the
        ' lock filter to any caller condition.
        If _Where <> "" Then Where = " WHERE " + _Where
        ' Example: _Where "X=1" with _IsLocked True gives " WHERE X=1 AND (IsLocked=0)". An empty
        ' _Where with True gives " WHERE (IsLocked=0)". Both defaults give an empty string, so no
        ' filter text is passed.
        If _IsLocked Then Where = IIf(Where <> "", Where + " AND ", " WHERE ") & "(IsLocked=0)"
        ' The parameter name and value arrays are built in the same order with one entry each,
        ' pairing @Where with the clause built above.
        Dim variables As String() = {"@Where"}
        Dim values As Object() = {Where}

        With cmb
            .ColumnShow = Libs.cbxColShow.Name
            .ColumnHeadersVisible = True
            .FillterVisible = True
            .RowHeadersVisible = True

            .SQLValueMember = "AssetGrpID"
            .SQLException = ""
            ' The search IDs FMG, FMM, FMC, FMD, FMS, FMO and FML are the same codes MenuFM uses
            ' to open the matching list forms.
            .SQLSearchID = "FMG"
            .SQLSource = "FM_spAssetGrpList_Find"
            .IsUseSP = True
            .ParaName = variables
            .ParaValue = values
            ' DataLoad comes last so every setting above, including the procedure name and its
            ' parameters, is in place when the list is loaded.
            .DataLoad()
        End With
    End Sub
    Public Sub FM_sModelList(ByRef cmb As Libs.JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim Where As String = ""
        If _Where <> "" Then Where = " WHERE " + _Where
        If _IsLocked Then Where = IIf(Where <> "", Where + " AND ", " WHERE ") & "(IsLocked=0)"
        Dim variables As String() = {"@Where"}
        Dim values As Object() = {Where}

        With cmb
            .ColumnShow = Libs.cbxColShow.Name
            .ColumnHeadersVisible = True
            .FillterVisible = True
            .RowHeadersVisible = True

            .SQLValueMember = "ModelID"
            .SQLException = ""
            .SQLSearchID = "FMM"
            .SQLSource = "FM_spModelList_Find"
            .IsUseSP = True
            .ParaName = variables
            .ParaValue = values
            .DataLoad()
        End With
    End Sub
    Public Sub FM_sStatusList(ByRef cmb As Libs.JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim Where As String = ""
        If _Where <> "" Then Where = " WHERE " + _Where
        If _IsLocked Then Where = IIf(Where <> "", Where + " AND ", " WHERE ") & "(IsLocked=0)"
        Dim variables As String() = {"@Where"}
        Dim values As Object() = {Where}

        With cmb
            .ColumnShow = Libs.cbxColShow.Name
            .ColumnHeadersVisible = True
            .FillterVisible = True
            .RowHeadersVisible = True

            .SQLValueMember = "StatusID"
            .SQLException = ""
            .SQLSearchID = "FMC"
            .SQLSource = "FM_spStatusList_Find"
            .IsUseSP = True
            .ParaName = variables
            .ParaValue = values
            .DataLoad()
        End With
    End Sub
    ''' <summary>
    ''' This grid-column variant builds the filter the same way but targets a JS_GridColComboEx. It
    ''' does not set SQLException, leaving whatever value the column already holds.
    ''' </summary>
    Public Sub FM_sDetailList(ByRef cmb As Libs.JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim Where As String = ""
        If _Where <> "" Then Where = " WHERE " + _Where
        If _IsLocked Then Where = IIf(Where <> "", Where + " AND ", " WHERE ") & "(IsLocked=0)"
        Dim variables As String() = {"@Where"}
        Dim values As Object() = {Where}

        With cmb
            .ColumnShow = Libs.cbxColShow.Name
            .ColumnHeadersVisible = True
            .FillterVisible = True
            .RowHeadersVisible = True
            .SQLValueMember = "DetailID"
            .SQLSearchID = "FMD"
            .SQLSource = "FM_spDetailList_Find"
            .IsUseSP = True
            .ParaName = variables
            .ParaValue = values
            .DataLoad()
        End With
    End Sub
    Public Sub FM_sServiceList(ByRef cmb As Libs.JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim Where As String = ""
        If _Where <> "" Then Where = " WHERE " + _Where
        If _IsLocked Then Where = IIf(Where <> "", Where + " AND ", " WHERE ") & "(IsLocked=0)"
        Dim variables As String() = {"@Where"}
        Dim values As Object() = {Where}

        With cmb
            .ColumnShow = Libs.cbxColShow.Name
            .ColumnHeadersVisible = True
            .FillterVisible = True
            .RowHeadersVisible = True
            .SQLValueMember = "ServiceID"
            .SQLSearchID = "FMS"
            .SQLSource = "FM_spServiceList_Find"
            .IsUseSP = True
            .ParaName = variables
            .ParaValue = values
            .DataLoad()
        End With
    End Sub
    Public Sub FM_sSpotList(ByRef cmb As Libs.JS_GridColComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim Where As String = ""
        If _Where <> "" Then Where = " WHERE " + _Where
        If _IsLocked Then Where = IIf(Where <> "", Where + " AND ", " WHERE ") & "(IsLocked=0)"
        Dim variables As String() = {"@Where"}
        Dim values As Object() = {Where}

        With cmb
            .ColumnShow = Libs.cbxColShow.Name
            .ColumnHeadersVisible = True
            .FillterVisible = True
            .RowHeadersVisible = True
            .SQLValueMember = "SpotID"
            .SQLSearchID = "FMO"
            .SQLSource = "FM_spSpotList_Find"
            .IsUseSP = True
            .ParaName = variables
            .ParaValue = values
            .DataLoad()
        End With
    End Sub
    Public Sub FM_sAssetList(ByRef cmb As Libs.JS_ComboEx, Optional ByVal _Where As String = "", Optional ByVal _IsLocked As Boolean = False)
        Dim Where As String = ""
        If _Where <> "" Then Where = " WHERE " + _Where
        ' The lock filter here is written as F.IsLocked, so it only fits a query in which F names
        ' a source that has an IsLocked column. The other routines use the unqualified column.
        If _IsLocked Then Where = IIf(Where <> "", Where + " AND ", " WHERE ") & "(F.IsLocked=0)"
        Dim variables As String() = {"@Where"}
        Dim values As Object() = {Where}

        With cmb
            .ColumnShow = Libs.cbxColShow.Name
            .ColumnHeadersVisible = True
            .FillterVisible = True
            .RowHeadersVisible = True
            .SQLValueMember = "AssetID"
            .SQLSearchID = "FML"
            .SQLSource = "FM_spAssetList_Find"
            .IsUseSP = True
            .ParaName = variables
            .ParaValue = values
            .DataLoad()
        End With
    End Sub

End Module
