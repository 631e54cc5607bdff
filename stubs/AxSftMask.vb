' Stand-in for the SftMask 7.0 masked edit ActiveX control (AxSftMaskLib70.AxSftMask). The masks
' and formats lived in each box's OcxState, which is lost, so this is a plain TextBox: the text
' shown is the text given, with the control's key press, change and ellipsis button events.
Imports System.ComponentModel

Namespace AxSftMaskLib70

    ''' <summary>Arguments of KeyPressEvent. Setting keyAscii to 0 cancels the key.</summary>
    Public Class _ISftMaskEvents_KeyPressEvent
        Public keyAscii As Short

        Public Sub New(ByVal keyAscii As Short)
            Me.keyAscii = keyAscii
        End Sub
    End Class

    Public Delegate Sub _ISftMaskEvents_KeyPressEventHandler(ByVal sender As Object, ByVal e As _ISftMaskEvents_KeyPressEvent)

    Public Class AxSftMask
        Inherits TextBox
        Implements ISupportInitialize

        Public Event KeyPressEvent As _ISftMaskEvents_KeyPressEventHandler
        Public Event Change As EventHandler

        Private ReadOnly m_EllipseButton As New EllipsisButton()
        Private m_EllipseHandlers As EventHandler

        ''' <summary>
        ''' Raised by the box's ellipsis ("...") button. The button shows only while something
        ''' handles this event.
        ''' </summary>
        Public Custom Event EllipseClicked As EventHandler
            AddHandler(ByVal value As EventHandler)
                m_EllipseHandlers = CType([Delegate].Combine(m_EllipseHandlers, value), EventHandler)
                m_EllipseButton.Visible = True
            End AddHandler
            RemoveHandler(ByVal value As EventHandler)
                m_EllipseHandlers = CType([Delegate].Remove(m_EllipseHandlers, value), EventHandler)
                m_EllipseButton.Visible = m_EllipseHandlers IsNot Nothing
            End RemoveHandler
            RaiseEvent(ByVal sender As Object, ByVal e As EventArgs)
                If m_EllipseHandlers IsNot Nothing Then m_EllipseHandlers.Invoke(sender, e)
            End RaiseEvent
        End Event

        Public Sub New()
            AddHandler m_EllipseButton.Click, AddressOf EllipseButtonClick
            Controls.Add(m_EllipseButton)
        End Sub

        ''' <summary>The ActiveX state saved by the designer; kept, not read.</summary>
        Public Property OcxState As AxHost.State

        Public Property DataSource As Object

        Public ReadOnly Property TextDisplay() As String
            Get
                Return Text
            End Get
        End Property

        Public ReadOnly Property TextDisplayNoLiterals() As String
            Get
                Return Text
            End Get
        End Property

        Public Property SelStart() As Integer
            Get
                Return SelectionStart
            End Get
            Set(ByVal value As Integer)
                SelectionStart = value
            End Set
        End Property

        Public Property SelLength() As Integer
            Get
                Return SelectionLength
            End Get
            Set(ByVal value As Integer)
                SelectionLength = value
            End Set
        End Property

        Public Property SelText() As String
            Get
                Return SelectedText
            End Get
            Set(ByVal value As String)
                SelectedText = value
            End Set
        End Property

        Public Property CtlBackColor() As Color
            Get
                Return BackColor
            End Get
            Set(ByVal value As Color)
                BackColor = value
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            Dim code As Integer = AscW(e.KeyChar)
            Dim args As New _ISftMaskEvents_KeyPressEvent(CShort(If(code > Short.MaxValue, code - 65536, code)))
            RaiseEvent KeyPressEvent(Me, args)
            If args.keyAscii = 0 Then
                e.Handled = True
            ElseIf args.keyAscii <> code Then
                e.KeyChar = ChrW(args.keyAscii)
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent Change(Me, EventArgs.Empty)
        End Sub

        Private Sub EllipseButtonClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent EllipseClicked(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>The "..." button at the box's right edge, outside the tab order.</summary>
        Private Class EllipsisButton
            Inherits Button

            Public Sub New()
                TabStop = False
                Text = "..."
                Dock = DockStyle.Right
                Width = 20
                Cursor = Cursors.Default
                Visible = False
            End Sub

            ' A mouse press leaves the focus in the box, as the ActiveX control's button did;
            ' PerformClick still works, as the button stays selectable otherwise.
            Protected Overrides Sub WndProc(ByRef m As Message)
                Const WM_LBUTTONDOWN As Integer = &H201
                If m.Msg = WM_LBUTTONDOWN Then
                    SetStyle(ControlStyles.Selectable, False)
                    Try
                        MyBase.WndProc(m)
                    Finally
                        SetStyle(ControlStyles.Selectable, True)
                    End Try
                Else
                    MyBase.WndProc(m)
                End If
            End Sub
        End Class
    End Class

End Namespace
