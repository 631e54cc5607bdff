' Shows, hides and moves the cohabitation and overnight/visitation controls on FrmMainWin99
' according to the stored CUSTODIAL field, and sets the form's tooltips. For "S" each parent gets
' their own controls. For "M" or "F" a single shared control is placed in the dad or mom column
' respectively. After a control is shown, its change or selection handler is called directly so
' that values derived from it are refreshed. A cohabitation combo that gets hidden has its field
' reset to "N" in the F1 book. Option Compare Text makes every Select Case and "Y" test below
' case-insensitive, so a stored "s" or "y" matches too.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.OleDb


Partial Module CSC_MO_UTILITIES
	''' <summary>
	''' Runs every check off stored fields rather than the combos themselves. If CUSTODIAL is none
	''' of S, M or F, no branch runs and only the label gets hidden.
	''' </summary>
	Public Sub SetCohabitAdjustmentVisibility()
		Dim dadColumnLeft As Integer
		Dim momColumnLeft As Integer

		' Both column positions are kept in twips and turned back into pixels when assigned.
		momColumnLeft = VB6.PixelsToTwipsX(FrmMainWin99.MOMUSEOPTIONALAMT.Left)
		dadColumnLeft = VB6.PixelsToTwipsX(FrmMainWin99.DADUSEOPTIONALAMT.Left)

		' The label starts hidden and is shown again by any branch that makes a combo visible.
		' With two parent combos, either one alone is enough to keep it visible.
		FrmMainWin99.lblCohabit.Visible = False
		Select Case GetSpecificField("CUSTODIAL")
			Case "S"
				' Shared custody uses the per-parent combos, so the single combo is hidden here.
				' Its value in the F1 book is left as it is.
				FrmMainWin99.COHABIT.Visible = False

				'added 11/23/2004
				'Dad and mom may have selected cohabitation adj but adjustment no longer applies because of change in overnights
				'when mom shared custody, for example


				If GetSpecificField("DISPLAYMOMCOHABIT") = "Y" Then
					' The mom combo is placed in the dad column, and the dad combo in the mom
					' column.
					FrmMainWin99.MOMCOHABIT.Left = VB6.TwipsToPixelsX(dadColumnLeft)
					FrmMainWin99.lblCohabit.Visible = True
					FrmMainWin99.MOMCOHABIT.Visible = True
					' The handler is called with a Nothing sender, as if the user had just picked
					' the current entry, so anything it derives from the selection is recomputed.
					' The handler must therefore not depend on its sender.
					FrmMainWin99.MOMCOHABIT_SelectedIndexChanged(Nothing, New System.EventArgs())
				Else
					FrmMainWin99.MOMCOHABIT.Visible = False
					' Resetting to "N" keeps a choice made before the combo was hidden from
					' staying in the F1 book. The same pattern is used for the dad combo and the
					' single combo.
					CSC_Utilities.ResetFieldInF1Book(FrmMainWin99.MOMCOHABIT.Name, "N", False)

				End If

				If GetSpecificField("DISPLAYDADCOHABIT") = "Y" Then
					FrmMainWin99.DADCOHABIT.Left = VB6.TwipsToPixelsX(momColumnLeft)
					FrmMainWin99.lblCohabit.Visible = True
					FrmMainWin99.DADCOHABIT.Visible = True
					FrmMainWin99.DADCOHABIT_SelectedIndexChanged(Nothing, New System.EventArgs())
				Else
					FrmMainWin99.DADCOHABIT.Visible = False
					CSC_Utilities.ResetFieldInF1Book(FrmMainWin99.DADCOHABIT.Name, "N", False)
				End If


			' With CUSTODIAL "M", the single combo goes in the dad column. Both per-parent combos
			' are hidden whatever the display flags say.
			Case "M"
				FrmMainWin99.MOMCOHABIT.Visible = False
				FrmMainWin99.DADCOHABIT.Visible = False
				If GetSpecificField("DISPLAYCOHABIT") = "Y" Then
					FrmMainWin99.COHABIT.Left = VB6.TwipsToPixelsX(dadColumnLeft)
					FrmMainWin99.lblCohabit.Visible = True
					FrmMainWin99.COHABIT.Visible = True
					' TabStop is switched on only in the M and F branches. The S branch leaves the
					' per-parent combos' TabStop as it was.
					FrmMainWin99.COHABIT.TabStop = True
					FrmMainWin99.COHABIT_SelectedIndexChanged(Nothing, New System.EventArgs())
				Else
					FrmMainWin99.COHABIT.Visible = False
					CSC_Utilities.ResetFieldInF1Book(FrmMainWin99.COHABIT.Name, "N", False)

				End If
			Case "F"
				FrmMainWin99.MOMCOHABIT.Visible = False
				FrmMainWin99.DADCOHABIT.Visible = False

				If GetSpecificField("DISPLAYCOHABIT") = "Y" Then
					' Mirror of the M branch: with "F", the single combo sits in the mom column.
					FrmMainWin99.COHABIT.Left = VB6.TwipsToPixelsX(momColumnLeft)
					FrmMainWin99.lblCohabit.Visible = True
					FrmMainWin99.COHABIT.Visible = True
					FrmMainWin99.COHABIT.TabStop = True
					FrmMainWin99.COHABIT_SelectedIndexChanged(Nothing, New System.EventArgs())
				Else
					FrmMainWin99.COHABIT.Visible = False
					CSC_Utilities.ResetFieldInF1Book(FrmMainWin99.COHABIT.Name, "N", False)
				End If
		End Select

	End Sub

    ''' <summary>
    ''' Moves the shared overnight, percent, adjustment and optional-amount controls into one
    ''' parent's column for M or F, or shows both parents' sets for S. It also matches the
    ''' print-worksheet menu to one worksheet or two.
    ''' </summary>
    Public Sub SetOvernightAdjustmentVisibility()

        Select Case GetSpecificField("CUSTODIAL")
            Case "M"
                ' The Left values are copied pixel for pixel, with no twips conversion. Both
                ' controls report position in the same unit.
                FrmMainWin99.OVERNIGHTS.Left = FrmMainWin99.DADOVERNIGHTS.Left
                FrmMainWin99.VISITPERCENT.Left = FrmMainWin99.DADVISITPERCENT.Left
                FrmMainWin99.VISITADJUST.Left = FrmMainWin99.DADVISITADJUST.Left
                ' USEOPTIONALAMT is moved and shown in the M branch. The F branch moves it but
                ' leaves its visibility as it was.
                FrmMainWin99.USEOPTIONALAMT.Left = FrmMainWin99.DADUSEOPTIONALAMT.Left


                FrmMainWin99.OVERNIGHTS.Visible = True
                FrmMainWin99.VISITPERCENT.Visible = True
                FrmMainWin99.VISITADJUST.Visible = True
                FrmMainWin99.USEOPTIONALAMT.Visible = True

                FrmMainWin99.MOMOVERNIGHTS.Visible = False
                FrmMainWin99.MOMVISITPERCENT.Visible = False
                FrmMainWin99.MOMVISITADJUST.Visible = False
                FrmMainWin99.MOMUSEOPTIONALAMT.Visible = False

                FrmMainWin99.DADOVERNIGHTS.Visible = False
                FrmMainWin99.DADVISITPERCENT.Visible = False
                FrmMainWin99.DADVISITADJUST.Visible = False
                FrmMainWin99.DADUSEOPTIONALAMT.Visible = False

                ' Index 0 of each child control array is shown only for shared custody and hidden
                ' for M and F.
                FrmMainWin99.ChildMom(0).Visible = False
                FrmMainWin99.ChildDAD(0).Visible = False

                ' One worksheet is printed for M or F, so items 1 and 2 are hidden. The S branch
                ' changes the caption and shows them.
                FrmMainWin99.mnuPrtWorksheet(0).Text = "Print worksheet for filing"

                FrmMainWin99.mnuPrtWorksheet(1).Visible = False
                FrmMainWin99.mnuPrtWorksheet(2).Visible = False

            Case "F"
                FrmMainWin99.OVERNIGHTS.Left = FrmMainWin99.MOMOVERNIGHTS.Left
                FrmMainWin99.VISITPERCENT.Left = FrmMainWin99.MOMVISITPERCENT.Left
                FrmMainWin99.VISITADJUST.Left = FrmMainWin99.MOMVISITADJUST.Left
                FrmMainWin99.USEOPTIONALAMT.Left = FrmMainWin99.MOMUSEOPTIONALAMT.Left

                FrmMainWin99.MOMOVERNIGHTS.Visible = False
                FrmMainWin99.MOMVISITPERCENT.Visible = False
                FrmMainWin99.MOMVISITADJUST.Visible = False
                FrmMainWin99.MOMUSEOPTIONALAMT.Visible = False

                FrmMainWin99.DADOVERNIGHTS.Visible = False
                FrmMainWin99.DADVISITPERCENT.Visible = False
                FrmMainWin99.DADVISITADJUST.Visible = False
                FrmMainWin99.DADUSEOPTIONALAMT.Visible = False

                FrmMainWin99.OVERNIGHTS.Visible = True
                FrmMainWin99.VISITPERCENT.Visible = True
                FrmMainWin99.VISITADJUST.Visible = True

                FrmMainWin99.ChildMom(0).Visible = False
                FrmMainWin99.ChildDAD(0).Visible = False

                ' Only the F branch refreshes the shared overnights control through its change
                ' handler. The M branch shows the same controls without calling it.
                FrmMainWin99.OVERNIGHTS_Change(Nothing, New System.EventArgs())


                FrmMainWin99.mnuPrtWorksheet(0).Text = "Print worksheet for filing"

                FrmMainWin99.mnuPrtWorksheet(1).Visible = False
                FrmMainWin99.mnuPrtWorksheet(2).Visible = False

            Case "S"
                FrmMainWin99.MOMOVERNIGHTS.Visible = True
                FrmMainWin99.MOMVISITPERCENT.Visible = True
                FrmMainWin99.MOMVISITADJUST.Visible = True


                FrmMainWin99.DADOVERNIGHTS.Visible = True
                FrmMainWin99.DADVISITPERCENT.Visible = True
                FrmMainWin99.DADVISITADJUST.Visible = True

                FrmMainWin99.OVERNIGHTS.Visible = False
                FrmMainWin99.VISITPERCENT.Visible = False
                FrmMainWin99.VISITADJUST.Visible = False
                FrmMainWin99.USEOPTIONALAMT.Visible = False

                FrmMainWin99.ChildMom(0).Visible = True
                FrmMainWin99.ChildDAD(0).Visible = True

                ' The dad handler runs before the mom handler. If either handler reads the other
                ' parent's value, the mom recalculation sees the dad result.
                FrmMainWin99.DADOVERNIGHTS_Change(Nothing, New System.EventArgs())
                FrmMainWin99.MOMOVERNIGHTS_change(Nothing, New System.EventArgs())


                FrmMainWin99.mnuPrtWorksheet(0).Text = "Print both worksheets for filing"

                FrmMainWin99.mnuPrtWorksheet(1).Visible = True
                FrmMainWin99.mnuPrtWorksheet(2).Visible = True

        End Select
    End Sub
	

	''' <summary>
	''' Every call goes through the form's single ToolTip1 instance. Calling this again only
	''' overwrites the same texts.
	''' </summary>
	Public Sub setToolTipTextFRMMAINWIN()

		' With Resume Next, a control that fails (for example, a missing array index) is skipped
		' silently, and the remaining tooltips are still set.
		On Error Resume Next

		' The child name array is addressed from 1 to 6; index 0 gets no tooltip.
		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILDNAME(1), "Enter the child's first name or other desired identifier")
		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILDNAME(2), "Enter the child's first name or other desired identifier")
		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILDNAME(3), "Enter the child's first name or other desired identifier")
		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILDNAME(4), "Enter the child's first name or other desired identifier")
		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILDNAME(5), "Enter the child's first name or other desired identifier")
		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILDNAME(6), "Enter the child's first name or other desired identifier")

		' Each of the six birthdate boxes is a separately named control rather than an array
		' element, so each one is listed by name.
		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD1BIRTHDATE, "You may use MMDDYY or MMDDYYYY format")
		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD2BIRTHDATE, "You may use MMDDYY or MMDDYYYY format")
		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD3BIRTHDATE, "You may use MMDDYY or MMDDYYYY format")
		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD4BIRTHDATE, "You may use MMDDYY or MMDDYYYY format")
		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD5BIRTHDATE, "You may use MMDDYY or MMDDYYYY format")
		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD6BIRTHDATE, "You may use MMDDYY or MMDDYYYY format")

		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.MOMMFA, "This adjustment may not be available; touch F1 for the Help file")
		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.DADMFA, "This adjustment may not be available; touch F1 for the Help file")

		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.MOMWAGES, "Enter wages before any deductions")
		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.MOMOTHINCOME, "Includes interest, dividends")


		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.DADWAGES, "Enter wages before any deductions")
		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.DADOTHINCOME, "Includes interest, dividends")

        FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.MOMMEDINS, "Portion of premium for children on this worksheet only")

        ' The MOM daycare fields are labelled Petitioner and the DAD fields Respondent. The same
        ' pairing applies to all six children.
        FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD1DAYCAREMOMAMT, "Enter the amount paid by Petitioner for work-related daycare")
        FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD2DAYCAREMOMAMT, "Enter the amount paid by Petitioner for work-related daycare")
        FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD3DAYCAREMOMAMT, "Enter the amount paid by Petitioner for work-related daycare")
        FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD4DAYCAREMOMAMT, "Enter the amount paid by Petitioner for work-related daycare")
        FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD5DAYCAREMOMAMT, "Enter the amount paid by Petitioner for work-related daycare")
        FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD6DAYCAREMOMAMT, "Enter the amount paid by Petitioner for work-related daycare")
        FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD1DAYCAREDADAMT, "Enter the amount paid by Respondent for work-related daycare")
        FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD2DAYCAREDADAMT, "Enter the amount paid by Respondent for work-related daycare")
        FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD3DAYCAREDADAMT, "Enter the amount paid by Respondent for work-related daycare")
        FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD4DAYCAREDADAMT, "Enter the amount paid by Respondent for work-related daycare")
        FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD5DAYCAREDADAMT, "Enter the amount paid by Respondent for work-related daycare")
        FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.CHILD6DAYCAREDADAMT, "Enter the amount paid by Respondent for work-related daycare")

        FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.DADMEDINS, "Portion of premium for children on this worksheet only")


		' Amounts paid are entered as negatives, for example -200 for 200 paid. The MAINTDAD
		' tooltip below follows the same sign rule.
		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.MOMOTHCS, "Enter negative amount for sums paid")
		FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.DADOTHCS, "Enter negative amount for sums paid")

        FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.MAINTDAD, "Enter negative amount for sums paid")

        FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.USETODAY, "Select date to use for report.")
        ' The as-of date chooses which order the calculations use, while USETODAY relates only to
        ' the report date.
        FrmMainWin99.ToolTip1.SetToolTip(FrmMainWin99.ASOFDATE, "Enter a date. Used to select order used in calculations")


    End Sub
	Public Sub SetTrusteeFee(ByRef dollar As String, ByRef MAXFEE As String, ByRef Percent As String, ByRef trusteefee As String)

	End Sub
	

End Module
