' Stands in for the provider factory of the Access database engine (Jet OLE DB). It is
' registered in App.config under system.data/DbProviderFactories with invariant "Jet".
Imports System.Data.Common

Namespace Jet

    Public NotInheritable Class JetFactory
        Inherits DbProviderFactory

        Public Shared ReadOnly Instance As New JetFactory()

        Private Sub New()
        End Sub

        Public Overrides Function CreateConnection() As DbConnection
            Return New JetConnection()
        End Function

        Public Overrides Function CreateCommand() As DbCommand
            Return New JetCommand()
        End Function

        Public Overrides Function CreateParameter() As DbParameter
            Return New JetParameter()
        End Function

        Public Overrides Function CreateDataAdapter() As DbDataAdapter
            Return New JetDataAdapter()
        End Function
    End Class

End Namespace
