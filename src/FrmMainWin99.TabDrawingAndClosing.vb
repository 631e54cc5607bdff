' Owner-draws the tab headers of SSTab1 and saves the window layout when the form closes. Headers
' on the left or right are drawn in a rotated frame. On closing, the bounds and window state are
' written under the Get_sVersion() key, Exit_The_System is called, and closing is cancelled if
' Ret_Val is then 2.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Windows.Forms

Partial Friend Class FrmMainWin99
    Inherits System.Windows.Forms.Form

    ' Drawing tab texts for TabControl
    Private Sub SSTab1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles SSTab1.DrawItem
        Dim tp As TabPage = Me.SSTab1.TabPages(e.Index)
        Dim r As Rectangle = Me.SSTab1.GetTabRect(e.Index)
        Dim fillBrush As New SolidBrush(Color.White)
        Dim textBrush As New SolidBrush(Color.Blue)
        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        If ((e.State And DrawItemState.Selected) <> 0) Then
            fillBrush.Color = Color.Blue
            textBrush.Color = Color.White
            ' Growing the selected tab's box by 2 pixels on each side makes it look raised over
            ' its neighbours.
            r.Inflate(2, 2)
        End If
        If Me.SSTab1.Alignment = TabAlignment.Left Or Me.SSTab1.Alignment = TabAlignment.Right Then
            Dim anchor As PointF
            Dim angle As Single = 90
            If Me.SSTab1.Alignment = TabAlignment.Left Then
                ' Left tabs turn 270 degrees and right tabs 90, so the text reads toward the tab
                ' strip on each side.
                angle = 270
            End If
            anchor = New PointF(r.Left + r.Width \ 2, r.Top + r.Height \ 2)
            e.Graphics.TranslateTransform(anchor.X, anchor.Y)
            e.Graphics.RotateTransform(angle)
            ' The box is re-centred on the rotated origin with width and height swapped, so a
            ' 20-wide, 80-tall side tab becomes an 80-wide, 20-tall box running along the tab.
            r = New Rectangle(-(r.Height \ 2), -(r.Width \ 2), r.Height, r.Width)
        End If
        ' fillBrush fills the box and textBrush draws the text: white box with blue text, reversed
        ' when selected.
        e.Graphics.FillRectangle(fillBrush, r)
        e.Graphics.DrawString(tp.Text, e.Font, textBrush, r, sf)
        ' The translate and rotate are undone here; otherwise they would stay on this Graphics for
        ' any later drawing.
        e.Graphics.ResetTransform()
        fillBrush.Dispose()
        textBrush.Dispose()
        sf.Dispose()
    End Sub

    Private Sub _Label32_26_Click(sender As Object, e As EventArgs) Handles _Label32_26.Click

    End Sub

    Private Sub MOMSSEGROSS_Enter(sender As Object, e As EventArgs) Handles MOMSSEGROSS.Enter

    End Sub

    Private Sub FrmMainWin99_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim Ret_Val As Integer = 0
        Dim tmp_Str As Integer

        ' Bounds are saved only in the normal state (not maximized or minimized); negative
        ' positions are stored as 0.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then
            tmp_Str = Me.Left
            If tmp_Str < 0 Then
                tmp_Str = 0
            End If
            SaveSetting(Get_sVersion(), "Preferences", "Left", CStr(tmp_Str))
            tmp_Str = Me.Top
            If tmp_Str < 0 Then
                tmp_Str = 0
            End If
            SaveSetting(Get_sVersion(), "Preferences", "Top", CStr(tmp_Str))
            tmp_Str = Me.Width
            SaveSetting(Get_sVersion(), "Preferences", "Width", CStr(tmp_Str))
            tmp_Str = Me.Height
            SaveSetting(Get_sVersion(), "Preferences", "Height", CStr(tmp_Str))
        End If
        ' Window state is always saved, even when the bounds above are not, so a maximized window
        ' keeps its last normal bounds.
        SaveSetting(Get_sVersion(), "Preferences", "WindowState", CStr(CInt(Me.WindowState)))
        Call Exit_The_System(Ret_Val)
        ' A result of 2 keeps the form open.
        If Ret_Val = 2 Then
            e.Cancel = True
        End If
    End Sub

End Class
