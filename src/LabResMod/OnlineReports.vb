Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text

Namespace Global.LabResMod
    ''' <summary>
    ''' The online report portal client: the patients' web logins go to the portal at the
    ''' appSettings address portalUrl, their report files to the FTP server at ftpHost/ftpPort,
    ''' and the portal shows an uploaded report at resultUrl/&lt;file name&gt;.
    ''' </summary>
    Public Class OnlineReports
        ''' <summary>
        ''' Where the portal shows the uploaded reports: a report's link is resultUrl &amp; "/" &amp; its file name.
        ''' </summary>
        Public Shared resultUrl As String = ConfigurationManager.AppSettings("resultUrl")

        Private Const passwordChars As String = "abcdefghjkmnpqrstuvwxyz23456789"

        ''' <summary>
        ''' The patient's web login: the ref no without its first "/", e.g. "A/123" gives "A123",
        ''' the same id the billing and result windows show for a saved bill.
        ''' </summary>
        Public Shared Function generateUserId(ByVal refno As String) As String
            Dim id As String = Convert.ToString(refno)
            Dim i As Integer = id.IndexOf("/")
            If i < 0 Then Return id
            Return id.Remove(i, 1)
        End Function

        ''' <summary>
        ''' A new web password for a patient: six random lower-case letters and digits, leaving out
        ''' those easily misread (i, l, o, 0, 1).
        ''' </summary>
        Public Shared Function generatePassword() As String
            Dim bytes(5) As Byte
            Using rng As RandomNumberGenerator = RandomNumberGenerator.Create()
                rng.GetBytes(bytes)
            End Using
            Dim password As New StringBuilder()
            For Each b As Byte In bytes
                password.Append(passwordChars(b Mod passwordChars.Length))
            Next
            Return password.ToString()
        End Function

        ''' <summary>
        ''' Posts a patient's login to the portal; formData is
        ''' "refno=..&amp;pname=..&amp;ppwd=..&amp;dcode=..&amp;lcode=..[&amp;pmob=..]". Returns the portal's answer:
        ''' "INS#..." for a new patient, "UPD#..." for one it had, "ERR#&lt;why&gt;" when it refused;
        ''' "ERR#&lt;why&gt;" too when the portal could not be reached.
        ''' </summary>
        Public Shared Function uploadPatient(ByVal formData As String) As String
            Try
                Return postForm("portalUrl", "/patients", formData).Trim()
            Catch ex As Exception When TypeOf ex Is WebException OrElse TypeOf ex Is UriFormatException
                Return "ERR#" & ex.Message
            End Try
        End Function

        ''' <summary>
        ''' Uploads the file at localPath to the FTP server as remoteName. Returns the server's
        ''' status code ("226"), or "0" when there is no such file or the upload failed.
        ''' </summary>
        Public Shared Function FtpUploadFile(ByVal localPath As String, ByVal remoteName As String) As String
            ' The callers may pass Nothing, "ERR" or "LOCK" for a report that was not made.
            If String.IsNullOrEmpty(localPath) OrElse Not File.Exists(localPath) Then Return "0"
            Try
                Dim settings As Specialized.NameValueCollection = ConfigurationManager.AppSettings
                Dim request As FtpWebRequest = CType(WebRequest.Create("ftp://" & settings("ftpHost") & ":" & settings("ftpPort") & "/" & remoteName), FtpWebRequest)
                request.Method = WebRequestMethods.Ftp.UploadFile
                request.Credentials = New NetworkCredential(settings("ftpUser"), settings("ftpPassword"))
                request.UseBinary = True
                request.Timeout = 30000
                Dim data() As Byte = File.ReadAllBytes(localPath)
                request.ContentLength = data.Length
                Using stream As Stream = request.GetRequestStream()
                    stream.Write(data, 0, data.Length)
                End Using
                Using response As FtpWebResponse = CType(request.GetResponse(), FtpWebResponse)
                    Return CInt(response.StatusCode).ToString()
                End Using
            Catch ex As Exception When TypeOf ex Is WebException OrElse TypeOf ex Is IOException OrElse TypeOf ex Is UriFormatException
                Return "0"
            End Try
        End Function

        ''' <summary>
        ''' Posts form data to the service whose address is appSetting key, at path under it, and
        ''' returns the text it answers. Throws WebException when the service can't be reached.
        ''' </summary>
        Friend Shared Function postForm(ByVal key As String, ByVal path As String, ByVal formData As String) As String
            Dim request As HttpWebRequest = CType(WebRequest.Create(ConfigurationManager.AppSettings(key) & path), HttpWebRequest)
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            request.Timeout = 30000
            Dim body() As Byte = Encoding.UTF8.GetBytes(formData)
            request.ContentLength = body.Length
            Using stream As Stream = request.GetRequestStream()
                stream.Write(body, 0, body.Length)
            End Using
            Using response As WebResponse = request.GetResponse()
                Using reader As New StreamReader(response.GetResponseStream(), Encoding.UTF8)
                    Return reader.ReadToEnd()
                End Using
            End Using
        End Function

        ''' <summary>
        ''' A value escaped for form data, e.g. "A&amp;B" gives "A%26B"; Nothing gives "".
        ''' </summary>
        Friend Shared Function formValue(ByVal value As Object) As String
            Return Uri.EscapeDataString(Convert.ToString(value))
        End Function
    End Class
End Namespace
