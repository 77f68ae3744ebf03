' Rebuilds selected caches on a background thread so the form stays responsive while the work
' runs. The edit action locks the form, records the start time and starts the worker, which calls
' Run. Run refreshes the CFO and CFI caches and recalculates inventory balances through IVB, each
' only if its checkbox is ticked. When the worker finishes, the form unlocks and shows either the
' elapsed seconds or the error message. ComboReLoad can walk every open form and reload combos
' bound to the CFO or CFI codes.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Data

Namespace Cyvotor.ERP
Public Class AP_frmCache
  Inherits Cyvotor.Libs.JS_Form
  ''' <summary>
  ''' Set when the edit action starts work, and read by Locked(False) to report how many seconds the
  ''' work took.
  ''' </summary>
  Private _Time As DateTime
  ''' <summary>
  ''' Reset at the start of each Run and set once any ticked option has executed.
  ''' </summary>
  Private _IsRunned As Boolean
  Private WithEvents backgroundWorker1 As New System.ComponentModel.BackgroundWorker

  Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    JS_ActionBar1.Status = 1
    JS_ActionBar1.EditEnable = True
    JS_ActionBar1.CloseEnable = True
  End Sub

  Private Sub JS_ActionBar1_EditClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.EditClick
    ' in thread mới
    Locked(True)
    Application.DoEvents()
    _Time = Now
    ' Locked(True) disables the action bar first, so a second click cannot call RunWorkerAsync
    ' while the worker is busy, which would throw.
    backgroundWorker1.RunWorkerAsync()
  End Sub

  ''' <summary>
  ''' Runs on the worker thread in the order CFO, CFI, IVB. An exception skips the remaining steps
  ''' and reaches RunWorkerCompleted as e.Error.
  ''' </summary>
  Sub Run()
    _IsRunned = False
    If chkCFO.Checked Then
      DataLoad.WelvotroCache("CFO")
      _IsRunned = True
    End If
    If chkCFI.Checked Then
      DataLoad.WelvotroCache("CFI")
      _IsRunned = True
    End If
    If chkIVB.Checked Then
      IVB()
      _IsRunned = True
    End If
    If Not _IsRunned Then
    End If
  End Sub

  Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles backgroundWorker1.DoWork
    Me.Run()
  End Sub

  Private Sub backgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles backgroundWorker1.ProgressChanged
    Application.DoEvents()
  End Sub

  Private Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles backgroundWorker1.RunWorkerCompleted
    ' The form unlocks before the error check, so it stays usable after a failure, and the error
    ' text replaces the elapsed-time text.
    Locked(False)
    If e.Error IsNot Nothing Then
      ProgressBarX1.Text = e.Error.Message
      MsgBox(e.Error.Message, MsgBoxStyle.Critical)
    End If
  End Sub

  Private Sub Locked(ByVal _IsLock As Boolean)
    Me.CloseButton = Not _IsLock
    JS_ActionBar1.Enabled = Not _IsLock
    JS_Panel1.Enabled = Not _IsLock
    If _IsLock Then
      ProgressBarX1.TextVisible = True
      ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Marquee
      ProgressBarX1.Text = "Đang thực hiện . . ."
    Else
      ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Standard
      ' DateDiff counts whole-second boundaries crossed, so a start at 10:00:05 and an end at
      ' 10:00:47 shows 42.
      ProgressBarX1.Text = "Đã thực hiện xong, sau " & DateDiff(DateInterval.Second, _Time, Now).ToString & " giây"
    End If
  End Sub

  Private Sub JS_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ' in thread mới
    Locked(True)
    Application.DoEvents()
    backgroundWorker1.RunWorkerAsync()
  End Sub

  Private Sub ComboReLoad()
    For Each _frm As Object In Application.OpenForms
      If TypeOf (_frm) Is Cyvotor.Libs.JS_Form Then
        Call ComboReLoad(_frm)
      End If
    Next
  End Sub
  '''' <summary>
  '''' Cho cái vòng lập tự tìm kiếm trong cây của tất cả các Controls của Form
  '''' </summary>
  Public Sub ComboReLoad(ByRef GrpBox As Object)
    If GrpBox Is Nothing Then Exit Sub
    For Each objControl As Object In GrpBox.Controls
      'Recurse through any nested containers...
      If objControl.HasChildren Then
        If TypeOf (objControl) Is Cyvotor.Libs.JS_ComboEx Then
          If objControl Is Nothing Then Continue For
          If objControl.SQLSearchID.Equals("CFO") OrElse objControl.SQLSearchID.Equals("CFI") Then
            objControl.ReLoad()
          End If
        Else
          Call ComboReLoad(objControl)
        End If
      End If
    Next

  End Sub
  Private Sub IVB()
    If chkIVB.Checked = False Then Exit Sub
    ' Arrays declared with upper bound -1 are empty, so the stored procedure is called with no
    ' parameters.
    Dim ParamName(-1) As String
    Dim ParamVal(-1) As Object
    JS_fExecuteNonQueryNoTrans("IV_spInventoryBal_Calc3", ParamName, ParamVal, True)
  End Sub

End Class
End Namespace
