' Declares the form's labels, combo boxes and one button as public WithEvents fields, so any
' Handles clause in the class binds to whatever control each field holds and other code can reach
' the controls directly.
Partial Friend Class FrmMainWin99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because each field is WithEvents, assigning a new control to it detaches Handles-bound
    ''' handlers from the old instance and attaches them to the new one, and a field left Nothing
    ''' raises no events.
    ''' </summary>
    Public WithEvents Label46 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents NONRESMFALABEL As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label56 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' Eight labels share the Label36 name with suffixes 0 through 7; they are separate fields, not
    ''' an array, so each is referenced on its own.
    ''' </summary>
    Public WithEvents _Label36_0 As System.Windows.Forms.Label
    Public WithEvents _Label36_1 As System.Windows.Forms.Label
    Public WithEvents _Label36_2 As System.Windows.Forms.Label
    Public WithEvents _Label36_3 As System.Windows.Forms.Label
    Public WithEvents _Label36_4 As System.Windows.Forms.Label
    Public WithEvents _Label36_5 As System.Windows.Forms.Label
    Public WithEvents _Label36_6 As System.Windows.Forms.Label
    Public WithEvents _Label36_7 As System.Windows.Forms.Label
    Public WithEvents MOMMFA As System.Windows.Forms.ComboBox
    Public WithEvents bNextPage2 As System.Windows.Forms.Button
    Public WithEvents CUSTODIAL_old As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Custodian combo boxes are declared only for children 2 through 6, in descending order.
    ''' </summary>
    Public WithEvents CHILD6CUSTODIAN As System.Windows.Forms.ComboBox
    Public WithEvents CHILD5CUSTODIAN As System.Windows.Forms.ComboBox
    Public WithEvents CHILD4CUSTODIAN As System.Windows.Forms.ComboBox
    Public WithEvents CHILD3CUSTODIAN As System.Windows.Forms.ComboBox
    Public WithEvents CHILD2CUSTODIAN As System.Windows.Forms.ComboBox
    Public WithEvents DADMFA As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The APPDE combo boxes likewise cover children 2 through 6 only, here in ascending order.
    ''' </summary>
    Public WithEvents CHILD2APPDE As System.Windows.Forms.ComboBox
    Public WithEvents CHILD3APPDE As System.Windows.Forms.ComboBox
    Public WithEvents CHILD4APPDE As System.Windows.Forms.ComboBox
    Public WithEvents CHILD5APPDE As System.Windows.Forms.ComboBox
    Public WithEvents CHILD6APPDE As System.Windows.Forms.ComboBox
End Class
