' Fills asset fields from two lookup combo boxes when their selection changes: the currency picks
' the exchange rate, and the profile copies its stored defaults into the form. Both skip edits
' unless Status is above View, and choosing the profile can set the currency and so drive the
' rate.
Partial Public Class FA_frmNewAsset
    Inherits Cyvotor.Libs.JS_Form

    Private Sub cmbOrglID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrglID.SelectedIndexChanged
        ' At or below View the form is not editable, so the stored rate is kept.
        If Status <= Libs.JS_eStatus.View Then Exit Sub
        Me.nudOrglRate.Value = Me.cmbOrglID.ColValue("ToDayRate")
        ' The base currency always converts at 1, so the rate just copied is overwritten and
        ' locked.
        If Me.cmbOrglID.Text = _AP.BaseID Then
            nudOrglRate.Value = 1
            nudOrglRate.Enabled = False
        Else
            nudOrglRate.Enabled = True
        End If
    End Sub

    Private Sub cmbProfileID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProfileID.SelectedIndexChanged
        ' The name is shown in every status, before the View check, so read-only forms still
        ' display it.
        Me.txtProfileName.Text = cmbProfileID.ColValue(1)
        If Status <= Libs.JS_eStatus.View Then Exit Sub
        Me.cmbiData.Text = cmbProfileID.ColValue("iData")
        Me.chkIsNoneVAT.Checked = cmbProfileID.ColValue("IsNoneVAT")
        ' Setting the currency may fire the currency handler if the selection changes, refreshing
        ' the rate.
        Me.cmbOrglID.Text = cmbProfileID.ColValue("OrglID")
        Me.cmbVATAcctID.Text = cmbProfileID.ColValue("VATAcctID")
        Me.cmbTAXImpAcctID.Text = cmbProfileID.ColValue("AcctID1")
        Me.cmbVATImpAcctID.Text = cmbProfileID.ColValue("AcctID2")
        Me.cmbExciseAcctID.Text = cmbProfileID.ColValue("AcctID3")
        Me.cmbJobID.Text = cmbProfileID.ColValue("JobID")
        Me.cmbCostID.Text = cmbProfileID.ColValue("CostID")
        Me.cmbACode1ID.Text = cmbProfileID.ColValue("ACode1ID")
        Me.cmbACode2ID.Text = cmbProfileID.ColValue("ACode2ID")
        Me.cmbACode3ID.Text = cmbProfileID.ColValue("ACode3ID")
        Me.cmbACode4ID.Text = cmbProfileID.ColValue("ACode4ID")
        Me.cmbACode5ID.Text = cmbProfileID.ColValue("ACode5ID")
    End Sub

End Class
