Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Save to Alvotra Online (the CaseVault account and case store), the program update check, the
''' licence transfer and the registration dashboard: the callers of the vendor's services.
''' </summary>
Partial Module CSC_Utilities

    ' The cell, kept with the case and so saved in its file, that holds the case's online number.
    Public Const CST_CASE_FIELD As String = "CSTCASENUM"

    ' The case fields are sent to the case store under this prefix, apart from the request's own
    ' fields (cstid, casenumber).
    Public Const CST_FIELD_PREFIX As String = "F."

    ' Days between the update checks made at start.
    Private Const UPDATE_CHECK_DAYS As Integer = 7

#Region "Alvotra Online"

    Private Function NzText(ByVal vValue As Object) As String
        If vValue Is Nothing OrElse IsDBNull(vValue) Then
            NzText = ""
        Else
            NzText = CStr(vValue)
        End If
    End Function

    ''' <summary>
    ''' The form fields of a request, as GetCSTData takes them: rData(i, 1) = rData(i, 2).
    ''' </summary>
    Private Function CSTFields(ByVal ParamArray aPairs() As String) As String(,)
        Dim rData(aPairs.Length \ 2, 2) As String
        Dim i As Integer
        For i = 1 To aPairs.Length \ 2
            rData(i, 1) = aPairs(2 * i - 2)
            rData(i, 2) = aPairs(2 * i - 1)
        Next i
        CSTFields = rData
    End Function

    ''' <summary>
    ''' Posts rData to a page of the vendor's services (/BS/sPage). False, with the reason in
    ''' sMessage, when the service cannot be reached.
    ''' </summary>
    Private Function CallCSTPage(ByVal sPage As String, ByVal rData(,) As String, ByRef Arguments() As String, ByRef ArgumentVals() As String, ByRef sResponse As String, ByRef sMessage As String) As Boolean
        sResponse = ""
        sMessage = ""
        Try
            CallCSTPage = GetCSTData(VENDOR_SERVICE & "/BS/" & sPage, "", rData, Arguments, ArgumentVals, sResponse, sMessage)
        Catch ex As Exception
            sMessage = ex.Message
            writeLogItem("CallCSTPage " & sPage & " - " & ex.Message, False)
            CallCSTPage = False
        End Try
    End Function

    ''' <summary>
    ''' The value that an answer gave for sName, or "".
    ''' </summary>
    Private Function CSTArgument(ByVal Arguments() As String, ByVal ArgumentVals() As String, ByVal sName As String) As String
        Dim i As Integer
        CSTArgument = ""
        For i = 1 To UBound(Arguments)
            If Arguments(i) = sName Then
                CSTArgument = ArgumentVals(i)
                Exit Function
            End If
        Next i
    End Function

    ''' <summary>
    ''' Asks the case store which account the association key names. The key is the licence
    ''' keycode or "CSTID" and the account number; with iUserOK 2 the account just logged in
    ''' names itself by its number in pID or EntityID, and UserName may carry its user name. nCSTcase
    ''' gets the state: 1 the key names the account; 2 the licence keycode is not yet associated
    ''' with the account named (call SetCSTAssociation); 3 or 4 the account has other keys
    ''' associated or none, and AssociatedKeycode becomes its own key "CSTID" and number; 5 no
    ''' such account; 0 the request was refused. pID gets the account number, UserName its user
    ''' name, EntityID its entity number. False when the service cannot be reached.
    ''' </summary>
    Public Function GetCSTAssociation(ByRef iUserOK As Object, ByRef pID As Object, ByRef AssociatedKeycode As Object, ByRef EntityID As Object, ByRef nCSTcase As Object, ByRef UserName As Object) As Boolean
        Dim Arguments(0) As String, ArgumentVals(0) As String
        Dim sResponse As String = "", sMessage As String = ""
        Dim sCSTID As String = ""
        Dim sValue As String

        If Val(NzText(iUserOK)) = 2 Then
            If IsNumeric(pID) Then
                sCSTID = CStr(pID)
            ElseIf IsNumeric(EntityID) Then
                sCSTID = CStr(EntityID)
            End If
        End If
        If Not CallCSTPage("getcstassociation.aspx", CSTFields("key", NzText(AssociatedKeycode), "cstid", sCSTID, "username", Trim(NzText(UserName))), Arguments, ArgumentVals, sResponse, sMessage) Then
            writeLogItem("GetCSTAssociation - " & sMessage, False)
            Return False
        End If
        nCSTcase = CInt(Val(sResponse))
        sValue = CSTArgument(Arguments, ArgumentVals, "CSTID")
        If IsNumeric(sValue) Then pID = CInt(sValue)
        sValue = CSTArgument(Arguments, ArgumentVals, "ENTITYID")
        If IsNumeric(sValue) Then EntityID = CInt(sValue)
        sValue = CSTArgument(Arguments, ArgumentVals, "USERNAME")
        If sValue <> "" Then UserName = sValue
        sValue = CSTArgument(Arguments, ArgumentVals, "KEY")
        If sValue <> "" Then AssociatedKeycode = sValue
        If sMessage <> "" Then writeLogItem("GetCSTAssociation " & sResponse & " - " & sMessage, False)
        GetCSTAssociation = True
    End Function

    ''' <summary>
    ''' Associates the key (licence keycode) with the account whose number pID (or else EntityID)
    ''' holds. True when the case store did: pID gets the account number, EntityID the entity number
    ''' (above 0), UserName the user name.
    ''' </summary>
    Public Function SetCSTAssociation(ByRef pID As Object, ByRef AssociatedKeycode As Object, ByRef EntityID As Object, ByRef UserName As Object) As Boolean
        Dim Arguments(0) As String, ArgumentVals(0) As String
        Dim sResponse As String = "", sMessage As String = ""
        Dim sCSTID As String = ""
        Dim sValue As String

        If IsNumeric(pID) Then
            sCSTID = CStr(pID)
        ElseIf IsNumeric(EntityID) Then
            sCSTID = CStr(EntityID)
        End If
        If Not CallCSTPage("setcstassociation.aspx", CSTFields("cstid", sCSTID, "key", NzText(AssociatedKeycode)), Arguments, ArgumentVals, sResponse, sMessage) OrElse sResponse <> "1" Then
            writeLogItem("SetCSTAssociation " & sResponse & " - " & sMessage, False)
            Return False
        End If
        sValue = CSTArgument(Arguments, ArgumentVals, "CSTID")
        If IsNumeric(sValue) Then pID = CInt(sValue)
        sValue = CSTArgument(Arguments, ArgumentVals, "ENTITYID")
        If IsNumeric(sValue) Then EntityID = CInt(sValue)
        sValue = CSTArgument(Arguments, ArgumentVals, "USERNAME")
        If sValue <> "" Then UserName = sValue
        sValue = CSTArgument(Arguments, ArgumentVals, "KEY")
        If sValue <> "" Then AssociatedKeycode = sValue
        SetCSTAssociation = True
    End Function

    ''' <summary>
    ''' The online case number kept with the case (cell CSTCASENUM), 0 when it has none.
    ''' </summary>
    Public Function GetCurrentCSTCaseNum() As Integer
        Dim vValue As Object = GetSpecificField(CST_CASE_FIELD)
        If IsNumeric(vValue) Then
            GetCurrentCSTCaseNum = CInt(vValue)
        Else
            GetCurrentCSTCaseNum = 0
        End If
    End Function

    ''' <summary>
    ''' True when the case store holds case nCSTcase for account pID.
    ''' </summary>
    Public Function ISCSTCaseValid(ByVal pID As Object, ByVal nCSTcase As Object) As Boolean
        Dim Arguments(0) As String, ArgumentVals(0) As String
        Dim sResponse As String = "", sMessage As String = ""
        ISCSTCaseValid = CallCSTPage("iscstcasevalid.aspx", CSTFields("cstid", NzText(pID), "casenumber", NzText(nCSTcase)), Arguments, ArgumentVals, sResponse, sMessage) AndAlso sResponse = "1"
        If Not ISCSTCaseValid Then writeLogItem("ISCSTCaseValid " & NzText(nCSTcase) & " - " & sResponse & " " & sMessage, False)
    End Function

    ''' <summary>
    ''' Creates a case named sCaseName for account pID and keeps its number with the case
    ''' (CSTCASENUM). Returns the number, or 0 with derror set: 2001 the service cannot be
    ''' reached, 2002 it refused, 2003 it answered no number.
    ''' </summary>
    Public Function CreateNewCSTCase(ByVal sverprefix As String, ByVal AssociatedKeycode As Object, ByVal pID As Object, ByVal dexpirationdate As Date, ByRef derror As String, ByVal sCaseName As String) As Integer
        Dim Arguments(0) As String, ArgumentVals(0) As String
        Dim sResponse As String = "", sMessage As String = ""
        Dim sExpiration As String = ""
        Dim sNumber As String

        CreateNewCSTCase = 0
        If dexpirationdate <> Date.MinValue Then sExpiration = Format(dexpirationdate, "yyyy-MM-dd")
        If Not CallCSTPage("createcstcase.aspx", CSTFields("cstid", NzText(pID), "key", NzText(AssociatedKeycode), "prefix", sverprefix, "expiration", sExpiration, "casename", sCaseName), Arguments, ArgumentVals, sResponse, sMessage) Then
            derror = "2001 (" & sMessage & ")"
        ElseIf sResponse <> "1" Then
            derror = "2002 (" & sMessage & ")"
        Else
            sNumber = CSTArgument(Arguments, ArgumentVals, "CASENUMBER")
            If IsNumeric(sNumber) AndAlso CInt(sNumber) > 0 Then
                CreateNewCSTCase = CInt(sNumber)
                ResetFieldInF1Book(CST_CASE_FIELD, CStr(CreateNewCSTCase), False)
            Else
                derror = "2003"
            End If
        End If
        If CreateNewCSTCase = 0 Then writeLogItem("CreateNewCSTCase - Error Code " & derror, False)
    End Function

    ''' <summary>
    ''' Sends every field of the case (each single-cell defined name of the book and its value) to
    ''' case nCSTcase of account pID, replacing what it held. False with derror set: 3001 the
    ''' service cannot be reached, 3002 it refused.
    ''' </summary>
    Public Function SaveToCST(ByVal pID As Object, ByVal nCSTcase As Object, ByRef derror As String) As Boolean
        Dim Arguments(0) As String, ArgumentVals(0) As String
        Dim sResponse As String = "", sMessage As String = ""
        Dim lstNames As New List(Of String)
        Dim i As Integer

        For Each sName As String In F1Book1.DefinedNames()
            If InStr(F1Book1.get_DefinedName(sName), ":") = 0 Then lstNames.Add(sName)
        Next
        Dim rData(lstNames.Count + 2, 2) As String
        rData(1, 1) = "cstid" : rData(1, 2) = NzText(pID)
        rData(2, 1) = "casenumber" : rData(2, 2) = NzText(nCSTcase)
        For i = 0 To lstNames.Count - 1
            Dim sName As String = lstNames(i)
            rData(i + 3, 1) = CST_FIELD_PREFIX & sName
            rData(i + 3, 2) = NzText(GetSpecificField(sName))
        Next i
        If Not CallCSTPage("savecstcase.aspx", rData, Arguments, ArgumentVals, sResponse, sMessage) Then
            derror = "3001 (" & sMessage & ")"
            SaveToCST = False
        ElseIf sResponse <> "1" Then
            derror = "3002 (" & sMessage & ")"
            SaveToCST = False
        Else
            SaveToCST = True
        End If
        If Not SaveToCST Then writeLogItem("SaveToCST - Error Code " & derror, False)
    End Function

    ''' <summary>
    ''' Encrypts (bEncrypt True) or decrypts (False) text with AES under a key derived from sKey.
    ''' The encrypted text is Base64. Text that does not decrypt gives "".
    ''' </summary>
    Public Function Encrypt(ByVal sText As String, ByVal sKey As String, ByVal bEncrypt As Boolean) As String
        If sText = "" Then Return ""
        Try
            Using oAes As Aes = Aes.Create()
                Using oSha As SHA256 = SHA256.Create()
                    oAes.Key = oSha.ComputeHash(Encoding.UTF8.GetBytes(sKey))
                End Using
                If bEncrypt Then
                    oAes.GenerateIV()
                    Dim bText() As Byte = Encoding.UTF8.GetBytes(sText)
                    Dim bCipher() As Byte
                    Using oEnc As ICryptoTransform = oAes.CreateEncryptor()
                        bCipher = oEnc.TransformFinalBlock(bText, 0, bText.Length)
                    End Using
                    Dim bAll(oAes.IV.Length + bCipher.Length - 1) As Byte
                    oAes.IV.CopyTo(bAll, 0)
                    bCipher.CopyTo(bAll, oAes.IV.Length)
                    Return Convert.ToBase64String(bAll)
                Else
                    Dim bAll() As Byte = Convert.FromBase64String(sText)
                    Dim iIV As Integer = oAes.BlockSize \ 8
                    Dim bIV(iIV - 1) As Byte
                    Array.Copy(bAll, bIV, iIV)
                    oAes.IV = bIV
                    Using oDec As ICryptoTransform = oAes.CreateDecryptor()
                        Return Encoding.UTF8.GetString(oDec.TransformFinalBlock(bAll, iIV, bAll.Length - iIV))
                    End Using
                End If
            End Using
        Catch ex As Exception
            writeLogItem("Encrypt - " & ex.Message, False)
            Return ""
        End Try
    End Function

#End Region

#Region "Updates and licence"

    ''' <summary>
    ''' This program's version as major.minor.build.
    ''' </summary>
    Public Function ProgramVersionText() As String
        With My.Application.Info.Version
            ProgramVersionText = .Major & "." & .Minor & "." & .Build
        End With
    End Function

    ''' <summary>
    ''' The parts of a version text such as "9.9.9", missing parts 0; Nothing when it is not one.
    ''' </summary>
    Private Function ParseVersion(ByVal sVersion As String) As Version
        Dim aParts() As String = Split(Trim(sVersion), ".")
        Dim aNums(3) As Integer
        Dim i As Integer
        If Trim(sVersion) = "" Or UBound(aParts) > 3 Then Return Nothing
        For i = 0 To UBound(aParts)
            If Not IsNumeric(aParts(i)) OrElse CInt(aParts(i)) < 0 Then Return Nothing
            aNums(i) = CInt(aParts(i))
        Next i
        ParseVersion = New Version(aNums(0), aNums(1), aNums(2), aNums(3))
    End Function

    ''' <summary>
    ''' True when the last update check is UPDATE_CHECK_DAYS or more ago, or never was.
    ''' </summary>
    Private Function UpdateCheckDue() As Boolean
        Dim sLast As String = GetSetting(Get_sVersion(), "Preferences", "LastUpdateCheck", "")
        Dim dLast As Date
        If Not Date.TryParseExact(sLast, "yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dLast) Then Return True
        UpdateCheckDue = (Now.Subtract(dLast).TotalDays >= UPDATE_CHECK_DAYS)
    End Function

    ''' <summary>
    ''' Asks the update service, through the form's Inet1, which version is available. When it is
    ''' newer than this program, frmAskForUpdate asks, and Yes opens its download address. At
    ''' start (bForce False) it checks only when a check is due and AskForUpdate is not "1". It
    ''' records the time of the check (LastUpdateCheck). bShowMsg also says when the program is up
    ''' to date or the service cannot be reached.
    ''' </summary>
    Public Sub DetermineLastUpdate(ByVal bForce As Boolean, ByVal oForm As FrmMainWin99, ByVal bShowMsg As Boolean)
        Dim sApp As String = Get_sVersion()
        Dim sAvailable As String = "", sDownload As String = ""
        Dim oAvailable As Version

        If Not bForce Then
            If GetSetting(sApp, "Preferences", "AskForUpdate", "0") = "1" Then Exit Sub
            If Not UpdateCheckDue() Then Exit Sub
        End If
        SaveSetting(sApp, "Preferences", "LastUpdateCheck", Format(Now, "yyyy-MM-dd HH:mm:ss"))

        Try
            Dim sPage As String = oForm.Inet1.OpenURL(ServiceAddress() & "/BS/currentversion.aspx?product=" & sApp & "&version=" & ProgramVersionText())
            For Each sLine As String In Split(Replace(sPage, vbCr, ""), vbLf)
                If Left(sLine, 8) = "VERSION=" Then sAvailable = Mid(sLine, 9)
                If Left(sLine, 4) = "URL=" Then sDownload = Mid(sLine, 5)
            Next
        Catch ex As Exception
            writeLogItem("DetermineLastUpdate - " & ex.Message, False)
        End Try
        oAvailable = ParseVersion(sAvailable)
        If oAvailable Is Nothing Then
            writeLogItem("DetermineLastUpdate - no version from the update service", False)
            If bShowMsg Then
                MsgBox("Unable to connect to the update service." & vbCrLf & "Check your Internet connection and try again later.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Check for Program Updates")
            End If
            Exit Sub
        End If
        writeLogItem("DetermineLastUpdate - available " & sAvailable & ", this " & ProgramVersionText(), False)

        If oAvailable > ParseVersion(ProgramVersionText()) Then
            gbUpdateCheck = False
            Dim frmAsk As New frmAskForUpdate
            frmAsk.ShowDialog()
            frmAsk.Dispose()
            If gbUpdateCheck Then
                If ShellEx(sDownload, EShellShowConstants.essSW_SHOWDEFAULT, "", "", "open", 0) = 0 Then
                    MsgBox("An update to your software is available, but nothing could open its download address:" & vbCrLf & sDownload, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Check for Program Updates")
                End If
            End If
        ElseIf bShowMsg Then
            MsgBox("Your program is up to date (version " & ProgramVersionText() & ").", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Check for Program Updates")
        End If
    End Sub

    ''' <summary>
    ''' Asks the licence service to transfer the licence off this computer. True when it did;
    ''' otherwise sMessage says why (the service's refusal, or that it cannot be reached).
    ''' </summary>
    Public Function TransferLicense(ByVal sKeycode As String, ByVal sOrderNumber As String, ByRef sMessage As String) As Boolean
        Dim Arguments(0) As String, ArgumentVals(0) As String
        Dim sResponse As String = ""
        If Not CallCSTPage("transferlicense.aspx", CSTFields("keycode", sKeycode, "ordernumber", sOrderNumber, "computer", Environment.MachineName), Arguments, ArgumentVals, sResponse, sMessage) Then
            sMessage = "Unable to connect to the licence service. " & sMessage
            TransferLicense = False
        Else
            TransferLicense = (sResponse = "1")
        End If
        writeLogItem("TransferLicense " & sKeycode & " - " & sResponse & " " & sMessage, False)
    End Function

    ''' <summary>
    ''' Opens the licence's page on the vendor's registration dashboard in the browser.
    ''' </summary>
    Public Sub OpenRegDashboard()
        Dim sURL As String = ServiceAddress() & "/BS/regdashboard.aspx?keycode=" & Uri.EscapeDataString(NzText(gsMasterKeycode))
        If ShellEx(sURL, EShellShowConstants.essSW_SHOWDEFAULT, "", "", "open", 0) = 0 Then
            MsgBox("Nothing could open the registration dashboard:" & vbCrLf & sURL, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Registration Dashboard")
        End If
    End Sub

#End Region

End Module
