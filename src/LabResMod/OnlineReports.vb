Namespace Global.LabResMod
    ''' <summary>
    ''' The online report portal client.
    ''' </summary>
    Public Class OnlineReports
        Public Shared resultUrl As String = ""

        Public Shared Function generateUserId(ByVal refno As String) As String
            Return refno
        End Function

        Public Shared Function generatePassword() As String
            Return ""
        End Function

        Public Shared Function upladPatient(ByVal formData As String) As String
            Return ""
        End Function

        Public Shared Function FtpUploadFile(ByVal localPath As String, ByVal remoteName As String) As String
            Return "0"
        End Function
    End Class
End Namespace
