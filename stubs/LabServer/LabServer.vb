' Stands in for the SMS gateway and the online report portal that obratec's LabResMod (ToSMS,
' OnlineReports) calls, which can't be reached here. A console program on 127.0.0.1:
'   LabServer.exe PORT REPORTS_FOLDER
' It keeps in memory what it is sent and answers from it:
'   POST /sms/send       sender, mobile, msg: "000" when sent; "101" a sender id that is not six
'                        capital letters, "102" a mobile number that is not 10 digits,
'                        "103" an empty message.
'   POST /sms/pop        comp_name: one sent message is charged to that account; "OK#<count>".
'   POST /portal/patients refno, pname, ppwd, dcode, lcode[, pmob]: "INS#<refno>" for a new
'                        patient of that lab, "UPD#<refno>" for one it has, "ERR#<why>" without a
'                        refno or lcode.
'   GET  /sms/messages, /sms/charges, /portal/patients: what was kept, one a line, tab-separated.
'   GET  /reports/<file> the uploaded report of that name from REPORTS_FOLDER (the FTP server's).
Imports System.Collections.Generic
Imports System.Collections.Specialized
Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web

Namespace LabServer

    Public Module LabServer

        Private ReadOnly messages As New List(Of String)
        Private ReadOnly charges As New Dictionary(Of String, Integer)
        Private ReadOnly patients As New Dictionary(Of String, String)
        Private reportsFolder As String

        Public Function Main(ByVal args() As String) As Integer
            If args.Length <> 2 Then
                Console.Error.WriteLine("usage: LabServer.exe PORT REPORTS_FOLDER")
                Return 2
            End If
            reportsFolder = args(1)
            Dim listener As New HttpListener()
            listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
            listener.Start()
            Console.WriteLine("LabServer listening on http://127.0.0.1:" & args(0) & "/")
            Do
                Dim context As HttpListenerContext = listener.GetContext()
                Try
                    Serve(context)
                Catch ex As Exception
                    Console.WriteLine("error: " & ex.Message)
                    Try
                        context.Response.Abort()
                    Catch
                    End Try
                End Try
            Loop
        End Function

        Private Sub Serve(ByVal context As HttpListenerContext)
            Dim request As HttpListenerRequest = context.Request
            Dim path As String = request.Url.AbsolutePath.TrimEnd("/"c)
            Dim form As NameValueCollection = New NameValueCollection()
            If request.HttpMethod = "POST" Then
                Using reader As New StreamReader(request.InputStream, Encoding.UTF8)
                    form = HttpUtility.ParseQueryString(reader.ReadToEnd(), Encoding.UTF8)
                End Using
            End If
            Console.WriteLine(request.HttpMethod & " " & path & " " & String.Join("&", form.AllKeys.Select(Function(k) k & "=" & form(k))))

            Select Case request.HttpMethod & " " & path
                Case "POST /sms/send"
                    Answer(context, SendSms(form("sender"), form("mobile"), form("msg")))
                Case "POST /sms/pop"
                    Dim account As String = If(form("comp_name"), "")
                    Dim count As Integer = 0
                    charges.TryGetValue(account, count)
                    charges(account) = count + 1
                    Answer(context, "OK#" & (count + 1))
                Case "POST /portal/patients"
                    Answer(context, UploadPatient(form))
                Case "GET /sms/messages"
                    Answer(context, String.Join(vbLf, messages))
                Case "GET /sms/charges"
                    Answer(context, String.Join(vbLf, charges.Select(Function(c) c.Key & vbTab & c.Value)))
                Case "GET /portal/patients"
                    Answer(context, String.Join(vbLf, patients.Values))
                Case Else
                    If request.HttpMethod = "GET" AndAlso path.StartsWith("/reports/") Then
                        SendReport(context, path.Substring("/reports/".Length))
                    Else
                        Answer(context, "not found", HttpStatusCode.NotFound)
                    End If
            End Select
        End Sub

        Private Function SendSms(ByVal sender As String, ByVal mobile As String, ByVal msg As String) As String
            If sender Is Nothing OrElse Not Regex.IsMatch(sender, "^[A-Z]{6}$") Then Return "101"
            If mobile Is Nothing OrElse Not Regex.IsMatch(mobile, "^[0-9]{10}$") Then Return "102"
            If String.IsNullOrWhiteSpace(msg) Then Return "103"
            messages.Add(sender & vbTab & mobile & vbTab & msg.Replace(vbCr, " ").Replace(vbLf, " "))
            Return "000"
        End Function

        Private Function UploadPatient(ByVal form As NameValueCollection) As String
            Dim refno As String = If(form("refno"), "").Trim()
            Dim lcode As String = If(form("lcode"), "").Trim()
            If refno = "" Then Return "ERR#No patient id"
            If lcode = "" Then Return "ERR#No lab code"
            Dim key As String = lcode & vbTab & refno
            Dim known As Boolean = patients.ContainsKey(key)
            ' An update keeps the fields it does not send (the bulk upload sends no pmob).
            Dim old() As String = If(known, patients(key).Split(vbTab), {"", "", "", "", "", ""})
            Dim fields() As String = {"pname", "ppwd", "dcode", "pmob"}
            patients(key) = lcode & vbTab & refno & vbTab & String.Join(vbTab, fields.Select(Function(f, i) If(form(f), old(i + 2))))
            Return If(known, "UPD#", "INS#") & refno
        End Function

        Private Sub SendReport(ByVal context As HttpListenerContext, ByVal name As String)
            Dim file As String = System.IO.Path.Combine(reportsFolder, System.IO.Path.GetFileName(Uri.UnescapeDataString(name)))
            If Not System.IO.File.Exists(file) Then
                Answer(context, "not found", HttpStatusCode.NotFound)
                Return
            End If
            Dim data() As Byte = System.IO.File.ReadAllBytes(file)
            context.Response.ContentType = If(file.EndsWith(".pdf", StringComparison.OrdinalIgnoreCase), "application/pdf", "application/octet-stream")
            context.Response.ContentLength64 = data.Length
            context.Response.OutputStream.Write(data, 0, data.Length)
            context.Response.Close()
        End Sub

        Private Sub Answer(ByVal context As HttpListenerContext, ByVal text As String, Optional ByVal status As HttpStatusCode = HttpStatusCode.OK)
            Dim data() As Byte = Encoding.UTF8.GetBytes(text)
            context.Response.StatusCode = status
            context.Response.ContentType = "text/plain; charset=utf-8"
            context.Response.ContentLength64 = data.Length
            context.Response.OutputStream.Write(data, 0, data.Length)
            context.Response.Close()
        End Sub
    End Module
End Namespace
