<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SVR
    Inherits System.ServiceProcess.ServiceBase

    'Component 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ' 處理序的主要進入點
    <MTAThread()> _
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Shared Sub Main()
        Dim ServicesToRun() As System.ServiceProcess.ServiceBase

        ServicesToRun = New System.ServiceProcess.ServiceBase() {New SVR}

        System.ServiceProcess.ServiceBase.Run(ServicesToRun)
    End Sub

    ' 為 Windows 元件設計工具的必要項
    Private components As System.ComponentModel.IContainer

    ' 注意: 以下為 Windows 元件設計工具所需的程序
    ' 可以使用 Windows 元件設計工具進行修改。
    ' 請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Me.ServiceName = "Service1"
    End Sub

End Class
