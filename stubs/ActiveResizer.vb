' Stand-in for the ActiveResizer .NET control (ActiveResizerDotNet), which rescales a form's
' controls when the form is resized. It is placed on the form and hidden; Initialize records the
' layout and ResizeControls scales it to the form's present client size.
Namespace ActiveResizerDotNet

    Public Class ActiveResizerDotNet
        Inherits Control

        ' Each control's bounds as recorded by Initialize, and the client size they were laid
        ' out for.
        Private ReadOnly m_Bounds As New Dictionary(Of Control, Rectangle)
        Private m_DesignSize As Size

        ''' <summary>The screen size the form was designed on; kept, not read.</summary>
        Public Property ScreenWidthDesignTime As Integer
        Public Property ScreenHeightDesignTime As Integer

        ''' <summary>Records the bounds of every control on Form against its client size.</summary>
        Public Sub Initialize(ByVal Form As Form)
            m_Bounds.Clear()
            m_DesignSize = Form.ClientSize
            Record(Form)
        End Sub

        ' Docked controls and tab pages are placed by their parent, and the contents of a docked
        ' control by that control, so only the rest are recorded.
        Private Sub Record(ByVal Parent As Control)
            For Each c As Control In Parent.Controls
                If c.Dock <> DockStyle.None Then Continue For
                If Not TypeOf c Is TabPage Then m_Bounds(c) = c.Bounds
                Record(c)
            Next
        End Sub

        ''' <summary>Scales the recorded controls to Form's present client size.</summary>
        Public Sub ResizeControls(ByVal Form As Form)
            If m_Bounds.Count = 0 OrElse m_DesignSize.Width <= 0 OrElse m_DesignSize.Height <= 0 Then Exit Sub
            Dim now As Size = Form.ClientSize
            ' A minimized form has no client area to scale to.
            If now.Width <= 0 OrElse now.Height <= 0 Then Exit Sub
            Dim fx As Double = now.Width / m_DesignSize.Width
            Dim fy As Double = now.Height / m_DesignSize.Height
            Form.SuspendLayout()
            For Each pair As KeyValuePair(Of Control, Rectangle) In m_Bounds
                Dim r As Rectangle = pair.Value
                pair.Key.SetBounds(CInt(r.X * fx), CInt(r.Y * fy), CInt(r.Width * fx), CInt(r.Height * fy))
            Next
            Form.ResumeLayout()
        End Sub

        ''' <summary>Centers Form (by default the form this control is on) on its screen.</summary>
        Public Sub AutoCenterForm(Optional ByVal Form As Form = Nothing)
            If Form Is Nothing Then Form = FindForm()
            If Form Is Nothing Then Exit Sub
            Dim area As Rectangle = Screen.FromControl(Form).WorkingArea
            Form.Location = New Point(area.Left + (area.Width - Form.Width) \ 2, area.Top + (area.Height - Form.Height) \ 2)
        End Sub
    End Class

End Namespace
