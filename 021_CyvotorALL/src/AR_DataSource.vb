' Supplies an ActiveReports SQL data source that passes its query text straight to the base class
' and is preset with the application connection string and no command timeout.
Imports DataDynamics.ActiveReports.DataSources
Imports Cyvotor.Libs.Common.AP_Code

Public Class AR_DataSource : Inherits SqlDBDataSource
    Public Property SQL() As String
        Get
            Return MyBase.SQL
        End Get
        Set(ByVal value As String)
            MyBase.SQL = value
        End Set
    End Property
    Public Sub New()
        MyBase.new()
        ' A CommandTimeout of zero lets long report queries run without a time limit.
        Me.CommandTimeout = 0
        Me.ConnectionString = Libs.Common.AP_Code.CNN()
    End Sub
End Class
