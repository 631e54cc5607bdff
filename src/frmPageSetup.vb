' Lets the user edit page header and footer text that is kept as named fields through
' GetSpecificField and SetValInDefName. The Load handler picks the layout from the CUSTODIAL
' field. When it is "S", two header/footer pairs (indexes 1 and 2) share one spot, and the Option1
' buttons decide which pair is visible. Otherwise only pair 0 is used. Nothing is written back
' until OK is clicked.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmPageSetup
	Inherits System.Windows.Forms.Form
    '32971    Page Headers and Footers Dialog Box
	Const OPRED As Integer = &HC0
	Const OPBLACK As Integer = &H80000012

    Private Sub bCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bCancel.Click
        ' Closes without calling SetValInDefName, so any edits in the boxes are dropped.
        Me.Close()
    End Sub

    '32972    Write the page header and footer fields to the def file.
    Private Sub bOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bOK.Click
        ' Saves the same pairs that Load filled for this mode. In "S" mode both pairs are written,
        ' including the hidden one, so edits made under either option are kept.
        If GetSpecificField("CUSTODIAL") = "S" Then
            With PageFooter.Item(1)
                SetValInDefName("FOOTERTEXTDK", .Text)
            End With
            With PageHeader.Item(1)
                SetValInDefName("HEADERTEXTDK", .Text)
            End With
            With PageFooter.Item(2)
                SetValInDefName("FOOTERTEXTMK", .Text)
            End With
            With PageHeader.Item(2)
                SetValInDefName("HEADERTEXTMK", .Text)
            End With
        Else
            With PageFooter.Item(0)
                SetValInDefName("FOOTERTEXT", .Text)
            End With
            With PageHeader.Item(0)
                SetValInDefName("HEADERTEXT", .Text)
            End With
        End If
        Me.Close()
    End Sub
	
    '32975   Copy the page header and footer of the selected parent to both parents.
    Private Sub cmdApplyToAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApplyToAll.Click
        Dim hdr As String, ftr As String
        Dim mkorDK As Boolean = True
        ' mkorDK is always True, so each test simply asks whether that option is checked. Option
        ' 2's text wins, and option 1's is used only when option 2 is not checked.
        If mkorDK = Option1.Item(2).Checked Then
            hdr = PageHeader.Item(2).Text
            ftr = PageFooter.Item(2).Text
        ElseIf mkorDK = Option1.Item(1).Checked Then
            hdr = PageHeader.Item(1).Text
            ftr = PageFooter.Item(1).Text
        End If
        PageHeader.Item(2).Text = hdr
        PageFooter.Item(2).Text = ftr
        PageHeader.Item(1).Text = hdr
        PageFooter.Item(1).Text = ftr
    End Sub

    Private Sub frmPageSetup_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Every header and footer box is hidden here. The Option1_CheckedChanged call at the end
        ' then shows only the pair that matches the checked option.
        If GetSpecificField("CUSTODIAL") = "S" Then '''''ADDED 2/20/25
            Option1.Item(1).Visible = True
            Option1.Item(2).Visible = True
            PageHeader.Item(2).Visible = False
            PageHeader.Item(1).Visible = False
            PageFooter.Item(2).Visible = False
            PageFooter.Item(1).Visible = False
            PageHeader.Item(2).Text = GetSpecificField("HEADERTEXTMK")
            PageHeader.Item(1).Text = GetSpecificField("HEADERTEXTDK")
            PageFooter.Item(2).Text = GetSpecificField("FOOTERTEXTMK")
            PageFooter.Item(1).Text = GetSpecificField("FOOTERTEXTDK")
            cmdApplyToAll.Visible = True
            ' The handler acts only if the sender is checked. So pair 2 appears here only if
            ' Option1(2) is already checked when the form loads.
            Call Option1_CheckedChanged(Option1.Item(2), New System.EventArgs())
        Else
            Option1.Item(1).Visible = False
            Option1.Item(2).Visible = False
            PageHeader.Item(0).Visible = True
            PageHeader.Item(2).Visible = False
            PageHeader.Item(1).Visible = False
            PageFooter.Item(0).Visible = True
            PageFooter.Item(2).Visible = False
            PageFooter.Item(1).Visible = False
            PageHeader.Item(0).Text = GetSpecificField("HEADERTEXT")
            PageFooter.Item(0).Text = GetSpecificField("FOOTERTEXT")
            cmdApplyToAll.Visible = False
        End If
    End Sub
	
	Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        ' CheckedChanged fires for the button being unchecked as well. Skipping that event stops
        ' it from hiding the pair that the newly checked button shows.
        If eventSender.Checked Then
            Dim Index As Short = Option1.GetIndex(eventSender)
            Dim SwitchDad As Boolean = False, SwitchMom As Boolean = False
            ' The flags start False, so an index other than 1 or 2 hides both pairs. For example,
            ' index 2 sets SwitchMom, which shows pair 2 and hides pair 1.
            Select Case Index
                Case 1
                    Me.Option1.Item(1).ForeColor = System.Drawing.ColorTranslator.FromOle(OPRED)
                    Me.Option1.Item(2).ForeColor = System.Drawing.ColorTranslator.FromOle(OPBLACK)
                    SwitchDad = True
                Case 2
                    Me.Option1.Item(1).ForeColor = System.Drawing.ColorTranslator.FromOle(OPBLACK)
                    Me.Option1.Item(2).ForeColor = System.Drawing.ColorTranslator.FromOle(OPRED)
                    SwitchMom = True
            End Select
            PageHeader.Item(2).Visible = SwitchMom
            PageHeader.Item(1).Visible = SwitchDad
            PageFooter.Item(2).Visible = SwitchMom
            PageFooter.Item(1).Visible = SwitchDad
        End If
    End Sub

End Class
