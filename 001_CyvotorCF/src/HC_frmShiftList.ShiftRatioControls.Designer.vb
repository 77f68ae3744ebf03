Partial Class HC_frmShiftList
    Inherits Libs.JS_Form

    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents txtShiftID As Libs.JS_TextBox
    Friend WithEvents chkIsLocked As Libs.JS_CheckBox
    Friend WithEvents txtShiftName As Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Libs.JS_Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvList As Libs.JS_GridX
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents JS_Label4 As Libs.JS_Label
    Friend WithEvents nudMinute1 As Libs.JS_NumericUpDown
    Friend WithEvents nudMinute2 As Libs.JS_NumericUpDown
    Friend WithEvents nudShiftHour As Libs.JS_NumericUpDown
    Friend WithEvents JS_Label5 As Libs.JS_Label
    Friend WithEvents nudRatioOT As Libs.JS_NumericUpDown
    Friend WithEvents JS_Label8 As Libs.JS_Label
    Friend WithEvents nudRatioOW As Libs.JS_NumericUpDown
    Friend WithEvents JS_Label7 As Libs.JS_Label
    Friend WithEvents nudRatioPITOW As Libs.JS_NumericUpDown
    Friend WithEvents JS_Label6 As Libs.JS_Label
    Friend WithEvents JS_Label9 As Libs.JS_Label
    Friend WithEvents JS_Label10 As Libs.JS_Label
    Friend WithEvents nudRatioPITOT As Libs.JS_NumericUpDown
    Friend WithEvents cmbShiftTypeID As Libs.JS_ComboEx
    Friend WithEvents nudRatioPITON As Libs.JS_NumericUpDown
    Friend WithEvents JS_Label11 As Libs.JS_Label
    Friend WithEvents nudRatioON As Libs.JS_NumericUpDown
    Friend WithEvents JS_Label12 As Libs.JS_Label
    Friend WithEvents nudHourBefON As Libs.JS_NumericUpDown
    Friend WithEvents JS_Label13 As Libs.JS_Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkIsBonusCalcTG As Libs.JS_CheckBox
    Friend WithEvents txtRemarks As Libs.JS_TextBox
    Friend WithEvents JS_Label14 As Libs.JS_Label
    Friend WithEvents chkIsNoneSalary As Libs.JS_CheckBox
    Friend WithEvents nudRatioPITOH As Libs.JS_NumericUpDown
    Friend WithEvents JS_Label15 As Libs.JS_Label
    Friend WithEvents nudRatioOH As Libs.JS_NumericUpDown
    Friend WithEvents JS_Label16 As Libs.JS_Label
    Friend WithEvents chkIsInsurSalary As Libs.JS_CheckBox
    Friend WithEvents chkIsAbsence As Libs.JS_CheckBox
    Friend WithEvents JS_GroupBox1 As Libs.JS_GroupBox
    Friend WithEvents JS_Label17 As Libs.JS_Label
    Friend WithEvents nudRelax As Libs.JS_NumericUpDown
End Class
