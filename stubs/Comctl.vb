' Stand-in for the Windows Common Controls ActiveX library (COMCTL32.OCX: AxComctlLib.AxToolbar,
' AxStatusBar, AxImageList and the ComctlLib button objects). The toolbar shows its buttons as a
' strip of captioned buttons; pictures from the image lists are lost with their OcxState, so the
' image lists hold nothing and a button without a caption is a blank one.
Imports System.ComponentModel

Namespace ComctlLib

    ''' <summary>One toolbar button. Index is its 1-based place on the toolbar.</summary>
    Public Class Button
        Friend ReadOnly Item As New ToolStripButton()
        Friend Owner As Buttons

        Friend Sub New(ByVal Caption As String)
            Item.DisplayStyle = ToolStripItemDisplayStyle.Text
            Me.Caption = Caption
        End Sub

        Public ReadOnly Property Index() As Integer
            Get
                Return Owner.IndexOf(Me) + 1
            End Get
        End Property

        Public Property Caption() As String
            Get
                Return Item.Text
            End Get
            Set(ByVal value As String)
                Item.Text = value
                ' A button with no caption keeps a button's width, as its picture did.
                Item.AutoSize = value <> ""
                If Not Item.AutoSize Then Item.Width = 23
            End Set
        End Property

        Public Property ToolTipText() As String
            Get
                Return Item.ToolTipText
            End Get
            Set(ByVal value As String)
                Item.ToolTipText = value
            End Set
        End Property

        Public Property Enabled() As Boolean
            Get
                Return Item.Enabled
            End Get
            Set(ByVal value As Boolean)
                Item.Enabled = value
            End Set
        End Property
    End Class

    ''' <summary>The toolbar's buttons, numbered from 1.</summary>
    Public Class Buttons
        Private ReadOnly m_List As New List(Of Button)
        Private ReadOnly m_Strip As ToolStrip

        Friend Event ButtonClicked(ByVal b As Button)

        Friend Sub New(ByVal Strip As ToolStrip)
            m_Strip = Strip
        End Sub

        ''' <summary>
        ''' Adds a button at Index (1-based; the end when omitted) showing Caption. Key, Style and
        ''' Image are accepted as the ActiveX control took them; the images are lost.
        ''' </summary>
        Public Function Add(Optional ByVal Index As Object = Nothing, Optional ByVal Key As Object = Nothing, Optional ByVal Caption As Object = Nothing, Optional ByVal Style As Object = Nothing, Optional ByVal Image As Object = Nothing) As Button
            Dim b As New Button(If(Caption Is Nothing, "", CStr(Caption)))
            b.Owner = Me
            Dim position As Integer = m_List.Count
            If Index IsNot Nothing Then position = CInt(Index) - 1
            If position < 0 OrElse position > m_List.Count Then Throw New ArgumentOutOfRangeException("Index")
            m_List.Insert(position, b)
            m_Strip.Items.Insert(position, b.Item)
            AddHandler b.Item.Click, Sub(sender As Object, e As EventArgs) RaiseEvent ButtonClicked(b)
            Return b
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Return m_List.Count
            End Get
        End Property

        Public Sub Remove(ByVal Index As Object)
            Dim b As Button = ControlDefault(Index)
            m_List.Remove(b)
            m_Strip.Items.Remove(b.Item)
        End Sub

        ''' <summary>The button at the 1-based Index.</summary>
        Public Function ControlDefault(ByVal Index As Object) As Button
            Dim i As Integer = CInt(Index)
            If i < 1 OrElse i > m_List.Count Then Throw New ArgumentOutOfRangeException("Index")
            Return m_List(i - 1)
        End Function

        Friend Function IndexOf(ByVal b As Button) As Integer
            Return m_List.IndexOf(b)
        End Function
    End Class

End Namespace

Namespace AxComctlLib

    Public Class IToolbarEvents_ButtonClickEvent
        Public button As ComctlLib.Button

        Public Sub New(ByVal button As ComctlLib.Button)
            Me.button = button
        End Sub
    End Class

    Public Delegate Sub IToolbarEvents_ButtonClickEventHandler(ByVal sender As Object, ByVal e As IToolbarEvents_ButtonClickEvent)

    ''' <summary>
    ''' The toolbar: a panel holding a strip of buttons. Clicking an enabled button raises
    ''' ButtonClick with that button.
    ''' </summary>
    Public Class AxToolbar
        Inherits Panel
        Implements ISupportInitialize

        Public Event ButtonClick As IToolbarEvents_ButtonClickEventHandler

        Private ReadOnly m_Strip As New ToolStrip()
        Private ReadOnly m_Buttons As ComctlLib.Buttons

        Public Sub New()
            m_Strip.Dock = DockStyle.Fill
            m_Strip.GripStyle = ToolStripGripStyle.Hidden
            m_Strip.ShowItemToolTips = True
            Controls.Add(m_Strip)
            m_Buttons = New ComctlLib.Buttons(m_Strip)
            AddHandler m_Buttons.ButtonClicked, AddressOf ButtonClicked
        End Sub

        Public Property OcxState As AxHost.State

        Public ReadOnly Property Buttons() As ComctlLib.Buttons
            Get
                Return m_Buttons
            End Get
        End Property

        Private Sub ButtonClicked(ByVal b As ComctlLib.Button)
            If b.Enabled Then RaiseEvent ButtonClick(Me, New IToolbarEvents_ButtonClickEvent(b))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The status bar: a plain strip; the designer gives it no panels.</summary>
    Public Class AxStatusBar
        Inherits Control
        Implements ISupportInitialize

        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>An image list: invisible at run time, as in VB6; its pictures are lost.</summary>
    Public Class AxImageList
        Inherits Control
        Implements ISupportInitialize

        Public Sub New()
            Visible = False
        End Sub

        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
