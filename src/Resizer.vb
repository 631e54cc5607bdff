Option Strict Off
Option Explicit On

''' <summary>
''' The display resizer of the main window (ResizerSet 99): FindAllControls records where every
''' control sits as a fraction of the form's client size at that time, and ResizeAllControls puts
''' each one back at those fractions of the form's present client size.
''' </summary>
Public Class Resizer

    ' The form measured by FindAllControls, and each control's bounds as fractions of its client
    ' width (X, Width) and height (Y, Height).
    Private m_Form As Control
    Private m_Bounds As New Dictionary(Of Control, RectangleF)

    ''' <summary>
    ''' Records the bounds of every control on frm, its containers' controls included, relative to
    ''' frm's present client size. A later call starts the record again.
    ''' </summary>
    Public Sub FindAllControls(ByVal frm As Control)
        m_Bounds.Clear()
        m_Form = Nothing
        If frm Is Nothing Then Exit Sub
        Dim sz As Size = frm.ClientSize
        If sz.Width <= 0 Or sz.Height <= 0 Then Exit Sub
        m_Form = frm
        RecordControls(frm, sz)
    End Sub

    ''' <summary>
    ''' Scales every recorded control of frm to frm's present client size. Nothing is done before
    ''' FindAllControls has measured frm, or while the client area is empty (minimized). Controls
    ''' added since, docked controls and tab pages (placed by their container) keep their bounds.
    ''' </summary>
    Public Sub ResizeAllControls(ByVal frm As Control)
        If frm Is Nothing OrElse m_Form IsNot frm Then Exit Sub
        Dim sz As Size = frm.ClientSize
        If sz.Width <= 0 Or sz.Height <= 0 Then Exit Sub
        frm.SuspendLayout()
        Try
            ResizeControls(frm, sz)
        Finally
            frm.ResumeLayout()
        End Try
    End Sub

    Private Sub RecordControls(ByVal parent As Control, ByVal sz As Size)
        For Each ctl As Control In parent.Controls
            m_Bounds(ctl) = New RectangleF(ctl.Left / sz.Width, ctl.Top / sz.Height, ctl.Width / sz.Width, ctl.Height / sz.Height)
            RecordControls(ctl, sz)
        Next
    End Sub

    Private Sub ResizeControls(ByVal parent As Control, ByVal sz As Size)
        Dim r As RectangleF
        For Each ctl As Control In parent.Controls
            If ctl.IsDisposed Then Continue For
            If m_Bounds.TryGetValue(ctl, r) AndAlso ctl.Dock = DockStyle.None AndAlso Not TypeOf ctl Is TabPage Then
                ctl.SetBounds(CInt(Math.Round(r.X * sz.Width)), CInt(Math.Round(r.Y * sz.Height)), CInt(Math.Round(r.Width * sz.Width)), CInt(Math.Round(r.Height * sz.Height)))
            End If
            If ctl.Controls.Count > 0 Then
                ctl.SuspendLayout()
                Try
                    ResizeControls(ctl, sz)
                Finally
                    ctl.ResumeLayout()
                End Try
            End If
        Next
    End Sub
End Class
