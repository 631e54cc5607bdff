' Declares the main form's designer-managed components: a tooltip, open and save file dialogs, a
' help provider, a resizer control and two menu items. Option Strict Off permits late binding in
' this file.
Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class FrmMainWin99
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ActiveResizerDotNet1 As ActiveResizerDotNet.ActiveResizerDotNet
    ''' <summary>
    ''' WithEvents lets handlers bind to these items' Click events through a Handles clause.
    ''' </summary>
    Friend WithEvents mnuSaveCST As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCSTHelp As System.Windows.Forms.ToolStripMenuItem
#End Region

End Class
