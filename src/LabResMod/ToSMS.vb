Imports System.Net

Namespace Global.LabResMod
    ''' <summary>
    ''' The SMS gateway client. The gateway is at the appSettings address smsUrl: "/send" sends a
    ''' message, "/pop" charges one sent message to the lab's account.
    ''' </summary>
    Public Module ToSMS
        ''' <summary>
        ''' The sender id the messages go out under. The billing window sets it from
        ''' sys_tab.comp_code; SMS is offered only for six upper-case characters.
        ''' </summary>
        Public SENDID As String = ""

        ''' <summary>
        ''' The SMS units the lab has bought. It starts at 0, and the senders lower it by what they
        ''' send; nothing here buys units.
        ''' </summary>
        Public smsBal As Integer = 0

        ''' <summary>
        ''' Sends msg to the mobile number under SENDID. Returns the gateway's status: "000" when
        ''' the message was sent, another code when the gateway refused it, and "" when the gateway
        ''' could not be reached.
        ''' </summary>
        Public Function sendSMS(ByVal msg As String, ByVal mobile As String) As String
            Try
                Return OnlineReports.postForm("smsUrl", "/send", "sender=" & OnlineReports.formValue(SENDID) & "&mobile=" & OnlineReports.formValue(mobile) & "&msg=" & OnlineReports.formValue(msg)).Trim()
            Catch ex As Exception When TypeOf ex Is WebException OrElse TypeOf ex Is UriFormatException
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Charges one sent message to the account in formData ("comp_name=&lt;sys_uid&gt;").
        ''' Returns the gateway's answer, or "" when it could not be reached.
        ''' </summary>
        Public Function popSMS(ByVal formData As String) As String
            Try
                Return OnlineReports.postForm("smsUrl", "/pop", formData)
            Catch ex As Exception When TypeOf ex Is WebException OrElse TypeOf ex Is UriFormatException
                Return ""
            End Try
        End Function
    End Module
End Namespace
