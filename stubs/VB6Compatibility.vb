' Stand-in for the Visual Basic 6 compatibility library (Microsoft.VisualBasic.Compatibility.VB6):
' the control array components that the upgrade wizard put on the forms and the Support module
' (Format with VB6 format strings, ShowForm, twips and pixels).
Imports System.ComponentModel
Imports System.Text

Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>
    ''' A control array: elements are placed by SetIndex and found by their Short index. Each
    ''' derived array hooks the events of its elements in HookEvents and raises them again with
    ''' the element as sender.
    ''' </summary>
    Public MustInherit Class BaseControlArray(Of T As Class)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly m_Items As New SortedDictionary(Of Short, T)

        Protected Sub New()
        End Sub

        Protected Sub New(ByVal Container As IContainer)
            If Container IsNot Nothing Then Container.Add(Me)
        End Sub

        ''' <summary>Places o at index; an element already at that index is replaced.</summary>
        Public Sub SetIndex(ByVal o As T, ByVal Index As Short)
            Dim old As T = Nothing
            If m_Items.TryGetValue(Index, old) Then
                If old Is o Then Exit Sub
                UnhookEvents(old)
            End If
            m_Items(Index) = o
            HookEvents(o)
        End Sub

        ''' <summary>The index of o in the array, or -1 when o is not an element.</summary>
        Public Function GetIndex(ByVal o As T) As Short
            For Each pair As KeyValuePair(Of Short, T) In m_Items
                If pair.Value Is o Then Return pair.Key
            Next
            Return -1
        End Function

        ''' <summary>The element at Index, or Nothing when no element has that index.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Dim o As T = Nothing
                m_Items.TryGetValue(Index, o)
                Return o
            End Get
        End Property

        ''' <summary>The highest index in use, or -1 for an empty array.</summary>
        Public Function UBound() As Short
            Dim result As Short = -1
            For Each key As Short In m_Items.Keys
                result = key
            Next
            Return result
        End Function

        ''' <summary>The elements in index order.</summary>
        Protected ReadOnly Property Elements() As IEnumerable(Of T)
            Get
                Return m_Items.Values
            End Get
        End Property

        Protected MustOverride Sub HookEvents(ByVal o As T)
        Protected MustOverride Sub UnhookEvents(ByVal o As T)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)

        Public Event Click As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookEvents(ByVal o As Label)
            AddHandler o.Click, AddressOf ElementClick
        End Sub

        Protected Overrides Sub UnhookEvents(ByVal o As Label)
            RemoveHandler o.Click, AddressOf ElementClick
        End Sub

        Private Sub ElementClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub
    End Class

    Public Class GroupBoxArray
        Inherits BaseControlArray(Of GroupBox)

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookEvents(ByVal o As GroupBox)
        End Sub

        Protected Overrides Sub UnhookEvents(ByVal o As GroupBox)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits BaseControlArray(Of TextBox)

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookEvents(ByVal o As TextBox)
        End Sub

        Protected Overrides Sub UnhookEvents(ByVal o As TextBox)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits BaseControlArray(Of RadioButton)

        Public Event CheckedChanged As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookEvents(ByVal o As RadioButton)
            AddHandler o.CheckedChanged, AddressOf ElementCheckedChanged
        End Sub

        Protected Overrides Sub UnhookEvents(ByVal o As RadioButton)
            RemoveHandler o.CheckedChanged, AddressOf ElementCheckedChanged
        End Sub

        Private Sub ElementCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent CheckedChanged(sender, e)
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits BaseControlArray(Of CheckBox)

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookEvents(ByVal o As CheckBox)
        End Sub

        Protected Overrides Sub UnhookEvents(ByVal o As CheckBox)
        End Sub
    End Class

    Public Class ToolStripMenuItemArray
        Inherits BaseControlArray(Of ToolStripMenuItem)

        Public Event Click As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookEvents(ByVal o As ToolStripMenuItem)
            AddHandler o.Click, AddressOf ElementClick
        End Sub

        Protected Overrides Sub UnhookEvents(ByVal o As ToolStripMenuItem)
            RemoveHandler o.Click, AddressOf ElementClick
        End Sub

        Private Sub ElementClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub
    End Class

    Public Module Support

        ' VB6 measured forms in twips: 1440 to the inch, 15 to the pixel at 96 dots per inch.
        Private Const TwipsPerPixel As Double = 15

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            Return X * TwipsPerPixel
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            Return Y * TwipsPerPixel
        End Function

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            Return X / TwipsPerPixel
        End Function

        ''' <summary>Shows Form modally (Modal = 1) or modelessly, owned by OwnerForm.</summary>
        Public Sub ShowForm(ByVal Form As Form, Optional ByVal Modal As Integer = 0, Optional ByVal OwnerForm As Form = Nothing)
            If Modal = 1 Then
                If OwnerForm Is Nothing Then
                    Form.ShowDialog()
                Else
                    Form.ShowDialog(OwnerForm)
                End If
            Else
                If OwnerForm Is Nothing Then
                    Form.Show()
                Else
                    Form.Show(OwnerForm)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Formats Expression with a VB6 format string: a named date form ("Short Date"), a date
        ''' pattern (VB6 letters are case-blind: d day, m month, y year, h hour, n minute, s
        ''' second; m after h is minutes) or a number pattern such as "#0.00".
        ''' </summary>
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            If Expression Is Nothing OrElse IsDBNull(Expression) Then Return ""
            If Style Is Nothing Then Style = ""

            Select Case Style.Trim().ToUpperInvariant()
                Case "SHORT DATE"
                    Return CDate(Expression).ToShortDateString()
                Case "LONG DATE"
                    Return CDate(Expression).ToLongDateString()
            End Select

            Dim isDateValue As Boolean = TypeOf Expression Is Date OrElse
                (TypeOf Expression Is String AndAlso Not IsNumeric(Expression) AndAlso IsDate(Expression))
            If isDateValue AndAlso IsDatePattern(Style) Then
                Return CDate(Expression).ToString(ToNetDatePattern(Style))
            End If

            If Style <> "" AndAlso Not isDateValue AndAlso IsNumeric(Expression) Then
                Return CDbl(Expression).ToString(Style)
            End If

            Return Strings.Format(Expression, Style)
        End Function

        Private Function IsDatePattern(ByVal Style As String) As Boolean
            Return Style.IndexOfAny("dDmMyYhHnNsS".ToCharArray()) >= 0 AndAlso Style.IndexOfAny("#0".ToCharArray()) < 0
        End Function

        ''' <summary>Turns a VB6 date pattern into the matching .NET custom date pattern.</summary>
        Private Function ToNetDatePattern(ByVal Style As String) As String
            Dim result As New StringBuilder()
            Dim lastLetter As Char = ChrW(0)
            Dim i As Integer = 0
            While i < Style.Length
                Dim c As Char = Style(i)
                Dim lower As Char = Char.ToLowerInvariant(c)
                If Char.IsLetter(c) Then
                    Dim run As Integer = 1
                    While i + run < Style.Length AndAlso Char.ToLowerInvariant(Style(i + run)) = lower
                        run += 1
                    End While
                    Select Case lower
                        Case "d"c
                            result.Append("d"c, Math.Min(run, 4))
                        Case "y"c
                            result.Append("y"c, run)
                        Case "m"c
                            ' m straight after an hour means minutes, otherwise month.
                            result.Append(If(lastLetter = "h"c, "m"c, "M"c), Math.Min(run, 4))
                        Case "h"c
                            result.Append("H"c, Math.Min(run, 2))
                        Case "n"c
                            result.Append("m"c, Math.Min(run, 2))
                        Case "s"c
                            result.Append("s"c, Math.Min(run, 2))
                        Case Else
                            For k As Integer = 0 To run - 1
                                result.Append("\"c).Append(Style(i + k))
                            Next
                    End Select
                    lastLetter = lower
                    i += run
                Else
                    If c = "/"c OrElse c = ":"c Then
                        result.Append(c)
                    Else
                        result.Append("\"c).Append(c)
                    End If
                    i += 1
                End If
            End While
            ' A lone letter would be read as a standard .NET format; % makes it a custom one.
            If result.Length = 1 Then result.Insert(0, "%"c)
            Return result.ToString()
        End Function
    End Module

End Namespace
