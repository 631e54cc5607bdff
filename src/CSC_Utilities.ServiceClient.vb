Option Compare Text
Option Strict Off
Option Explicit On

Imports RestSharp

''' <summary>
''' The client of the vendor's services (CaseVault, updates, licences).
''' </summary>
Partial Module CSC_Utilities

    ' The vendor address that the callers name; the ServiceURL setting, written at installation,
    ' points it elsewhere.
    Public Const VENDOR_SERVICE As String = "https://tools.test.example"

    Public Function ServiceAddress() As String
        ServiceAddress = GetBSSetting(Get_sVersion(), "Preferences", "ServiceURL", VENDOR_SERVICE)
    End Function

    ''' <summary>
    ''' Sends the name/value pairs rData(i, 1) = rData(i, 2), i from 1, to a service page and
    ''' reads its answer: lines of NAME=VALUE, where RESPONSE is the response code and MESSAGE the
    ''' message; the other names and values go to Arguments and ArgumentVals from index 1.
    ''' False when the service cannot be reached or does not answer OK.
    ''' </summary>
    Public Function GetCSTData(ByVal sURL As String, ByVal sUser As String, ByRef rData(,) As String, ByRef Arguments() As String, ByRef ArgumentVals() As String, ByRef sResponse As String, ByRef sMessage As String) As Boolean
        Dim i As Integer
        If sURL.StartsWith(VENDOR_SERVICE) Then sURL = ServiceAddress() & sURL.Substring(VENDOR_SERVICE.Length)
        Dim uri As New Uri(sURL)
        Dim client As New RestClient(uri.GetLeftPart(UriPartial.Authority))
        Dim request As New RestRequest(uri.PathAndQuery, Method.POST)
        For i = 1 To UBound(rData, 1)
            If rData(i, 1) <> "" Then request.AddParameter(rData(i, 1), rData(i, 2))
        Next i
        Dim response As IRestResponse = client.Execute(request)
        If response.StatusCode <> Net.HttpStatusCode.OK Then
            sMessage = If(response.ErrorMessage, response.StatusDescription)
            writeLogItem("GetCSTData " & sURL & " - " & sMessage, False)
            Return False
        End If
        ReDim Arguments(0)
        ReDim ArgumentVals(0)
        sResponse = ""
        sMessage = ""
        For Each sLine As String In Split(Replace(response.Content, vbCr, ""), vbLf)
            Dim iEq As Integer = InStr(sLine, "=")
            If iEq > 1 Then
                Dim sName As String = Left(sLine, iEq - 1), sValue As String = Mid(sLine, iEq + 1)
                Select Case sName
                    Case "RESPONSE" : sResponse = sValue
                    Case "MESSAGE" : sMessage = sValue
                    Case Else
                        ReDim Preserve Arguments(UBound(Arguments) + 1)
                        ReDim Preserve ArgumentVals(UBound(ArgumentVals) + 1)
                        Arguments(UBound(Arguments)) = sName
                        ArgumentVals(UBound(ArgumentVals)) = sValue
                End Select
            End If
        Next
        Return True
    End Function

End Module
