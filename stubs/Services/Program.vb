' Stand-in for the vendor's web services, which cannot be had here: the CaseVault ("Alvotra
' Online") account and case store, the program update service and the licence service. It
' listens on http://127.0.0.1:<port>/ and answers the pages that the calculator's client code
' (src/CSC_Utilities.ServiceClient.vb and .OnlineAndUpdates.vb) calls, with text lines
' NAME=VALUE: RESPONSE is the response code, MESSAGE the message. Accounts and cases live in
' memory while it runs.
'
'   mono Services.exe --port 8765 --account alice:secret:101 [--account ...]
'                     --version 9.9.9 --url http://127.0.0.1/download
'
' --account user:password[:CSTID] (account numbers default to 101, 102, ...); --version and --url:
' the version that the update service offers and its download address (default 0.0.0, none).
Imports System.IO
Imports System.Net
Imports System.Text

Module Program

    Private Class Account
        Public Id As Integer
        Public UserName As String
        Public Password As String
        Public Keys As New List(Of String)
    End Class

    Private Class StoredCase
        Public Number As Integer
        Public AccountId As Integer
        Public Name As String
        Public Values As New List(Of KeyValuePair(Of String, String))
    End Class

    Private ReadOnly Accounts As New List(Of Account)
    Private ReadOnly Cases As New Dictionary(Of Integer, StoredCase)
    Private OfferedVersion As String = "0.0.0"
    Private DownloadURL As String = ""

    ' The case fields of a save come with this prefix (CSC_Utilities.CST_FIELD_PREFIX).
    Private Const FIELD_PREFIX As String = "F."

    Function Main(ByVal args() As String) As Integer
        Dim port As Integer = 8765
        Dim i As Integer = 0
        While i < args.Length - 1
            Select Case args(i)
                Case "--port" : port = CInt(args(i + 1))
                Case "--version" : OfferedVersion = args(i + 1)
                Case "--url" : DownloadURL = args(i + 1)
                Case "--account"
                    Dim parts() As String = args(i + 1).Split(":"c)
                    Dim acct As New Account With {.UserName = parts(0), .Password = If(parts.Length > 1, parts(1), "")}
                    acct.Id = If(parts.Length > 2, CInt(parts(2)), 101 + Accounts.Count)
                    Accounts.Add(acct)
                Case Else
                    Console.Error.WriteLine("Unknown argument " & args(i)) : Return 2
            End Select
            i += 2
        End While

        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("Services listening on http://127.0.0.1:" & port & "/")
        Do
            Dim ctx As HttpListenerContext = listener.GetContext()
            Dim status As Integer = 200
            Dim body As String
            Try
                body = Answer(ctx.Request.Url.AbsolutePath.ToLowerInvariant(), ReadFields(ctx.Request), status)
            Catch ex As Exception
                status = 500
                body = Lines("RESPONSE", "0", "MESSAGE", ex.Message)
            End Try
            Console.WriteLine(ctx.Request.HttpMethod & " " & ctx.Request.Url.PathAndQuery & " -> " & status & " " & body.Split(ControlChars.Lf)(0))
            Dim bytes() As Byte = Encoding.UTF8.GetBytes(body)
            ctx.Response.StatusCode = status
            ctx.Response.ContentType = "text/plain; charset=utf-8"
            ctx.Response.ContentLength64 = bytes.Length
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        Loop
    End Function

    ' The query's and the posted form's fields, names in order.
    Private Function ReadFields(ByVal req As HttpListenerRequest) As List(Of KeyValuePair(Of String, String))
        Dim fields As New List(Of KeyValuePair(Of String, String))
        ParseUrlEncoded(req.Url.Query.TrimStart("?"c), fields)
        If req.HasEntityBody Then
            Using reader As New StreamReader(req.InputStream, Encoding.UTF8)
                ParseUrlEncoded(reader.ReadToEnd(), fields)
            End Using
        End If
        Return fields
    End Function

    Private Sub ParseUrlEncoded(ByVal text As String, ByVal fields As List(Of KeyValuePair(Of String, String)))
        For Each pair As String In text.Split("&"c)
            If pair = "" Then Continue For
            Dim eq As Integer = pair.IndexOf("="c)
            Dim name As String = If(eq < 0, pair, pair.Substring(0, eq))
            Dim value As String = If(eq < 0, "", pair.Substring(eq + 1))
            fields.Add(New KeyValuePair(Of String, String)(Unescape(name), Unescape(value)))
        Next
    End Sub

    Private Function Unescape(ByVal text As String) As String
        Return Uri.UnescapeDataString(text.Replace("+", " "))
    End Function

    Private Function Field(ByVal fields As List(Of KeyValuePair(Of String, String)), ByVal name As String) As String
        For Each f As KeyValuePair(Of String, String) In fields
            If String.Equals(f.Key, name, StringComparison.OrdinalIgnoreCase) Then Return f.Value
        Next
        Return ""
    End Function

    Private Function Lines(ByVal ParamArray pairs() As String) As String
        Dim sb As New StringBuilder()
        For i As Integer = 0 To pairs.Length - 2 Step 2
            sb.Append(pairs(i)).Append("="c).Append(pairs(i + 1)).Append(ControlChars.Lf)
        Next
        Return sb.ToString()
    End Function

    Private Function AccountById(ByVal id As String) As Account
        Return Accounts.Find(Function(a) IsNumeric(id) AndAlso a.Id = CInt(id))
    End Function

    Private Function AccountByName(ByVal name As String) As Account
        Return Accounts.Find(Function(a) name <> "" AndAlso String.Equals(a.UserName, name, StringComparison.OrdinalIgnoreCase))
    End Function

    Private Function Known(ByVal acct As Account, ByVal code As String, ByVal key As String) As String
        Return Lines("RESPONSE", code, "CSTID", CStr(acct.Id), "ENTITYID", CStr(acct.Id), "USERNAME", acct.UserName, "KEY", key)
    End Function

    Private Function Answer(ByVal page As String, ByVal f As List(Of KeyValuePair(Of String, String)), ByRef status As Integer) As String
        Dim acct As Account
        Dim c As StoredCase = Nothing
        Select Case page
            Case "/bs/getcstauth.aspx"          ' username, cstpassword
                acct = AccountByName(Field(f, "username"))
                If acct Is Nothing OrElse acct.Password <> Field(f, "cstpassword") Then Return Lines("RESPONSE", "0", "MESSAGE", "The username or password is not correct.")
                Return Lines("RESPONSE", "1", "CSTID", CStr(acct.Id), "USERNAME", acct.UserName)

            Case "/bs/getcstassociation.aspx"   ' key, cstid, username
                Dim key As String = Field(f, "key")
                ' "CSTID<n>" names account n itself; a licence keycode names the account it is associated with.
                If key.StartsWith("CSTID", StringComparison.OrdinalIgnoreCase) Then
                    acct = AccountById(key.Substring(5))
                    If acct IsNot Nothing Then Return Known(acct, "1", key)
                ElseIf key <> "" AndAlso Array.IndexOf({"nohit", "overrride", "network"}, key.ToLowerInvariant()) < 0 Then
                    acct = Accounts.Find(Function(a) a.Keys.Contains(key))
                    If acct IsNot Nothing Then Return Known(acct, "1", key)
                    acct = If(AccountById(Field(f, "cstid")), AccountByName(Field(f, "username")))
                    If acct IsNot Nothing Then Return Known(acct, "2", key)
                    Return Lines("RESPONSE", "5", "MESSAGE", "No account is associated with this keycode.")
                End If
                acct = If(AccountById(Field(f, "cstid")), AccountByName(Field(f, "username")))
                If acct Is Nothing Then Return Lines("RESPONSE", "5", "MESSAGE", "The account cannot be found.")
                Return Known(acct, If(acct.Keys.Count > 0, "3", "4"), "CSTID" & acct.Id)

            Case "/bs/setcstassociation.aspx"   ' cstid, key
                acct = AccountById(Field(f, "cstid"))
                If acct Is Nothing OrElse Field(f, "key") = "" Then Return Lines("RESPONSE", "0", "MESSAGE", "The account or the key is missing.")
                If Not acct.Keys.Contains(Field(f, "key")) Then acct.Keys.Add(Field(f, "key"))
                Return Known(acct, "1", Field(f, "key"))

            Case "/bs/createcstcase.aspx"       ' cstid, key, prefix, expiration, casename
                acct = AccountById(Field(f, "cstid"))
                If acct Is Nothing Then Return Lines("RESPONSE", "0", "MESSAGE", "The account cannot be found.")
                c = New StoredCase With {.Number = Cases.Count + 1, .AccountId = acct.Id, .Name = Field(f, "casename")}
                Cases.Add(c.Number, c)
                Return Lines("RESPONSE", "1", "CASENUMBER", CStr(c.Number))

            Case "/bs/iscstcasevalid.aspx", "/bs/savecstcase.aspx"   ' cstid, casenumber (and F.<name> fields)
                If Not IsNumeric(Field(f, "casenumber")) OrElse Not Cases.TryGetValue(CInt(Field(f, "casenumber")), c) OrElse CStr(c.AccountId) <> Field(f, "cstid") Then
                    Return Lines("RESPONSE", "0", "MESSAGE", "The account holds no such case.")
                End If
                If page = "/bs/savecstcase.aspx" Then
                    c.Values = f.FindAll(Function(p) p.Key.StartsWith(FIELD_PREFIX)).ConvertAll(Function(p) New KeyValuePair(Of String, String)(p.Key.Substring(FIELD_PREFIX.Length), p.Value))
                    Return Lines("RESPONSE", "1", "COUNT", CStr(c.Values.Count))
                End If
                Return Lines("RESPONSE", "1")

            Case "/bs/cstcase.aspx"             ' GET ?casenumber=n: what a case holds, for a test to read back
                If Not IsNumeric(Field(f, "casenumber")) OrElse Not Cases.TryGetValue(CInt(Field(f, "casenumber")), c) Then
                    status = 404
                    Return Lines("RESPONSE", "0", "MESSAGE", "No such case.")
                End If
                Dim sb As New StringBuilder(Lines("#CASENUMBER", CStr(c.Number), "#CSTID", CStr(c.AccountId), "#CASENAME", c.Name))
                For Each p As KeyValuePair(Of String, String) In c.Values
                    sb.Append(Lines(p.Key, p.Value))
                Next
                Return sb.ToString()

            Case "/bs/currentversion.aspx"      ' GET: the version on offer and its download address
                Return Lines("RESPONSE", "1", "VERSION", OfferedVersion, "URL", DownloadURL)

            Case "/bs/validatelicense.aspx"     ' keycode, ordernumber: no keycode is ever confirmed
                Return Lines("RESPONSE", "0", "MESSAGE", "Keycode " & Field(f, "keycode") & " is not registered with the licence service.")

            Case "/bs/transferlicense.aspx"     ' keycode, ordernumber, computer: no transfer is ever made
                Return Lines("RESPONSE", "0", "MESSAGE", "The licence service refused the transfer: keycode " & Field(f, "keycode") & " is not registered.")

            Case "/bs/regdashboard.aspx"        ' GET ?keycode=: the registration dashboard page
                Return "Registration dashboard" & ControlChars.Lf & "Keycode " & Field(f, "keycode") & " is not registered." & ControlChars.Lf

            Case Else
                status = 404
                Return Lines("RESPONSE", "0", "MESSAGE", "No such page: " & page)
        End Select
    End Function

End Module
