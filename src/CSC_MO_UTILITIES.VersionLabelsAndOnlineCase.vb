Option Compare Text
Imports dbiDropDate
Imports RestSharp

Partial Module CSC_MO_UTILITIES

    Public Structure PRINTRANGEDEF
        '*********************************************************
        ' this structure contains a list of the FORMS
        ' controlled by the print range ( page range ) property
        '     Adding a form to this LIST adds it to the print range as well
        '     The order of LIST determines the page order when printing the specified range

        ' keep this list in order of printing...

        ' added Tax Adjustment Worksheets
        Dim VIEWTAXADJUSTMOM As Boolean
        Dim VIEWTAXADJUSTDAD As Boolean
        Dim VIEWTAXADJUSTSHARED As Boolean
        Dim VIEWTAXADJUST As Boolean

        ' now for the basic entry forms - not covers
        Dim VIEWCOVER As Boolean
        Dim VIEWMOMPAGE1 As Boolean
        Dim VIEWMOMPAGE2 As Boolean
        Dim VIEWDADPAGE1 As Boolean
        Dim VIEWDADPAGE2 As Boolean
        Dim VIEWPAGE1 As Boolean
        Dim VIEWPAGE2 As Boolean
        Dim VIEWDATA As Boolean
        ' separating the PART II from first sheet of PART III since the form is custom for CA now
        Dim VIEWDATADIVIDED As Boolean

        ' tax schedule table ( not a form )
        Dim TAXTABLE As Boolean

    End Structure

    Public Sub SetKS12KBS(ByRef FileName As String, Optional ByRef nVersOverride As Int32 = 0)

    End Sub

     Public Function AddPre2012DefNameDefaults(ByRef InputData As Object, ByRef Cellcontent As Object) As Boolean


    End Function

    Public Sub RefreshVersionSpecificLabels()


    End Sub

    Public Sub SetKSPTUSERMODE(ByRef nVal As Int32)
        ' do nothing in this client

    End Sub

    Public Sub RefreshGTControls(ByRef oControlname As System.Windows.Forms.Control, ByRef vCellContent As Object)


    End Sub

    Public Sub DisplayAO284Warning(ByRef fname As String)

    End Sub

    Public Sub SetLabelsforOlderVersion()

    End Sub

    Public Sub SetEsignature()

    End Sub

    Public Function LowIncomeLimitsApply() As Boolean

        ' Any error while reading the fields reports that low-income limits do not apply.
        On Error GoTo Err_

        LowIncomeLimitsApply = False


        ' Option Compare Text makes this test case-insensitive, so "s" also selects the
        ' shared-custody path.
        If GetSpecificField("CUSTODIAL") = "S" Then
            ' In shared custody the limits apply when either parent's flag holds anything other
            ' than "0".
            If (GetSpecificField("LOWINCOMEAPPLIESMK") <> "0") Or
         (GetSpecificField("LOWINCOMEAPPLIESDK") <> "0") Then

                LowIncomeLimitsApply = True
            Else
                LowIncomeLimitsApply = False
            End If
        Else
            ' Otherwise a single flag decides; any value other than "0" turns the limits on.
            If GetSpecificField("LOWINCOMEAPPLIES") <> "0" Then
                LowIncomeLimitsApply = True
            Else
                LowIncomeLimitsApply = False
            End If
        End If

        Exit Function
Err_:
        LowIncomeLimitsApply = False

    End Function

    Public Function SetCSTLinkStatus(ByRef nAllowCSTLink As Int32) As Boolean

        ' This function will set the CST link status
        ' based on the state of the nAllowCSTLink flag

        On Error GoTo Err_trap

        ' Any nonzero flag enables the menu, not only 1.
        If nAllowCSTLink = 0 Then
            FrmMainWin99.mnuCST.Enabled = False
        Else
            FrmMainWin99.mnuCST.Enabled = True
        End If


        Exit Function
' If setting the menu fails, it is left disabled.
Err_trap:
        FrmMainWin99.mnuCST.Enabled = False
        Exit Function

    End Function

    Public Function SetCSTCaseNumVisibility() As Boolean

        Dim nCurrentCase As Integer

        nCurrentCase = GetCurrentCSTCaseNum()
        ' Zero or a negative number means there is no current online case, so the label is hidden
        ' instead of showing a number.
        If nCurrentCase > 0 Then
            FrmMainWin99.label1(55).Text = "Alvotra Online Case Number: " & CStr(nCurrentCase)
            FrmMainWin99.label1(55).Visible = True
        Else
            FrmMainWin99.label1(55).Visible = False
        End If

    End Function

End Module
