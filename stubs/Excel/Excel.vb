' Stand-in for the Excel host program (Microsoft.Office.Interop.Excel). This is NOT the real
' product and not Microsoft's interop assembly: no package serves that assembly here, so this
' small class library takes its place. It offers only the members the program calls.
'
' What it does: it keeps the values and number formats the code sets, per worksheet, keyed by
' (row, column). When the code sets Application.Visible = True, each worksheet is shown in a
' plain WinForms window: a grid of the cells set so far (columns A, B, C, ..., rows 1, 2, 3, ...),
' each value shown as Excel would show it under its number format. Cells set after that update
' the window. Styles (font, fill, borders, alignment) are accepted and not drawn; Merge only
' keeps AutoFit from sizing a column to a title that spans several columns.
'
' As in Excel, a string that reads as a number ("0123") is held as that number (shown 123, or
' "0123" under the format "0000"); a leading apostrophe or the text format "@" keeps it text.
'
' Test hooks: Application.Instances (every Application created), Worksheet.CellText,
' Worksheet.LastRow, Worksheet.LastColumn and Worksheet.ViewWindow.

Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.Linq

Namespace Microsoft.Office.Interop.Excel

#Region "Enums (the members the program uses, with Excel's numbers)"

    Public Enum XlHAlign
        xlHAlignCenter = -4108
        xlHAlignLeft = -4131
    End Enum

    Public Enum XlWindowState
        xlMaximized = -4137
        xlNormal = -4143
    End Enum

    Public Enum XlLineStyle
        xlContinuous = 1
    End Enum

    Public Enum XlBorderWeight
        xlHairline = 1
        xlThin = 2
        xlThick = 4
    End Enum

    Public Enum XlPattern
        xlPatternSolid = 1
    End Enum

    Public Enum Constants
        xlCenter = -4108
        xlLeft = -4131
        xlSolid = 1
    End Enum

#End Region

