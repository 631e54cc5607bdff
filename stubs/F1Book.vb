' Stands in for the Formula One spreadsheet ActiveX control (namespaces AxVCF150 / VCF150), which
' cannot be had here. The stand-in is a plain engine: a book of sheets of cell texts, defined names,
' a selection and a Modified flag, read from a plain text workbook format (see Workbook.Load). It
' computes no formulas. The control paints the cells of its region and "prints" through the
' printer stand-in (Printer.vb) as text.
Imports System.ComponentModel
Imports System.IO
Imports System.Text.RegularExpressions

Namespace VCF150

    Public Enum F1ShowTabsConstants
        F1TabsOff = 0
        F1TabsBottom = 1
        F1TabsTop = 2
    End Enum

    Public Class F1RangeRef
        Public Row1, Col1, Row2, Col2 As Integer
    End Class

End Namespace

Namespace AxVCF150

    Public Class DF1Events_ClickEvent
        Inherits EventArgs
        Public nRow As Integer
        Public nCol As Integer
        Public Sub New(ByVal nRow As Integer, ByVal nCol As Integer)
            Me.nRow = nRow
            Me.nCol = nCol
        End Sub
    End Class

    Public Class DF1Events_RClickEvent
        Inherits DF1Events_ClickEvent
        Public Sub New(ByVal nRow As Integer, ByVal nCol As Integer)
            MyBase.New(nRow, nCol)
        End Sub
    End Class

    Friend Class Sheet
        Public Name As String
        ' Key: Point(column, row).
        Public ReadOnly Cells As New Dictionary(Of Point, String)
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
        Public Function GetText(ByVal row As Integer, ByVal col As Integer) As String
            Dim text As String = Nothing
            If Cells.TryGetValue(New Point(col, row), text) Then Return text
            Return ""
        End Function
        Public Sub SetText(ByVal row As Integer, ByVal col As Integer, ByVal text As String)
            If String.IsNullOrEmpty(text) Then Cells.Remove(New Point(col, row)) Else Cells(New Point(col, row)) = text
        End Sub
    End Class

    ' A rectangle of cells on one sheet.
    Friend Class CellRange
        Public Sheet As Sheet
        Public Row1, Col1, Row2, Col2 As Integer
    End Class

    ' One book, shared by every control attached to its title.
    Friend Class Workbook
        Public Shared ReadOnly Registry As New Dictionary(Of String, Workbook)(StringComparer.OrdinalIgnoreCase)
        Private Shared bookCount As Integer

        Public ReadOnly Title As String
        Public Users As Integer
        Public Modified As Boolean
        Public ReadOnly Sheets As New List(Of Sheet)
        ' Defined name -> reference as written in the file.
        Public ReadOnly Names As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        ' Unqualified reference text of a defined name -> the sheet that was current where it was defined.
        Public ReadOnly NameSheets As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Public Event Changed()

        Public Sub New()
            bookCount += 1
            Title = "Book" & bookCount
            Sheets.Add(New Sheet("Sheet1"))
            Registry(Title) = Me
        End Sub

        Public Function FindSheet(ByVal name As String) As Sheet
            Return Sheets.Find(Function(s) String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Sub RaiseChanged()
            RaiseEvent Changed()
        End Sub

        ' Reads the plain text workbook format:
        '   ' or # at the start of a line: a comment; blank lines are skipped
        '   SHEET<TAB>name            starts or selects a sheet (cells before any SHEET go to "Sheet1")
        '   CELL<TAB>B7<TAB>text      a cell of the current sheet; the text is the rest of the line
        '   NAME<TAB>NAME<TAB>$C$7    a defined name; the reference is kept as written, optionally "Sheet!$A$1:$H$40"
        ' Nothing changes unless the whole file reads.
        Public Sub Load(ByVal path As String)
            Dim newSheets As New List(Of Sheet)
            Dim newNames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim newNameSheets As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim current As Sheet = Nothing
            Dim lineNo As Integer = 0
            For Each line As String In File.ReadAllLines(path)
                lineNo += 1
                If line.Trim() = "" OrElse line.TrimStart().StartsWith("'") OrElse line.TrimStart().StartsWith("#") Then Continue For
                Dim parts() As String = line.Split(New Char() {ControlChars.Tab}, 3)
                Dim keyword As String = parts(0).Trim().ToUpperInvariant()
                If keyword = "SHEET" AndAlso parts.Length >= 2 AndAlso parts(1).Trim() <> "" Then
                    current = newSheets.Find(Function(s) String.Equals(s.Name, parts(1).Trim(), StringComparison.OrdinalIgnoreCase))
                    If current Is Nothing Then
                        current = New Sheet(parts(1).Trim())
                        newSheets.Add(current)
                    End If
                    Continue For
                End If
                If current Is Nothing AndAlso (keyword = "CELL" OrElse keyword = "NAME") Then
                    current = New Sheet("Sheet1")
                    newSheets.Add(current)
                End If
                Dim row, col As Integer
                If keyword = "CELL" AndAlso parts.Length >= 2 AndAlso ParseCell(parts(1).Trim(), row, col) Then
                    current.SetText(row, col, If(parts.Length = 3, parts(2), ""))
                ElseIf keyword = "NAME" AndAlso parts.Length = 3 AndAlso parts(1).Trim() <> "" AndAlso IsReference(parts(2).Trim()) Then
                    Dim reference As String = parts(2).Trim()
                    newNames(parts(1).Trim()) = reference
                    If Not reference.Contains("!") AndAlso Not newNameSheets.ContainsKey(reference) Then newNameSheets(reference) = current.Name
                Else
                    Throw New FormatException("Workbook " & path & ", line " & lineNo & ": cannot read """ & line & """")
                End If
            Next
            If newSheets.Count = 0 Then newSheets.Add(New Sheet("Sheet1"))
            Sheets.Clear() : Sheets.AddRange(newSheets)
            Names.Clear() : NameSheets.Clear()
            For Each kv In newNames : Names.Add(kv.Key, kv.Value) : Next
            For Each kv In newNameSheets : NameSheets.Add(kv.Key, kv.Value) : Next
            Modified = False
            RaiseChanged()
        End Sub

        ' "B7", "$b$7" -> row 7, column 2.
        Public Shared Function ParseCell(ByVal text As String, ByRef row As Integer, ByRef col As Integer) As Boolean
            Dim m As Match = Regex.Match(text, "^\$?([A-Za-z]{1,3})\$?([0-9]{1,7})$")
            If Not m.Success Then Return False
            col = 0
            For Each ch As Char In m.Groups(1).Value.ToUpperInvariant()
                col = col * 26 + (AscW(ch) - AscW("A"c) + 1)
            Next
            row = CInt(m.Groups(2).Value)
            Return row >= 1
        End Function

        ' True when text is "[Sheet!]cell[:cell]".
        Public Shared Function IsReference(ByVal text As String) As Boolean
            Dim cells As String = text.Substring(text.LastIndexOf("!"c) + 1)
            Dim ends() As String = cells.Split(":"c)
            Dim row, col As Integer
            Return ends.Length <= 2 AndAlso Array.TrueForAll(ends, Function(e) ParseCell(e.Trim(), row, col))
        End Function

        Public Shared Function ColumnName(ByVal col As Integer) As String
            Dim name As String = ""
            Do While col > 0
                name = ChrW(AscW("A"c) + (col - 1) Mod 26) & name
                col = (col - 1) \ 26
            Loop
            Return name
        End Function
    End Class

    ' The spreadsheet control: a display of one region of its book's active sheet.
    Public Class AxF1Book
        Inherits ScrollableControl
        Implements ISupportInitialize

        Private Const BaseColWidth As Integer = 64
        Private Const BaseRowHeight As Integer = 17
        Private Const BaseHeadingWidth As Integer = 32

        Private WithEvents book As New Workbook()
        Private sheetName As String = "Sheet1"
        Private selection_ As New CellRange With {.Row1 = 1, .Col1 = 1, .Row2 = 1, .Col2 = 1}
        Private activeRow As Integer = 1
        Private activeCol As Integer = 1
        Private minRow_ As Integer = 1, maxRow_ As Integer = 16384, minCol_ As Integer = 1, maxCol_ As Integer = 256
        Private viewScale_ As Short = 100
        Private repaint_ As Boolean = True
        Private showGridLines_ As Boolean = True, showRowHeading_ As Boolean = True, showColHeading_ As Boolean = True
        Private printArea_ As String = ""
        Private printScale As Double = 100

        Public Event ClickEvent(ByVal sender As Object, ByVal e As DF1Events_ClickEvent)
        Public Event RClick(ByVal sender As Object, ByVal e As DF1Events_RClickEvent)

        Public Sub New()
            book.Users = 1
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = Color.White
            AutoScroll = True
            UpdateExtent()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' OcxState is only a stored value that nothing in this stub reads. In a real AxHost
        ''' wrapper, setting OcxState loads the control's saved designer state.
        ''' </summary>
        Public Property OcxState As AxHost.State

        ' ---- the book ----

        Public ReadOnly Property Title As String
            Get
                Return book.Title
            End Get
        End Property

        ' Shares the book of the control whose Title is title.
        Public Sub Attach(ByVal title As String)
            Dim other As Workbook = Nothing
            If Not Workbook.Registry.TryGetValue(title, other) Then Throw New ArgumentException("No book titled " & title)
            If other Is book Then Return
            ReleaseBook()
            book = other
            book.Users += 1
            SetActiveCell(1, 1)
            Invalidate()
        End Sub

        Private Sub ReleaseBook()
            book.Users -= 1
            If book.Users = 0 Then Workbook.Registry.Remove(book.Title)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso book IsNot Nothing Then ReleaseBook() : book = Nothing
            MyBase.Dispose(disposing)
        End Sub

        Private Sub Book_Changed() Handles book.Changed
            Invalidate()
        End Sub

        ' Replaces the book's content with the workbook file at path. reason is 0: the one format read.
        Public Sub Read(ByVal path As String, ByRef reason As Short)
            book.Load(path)
            reason = 0
            sheetName = book.Sheets(0).Name
            SetActiveCell(1, 1)
        End Sub

        Public Property Modified As Boolean
            Get
                Return book.Modified
            End Get
            Set(ByVal value As Boolean)
                book.Modified = value
            End Set
        End Property

        ' The reference of a defined name as written in the workbook, e.g. "$C$7".
        Public Function DefinedName(ByVal name As String) As String
            Dim reference As String = Nothing
            If Not book.Names.TryGetValue(name, reference) Then Throw New ArgumentException("Unknown defined name: " & name)
            Return reference
        End Function

        Public Function get_DefinedName(ByVal name As String) As String
            Return DefinedName(name)
        End Function

        ' Every defined name, in the order the workbook defines them.
        Public Function DefinedNames() As String()
            Return New List(Of String)(book.Names.Keys).ToArray()
        End Function

        ' ---- selection and active cell ----

        Private Function ActiveSheet() As Sheet
            Return If(book.FindSheet(sheetName), book.Sheets(0))
        End Function

        ' "$C$7", "a1:f40", "Sheet2!$A$1:$H$40". An unqualified reference lies on the sheet where a
        ' defined name with that reference was written, else on the active sheet.
        Private Function ParseRange(ByVal text As String) As CellRange
            text = text.Trim()
            Dim bang As Integer = text.LastIndexOf("!"c)
            Dim sheet As Sheet
            If bang >= 0 Then
                sheet = book.FindSheet(text.Substring(0, bang).Trim().Trim("'"c))
            ElseIf book.NameSheets.ContainsKey(text) Then
                sheet = book.FindSheet(book.NameSheets(text))
            Else
                sheet = ActiveSheet()
            End If
            If sheet Is Nothing OrElse Not Workbook.IsReference(text) Then Throw New ArgumentException("Invalid reference: " & text)
            Dim ends() As String = text.Substring(bang + 1).Split(":"c)
            Dim r1, c1, r2, c2 As Integer
            Workbook.ParseCell(ends(0).Trim(), r1, c1)
            Workbook.ParseCell(ends(ends.Length - 1).Trim(), r2, c2)
            Return New CellRange With {.Sheet = sheet, .Row1 = Math.Min(r1, r2), .Col1 = Math.Min(c1, c2),
                                       .Row2 = Math.Max(r1, r2), .Col2 = Math.Max(c1, c2)}
        End Function

        Private Function RangeText(ByVal r As CellRange) As String
            Dim text As String = "$" & Workbook.ColumnName(r.Col1) & "$" & r.Row1
            If r.Row2 <> r.Row1 OrElse r.Col2 <> r.Col1 Then text &= ":$" & Workbook.ColumnName(r.Col2) & "$" & r.Row2
            If r.Sheet IsNot book.Sheets(0) Then text = r.Sheet.Name & "!" & text
            Return text
        End Function

        Public Property Selection As String
            Get
                Return RangeText(selection_)
            End Get
            Set(ByVal value As String)
                selection_ = ParseRange(value)
                sheetName = selection_.Sheet.Name
                activeRow = selection_.Row1
                activeCol = selection_.Col1
            End Set
        End Property

        Public Sub SetActiveCell(ByVal row As Integer, ByVal col As Integer)
            activeRow = row
            activeCol = col
            selection_ = New CellRange With {.Sheet = ActiveSheet(), .Row1 = row, .Col1 = col, .Row2 = row, .Col2 = col}
        End Sub

        ' The active cell's text.
        Public Property CtlText As String
            Get
                Return ActiveSheet().GetText(activeRow, activeCol)
            End Get
            Set(ByVal value As String)
                ActiveSheet().SetText(activeRow, activeCol, value)
                book.Modified = True
                book.RaiseChanged()
            End Set
        End Property

        ' ---- display ----

        Public Property MinRow As Integer
            Get
                Return minRow_
            End Get
            Set(ByVal value As Integer)
                minRow_ = value : UpdateExtent()
            End Set
        End Property
        Public Property MaxRow As Integer
            Get
                Return maxRow_
            End Get
            Set(ByVal value As Integer)
                maxRow_ = value : UpdateExtent()
            End Set
        End Property
        Public Property MinCol As Integer
            Get
                Return minCol_
            End Get
            Set(ByVal value As Integer)
                minCol_ = value : UpdateExtent()
            End Set
        End Property
        Public Property MaxCol As Integer
            Get
                Return maxCol_
            End Get
            Set(ByVal value As Integer)
                maxCol_ = value : UpdateExtent()
            End Set
        End Property

        ' Percent, 10 to 400.
        Public Property ViewScale As Short
            Get
                Return viewScale_
            End Get
            Set(ByVal value As Short)
                If value < 10 OrElse value > 400 Then Throw New ArgumentOutOfRangeException("ViewScale", value, "ViewScale is 10 to 400")
                viewScale_ = value : UpdateExtent()
            End Set
        End Property

        ' While False nothing is painted.
        Public Property Repaint As Boolean
            Get
                Return repaint_
            End Get
            Set(ByVal value As Boolean)
                repaint_ = value : If value Then Invalidate()
            End Set
        End Property

        Public Property ShowGridLines As Boolean
            Get
                Return showGridLines_
            End Get
            Set(ByVal value As Boolean)
                showGridLines_ = value : Invalidate()
            End Set
        End Property
        Public Property ShowRowHeading As Boolean
            Get
                Return showRowHeading_
            End Get
            Set(ByVal value As Boolean)
                showRowHeading_ = value : UpdateExtent()
            End Set
        End Property
        Public Property ShowColHeading As Boolean
            Get
                Return showColHeading_
            End Get
            Set(ByVal value As Boolean)
                showColHeading_ = value : UpdateExtent()
            End Set
        End Property

        ' Kept as set; the stand-in shows no sheet tabs or edit bar and never edits in place.
        Public Property ShowTabs As VCF150.F1ShowTabsConstants = VCF150.F1ShowTabsConstants.F1TabsBottom
        Public Property ShowEditBar As Boolean
        Public Property EnableProtection As Boolean
        Public Property AllowDesigner As Boolean

        ' Cell and heading sizes in pixels at the view scale.
        Private Function ColWidth() As Integer
            Return Math.Max(1, BaseColWidth * viewScale_ \ 100)
        End Function
        Private Function RowHeight() As Integer
            Return Math.Max(1, BaseRowHeight * viewScale_ \ 100)
        End Function
        Private Function HeadingWidth() As Integer
            Return If(showRowHeading_, BaseHeadingWidth * viewScale_ \ 100, 0)
        End Function
        Private Function HeadingHeight() As Integer
            Return If(showColHeading_, RowHeight(), 0)
        End Function

        Private Sub UpdateExtent()
            AutoScrollMinSize = New Size(HeadingWidth + Math.Max(0, maxCol_ - minCol_ + 1) * ColWidth,
                                         HeadingHeight + Math.Max(0, maxRow_ - minRow_ + 1) * RowHeight)
            Invalidate()
        End Sub

        ' Scrolls so that the active cell is in view.
        Public Sub ShowActiveCell()
            Dim x As Integer = (activeCol - minCol_) * ColWidth, y As Integer = (activeRow - minRow_) * RowHeight
            Dim viewW As Integer = ClientSize.Width - HeadingWidth, viewH As Integer = ClientSize.Height - HeadingHeight
            Dim sx As Integer = -AutoScrollPosition.X, sy As Integer = -AutoScrollPosition.Y
            If x < sx OrElse x + ColWidth > sx + viewW Then sx = x
            If y < sy OrElse y + RowHeight > sy + viewH Then sy = y
            AutoScrollPosition = New Point(Math.Max(0, sx), Math.Max(0, sy))
            Invalidate()
        End Sub

        Protected Overrides Sub OnScroll(ByVal se As ScrollEventArgs)
            MyBase.OnScroll(se)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If Not repaint_ Then Return
            Dim g As Graphics = e.Graphics
            Dim sheet As Sheet = ActiveSheet()
            Dim cw As Integer = ColWidth, rh As Integer = RowHeight, hw As Integer = HeadingWidth, hh As Integer = HeadingHeight
            Dim sx As Integer = -AutoScrollPosition.X, sy As Integer = -AutoScrollPosition.Y
            Dim firstCol As Integer = minCol_ + sx \ cw, lastCol As Integer = Math.Min(maxCol_, minCol_ + (sx + ClientSize.Width) \ cw)
            Dim firstRow As Integer = minRow_ + sy \ rh, lastRow As Integer = Math.Min(maxRow_, minRow_ + (sy + ClientSize.Height) \ rh)
            Dim colX = Function(c As Integer) hw + (c - minCol_) * cw - sx
            Dim rowY = Function(r As Integer) hh + (r - minRow_) * rh - sy
            Using font As New Font(Me.Font.FontFamily, Me.Font.SizeInPoints * viewScale_ / 100.0F, FontStyle.Regular, GraphicsUnit.Point),
                  grid As New Pen(Color.LightGray), ink As New SolidBrush(ForeColor),
                  leftFormat As New StringFormat(StringFormatFlags.NoWrap), rightFormat As New StringFormat(StringFormatFlags.NoWrap)
                rightFormat.Alignment = StringAlignment.Far
                leftFormat.LineAlignment = StringAlignment.Center : rightFormat.LineAlignment = StringAlignment.Center
                If showGridLines_ Then
                    For r As Integer = firstRow To lastRow
                        For c As Integer = firstCol To lastCol
                            g.DrawRectangle(grid, colX(c), rowY(r), cw, rh)
                        Next
                    Next
                End If
                For r As Integer = firstRow To lastRow
                    For c As Integer = firstCol To lastCol
                        Dim text As String = sheet.GetText(r, c)
                        If text = "" Then Continue For
                        ' A text runs on over the empty cells to its right, as in a spreadsheet.
                        Dim span As Integer = 1
                        Do While c + span <= lastCol AndAlso sheet.GetText(r, c + span) = ""
                            span += 1
                        Loop
                        Dim numeric As Boolean = IsNumeric(text)
                        Dim box As New RectangleF(colX(c) + 1, rowY(r), If(numeric, cw, span * cw) - 2, rh)
                        g.DrawString(text, font, ink, box, If(numeric, rightFormat, leftFormat))
                    Next
                Next
                ' Headings stay in place while the cells scroll.
                leftFormat.Alignment = StringAlignment.Center
                If hh > 0 Then
                    g.FillRectangle(SystemBrushes.Control, 0, 0, ClientSize.Width, hh)
                    For c As Integer = firstCol To lastCol
                        g.DrawRectangle(Pens.Gray, colX(c), 0, cw, hh)
                        g.DrawString(Workbook.ColumnName(c), font, ink, New RectangleF(colX(c), 0, cw, hh), leftFormat)
                    Next
                End If
                If hw > 0 Then
                    g.FillRectangle(SystemBrushes.Control, 0, hh, hw, ClientSize.Height)
                    For r As Integer = firstRow To lastRow
                        g.DrawRectangle(Pens.Gray, 0, rowY(r), hw, rh)
                        g.DrawString(CStr(r), font, ink, New RectangleF(0, rowY(r), hw, rh), leftFormat)
                    Next
                    g.FillRectangle(SystemBrushes.Control, 0, 0, hw, hh)
                End If
            End Using
        End Sub

        ' The cell under a point of the control; 0 for a heading or beyond the region.
        Private Sub HitTest(ByVal p As Point, ByRef row As Integer, ByRef col As Integer)
            row = 0 : col = 0
            If p.X >= HeadingWidth Then col = minCol_ + (p.X - HeadingWidth - AutoScrollPosition.X) \ ColWidth
            If p.Y >= HeadingHeight Then row = minRow_ + (p.Y - HeadingHeight - AutoScrollPosition.Y) \ RowHeight
            If col > maxCol_ Then col = 0
            If row > maxRow_ Then row = 0
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim row, col As Integer
            HitTest(e.Location, row, col)
            If e.Button = MouseButtons.Left Then
                RaiseEvent ClickEvent(Me, New DF1Events_ClickEvent(row, col))
            ElseIf e.Button = MouseButtons.Right Then
                RaiseEvent RClick(Me, New DF1Events_RClickEvent(row, col))
            End If
        End Sub

        ' A plain window with an editable grid of the active sheet; edits go to the book.
        Public Sub LaunchDesigner()
            Dim sheet As Sheet = ActiveSheet()
            Dim rows As Integer = 1, cols As Integer = 1
            For Each p As Point In sheet.Cells.Keys
                rows = Math.Max(rows, p.Y) : cols = Math.Max(cols, p.X)
            Next
            Dim grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersWidth = 60}
            For c As Integer = 1 To cols + 5
                grid.Columns.Add(Workbook.ColumnName(c), Workbook.ColumnName(c))
            Next
            grid.Rows.Add(rows + 20)
            For r As Integer = 0 To grid.Rows.Count - 1
                grid.Rows(r).HeaderCell.Value = CStr(r + 1)
            Next
            For Each kv In sheet.Cells
                grid(kv.Key.X - 1, kv.Key.Y - 1).Value = kv.Value
            Next
            AddHandler grid.CellValueChanged,
                Sub(s As Object, e As DataGridViewCellEventArgs)
                    sheet.SetText(e.RowIndex + 1, e.ColumnIndex + 1, CStr(grid(e.ColumnIndex, e.RowIndex).Value & ""))
                    book.Modified = True
                    book.RaiseChanged()
                End Sub
            Dim window As New Form With {.Text = "Designer - " & sheet.Name, .Size = New Size(800, 600)}
            window.Controls.Add(grid)
            window.Show()
        End Sub

        ' ---- printing, through the printer stand-in ----

        ' One reference or several joined with commas.
        Public Property PrintArea As String
            Get
                Return printArea_
            End Get
            Set(ByVal value As String)
                If value.Trim() <> "" Then Array.ForEach(value.Split(","c), Sub(part) ParseRange(part))
                printArea_ = value.Trim()
            End Set
        End Property

        Public Sub SetPrintAreaFromSelection()
            PrintArea = Selection
        End Sub

        ' The scale is kept; a text job has no pages to fit.
        Public Sub SetPrintScale(ByVal scale As Double, ByVal fitToPage As Boolean, ByVal vPages As Short, ByVal hPages As Short)
            printScale = scale
        End Sub

        Public Property PrintHeader As String = ""
        Public Property PrintFooter As String = ""

        ' The print job as lines: the printer, then for each range of the print area the header, the
        ' range's non-empty rows (cells tab-separated, trailing empty cells dropped) and the footer.
        Private Function PrintLines() As List(Of String)
            If printArea_ = "" Then Throw New InvalidOperationException("No print area is set")
            Dim lines As New List(Of String) From {"Printer: " & MOPrinter.PrinterDevice.DefaultPrinter}
            For Each part As String In printArea_.Split(","c)
                Dim area As CellRange = ParseRange(part)
                lines.Add(PrintHeader)
                For r As Integer = area.Row1 To area.Row2
                    Dim cells As New List(Of String)
                    For c As Integer = area.Col1 To area.Col2
                        cells.Add(area.Sheet.GetText(r, c))
                    Next
                    Do While cells.Count > 0 AndAlso cells(cells.Count - 1) = ""
                        cells.RemoveAt(cells.Count - 1)
                    Loop
                    If cells.Count > 0 Then lines.Add(String.Join(ControlChars.Tab, cells))
                Next
                lines.Add(PrintFooter)
            Next
            Return lines
        End Function

        ' Writes one job file to the printer's folder. showDialog: the stand-in shows no print dialog.
        Public Sub FilePrint(ByVal showDialog As Boolean)
            MOPrinter.PrinterDevice.WriteJob(String.Join(Environment.NewLine, PrintLines()) & Environment.NewLine)
        End Sub

        Public Sub FilePrintPreview()
            Dim box As New TextBox With {.Multiline = True, .ReadOnly = True, .WordWrap = False, .ScrollBars = ScrollBars.Both,
                                         .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9.0F),
                                         .Lines = PrintLines().ToArray()}
            Dim window As New Form With {.Text = "Print Preview", .Size = New Size(800, 600)}
            window.Controls.Add(box)
            window.Show()
        End Sub

    End Class

End Namespace
