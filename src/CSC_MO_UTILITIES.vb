Imports System.Runtime.InteropServices
Imports System.Reflection
Imports RestSharp
Imports Microsoft.VisualBasic.CompilerServices
Imports MO.CSC_Utilities
Imports MO.CSC_GLOBALS
Imports MO.CSC_GLOBALS_Forms

Partial Module CSC_MO_UTILITIES

    ''' <summary>
    ''' Registry access right for reading a key's values, as in the Win32 KEY_QUERY_VALUE constant.
    ''' </summary>
    Public Const KEY_QUERY_VALUE As Integer = 1

#Region "Add Remove Members"

    ''' <summary>
    ''' Copies child 1's entries from the form into the F1 book, or clears both the form controls
    ''' and the matching book fields. The six routines follow the same steps with their own child
    ''' number, so a change to one must be repeated in the others.
    ''' </summary>
    Public Sub add_removeChild1FromSpread(ByRef bAdd As Boolean)

        ' CHILDNAME.Item(1) is child 1's name box. Each routine uses its own child number in that
        ' index, in the literal book key and in the birthdate call.

        If bAdd Then
            ' The name's book key is a literal, while every other field is keyed by its control's
            ' Name, so renaming a control changes which book field it writes. The custodian and
            ' designation handlers below are called directly with a Nothing sender, so they must
            ' not read sender.
            ResetFieldInF1Book("CHILD1NAME", frmMainWin99.CHILDNAME.Item(1).Text, False)

            ' set the custody CODE
            frmMainWin99.CHILD1CUSTODIAN_SelectedIndexChanged(Nothing, New System.EventArgs())

            ' This call gets the same CHILD1APPDE control that is refreshed at the end of this
            ' branch, so keep that refresh after it. The trailing 1 is the child number and must
            ' match the CHILDNAME index used for this child.
            LoseFocusForChildBirthdate_withoutsettingsstabtag(frmMainWin99.CHILD1BIRTHDATE,
                frmMainWin99.CHILD1APPDE, frmMainWin99.CHILDNAME.Item(1), 1)

            ' The daycare amounts go into the book from TextDisplay, not from Text.
            ResetFieldInF1Book(frmMainWin99.CHILD1DAYCAREMOMAMT.Name,
                frmMainWin99.CHILD1DAYCAREMOMAMT.TextDisplay, False)
            ResetFieldInF1Book(frmMainWin99.CHILD1DAYCAREDADAMT.Name,
                frmMainWin99.CHILD1DAYCAREDADAMT.TextDisplay, False)

            ' added 2/6/09
            ' must do this manually, setting the .Text to nothing does not set the internal SubValueIndex to 0
            ' this is supposed to be done automatically when the control gets focus, but that is happening AFTER we do all this work
            frmMainWin99.CHILD1APPDE_SelectedIndexChanged(Nothing, New System.EventArgs())
        Else
            ' remove this child from the spread and reset controls
            frmMainWin99.CHILDNAME.Item(1).Text = ""
            ' Setting these controls may raise their change events. The book resets below come
            ' after these lines so the book fields end blank whatever those events write.
            frmMainWin99.CHILD1CUSTODIAN.SelectedIndex = 0
            frmMainWin99.CHILD1APPDE.SelectedIndex = 0
            ' The amount controls show 0 after removal, but their book fields are written as empty
            ' below, not as 0.
            frmMainWin99.CHILD1DAYCAREMOMAMT.Text = 0
            frmMainWin99.CHILD1DAYCAREDADAMT.Text = 0
            frmMainWin99.CHILD1BIRTHDATE.Text = ""

            ' CHILD1CUSTODIAN was apparently not being set to blank
            ' so I have added this line here to ensure that CHILD1CUSTODIAN
            ' is getting set to blank in the F1 book
            ' this way, when I pull the value feom the F1 book, it is actually not the same as was
            ' originally entered.

            ' having to manually reset fields that are not being reset because we are no longer inside the
            ' postcontrolchage for that control ("CHILD1CUSTODIAN") because it is not shown on the form anymore,
            ' AND does not have focus
            ResetFieldInF1Book(frmMainWin99.CHILD1CUSTODIAN.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD1APPDE.Name, "", False)
            ResetFieldInF1Book("CHILD1NAME", "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD1BIRTHDATE.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD1DAYCAREMOMAMT.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD1DAYCAREDADAMT.Name, "", False)
        End If
    End Sub


    ''' <summary>
    ''' bAdd is an Object here, so the If converts it at run time. Nothing and False remove the
    ''' child, True or any nonzero number adds it, and a value that cannot convert to Boolean, such
    ''' as an arbitrary string, raises InvalidCastException. The child 1 routine takes a Boolean
    ''' instead.
    ''' </summary>
    Public Sub add_removeChild2FromSpread(ByRef bAdd As Object)

        If bAdd Then
            ResetFieldInF1Book("CHILD2NAME", frmMainWin99.CHILDNAME.Item(2).Text, False)

            ' set the custody CODE
            frmMainWin99.CHILD2CUSTODIAN_SelectedIndexChanged(Nothing, New System.EventArgs())

            LoseFocusForChildBirthdate_withoutsettingsstabtag(frmMainWin99.CHILD2BIRTHDATE,
                frmMainWin99.CHILD2APPDE, frmMainWin99.CHILDNAME.Item(2), 2)

            ResetFieldInF1Book(frmMainWin99.CHILD2DAYCAREMOMAMT.Name,
                frmMainWin99.CHILD2DAYCAREMOMAMT.TextDisplay, False)
            ResetFieldInF1Book(frmMainWin99.CHILD2DAYCAREDADAMT.Name,
                frmMainWin99.CHILD2DAYCAREDADAMT.TextDisplay, False)

            ' added 2/6/09
            ' must do this manually, setting the .Text to nothing does not set the internal SubValueIndex to 0
            ' this is supposed to be done automatically when the control gets focus, but that is happening AFTER we do all this work
            frmMainWin99.CHILD2APPDE_SelectedIndexChanged(Nothing, New System.EventArgs())
        Else
            ' remove this child from the spread and reset controls
            frmMainWin99.CHILDNAME.Item(2).Text = ""
            frmMainWin99.CHILD2CUSTODIAN.SelectedIndex = 0
            frmMainWin99.CHILD2APPDE.SelectedIndex = 0
            frmMainWin99.CHILD2DAYCAREMOMAMT.Text = 0
            frmMainWin99.CHILD2DAYCAREDADAMT.Text = 0
            frmMainWin99.CHILD2BIRTHDATE.Text = ""

            ' CHILD2CUSTODIAN was apparently not being set to blank
            ' so I have added this line here to ensure that CHILD2CUSTODIAN
            ' is getting set to blank in the F1 book
            ' this way, when I pull the value feom the F1 book, it is actually not the same as was
            ' originally entered.

            ' having to manually reset fields that are not being reset because we are no longer inside the
            ' postcontrolchage for that control ("CHILD2CUSTODIAN") because it is not shown on the form anymore,
            ' AND does not have focus
            ResetFieldInF1Book(frmMainWin99.CHILD2CUSTODIAN.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD2APPDE.Name, "", False)
            ResetFieldInF1Book("CHILD2NAME", "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD2BIRTHDATE.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD2DAYCAREMOMAMT.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD2DAYCAREDADAMT.Name, "", False)
        End If
    End Sub


    ''' <summary>
    ''' bAdd is converted to Boolean at run time, the same way as in the child 2 routine.
    ''' </summary>
    Public Sub add_removechild3FromSpread(ByRef bAdd As Object)

        If bAdd Then
            ResetFieldInF1Book("CHILD3NAME", frmMainWin99.CHILDNAME.Item(3).Text, False)

            ' set the custody CODE
            frmMainWin99.CHILD3CUSTODIAN_SelectedIndexChanged(Nothing, New System.EventArgs())
            LoseFocusForChildBirthdate_withoutsettingsstabtag(frmMainWin99.CHILD3BIRTHDATE,
                frmMainWin99.CHILD3APPDE, frmMainWin99.CHILDNAME.Item(3), 3)

            ResetFieldInF1Book(frmMainWin99.CHILD3DAYCAREMOMAMT.Name,
                frmMainWin99.CHILD3DAYCAREMOMAMT.TextDisplay, False)
            ResetFieldInF1Book(frmMainWin99.CHILD3DAYCAREDADAMT.Name,
                frmMainWin99.CHILD3DAYCAREDADAMT.TextDisplay, False)

            ' added 2/6/09
            ' must do this manually, setting the .Text to nothing does not set the internal SubValueIndex to 0
            ' this is supposed to be done automatically when the control gets focus, but that is happening AFTER we do all this work
            frmMainWin99.CHILD3APPDE_SelectedIndexChanged(Nothing, New System.EventArgs())
        Else
            ' remove this child from the spread and reset controls
            frmMainWin99.CHILDNAME.Item(3).Text = ""
            frmMainWin99.CHILD3CUSTODIAN.SelectedIndex = 0
            frmMainWin99.CHILD3APPDE.SelectedIndex = 0
            frmMainWin99.CHILD3DAYCAREMOMAMT.Text = 0
            frmMainWin99.CHILD3DAYCAREDADAMT.Text = 0
            frmMainWin99.CHILD3BIRTHDATE.Text = ""

            ' CHILD3CUSTODIAN was apparently not being set to blank
            ' so I have added this line here to ensure that CHILD3CUSTODIAN
            ' is getting set to blank in the F1 book
            ' this way, when I pull the value feom the F1 book, it is actually not the same as was
            ' originally entered.

            ' having to manually reset fields that are not being reset because we are no longer inside the
            ' postcontrolchage for that control ("CHILD3CUSTODIAN") because it is not shown on the form anymore,
            ' AND does not have focus
            ResetFieldInF1Book(frmMainWin99.CHILD3CUSTODIAN.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD3APPDE.Name, "", False)
            ResetFieldInF1Book("CHILD3NAME", "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD3BIRTHDATE.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD3DAYCAREMOMAMT.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD3DAYCAREDADAMT.Name, "", False)

        End If
    End Sub


    ''' <summary>
    ''' bAdd is converted to Boolean at run time, the same way as in the child 2 routine.
    ''' </summary>
    Public Sub add_removechild4FromSpread(ByRef bAdd As Object)


        If bAdd Then
            ResetFieldInF1Book("CHILD4NAME", frmMainWin99.CHILDNAME.Item(4).Text, False)

            ' set the custody CODE
            frmMainWin99.CHILD4CUSTODIAN_SelectedIndexChanged(Nothing, New System.EventArgs())

            LoseFocusForChildBirthdate_withoutsettingsstabtag(frmMainWin99.CHILD4BIRTHDATE,
                frmMainWin99.CHILD4APPDE, frmMainWin99.CHILDNAME.Item(4), 4)
            ResetFieldInF1Book(frmMainWin99.CHILD4DAYCAREMOMAMT.Name,
                frmMainWin99.CHILD4DAYCAREMOMAMT.TextDisplay, False)
            ResetFieldInF1Book(frmMainWin99.CHILD4DAYCAREDADAMT.Name,
                frmMainWin99.CHILD4DAYCAREDADAMT.TextDisplay, False)

            ' added 2/6/09
            ' must do this manually, setting the .Text to nothing does not set the internal SubValueIndex to 0
            ' this is supposed to be done automatically when the control gets focus, but that is happening AFTER we do all this work
            frmMainWin99.CHILD4APPDE_SelectedIndexChanged(Nothing, New System.EventArgs())
        Else
            ' remove this child from the spread and reset controls
            frmMainWin99.CHILDNAME.Item(4).Text = ""
            frmMainWin99.CHILD4CUSTODIAN.SelectedIndex = 0
            frmMainWin99.CHILD4APPDE.SelectedIndex = 0
            frmMainWin99.CHILD4DAYCAREMOMAMT.Text = 0
            frmMainWin99.CHILD4DAYCAREDADAMT.Text = 0
            frmMainWin99.CHILD4BIRTHDATE.Text = ""

            ' CHILD4CUSTODIAN was apparently not being set to blank
            ' so I have added this line here to ensure that CHILD4CUSTODIAN
            ' is getting set to blank in the F1 book
            ' this way, when I pull the value feom the F1 book, it is actually not the same as was
            ' originally entered.

            ' having to manually reset fields that are not being reset because we are no longer inside the
            ' postcontrolchage for that control ("CHILD4CUSTODIAN") because it is not shown on the form anymore,
            ' AND does not have focus
            ResetFieldInF1Book(frmMainWin99.CHILD4CUSTODIAN.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD4APPDE.Name, "", False)
            ResetFieldInF1Book("CHILD4NAME", "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD4BIRTHDATE.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD4DAYCAREMOMAMT.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD4DAYCAREDADAMT.Name, "", False)

        End If
    End Sub


    ''' <summary>
    ''' bAdd is converted to Boolean at run time, the same way as in the child 2 routine.
    ''' </summary>
    Public Sub add_removechild5FromSpread(ByRef bAdd As Object)

        If bAdd Then
            ResetFieldInF1Book("CHILD5NAME", frmMainWin99.CHILDNAME.Item(5).Text, False)

            ' set the custody CODE
            frmMainWin99.CHILD5CUSTODIAN_SelectedIndexChanged(Nothing, New System.EventArgs())
            LoseFocusForChildBirthdate_withoutsettingsstabtag(frmMainWin99.CHILD5BIRTHDATE,
                frmMainWin99.CHILD5APPDE, frmMainWin99.CHILDNAME.Item(5), 5)

            ResetFieldInF1Book(frmMainWin99.CHILD5DAYCAREMOMAMT.Name,
                frmMainWin99.CHILD5DAYCAREMOMAMT.TextDisplay, False)
            ResetFieldInF1Book(frmMainWin99.CHILD5DAYCAREDADAMT.Name,
                frmMainWin99.CHILD5DAYCAREDADAMT.TextDisplay, False)

            ' added 2/6/09
            ' must do this manually, setting the .Text to nothing does not set the internal SubValueIndex to 0
            ' this is supposed to be done automatically when the control gets focus, but that is happening AFTER we do all this work
            frmMainWin99.CHILD5APPDE_SelectedIndexChanged(Nothing, New System.EventArgs())
        Else
            ' remove this child from the spread and reset controls
            frmMainWin99.CHILDNAME.Item(5).Text = ""
            frmMainWin99.CHILD5CUSTODIAN.SelectedIndex = 0
            frmMainWin99.CHILD5APPDE.SelectedIndex = 0
            frmMainWin99.CHILD5DAYCAREMOMAMT.Text = 0
            frmMainWin99.CHILD5DAYCAREDADAMT.Text = 0
            frmMainWin99.CHILD5BIRTHDATE.Text = ""

            ' CHILD5CUSTODIAN was apparently not being set to blank
            ' so I have added this line here to ensure that CHILD5CUSTODIAN
            ' is getting set to blank in the F1 book
            ' this way, when I pull the value feom the F1 book, it is actually not the same as was
            ' originally entered.

            ' having to manually reset fields that are not being reset because we are no longer inside the
            ' postcontrolchage for that control ("CHILD5CUSTODIAN") because it is not shown on the form anymore,
            ' AND does not have focus
            ResetFieldInF1Book(frmMainWin99.CHILD5CUSTODIAN.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD5APPDE.Name, "", False)
            ResetFieldInF1Book("CHILD5NAME", "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD5BIRTHDATE.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD5DAYCAREMOMAMT.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD5DAYCAREDADAMT.Name, "", False)

        End If
    End Sub


    ''' <summary>
    ''' bAdd is converted to Boolean at run time, the same way as in the child 2 routine.
    ''' </summary>
    Public Sub add_removechild6FromSpread(ByRef bAdd As Object)

        If bAdd Then
            ResetFieldInF1Book("CHILD6NAME", frmMainWin99.CHILDNAME.Item(6).Text, False)

            ' set the custody CODE
            frmMainWin99.CHILD6CUSTODIAN_SelectedIndexChanged(Nothing, New System.EventArgs())

            LoseFocusForChildBirthdate_withoutsettingsstabtag(frmMainWin99.CHILD6BIRTHDATE,
                frmMainWin99.CHILD6APPDE, frmMainWin99.CHILDNAME.Item(6), 6)

            ResetFieldInF1Book(frmMainWin99.CHILD6DAYCAREMOMAMT.Name, frmMainWin99.CHILD6DAYCAREMOMAMT.TextDisplay, False)
            ResetFieldInF1Book(frmMainWin99.CHILD6DAYCAREDADAMT.Name, frmMainWin99.CHILD6DAYCAREDADAMT.TextDisplay, False)

            ' added 2/6/09
            ' must do this manually, setting the .Text to nothing does not set the internal SubValueIndex to 0
            ' this is supposed to be done automatically when the control gets focus, but that is happening AFTER we do all this work
            frmMainWin99.CHILD6APPDE_SelectedIndexChanged(Nothing, New System.EventArgs())
        Else
            ' remove this child from the spread and reset controls
            frmMainWin99.CHILDNAME.Item(6).Text = ""
            frmMainWin99.CHILD6CUSTODIAN.SelectedIndex = 0
            frmMainWin99.CHILD6APPDE.SelectedIndex = 0
            frmMainWin99.CHILD6DAYCAREMOMAMT.Text = 0
            frmMainWin99.CHILD6DAYCAREDADAMT.Text = 0
            frmMainWin99.CHILD6BIRTHDATE.Text = ""


            ' CHILD6CUSTODIAN was apparently not being set to blank
            ' so I have added this line here to ensure that CHILD6CUSTODIAN
            ' is getting set to blank in the F1 book
            ' this way, when I pull the value feom the F1 book, it is actually not the same as was
            ' originally entered.

            ' having to manually reset fields that are not being reset because we are no longer inside the
            ' postcontrolchage for that control ("CHILD6CUSTODIAN") because it is not shown on the form anymore,
            ' AND does not have focus
            ResetFieldInF1Book(frmMainWin99.CHILD6CUSTODIAN.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD6APPDE.Name, "", False)
            ResetFieldInF1Book("CHILD6NAME", "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD6BIRTHDATE.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD6DAYCAREMOMAMT.Name, "", False)
            ResetFieldInF1Book(frmMainWin99.CHILD6DAYCAREDADAMT.Name, "", False)
        End If
    End Sub

#End Region

#Region "Visibility of Children"
    ''' <summary>
    ''' Shows or hides child 1's seven entry controls. Hiding changes no values and writes nothing
    ''' to the book. Clearing is done by add_removeChild1FromSpread.
    ''' </summary>
    Public Sub child1visibility(bOn As Boolean)

        If bOn Then
            frmMainWin99.CHILDAGE(1).Visible = True
            frmMainWin99.CHILD1BIRTHDATE.Visible = True
            frmMainWin99.CHILDNAME.Item(1).Visible = True
            frmMainWin99.CHILD1CUSTODIAN.Visible = True
            frmMainWin99.CHILD1DAYCAREMOMAMT.Visible = True
            frmMainWin99.CHILD1APPDE.Visible = True
            frmMainWin99.CHILD1DAYCAREDADAMT.Visible = True
        Else
            frmMainWin99.CHILDAGE(1).Visible = False
            frmMainWin99.CHILD1BIRTHDATE.Visible = False
            frmMainWin99.CHILDNAME.Item(1).Visible = False
            frmMainWin99.CHILD1CUSTODIAN.Visible = False
            frmMainWin99.CHILD1DAYCAREMOMAMT.Visible = False
            frmMainWin99.CHILD1APPDE.Visible = False
            frmMainWin99.CHILD1DAYCAREDADAMT.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Same as child1visibility, for child 2. The controls keep their values while hidden.
    ''' </summary>
    Public Sub child2visibility(bOn As Boolean)
        If bOn Then
            frmMainWin99.CHILDAGE(2).Visible = True
            frmMainWin99.CHILD2BIRTHDATE.Visible = True
            frmMainWin99.CHILDNAME.Item(2).Visible = True
            frmMainWin99.CHILD2CUSTODIAN.Visible = True
            frmMainWin99.CHILD2APPDE.Visible = True
            frmMainWin99.CHILD2DAYCAREMOMAMT.Visible = True
            frmMainWin99.CHILD2DAYCAREDADAMT.Visible = True
        Else
            frmMainWin99.CHILDAGE(2).Visible = False
            frmMainWin99.CHILD2BIRTHDATE.Visible = False
            frmMainWin99.CHILDNAME.Item(2).Visible = False
            frmMainWin99.CHILD2CUSTODIAN.Visible = False
            frmMainWin99.CHILD2APPDE.Visible = False
            frmMainWin99.CHILD2DAYCAREMOMAMT.Visible = False
            frmMainWin99.CHILD2DAYCAREDADAMT.Visible = False
        End If
    End Sub


#End Region
End Module
