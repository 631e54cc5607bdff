Partial Friend Class FrmMainWin99
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents DADMEDINSMK As AxSftMaskLib70.AxSftMask
	Public WithEvents MOMSPNEEDSMK As AxSftMaskLib70.AxSftMask
	Public WithEvents MOMEXMEDICALMK As AxSftMaskLib70.AxSftMask
	Public WithEvents MOMMEDINSMK As AxSftMaskLib70.AxSftMask
	Public WithEvents Label38 As System.Windows.Forms.Label
	Public WithEvents Label34 As System.Windows.Forms.Label
	Public WithEvents _ChildMom_0 As System.Windows.Forms.GroupBox
	Public WithEvents DADSPNEEDSDK As AxSftMaskLib70.AxSftMask
	Public WithEvents DADEXMEDICALDK As AxSftMaskLib70.AxSftMask
	Public WithEvents DADMEDINSDK As AxSftMaskLib70.AxSftMask
	Public WithEvents MOMSPNEEDSDK As AxSftMaskLib70.AxSftMask
	Public WithEvents MOMEXMEDICALDK As AxSftMaskLib70.AxSftMask
	Public WithEvents MOMMEDINSDK As AxSftMaskLib70.AxSftMask
	Public WithEvents Label47 As System.Windows.Forms.Label
	Public WithEvents Label39 As System.Windows.Forms.Label
	Public WithEvents _ChildDAD_0 As System.Windows.Forms.GroupBox
	Public WithEvents USEOPTIONALAMT As System.Windows.Forms.ComboBox
	Public WithEvents DADUSEOPTIONALAMT As System.Windows.Forms.ComboBox
	Public WithEvents MOMUSEOPTIONALAMT As System.Windows.Forms.ComboBox
	Public WithEvents bNextPage4 As System.Windows.Forms.Button
	Public WithEvents MOMSPNEEDS As AxSftMaskLib70.AxSftMask
	Public WithEvents MOMEXMEDICAL As AxSftMaskLib70.AxSftMask
	Public WithEvents MOMMEDINS As AxSftMaskLib70.AxSftMask
	Public WithEvents OTHERMAINTMOM As AxSftMaskLib70.AxSftMask
	Public WithEvents MAINTMOM As AxSftMaskLib70.AxSftMask
	Public WithEvents MOMOTHCS As AxSftMaskLib70.AxSftMask
	Public WithEvents Label41 As System.Windows.Forms.Label
	Public WithEvents _Frame3_0 As System.Windows.Forms.GroupBox
	Public WithEvents MAINTDAD As AxSftMaskLib70.AxSftMask
	Public WithEvents DADSPNEEDS As AxSftMaskLib70.AxSftMask
	Public WithEvents DADEXMEDICAL As AxSftMaskLib70.AxSftMask
	Public WithEvents DADMEDINS As AxSftMaskLib70.AxSftMask
	Public WithEvents OTHERMAINTDAD As AxSftMaskLib70.AxSftMask
	Public WithEvents DADOTHCS As AxSftMaskLib70.AxSftMask
	Public WithEvents Label10 As System.Windows.Forms.Label
#End Region 
End Class
