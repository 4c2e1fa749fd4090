' Stands in for the error that the Access database engine (Jet) raises through OLE DB
' (OleDbException). It carries the SQLite message of the stand-in.
Imports System.Data.Common

Namespace Jet

    Public Class JetException
        Inherits DbException

        ' E_FAIL, the code OLE DB gives Jet's errors, such as a duplicate key.
        Public Const JetErrorCode As Integer = -2147467259

        Public Sub New(ByVal message As String)
            MyBase.New(message)
            HResult = JetErrorCode
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
            HResult = JetErrorCode
        End Sub
    End Class

End Namespace
