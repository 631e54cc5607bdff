Partial Class FrmMainWin99
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents DADSSEGROSS As AxSftMaskLib70.AxSftMask
    Public WithEvents DADOTHINCOME As AxSftMaskLib70.AxSftMask
    Public WithEvents DADWAGES As AxSftMaskLib70.AxSftMask
    Public WithEvents DADTOTINC As System.Windows.Forms.Label
    Public WithEvents DADNETSEI As System.Windows.Forms.Label
    Public WithEvents DADTOTSE As System.Windows.Forms.Label
    Public WithEvents DADHALFSE As System.Windows.Forms.Label
    Public WithEvents _Label55_0 As System.Windows.Forms.Label
    Public WithEvents _Frame1_1 As System.Windows.Forms.GroupBox
    Public WithEvents EXTENDEDINC As System.Windows.Forms.ComboBox
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents MOMBUSEXP As AxSftMaskLib70.AxSftMask
    Public WithEvents MOMSSEGROSS As AxSftMaskLib70.AxSftMask
    Public WithEvents MOMOTHINCOME As AxSftMaskLib70.AxSftMask
    Public WithEvents MOMWAGES As AxSftMaskLib70.AxSftMask
    Public WithEvents MOMTOTINC As System.Windows.Forms.Label
    Public WithEvents MOMTOTSE As System.Windows.Forms.Label
    Public WithEvents MOMNETSEI As System.Windows.Forms.Label
    Public WithEvents MOMHALFSE As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
    Public WithEvents PERIOD As System.Windows.Forms.ComboBox
    Public WithEvents _Label25_13 As System.Windows.Forms.Label
    Public WithEvents _Label25_12 As System.Windows.Forms.Label
    Public WithEvents _Label25_10 As System.Windows.Forms.Label
    Public WithEvents _Label25_0 As System.Windows.Forms.Label
    Public WithEvents _Label25_1 As System.Windows.Forms.Label
    Public WithEvents _Label25_2 As System.Windows.Forms.Label
    Public WithEvents _Label25_3 As System.Windows.Forms.Label
    Public WithEvents _Label25_4 As System.Windows.Forms.Label
    Public WithEvents _Label25_5 As System.Windows.Forms.Label
    Public WithEvents _Label25_6 As System.Windows.Forms.Label
    Public WithEvents _Label25_7 As System.Windows.Forms.Label
    Public WithEvents _Label25_8 As System.Windows.Forms.Label
    Public WithEvents _Label25_9 As System.Windows.Forms.Label
    Public WithEvents _Label25_11 As System.Windows.Forms.Label
    Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents OVERNIGHTS As AxSftMaskLib70.AxSftMask
    Public WithEvents DADOVERNIGHTS As AxSftMaskLib70.AxSftMask
    Public WithEvents MOMOVERNIGHTS As AxSftMaskLib70.AxSftMask
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents MOMCOHABIT As System.Windows.Forms.ComboBox
    Public WithEvents DADCOHABIT As System.Windows.Forms.ComboBox
    Public WithEvents COHABIT As System.Windows.Forms.ComboBox
    Public WithEvents DADSPNEEDSMK As AxSftMaskLib70.AxSftMask
    Public WithEvents DADEXMEDICALMK As AxSftMaskLib70.AxSftMask
#End Region
End Class
