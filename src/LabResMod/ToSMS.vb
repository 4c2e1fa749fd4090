Namespace Global.LabResMod
    ''' <summary>
    ''' The SMS gateway client.
    ''' </summary>
    Public Module ToSMS
        Public SENDID As String = ""
        Public smsBal As Integer = 0

        Public Function sendSMS(ByVal msg As String, ByVal mobile As String) As String
            Return ""
        End Function

        Public Function popSMS(ByVal formData As String) As String
            Return ""
        End Function
    End Module
End Namespace
