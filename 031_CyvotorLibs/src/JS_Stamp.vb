' Holds a stamp value for one master record and, when a transaction code is set, reloads it from
' the database. StampGet takes the table and key-column names that JS_fMasterTable and JS_fMRowID
' return for TransID, queries StampID for the row whose key equals MRowID, and caches the result
' in StampID; with an empty TransID it just returns the stored StampID.
Imports System.Data.SqlClient
Public Class JS_Stamp
    Private _MRowID As String = ""
    Private _TransID As String = ""
    Private _StampID As String = ""
    Public Property MRowID() As String
        Get
            Return _MRowID
        End Get
        Set(ByVal value As String)
            _MRowID = value
        End Set
    End Property
    Public Property TransID() As String
        Get
            Return _TransID
        End Get
        Set(ByVal value As String)
            _TransID = value
        End Set
    End Property

    Public Property StampID() As String
        Get
            Return _StampID
        End Get
        Set(ByVal value As String)
            _StampID = value
        End Set
    End Property
    Sub New()
    End Sub

    Sub New(ByVal _Trans As String)
        TransID = _Trans
    End Sub
    Public Function StampGet() As String
        If TransID = "" Then
            Return StampID
        Else
            Dim _MasterTable As String = JS_fMasterTable(TransID)
            Dim _ID As String = JS_fMRowID(TransID)
            Dim _SQL As String = "SELECT StampID FROM [" + _MasterTable + "] WHERE ([" + _ID + "]=@MRowID)"
            Dim _Data As New DataTable
            _Data = JS_fReturnDataTable(_SQL, New String() {"@MRowID"}, New Object() {MRowID}, False)
            ' If no row matches, StampID keeps its previous value, so an earlier or empty stamp is
            ' returned.
            If _Data.Rows.Count > 0 Then StampID = _Data.Rows(0)("StampID")

            Return StampID
        End If

    End Function
End Class
