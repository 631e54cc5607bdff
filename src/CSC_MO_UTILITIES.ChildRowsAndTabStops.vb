' Keeps the main window's child rows, tab stops and custody-dependent controls in step with the
' number of named children and with the CUSTODIAL value held in F1Book1, and stores firm details
' both in F1Book1 and in the registry. set_child_field_visibility works out a child count from the
' CHILDNAME boxes and passes it to SetVisChildRows, which shows each row and adds or removes its
' spreadsheet row in child order. GetSpecificField is the shared read path: it selects a defined
' name in F1Book1 and returns that cell's text, and the tab and custodian routines branch on the
' result. Option Compare Text makes the string comparisons here case-insensitive, so "s" and "S",
' or "evaluation" and "EVALUATION", choose the same branch.
Option Compare Text
Partial Module CSC_MO_UTILITIES
    ''' <summary>
    ''' Clears every child 5 control and takes child 5 out of the spreadsheet before checking for a
    ''' sixth child. Row 5 is therefore already blank when movechild(6, 5) runs, and the child 6
    ''' spreadsheet row is removed only after its data has been moved.
    ''' </summary>
    Public Sub RemoveNo5Child()
        With FrmMainWin99
            .CHILDNAME(5).Text = ""
            .CHILD5BIRTHDATE.Text = ""
            .CHILD5CUSTODIAN.SelectedIndex = 0
            .CHILD5APPDE.SelectedIndex = 0
            ' Assigning the number 0 to Text stores the string "0" through implicit conversion, so
            ' the amount boxes read as zero rather than blank.
            .CHILD5DAYCAREMOMAMT.Text = 0
            .CHILD5DAYCAREDADAMT.Text = 0
        End With
        add_removechild5FromSpread(False)
        ' Whether a sixth child exists is judged by whether the CHILDNAME(6) box is visible, not
        ' by whether it holds text.
        If FrmMainWin99.CHILDNAME(6).Visible = True Then
            'IF CHILD 6 was there, pop up child6 info to row 5
            movechild(6, 5)
            add_removechild6FromSpread(False)
            child6visibility(True)
        Else
            add_removechild5FromSpread(False)
            child5visibility(True)
        End If

    End Sub
    ''' <summary>
    ''' Unlike RemoveNo5Child, this takes the spreadsheet row out first and then resets the
    ''' controls, and it changes no visibility.
    ''' </summary>
    Public Sub RemoveNo6Child()
        add_removechild6FromSpread(False)
        With FrmMainWin99
            .CHILDNAME(6).Text = ""
            .CHILD6BIRTHDATE.Text = ""
            .CHILD6CUSTODIAN.SelectedIndex = 0
            .CHILD6APPDE.SelectedIndex = 0
            .CHILD6DAYCAREMOMAMT.Text = 0
            .CHILD6DAYCAREDADAMT.Text = 0
        End With
    End Sub
    ''' <summary>
    ''' Each pair of lines selects a defined name in F1Book1 and then writes CtlText, which goes to
    ''' the current selection. Each write must follow its own Selection line, or the value lands in
    ''' the previous cell. The combined city and state text goes into the single CITY cell.
    ''' </summary>
    Public Sub SaveMOPrefToF1Book(ByRef firm As String, ByRef StAddress As String, ByRef ADDRESS2 As String, ByRef CityState As String, ByRef phone As String)
        F1Book1.Selection = F1Book1.get_DefinedName("FIRM")
        F1Book1.CtlText = firm

        F1Book1.Selection = F1Book1.get_DefinedName("STREET")
        F1Book1.CtlText = StAddress

        F1Book1.Selection = F1Book1.get_DefinedName("ADDRESS2")
        F1Book1.CtlText = ADDRESS2

        F1Book1.Selection = F1Book1.get_DefinedName("CITY")
        F1Book1.CtlText = CityState

        F1Book1.Selection = F1Book1.get_DefinedName("PHONE")
        F1Book1.CtlText = phone

    End Sub
    ''' <summary>
    ''' Uses VB's SaveSetting, which writes to the per-user registry area for VB programs.
    ''' Get_sVersion() supplies the application key and "Preferences" is the section, so preferences
    ''' are kept separately for each value Get_sVersion returns.
    ''' </summary>
    Public Sub SaveMOPrefToReg(ByRef firm As String, ByRef StAddress As String, ByRef AddressLn2 As String, ByRef CityState As String, ByRef phone As String)

        '*********************************************************************************************************
        On Error GoTo ErrorHandler
        Dim sTextString As String
        Dim sSection As String    'section in .ini file to write to or read from
        '*********************************************************************************************************
        Dim iResp As Object

        sSection = Get_sVersion()
        SaveSetting(sSection, "Preferences", "firm", firm)
        SaveSetting(sSection, "Preferences", "StAddress", StAddress)
        SaveSetting(sSection, "Preferences", "AddressLn2", AddressLn2)
        SaveSetting(sSection, "Preferences", "CityState", CityState)
        SaveSetting(sSection, "Preferences", "phone", phone)
        ' The SettingsInReg flag is written last. If any earlier write fails, control jumps to the
        ' handler and the flag is not set.
        SaveSetting(sSection, "Preferences", "SettingsInReg", "True")
        Exit Sub
' Any failed write ends up here. The user sees the error number in a message box, and the values
' already written stay in the registry.
ErrorHandler:
        'error handler has been invoked
        iResp = MsgBox("error number " & Err.Number & vbCr &
                                      "Unknown error occurred. Unable to save preferences", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.SystemModal,
                                      sTextString & "Save Preferences")

    End Sub
    ''' <summary>
    ''' Derives the child count from the highest-numbered CHILDNAME slot whose trimmed text is not
    ''' empty. Gaps are ignored: if only names 1 and 4 are filled the count is 4, and if every slot
    ''' from 2 to 6 is blank the count is 1.
    ''' </summary>
    Public Sub set_child_field_visibility()
        writeLogItem("set_child_field_visibility- -ENTERING", False)
        Dim iNumChild As Short

        If Trim(FrmMainWin99.CHILDNAME(6).Text) <> "" Then
            iNumChild = 6
        Else
            If Trim(FrmMainWin99.CHILDNAME(5).Text) <> "" Then
                iNumChild = 5
            Else
                If Trim(FrmMainWin99.CHILDNAME(4).Text) <> "" Then
                    iNumChild = 4
                Else
                    If Trim(FrmMainWin99.CHILDNAME(3).Text) <> "" Then
                        iNumChild = 3
                    Else
                        If Trim(FrmMainWin99.CHILDNAME(2).Text) <> "" Then
                            iNumChild = 2
                        Else
                            iNumChild = 1
                        End If
                    End If
                End If
            End If
        End If
        ' DoEvents lets pending UI messages run before rows are shown or hidden.
        Application.DoEvents()

        ' Show only the # of children
        If gsInstallType = "EVALUATION" Then
            ' An EVALUATION install always gets exactly two rows, whatever was counted. This holds
            ' even when only one name was entered.
            iNumChild = 2
        End If
        Call SetVisChildRows(iNumChild)
        Application.DoEvents()

        writeLogItem("set_child_field_visibility- -EXITING", False)

    End Sub

    ''' <summary>
    ''' Child 1 is always shown. Each later child's row and spreadsheet entry are turned on only
    ''' when iNumchildren reaches that child's number. For example, with 4 children the calls for
    ''' children 2 to 4 get True and those for 5 and 6 get False.
    ''' </summary>
    Public Sub SetVisChildRows(ByVal iNumchildren As Short)
        'does what needs to be done to isolate rows of the spreadsheet and the textboxes
        'that are not visible.
        Dim iNum As Integer
        ' The tab is disabled while the rows are rebuilt and enabled again after the last
        ' spreadsheet step, or after a failed step.
        FrmMainWin99.SSTab1.Enabled = False 'made 1 change turns screen locked
        writeLogItem("SetVisChildRows- -iNumchildren=" & iNumchildren, False)
        On Error GoTo SetVisChildRowsError

        iNum = 0
        child1visibility(True)

        iNum = iNum + 1
        child2visibility(iNumchildren >= 2)

        iNum = iNum + 1
        child3visibility(iNumchildren >= 3)

        iNum = iNum + 1
        child4visibility(iNumchildren >= 4)

        iNum = iNum + 1
        child5visibility(iNumchildren >= 5)

        iNum = iNum + 1
        ' All control visibility is set before any spreadsheet row is added or removed. Child 1
        ' has no spreadsheet call here.
        child6visibility(iNumchildren >= 6)

        iNum = iNum + 1

        iNum = iNum + 1
        add_removeChild2FromSpread(iNumchildren >= 2)

        iNum = iNum + 1
        add_removechild3FromSpread(iNumchildren >= 3)

        iNum = iNum + 1
        add_removechild4FromSpread(iNumchildren >= 4)

        iNum = iNum + 1
        add_removechild5FromSpread(iNumchildren >= 5)

        iNum = iNum + 1
        add_removechild6FromSpread(iNumchildren >= 6)

        iNum = iNum + 1

        Application.DoEvents()
        FrmMainWin99.SSTab1.Enabled = True
        writeLogItem("SetVisChildRows- -EXITING", False)

        Exit Sub
SetVisChildRowsError:

        ' The first failing step skips every later step. Rows after the failure keep their earlier
        ' visibility and spreadsheet state, and only the tab is re-enabled.
        writeLogItem("ERROR  - SetVisChildRows- -num= " & iNum & " - err.number =" & Err.Number, False)
        FrmMainWin99.SSTab1.Enabled = True
    End Sub
    Public Sub ResetChildrenControlHeights()
    End Sub
    ''' <summary>
    ''' The Set*Tabs routines only ever turn TabStop on. Controls whose tab stop was turned off
    ''' elsewhere are restored here, and nothing is turned off.
    ''' </summary>
    Public Sub Set0Tabs()
        With FrmMainWin99
            .ATTORNEYFOR.TabStop = True
            .COURTLINE2.TabStop = True
            .CAPTIONLINE1.TabStop = True
            .CASENO.TabStop = True
            .COURTNO.TabStop = True
            .RESPONDENT.TabStop = True
            .PETITIONER.TabStop = True
            .FORWHO.TabStop = True
            .bNextPage1.TabStop = True
            .COURTNAME.TabStop = True
            .OTHERFORWHO.TabStop = True
            .ASOFDATE.TabStop = True
            .USETODAY.TabStop = True
        End With
    End Sub
    Public Sub Set1Tabs()
        With FrmMainWin99
            .CHILD1BIRTHDATE.TabStop = True
            .CHILD2BIRTHDATE.TabStop = True
            .CHILD3BIRTHDATE.TabStop = True
            .CHILD4BIRTHDATE.TabStop = True
            .CHILD5BIRTHDATE.TabStop = True
            .CHILD6BIRTHDATE.TabStop = True

            .CHILDNAME(1).TabStop = True
            .CHILDNAME(2).TabStop = True
            .CHILDNAME(3).TabStop = True
            .CHILDNAME(4).TabStop = True
            .CHILDNAME(5).TabStop = True
            .CHILDNAME(6).TabStop = True

            .CHILD1CUSTODIAN.TabStop = True
            .CHILD2CUSTODIAN.TabStop = True
            .CHILD3CUSTODIAN.TabStop = True
            .CHILD4CUSTODIAN.TabStop = True
            .CHILD5CUSTODIAN.TabStop = True
            .CHILD6CUSTODIAN.TabStop = True

            .CHILD1APPDE.TabStop = True
            .CHILD2APPDE.TabStop = True
            .CHILD3APPDE.TabStop = True
            .CHILD4APPDE.TabStop = True
            .CHILD5APPDE.TabStop = True
            .CHILD6APPDE.TabStop = True

            .CHILD1DAYCAREMOMAMT.TabStop = True
            .CHILD2DAYCAREMOMAMT.TabStop = True
            .CHILD3DAYCAREMOMAMT.TabStop = True
            .CHILD4DAYCAREMOMAMT.TabStop = True
            .CHILD5DAYCAREMOMAMT.TabStop = True
            .CHILD6DAYCAREMOMAMT.TabStop = True

            .CHILD1DAYCAREDADAMT.TabStop = True
            .CHILD2DAYCAREDADAMT.TabStop = True
            .CHILD3DAYCAREDADAMT.TabStop = True
            .CHILD4DAYCAREDADAMT.TabStop = True
            .CHILD5DAYCAREDADAMT.TabStop = True
            .CHILD6DAYCAREDADAMT.TabStop = True

            .MFASUPPORTMOM.TabStop = True
            .MFASUPPORTDAD.TabStop = True

            .MOMMFA.TabStop = True
            .DADMFA.TabStop = True
            .MOMMFAKIDS.TabStop = True
            .DADMFAKIDS.TabStop = True
            .bNextPage2.TabStop = True
        End With
    End Sub
    Public Sub Set2Tabs()
        With FrmMainWin99
            .PERIOD.TabStop = True
            .MOMWAGES.TabStop = True
            .DADWAGES.TabStop = True
            .MOMOTHINCOME.TabStop = True
            .DADOTHINCOME.TabStop = True
            .MOMSSEGROSS.TabStop = True
            .DADSSEGROSS.TabStop = True
            .DADBUSEXP.TabStop = True
            .MOMBUSEXP.TabStop = True
            .EXTENDEDINC.TabStop = True
            .MOMAGI.TabStop = True
            .DADAGI.TabStop = True
            .bNextPage3.TabStop = True
        End With
    End Sub
    ''' <summary>
    ''' The overnight and cohabit visibility updates run before the tab stops are set, with DoEvents
    ''' after each so their UI changes are processed first.
    ''' </summary>
    Public Sub Set3Tabs()
        SetOvernightAdjustmentVisibility()
        Application.DoEvents()
        SetCohabitAdjustmentVisibility()
        Application.DoEvents()
        With FrmMainWin99
            .MOMOTHCS.TabStop = True
            .DADOTHCS.TabStop = True
            .MAINTDAD.TabStop = True
            .OTHERMAINTMOM.TabStop = True
            .OTHERMAINTDAD.TabStop = True
            ' Which income-adjustment controls get tab stops depends on the CUSTODIAL value; see
            ' setContingentIncomeAdjustmentsTabs.
            setContingentIncomeAdjustmentsTabs()
            .bNextPage4.TabStop = True
        End With

        Application.DoEvents()
    End Sub

    Public Sub Set5Tabs()
    End Sub
    ''' <summary>
    ''' Page 4 only refreshes cohabit adjustment visibility and sets no tab stops.
    ''' </summary>
    Public Sub Set4Tabs()
        SetCohabitAdjustmentVisibility()
    End Sub
    Public Sub SetMOChildErrorFocus(ByVal iInvalidChild As Short, ByVal iLeftMostFieldError As Short)

    End Sub
    Public Sub SetMoSplitcustodyLabelVisibility()


        ' Label33 is shown only when CUSTODIAL is "S". Any other value, including the DBNull that
        ' GetSpecificField returns on a read error, hides it.
        If GetSpecificField("CUSTODIAL") = "S" Then
            FrmMainWin99.Label33.Visible = True
        Else
            FrmMainWin99.Label33.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Gives tab stops to the single-value adjustment controls when CUSTODIAL is "M" or "F", and to
    ''' the per-parent DK/MK variants when it is "S". For any other value nothing is changed.
    ''' Because this only sets TabStop to True, controls from the other set keep whatever tab stop
    ''' they already had.
    ''' </summary>
    Public Sub setContingentIncomeAdjustmentsTabs()
        Dim sValue As Object
        sValue = GetSpecificField("CUSTODIAL")

        With FrmMainWin99
            If sValue = "M" OrElse sValue = "F" Then
                .OVERNIGHTS.TabStop = True
                .USEOPTIONALAMT.TabStop = True
                .MOMMEDINS.TabStop = True
                .DADMEDINS.TabStop = True
                .MOMEXMEDICAL.TabStop = True
                .DADEXMEDICAL.TabStop = True
                .MOMSPNEEDS.TabStop = True
                .DADSPNEEDS.TabStop = True
                .COHABIT.TabStop = True

            Else

                If sValue = "S" Then

                    .MOMOVERNIGHTS.TabStop = True
                    .DADOVERNIGHTS.TabStop = True
                    .MOMUSEOPTIONALAMT.TabStop = True
                    .DADUSEOPTIONALAMT.TabStop = True

                    .MOMMEDINSDK.TabStop = True
                    .MOMMEDINSMK.TabStop = True
                    .DADMEDINSDK.TabStop = True
                    .DADMEDINSMK.TabStop = True

                    .MOMEXMEDICALDK.TabStop = True
                    .MOMEXMEDICALMK.TabStop = True
                    .DADEXMEDICALDK.TabStop = True
                    .DADEXMEDICALMK.TabStop = True

                    .MOMSPNEEDSDK.TabStop = True
                    .MOMSPNEEDSMK.TabStop = True
                    .DADSPNEEDSDK.TabStop = True
                    .DADSPNEEDSMK.TabStop = True

                    .MOMCOHABIT.TabStop = True
                    .DADCOHABIT.TabStop = True
                End If
            End If
        End With

    End Sub
    Public Sub SetChildCustodianVisibility()

        ' When CUSTODIAL is "S", the custodian boxes are shown for the highest visible child row
        ' and every row below it, and hidden above it. For example, if CHILDNAME(4) is visible but
        ' rows 5 and 6 are not, boxes 1 to 4 show and 5 and 6 hide.
        If GetSpecificField("CUSTODIAL") = "S" Then
            FrmMainWin99.Label36(0).Visible = True
            ' Select Case True runs the first case whose CHILDNAME box is visible, checking from
            ' row 6 down. If no CHILDNAME box is visible, no case runs, so Label36(0) is shown
            ' while the custodian boxes keep their previous visibility.
            Select Case True
                Case FrmMainWin99.CHILDNAME(6).Visible
                    FrmMainWin99.CHILD6CUSTODIAN.Visible = True
                    FrmMainWin99.CHILD5CUSTODIAN.Visible = True
                    FrmMainWin99.CHILD4CUSTODIAN.Visible = True
                    FrmMainWin99.CHILD3CUSTODIAN.Visible = True
                    FrmMainWin99.CHILD2CUSTODIAN.Visible = True
                    FrmMainWin99.CHILD1CUSTODIAN.Visible = True
                Case FrmMainWin99.CHILDNAME(5).Visible
                    FrmMainWin99.CHILD6CUSTODIAN.Visible = False
                    FrmMainWin99.CHILD5CUSTODIAN.Visible = True
                    FrmMainWin99.CHILD4CUSTODIAN.Visible = True
                    FrmMainWin99.CHILD3CUSTODIAN.Visible = True
                    FrmMainWin99.CHILD2CUSTODIAN.Visible = True
                    FrmMainWin99.CHILD1CUSTODIAN.Visible = True
                Case FrmMainWin99.CHILDNAME(4).Visible
                    FrmMainWin99.CHILD6CUSTODIAN.Visible = False
                    FrmMainWin99.CHILD5CUSTODIAN.Visible = False
                    FrmMainWin99.CHILD4CUSTODIAN.Visible = True
                    FrmMainWin99.CHILD3CUSTODIAN.Visible = True
                    FrmMainWin99.CHILD2CUSTODIAN.Visible = True
                    FrmMainWin99.CHILD1CUSTODIAN.Visible = True
                Case FrmMainWin99.CHILDNAME(3).Visible
                    FrmMainWin99.CHILD6CUSTODIAN.Visible = False
                    FrmMainWin99.CHILD5CUSTODIAN.Visible = False
                    FrmMainWin99.CHILD4CUSTODIAN.Visible = False
                    FrmMainWin99.CHILD3CUSTODIAN.Visible = True
                    FrmMainWin99.CHILD2CUSTODIAN.Visible = True
                    FrmMainWin99.CHILD1CUSTODIAN.Visible = True
                Case FrmMainWin99.CHILDNAME(2).Visible
                    FrmMainWin99.CHILD6CUSTODIAN.Visible = False
                    FrmMainWin99.CHILD5CUSTODIAN.Visible = False
                    FrmMainWin99.CHILD4CUSTODIAN.Visible = False
                    FrmMainWin99.CHILD3CUSTODIAN.Visible = False
                    FrmMainWin99.CHILD2CUSTODIAN.Visible = True
                    FrmMainWin99.CHILD1CUSTODIAN.Visible = True
                Case FrmMainWin99.CHILDNAME(1).Visible
                    FrmMainWin99.CHILD6CUSTODIAN.Visible = False
                    FrmMainWin99.CHILD5CUSTODIAN.Visible = False
                    FrmMainWin99.CHILD4CUSTODIAN.Visible = False
                    FrmMainWin99.CHILD3CUSTODIAN.Visible = False
                    FrmMainWin99.CHILD2CUSTODIAN.Visible = False
                    FrmMainWin99.CHILD1CUSTODIAN.Visible = True

            End Select
        Else
            FrmMainWin99.Label36(0).Visible = False
            FrmMainWin99.CHILD6CUSTODIAN.Visible = False
            FrmMainWin99.CHILD5CUSTODIAN.Visible = False
            FrmMainWin99.CHILD4CUSTODIAN.Visible = False
            FrmMainWin99.CHILD3CUSTODIAN.Visible = False
            FrmMainWin99.CHILD2CUSTODIAN.Visible = False
            FrmMainWin99.CHILD1CUSTODIAN.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Hides the overnight and visitation controls and the first ChildMom/ChildDAD elements.
    ''' Nothing here shows them again.
    ''' </summary>
    Public Sub SetOvernightVisOff()
        With FrmMainWin99
            .OVERNIGHTS.Visible = False
            .VISITPERCENT.Visible = False
            .VISITADJUST.Visible = False
            .USEOPTIONALAMT.Visible = False
            .ChildMom(0).Visible = False
            .ChildDAD(0).Visible = False
        End With
    End Sub
    '************
    Public Function GetSpecificField(ByRef sFieldName As String) As Object
        'all field only paramters
        On Error GoTo ErrorHandler

        ' If the name is not defined, or either call raises an error, the handler returns
        ' DBNull.Value instead of raising the error.
        F1Book1.Selection = F1Book1.get_DefinedName(sFieldName)
        GetSpecificField = F1Book1.CtlText
        Exit Function

ErrorHandler:
        ' Callers compare the result with strings such as "S", so on this path none of their
        ' branches for real values are taken.
        GetSpecificField = System.DBNull.Value
        Exit Function
    End Function

End Module
