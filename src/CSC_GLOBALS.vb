Option Strict Off
Option Explicit On

''' <summary>
''' The program-wide g… values that the forms and utility modules share.
''' </summary>
Module CSC_GLOBALS
    Public gsVersion As String = "MO"
    ' TIMEBASED, EVALUATION, NODEMOLOCK or NODEMOPROTECTED, set by DetermineRegistrationStatus.
    Public gsInstallType As String = ""
    Public gsExpirationDate As String
    Public gsMasterKeycode As String = ""
    Public gsMasterOrderNumber As String = ""
    Public gbCloseTheAPP As Boolean
    Public giAppTab As Short
    Public glGenLogFile As Boolean
    Public gRepaintOff As Boolean
    ' Set by savefile when the user cancels the save dialog.
    Public gbSaveCancelled As Boolean
    Public gbAUTOSAVE As Boolean
    ' Set by frmAskForUpdate: True when the user chose to get the update.
    Public gbUpdateCheck As Boolean
End Module
