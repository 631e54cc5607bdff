Imports System.Math
Imports RestSharp
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Friend Class FrmMainWin99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its Enter handler selects tab 1 and validates child data first. Its Enter-key and Leave
    ''' handlers write the count to the book, and a numeric count of zero disables MOMMFA and
    ''' MFASUPPORTMOM and writes 0 support.
    ''' </summary>
    Public WithEvents MOMMFAKIDS As AxSftMaskLib70.AxSftMask
    Public WithEvents DADMFAKIDS As AxSftMaskLib70.AxSftMask
    Public WithEvents CHILD2DAYCAREDADAMT As AxSftMaskLib70.AxSftMask
    Public WithEvents CHILD3DAYCAREDADAMT As AxSftMaskLib70.AxSftMask
    Public WithEvents CHILD4DAYCAREDADAMT As AxSftMaskLib70.AxSftMask
    Public WithEvents CHILD5DAYCAREDADAMT As AxSftMaskLib70.AxSftMask
    Public WithEvents CHILD6DAYCAREDADAMT As AxSftMaskLib70.AxSftMask
    ''' <summary>
    ''' The order these fields are declared in does not set layout or tab order, so the name fields
    ''' being out of sequence is harmless.
    ''' </summary>
    Public WithEvents _CHILDNAME_5 As AxSftMaskLib70.AxSftMask
    Public WithEvents _CHILDNAME_4 As AxSftMaskLib70.AxSftMask
    Public WithEvents _CHILDNAME_3 As AxSftMaskLib70.AxSftMask
    Public WithEvents _CHILDNAME_6 As AxSftMaskLib70.AxSftMask
    Public WithEvents _CHILDNAME_2 As AxSftMaskLib70.AxSftMask
    Public WithEvents _CHILDNAME_1 As AxSftMaskLib70.AxSftMask
    ''' <summary>
    ''' Writes its Text, not TextDisplay, to the book. It is zeroed and disabled while MOMMFAKIDS
    ''' holds zero.
    ''' </summary>
    Public WithEvents MFASUPPORTMOM As AxSftMaskLib70.AxSftMask
    Public WithEvents MFASUPPORTDAD As AxSftMaskLib70.AxSftMask
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents MOMAGI As AxSftMaskLib70.AxSftMask
    Public WithEvents DADAGI As AxSftMaskLib70.AxSftMask
    ''' <summary>
    ''' Shown only while SSTab1 is on tab 2. The tab change handler hides it on every other tab.
    ''' </summary>
    Public WithEvents bNextPage3 As System.Windows.Forms.Button
    Public WithEvents DADBUSEXP As AxSftMaskLib70.AxSftMask

End Class