#Region "Application, Workbooks, Workbook, Sheets"

    ''' <summary>The Excel host program (stand-in). Every instance is recorded in <see cref="Instances"/>.</summary>
    Public Class Application
        Private Shared ReadOnly s_instances As New List(Of Application)()
        Private _visible As Boolean
        Private _windowState As XlWindowState = XlWindowState.xlNormal

        Public Sub New()
            Workbooks = New Workbooks(Me)
            s_instances.Add(Me)
        End Sub

        ''' <summary>Test hook: every Application created so far, oldest first.</summary>
        Public Shared ReadOnly Property Instances As IReadOnlyList(Of Application)
            Get
                Return s_instances.ToArray()
            End Get
        End Property

        Public ReadOnly Property Workbooks As Workbooks

        ''' <summary>Setting True shows every worksheet in its own window.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then
                    For Each book In Workbooks
                        book.Sheet.ShowView()
                    Next
                End If
            End Set
        End Property

        ''' <summary>Applies to the windows of the sheets.</summary>
        Public Property WindowState As XlWindowState
            Get
                Return _windowState
            End Get
            Set(value As XlWindowState)
                _windowState = value
                For Each book In Workbooks
                    book.Sheet.ApplyWindowState()
                Next
            End Set
        End Property

        ''' <summary>All cells of the active sheet: the sheet of the workbook added last.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return Workbooks.Last().Sheet.Cells
            End Get
        End Property

        ''' <summary>A range of the active sheet, from corner cell1 to corner cell2 ("A1", "D4").</summary>
        Public ReadOnly Property Range(cell1 As Object, cell2 As Object) As Range
            Get
                Return Workbooks.Last().Sheet.Range(cell1, cell2)
            End Get
        End Property
    End Class

    ''' <summary>Stand-in for the Excel.ApplicationClass co-class; the same as <see cref="Application"/>.</summary>
    Public Class ApplicationClass
        Inherits Application
    End Class

    ''' <summary>The workbooks of one Application.</summary>
    Public Class Workbooks
        Private ReadOnly _app As Application
        Private ReadOnly _books As New List(Of Workbook)()

        Friend Sub New(app As Application)
            _app = app
        End Sub

        ''' <summary>Adds a workbook with one worksheet ("Sheet1"). The template is ignored.</summary>
        Public Function Add(Optional template As Object = Nothing) As Workbook
            Dim book As New Workbook(_app)
            _books.Add(book)
            If _app.Visible Then book.Sheet.ShowView()
            Return book
        End Function

        ''' <summary>A workbook by 1-based index.</summary>
        Default Public ReadOnly Property Item(index As Integer) As Workbook
            Get
                Return _books(index - 1)
            End Get
        End Property

        Public Function GetEnumerator() As List(Of Workbook).Enumerator
            Return _books.GetEnumerator()
        End Function

        Friend Function Last() As Workbook
            Return _books(_books.Count - 1)
        End Function
    End Class

    ''' <summary>One workbook, with its one worksheet.</summary>
    Public Class Workbook
        Friend ReadOnly Sheet As Worksheet

        Friend Sub New(app As Application)
            Sheet = New Worksheet(app)
            Sheets = New Sheets(Sheet)
        End Sub

        Public ReadOnly Property Sheets As Sheets
    End Class

    ''' <summary>The sheets of one workbook.</summary>
    Public Class Sheets
        Private ReadOnly _list As New List(Of Worksheet)()

        Friend Sub New(sheet As Worksheet)
            _list.Add(sheet)
        End Sub

        ''' <summary>A worksheet (as Object, like Excel's) by 1-based index.</summary>
        Default Public ReadOnly Property Item(index As Integer) As Object
            Get
                Return _list(index - 1)
            End Get
        End Property

        Public Function GetEnumerator() As List(Of Worksheet).Enumerator
            Return _list.GetEnumerator()
        End Function
    End Class

#End Region

#Region "Worksheet, Range"

    ''' <summary>One worksheet. It keeps the values and number formats the code sets, keyed by (row, column).</summary>
    Public Class Worksheet
        Private ReadOnly _app As Application
        Private _name As String = "Sheet1"
        ''' <summary>What each cell holds, as Excel would hold it: Double, String, Boolean or Date.</summary>
        Private ReadOnly _values As New Dictionary(Of (Integer, Integer), Object)()
        Private ReadOnly _formats As New Dictionary(Of (Integer, Integer), String)()
        ''' <summary>Cells of merged areas wider than one column; AutoFit leaves them out.</summary>
        Private ReadOnly _merged As New HashSet(Of (Integer, Integer))()
        Private _autoFit As Boolean
        Private _view As SheetWindow

        Friend Sub New(app As Application)
            _app = app
        End Sub

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
                If _view IsNot Nothing Then _view.Text = value
            End Set
        End Property

        ''' <summary>All cells of the sheet; set one as Cells(row, column) = value.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, 1, 1)
            End Get
        End Property

        ''' <summary>All columns of the sheet (the program only calls AutoFit on them).</summary>
        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, 1, 1, 1, 1)
            End Get
        End Property

        ''' <summary>The rectangle from corner cell1 to corner cell2, each an address such as "B12".</summary>
        Public ReadOnly Property Range(cell1 As Object, cell2 As Object) As Range
            Get
                Dim r1, c1, r2, c2 As Integer
                ParseAddress(cell1, r1, c1)
                ParseAddress(cell2, r2, c2)
                Return New Range(Me, Math.Min(r1, r2), Math.Min(c1, c2), Math.Max(r1, r2), Math.Max(c1, c2))
            End Get
        End Property

        ''' <summary>Test hook: the cell's text as the window shows it (value under its number format).</summary>
        Public Function CellText(row As Integer, column As Integer) As String
            Dim held As Object = Nothing
            If Not _values.TryGetValue((row, column), held) Then Return ""
            Return FormatHeld(held, FormatOf(row, column))
        End Function

        ''' <summary>Test hook: the highest row that holds a value (0 when the sheet is empty).</summary>
        Public ReadOnly Property LastRow As Integer
            Get
                Return If(_values.Count = 0, 0, _values.Keys.Max(Function(k) k.Item1))
            End Get
        End Property

        ''' <summary>Test hook: the highest column that holds a value (0 when the sheet is empty).</summary>
        Public ReadOnly Property LastColumn As Integer
            Get
                Return If(_values.Count = 0, 0, _values.Keys.Max(Function(k) k.Item2))
            End Get
        End Property

        ''' <summary>Test hook: the window that shows this sheet, or Nothing.</summary>
        Public ReadOnly Property ViewWindow As Form
            Get
                Return _view
            End Get
        End Property

        Friend Sub SetValue(row As Integer, column As Integer, value As Object)
            If value Is Nothing OrElse TypeOf value Is DBNull Then
                _values.Remove((row, column))
            Else
                _values((row, column)) = Interpret(value, FormatOf(row, column))
            End If
            _view?.ShowCell(row, column)
        End Sub

        Friend Sub SetFormat(r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer, format As String)
            For r = r1 To r2
                For c = c1 To c2
                    _formats((r, c)) = format
                    If _values.ContainsKey((r, c)) Then _view?.ShowCell(r, c)
                Next
            Next
        End Sub

        Friend Sub Merge(r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            If c1 = c2 Then Return
            For r = r1 To r2
                For c = c1 To c2
                    _merged.Add((r, c))
                Next
            Next
        End Sub

        Friend Sub AutoFit()
            _autoFit = True
            _view?.AutoFit()
        End Sub

        Friend Function IsMerged(row As Integer, column As Integer) As Boolean
            Return _merged.Contains((row, column))
        End Function

        Private Function FormatOf(row As Integer, column As Integer) As String
            Dim f As String = Nothing
            Return If(_formats.TryGetValue((row, column), f), f, "General")
        End Function

        ' "B12" gives row 12, column 2.
        Private Shared Sub ParseAddress(cell As Object, ByRef row As Integer, ByRef column As Integer)
            Dim s = Convert.ToString(cell, CultureInfo.InvariantCulture).Trim().ToUpperInvariant()
            Dim i = 0
            column = 0
            While i < s.Length AndAlso s(i) >= "A"c AndAlso s(i) <= "Z"c
                column = column * 26 + (AscW(s(i)) - AscW("A"c) + 1)
                i += 1
            End While
            If i = 0 OrElse Not Integer.TryParse(s.Substring(i), NumberStyles.None, CultureInfo.InvariantCulture, row) OrElse row < 1 Then
                Throw New ArgumentException("Range address not understood: '" & s & "' (Excel stand-in).")
            End If
        End Sub

        ' ---- Window ----------------------------------------------------------------------

        Friend Sub ShowView()
            If _view Is Nothing Then
                _view = New SheetWindow(Me)
                AddHandler _view.FormClosed, Sub() _view = Nothing
                For Each k In _values.Keys
                    _view.ShowCell(k.Item1, k.Item2)
                Next
                If _autoFit Then _view.AutoFit()
            End If
            ApplyWindowState()
            _view.Show()
        End Sub

        Friend Sub ApplyWindowState()
            If _view Is Nothing Then Return
            _view.WindowState = If(_app.WindowState = XlWindowState.xlMaximized, FormWindowState.Maximized, FormWindowState.Normal)
        End Sub

        ' ---- What Excel would hold and show ------------------------------------------------

        ' Excel reads a string set from code as if it were typed in: "0123" becomes the number
        ' 123, "TRUE" a Boolean. A leading apostrophe, or the text format "@", keeps it as text.
        Private Shared Function Interpret(value As Object, format As String) As Object
            Select Case Type.GetTypeCode(value.GetType())
                Case TypeCode.Boolean, TypeCode.DateTime
                    Return value
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return Convert.ToDouble(value, CultureInfo.InvariantCulture)
            End Select
            Dim s = Convert.ToString(value, CultureInfo.CurrentCulture)
            Dim d As Double
            If format = "@" OrElse s.Trim().Length = 0 Then Return s
            If s.StartsWith("'", StringComparison.Ordinal) Then Return s.Substring(1)
            If Double.TryParse(s, NumberStyles.Float, CultureInfo.CurrentCulture, d) Then Return d
            If String.Equals(s.Trim(), "TRUE", StringComparison.OrdinalIgnoreCase) Then Return True
            If String.Equals(s.Trim(), "FALSE", StringComparison.OrdinalIgnoreCase) Then Return False
            Return s
        End Function

        ' A digit format ("0000", "0#########") pads the number; General shows whole numbers in
        ' full up to 11 digits, else up to 10 significant digits.
        Private Shared Function FormatHeld(held As Object, format As String) As String
            Dim culture = CultureInfo.CurrentCulture
            If TypeOf held Is String Then Return CStr(held)
            If TypeOf held Is Boolean Then Return If(CBool(held), "TRUE", "FALSE")
            Dim numberFormat = format <> "General" AndAlso format <> "@"
            If TypeOf held Is Date AndAlso Not numberFormat Then
                Dim dt = CDate(held)
                Return dt.ToString(culture.DateTimeFormat.ShortDatePattern & If(dt.TimeOfDay = TimeSpan.Zero, "", " " & culture.DateTimeFormat.ShortTimePattern), culture)
            End If
            Dim d = If(TypeOf held Is Date, CDate(held).ToOADate(), CDbl(held))
            If numberFormat Then Return d.ToString(format, culture)
            If Math.Abs(d) >= 100000000000.0R Then Return d.ToString("0.#####E+00", culture)
            Return d.ToString(If(d = Math.Truncate(d), "0", "G10"), culture)
        End Function
    End Class

    ''' <summary>A rectangle of cells on one worksheet, from (R1, C1) to (R2, C2).</summary>
    Public Class Range
        Private ReadOnly _sheet As Worksheet
        Private ReadOnly _r1, _c1, _r2, _c2 As Integer

        Friend Sub New(sheet As Worksheet, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            _sheet = sheet
            _r1 = r1 : _c1 = c1 : _r2 = r2 : _c2 = c2
        End Sub

        ''' <summary>Sets the value of the cell at (row, column), counted from the range's top-left corner.</summary>
        Default Public WriteOnly Property Item(row As Object, column As Object) As Object
            Set(value As Object)
                _sheet.SetValue(_r1 + Convert.ToInt32(row) - 1, _c1 + Convert.ToInt32(column) - 1, value)
            End Set
        End Property

        ''' <summary>Sets the number format of every cell of the range ("0000", "@", ...).</summary>
        Public WriteOnly Property NumberFormat As Object
            Set(value As Object)
                _sheet.SetFormat(_r1, _c1, _r2, _c2, Convert.ToString(value, CultureInfo.InvariantCulture))
            End Set
        End Property

        ''' <summary>Accepted, not drawn.</summary>
        Public Property HorizontalAlignment As Object

        ''' <summary>Accepted, not drawn.</summary>
        Public ReadOnly Property Font As New Font()

        ''' <summary>Accepted, not drawn.</summary>
        Public ReadOnly Property Interior As New Interior()

        ''' <summary>Accepted, not drawn.</summary>
        Public ReadOnly Property Borders As New Borders()

        ''' <summary>Merges the range; the window still shows each cell, but AutoFit leaves it out.</summary>
        Public Sub Merge(Optional across As Object = Nothing)
            _sheet.Merge(_r1, _c1, _r2, _c2)
        End Sub

        ''' <summary>Sizes the window's columns to their texts.</summary>
        Public Function AutoFit() As Object
            _sheet.AutoFit()
            Return True
        End Function
    End Class

    ''' <summary>Font of a range (kept, not drawn).</summary>
    Public Class Font
        Public Property Name As Object
        Public Property Size As Object
        Public Property Bold As Object
    End Class

    ''' <summary>Fill of a range (kept, not drawn).</summary>
    Public Class Interior
        Public Property ColorIndex As Object
        Public Property Pattern As Object
    End Class

    ''' <summary>Borders of a range (kept, not drawn).</summary>
    Public Class Borders
        Public Property LineStyle As Object
        Public Property Weight As Object
    End Class

#End Region

#Region "The window that shows a worksheet"

    ''' <summary>A plain window with a grid of one worksheet's cells, kept up to date.</summary>
    Friend NotInheritable Class SheetWindow
        Inherits Form

        Private ReadOnly _sheet As Worksheet
        Private ReadOnly _grid As New DataGridView() With {
            .Dock = DockStyle.Fill,
            .ReadOnly = True,
            .AllowUserToAddRows = False,
            .RowHeadersWidth = 60,
            .BackgroundColor = System.Drawing.Color.White
        }

        Friend Sub New(sheet As Worksheet)
            _sheet = sheet
            Text = sheet.Name
            Size = New System.Drawing.Size(820, 520)
            Controls.Add(_grid)
        End Sub

        ''' <summary>Shows the cell's text, adding rows and columns up to it.</summary>
        Friend Sub ShowCell(row As Integer, column As Integer)
            While _grid.ColumnCount < column
                Dim letters = ColumnLetters(_grid.ColumnCount + 1)
                _grid.Columns.Add(New DataGridViewTextBoxColumn() With {.HeaderText = letters, .SortMode = DataGridViewColumnSortMode.NotSortable})
            End While
            If _grid.RowCount < row Then
                Dim first = _grid.RowCount + 1
                _grid.Rows.Add(row - _grid.RowCount)
                For r = first To row
                    _grid.Rows(r - 1).HeaderCell.Value = r.ToString(CultureInfo.InvariantCulture)
                Next
            End If
            _grid.Rows(row - 1).Cells(column - 1).Value = _sheet.CellText(row, column)
        End Sub

        ''' <summary>Sizes each column to its longest text, leaving out merged cells, as Excel's AutoFit.</summary>
        Friend Sub AutoFit()
            For c = 1 To _grid.ColumnCount
                Dim width = 24
                For r = 1 To _grid.RowCount
                    Dim t = CStr(_grid.Rows(r - 1).Cells(c - 1).Value)
                    If Not String.IsNullOrEmpty(t) AndAlso Not _sheet.IsMerged(r, c) Then
                        width = Math.Max(width, TextRenderer.MeasureText(t, _grid.Font).Width + 12)
                    End If
                Next
                _grid.Columns(c - 1).Width = width
            Next
        End Sub

        Private Shared Function ColumnLetters(column As Integer) As String
            Dim s = ""
            While column > 0
                s = ChrW(AscW("A"c) + (column - 1) Mod 26) & s
                column = (column - 1) \ 26
            End While
            Return s
        End Function
    End Class

#End Region

End Namespace
