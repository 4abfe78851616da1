' Stand-in for the Excel host program (Microsoft.Office.Interop.Excel). This is NOT the real
' product and not Microsoft's interop assembly: no package serves that assembly here, so this
' small class library takes its place. It offers only the call shapes the program uses.
'
' What it does: it keeps the cells the code sets, per worksheet, keyed by (row, column), with
' their number format and their styling values. When the code sets Application.Visible = True,
' each worksheet is shown in a plain, non-modal WinForms window: a grid of the cells set so far
' (column headers A, B, C, ..., row headers 1, 2, 3, ...), each value shown as Excel would show
' it under its number format. Cells set after that update the window.
'
' As in Excel, a string that reads as a number ("0123") is shown as that number (123, or
' "0123" under the format "0000"); a leading apostrophe or the text format "@" keeps it text.
' CellValue still gives back exactly what the code set.
'
' Test hooks: Application.Instances (every Application created), Application.ClearInstances,
' Worksheet.CellValue,
' Worksheet.CellFormat, Worksheet.CellText, Worksheet.LastRow, Worksheet.LastColumn and
' Worksheet.ViewWindow.

Option Strict On
Option Explicit On

Imports System.Collections
Imports System.Globalization
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

#Region "Enums"

    ''' <summary>Horizontal alignment values (same numbers as Excel's).</summary>
    Public Enum XlHAlign
        xlHAlignCenter = -4108
        xlHAlignCenterAcrossSelection = 7
        xlHAlignDistributed = -4117
        xlHAlignFill = 5
        xlHAlignGeneral = 1
        xlHAlignJustify = -4130
        xlHAlignLeft = -4131
        xlHAlignRight = -4152
    End Enum

    ''' <summary>Window states of the application (same numbers as Excel's).</summary>
    Public Enum XlWindowState
        xlMaximized = -4137
        xlMinimized = -4140
        xlNormal = -4143
    End Enum

    ''' <summary>Border line styles (same numbers as Excel's).</summary>
    Public Enum XlLineStyle
        xlContinuous = 1
        xlDash = -4115
        xlDashDot = 4
        xlDashDotDot = 5
        xlDot = -4118
        xlDouble = -4119
        xlSlantDashDot = 13
        xlLineStyleNone = -4142
    End Enum

    ''' <summary>Border weights (same numbers as Excel's).</summary>
    Public Enum XlBorderWeight
        xlHairline = 1
        xlMedium = -4138
        xlThick = 4
        xlThin = 2
    End Enum

    ''' <summary>Interior patterns (same numbers as Excel's).</summary>
    Public Enum XlPattern
        xlPatternAutomatic = -4105
        xlPatternChecker = 9
        xlPatternCrissCross = 16
        xlPatternDown = -4121
        xlPatternGray16 = 17
        xlPatternGray25 = -4124
        xlPatternGray50 = -4125
        xlPatternGray75 = -4126
        xlPatternGray8 = 18
        xlPatternGrid = 15
        xlPatternHorizontal = -4128
        xlPatternLightDown = 13
        xlPatternLightHorizontal = 11
        xlPatternLightUp = 14
        xlPatternLightVertical = 12
        xlPatternNone = -4142
        xlPatternSemiGray75 = 10
        xlPatternSolid = 1
        xlPatternUp = -4162
        xlPatternVertical = -4166
        ''' <summary>Not a member of the real XlPattern (the real names are xlPatternSolid or
        ''' Constants.xlSolid); present because Hreyfingar.3.vb uses it. Same value as xlPatternSolid.</summary>
        xlSolid = 1
    End Enum

    ''' <summary>Miscellaneous constants (same numbers as Excel's).</summary>
    Public Enum Constants
        xlCenter = -4108
        xlLeft = -4131
        xlRight = -4152
        xlSolid = 1
        ''' <summary>Not found in the real Constants (see XlLineStyle.xlContinuous); used by the program.</summary>
        xlContinuous = 1
        ''' <summary>Not found in the real Constants (see XlBorderWeight.xlThin); used by the program.</summary>
        xlThin = 2
        ''' <summary>Not found in the real Constants (see XlBorderWeight.xlThick); used by the program.</summary>
        xlThick = 4
    End Enum

#End Region

#Region "Application, Workbooks, Workbook, Sheets"

    ''' <summary>The Excel host program (stand-in). Every instance is recorded in <see cref="Instances"/>.</summary>
    Public Class Application
        Private Shared ReadOnly s_lock As New Object()
        Private Shared ReadOnly s_instances As New List(Of Application)()

        Private ReadOnly _workbooks As Workbooks
        Private _visible As Boolean
        Private _windowState As XlWindowState = XlWindowState.xlNormal

        Public Sub New()
            _workbooks = New Workbooks(Me)
            SyncLock s_lock
                s_instances.Add(Me)
            End SyncLock
        End Sub

        ''' <summary>Test hook: every Application created so far, oldest first (a snapshot).</summary>
        Public Shared ReadOnly Property Instances As IReadOnlyList(Of Application)
            Get
                SyncLock s_lock
                    Return s_instances.ToArray()
                End SyncLock
            End Get
        End Property

        ''' <summary>Test hook: forgets the recorded instances (their windows stay as they are).</summary>
        Public Shared Sub ClearInstances()
            SyncLock s_lock
                s_instances.Clear()
            End SyncLock
        End Sub

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return _workbooks
            End Get
        End Property

        ''' <summary>Setting True shows every worksheet in its own window; False hides them.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                For Each sheet In AllSheets()
                    If value Then sheet.ShowView() Else sheet.HideView()
                Next
            End Set
        End Property

        Public Property WindowState As XlWindowState
            Get
                Return _windowState
            End Get
            Set(value As XlWindowState)
                _windowState = value
                For Each sheet In AllSheets()
                    sheet.ApplyWindowState()
                Next
            End Set
        End Property

        ''' <summary>All cells of the active sheet.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return ActiveWorksheet().Cells
            End Get
        End Property

        ''' <summary>A range of the active sheet, by A1 address(es) or corner ranges.</summary>
        Public ReadOnly Property Range(cell1 As Object, Optional cell2 As Object = Nothing) As Range
            Get
                Return ActiveWorksheet().Range(cell1, cell2)
            End Get
        End Property

        ' The active sheet is the first sheet of the workbook added last (Excel activates a
        ' workbook when it is added).
        Private Function ActiveWorksheet() As Worksheet
            If _workbooks.Count = 0 Then
                Throw New COMException("No workbook is open, so there is no active sheet (Excel stand-in).", XlErrors.ExceptionOccurred)
            End If
            Return _workbooks.Last().FirstSheet
        End Function

        Private Function AllSheets() As List(Of Worksheet)
            Dim list As New List(Of Worksheet)()
            For Each book In _workbooks.All
                list.AddRange(book.Sheets.All)
            Next
            Return list
        End Function
    End Class

    ''' <summary>Stand-in for the Excel.ApplicationClass co-class; the same as <see cref="Application"/>.</summary>
    Public Class ApplicationClass
        Inherits Application
    End Class

    ''' <summary>The workbooks of one Application.</summary>
    Public Class Workbooks
        Implements IEnumerable

        Private ReadOnly _app As Application
        Private ReadOnly _books As New List(Of Workbook)()
        Private _made As Integer

        Friend Sub New(app As Application)
            _app = app
        End Sub

        ''' <summary>Adds a workbook with one worksheet ("Sheet1"). The template is ignored.</summary>
        Public Function Add(Optional template As Object = Nothing) As Workbook
            _made += 1
            Dim book As New Workbook(_app, "Book" & _made.ToString(CultureInfo.InvariantCulture))
            _books.Add(book)
            If _app.Visible Then
                For Each sheet In book.Sheets.All
                    sheet.ShowView()
                Next
            End If
            Return book
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return _books.Count
            End Get
        End Property

        ''' <summary>A workbook by 1-based index or by name.</summary>
        Default Public ReadOnly Property Item(index As Object) As Workbook
            Get
                Dim name = TryCast(index, String)
                If name IsNot Nothing Then
                    For Each book In _books
                        If String.Equals(book.Name, name, StringComparison.OrdinalIgnoreCase) Then Return book
                    Next
                    Throw New COMException("No workbook named '" & name & "' (Excel stand-in).", XlErrors.BadIndex)
                End If
                Dim i = Util.ToIndex(index)
                If i < 1 OrElse i > _books.Count Then
                    Throw New COMException("Workbook index out of range (Excel stand-in).", XlErrors.BadIndex)
                End If
                Return _books(i - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _books.ToArray().GetEnumerator()
        End Function

        Friend ReadOnly Property All As List(Of Workbook)
            Get
                Return New List(Of Workbook)(_books)
            End Get
        End Property

        Friend Function Last() As Workbook
            Return _books(_books.Count - 1)
        End Function
    End Class

    ''' <summary>One workbook. It is created with one worksheet.</summary>
    Public Class Workbook
        Private ReadOnly _app As Application
        Private ReadOnly _name As String
        Private ReadOnly _sheets As Sheets

        Friend Sub New(app As Application, name As String)
            _app = app
            _name = name
            _sheets = New Sheets(Me)
            _sheets.AddSheet()
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property Sheets As Sheets
            Get
                Return _sheets
            End Get
        End Property

        Friend ReadOnly Property App As Application
            Get
                Return _app
            End Get
        End Property

        Friend ReadOnly Property FirstSheet As Worksheet
            Get
                Return _sheets.All(0)
            End Get
        End Property
    End Class

    ''' <summary>The sheets of one workbook.</summary>
    Public Class Sheets
        Implements IEnumerable

        Private ReadOnly _book As Workbook
        Private ReadOnly _list As New List(Of Worksheet)()

        Friend Sub New(book As Workbook)
            _book = book
        End Sub

        ''' <summary>A worksheet (as Object, like Excel's) by 1-based index or by name.</summary>
        Default Public ReadOnly Property Item(index As Object) As Object
            Get
                Dim name = TryCast(index, String)
                If name IsNot Nothing Then
                    Dim found = FindByName(name)
                    If found Is Nothing Then
                        Throw New COMException("No sheet named '" & name & "' (Excel stand-in).", XlErrors.BadIndex)
                    End If
                    Return found
                End If
                Dim i = Util.ToIndex(index)
                If i < 1 OrElse i > _list.Count Then
                    Throw New COMException("Sheet index out of range (Excel stand-in).", XlErrors.BadIndex)
                End If
                Return _list(i - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.ToArray().GetEnumerator()
        End Function

        Friend ReadOnly Property All As List(Of Worksheet)
            Get
                Return New List(Of Worksheet)(_list)
            End Get
        End Property

        Friend Function AddSheet() As Worksheet
            Dim n = _list.Count + 1
            While FindByName("Sheet" & n.ToString(CultureInfo.InvariantCulture)) IsNot Nothing
                n += 1
            End While
            Dim sheet As New Worksheet(_book, "Sheet" & n.ToString(CultureInfo.InvariantCulture))
            _list.Add(sheet)
            Return sheet
        End Function

        Friend Function FindByName(name As String) As Worksheet
            For Each s In _list
                If String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase) Then Return s
            Next
            Return Nothing
        End Function
    End Class

#End Region

#Region "Worksheet and its cell store"

    ''' <summary>One worksheet. It keeps the cells the code sets, keyed by (row, column).</summary>
    Public Class Worksheet
        Friend Const MaxRows As Integer = 1048576
        Friend Const MaxColumns As Integer = 16384
        ' Above this many cells a range is too big to walk cell by cell.
        Private Const MaxCellsPerOperation As Long = 5000000

        Friend Const PropNumberFormat As String = "NumberFormat"
        Friend Const PropHAlign As String = "HorizontalAlignment"
        Friend Const PropFontName As String = "Font.Name"
        Friend Const PropFontSize As String = "Font.Size"
        Friend Const PropFontBold As String = "Font.Bold"
        Friend Const PropColorIndex As String = "Interior.ColorIndex"
        Friend Const PropPattern As String = "Interior.Pattern"
        Friend Const PropLineStyle As String = "Borders.LineStyle"
        Friend Const PropWeight As String = "Borders.Weight"

        Private NotInheritable Class CellData
            Public HasValue As Boolean
            ''' <summary>The value exactly as the code set it.</summary>
            Public Value As Object
            ''' <summary>What Excel would hold: Double, String, Boolean or Date.</summary>
            Public Held As Object
            ''' <summary>Explicit formats and styles of this cell, or Nothing.</summary>
            Public Props As Dictionary(Of String, Object)
        End Class

        Private ReadOnly _book As Workbook
        Private _name As String
        Private ReadOnly _cells As New Dictionary(Of Long, CellData)()
        Private ReadOnly _columnProps As New Dictionary(Of Integer, Dictionary(Of String, Object))()
        Private ReadOnly _merged As New List(Of Area)()
        Private ReadOnly _autoFit As New List(Of Area)()
        Private _extentRows As Integer
        Private _extentColumns As Integer
        Private _view As SheetWindow

        Friend Sub New(book As Workbook, name As String)
            _book = book
            _name = name
        End Sub

        ''' <summary>The sheet's name (1 to 31 characters, none of : \ / ? * [ ], unique in the workbook).</summary>
        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                If String.IsNullOrEmpty(value) OrElse value.Length > 31 OrElse value.IndexOfAny(":\/?*[]".ToCharArray()) >= 0 Then
                    Throw New COMException("Invalid sheet name '" & value & "' (Excel stand-in).", XlErrors.ExceptionOccurred)
                End If
                Dim other = _book.Sheets.FindByName(value)
                If other IsNot Nothing AndAlso other IsNot Me Then
                    Throw New COMException("Another sheet is already named '" & value & "' (Excel stand-in).", XlErrors.ExceptionOccurred)
                End If
                _name = value
                Dim v = _view
                If v IsNot Nothing Then v.OnUi(Sub() v.Text = value)
            End Set
        End Property

        ''' <summary>All cells of the sheet; index it as Cells(row, column).</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, New Area(1, 1, MaxRows, MaxColumns), RangeKind.Cells)
            End Get
        End Property

        ''' <summary>All columns of the sheet; index it as Columns(n) or Columns("A:A").</summary>
        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, New Area(1, 1, MaxRows, MaxColumns), RangeKind.Columns)
            End Get
        End Property

        ''' <summary>A range by A1 address ("A1", "A1:D4", "A:C") or by corners: two addresses or two ranges.</summary>
        Public ReadOnly Property Range(cell1 As Object, Optional cell2 As Object = Nothing) As Range
            Get
                Dim a = ToArea(cell1)
                If Not Util.IsMissing(cell2) Then a = a.Union(ToArea(cell2))
                Return New Range(Me, a, RangeKind.Cells)
            End Get
        End Property

        ' ---- Test hooks -------------------------------------------------------------------

        ''' <summary>Test hook: the value the code set in the cell, exactly as set; Nothing if none.</summary>
        Public Function CellValue(row As Integer, column As Integer) As Object
            Dim d = Lookup(row, column)
            If d Is Nothing OrElse Not d.HasValue Then Return Nothing
            Return d.Value
        End Function

        ''' <summary>Test hook: the cell's number format ("General" when none was set).</summary>
        Public Function CellFormat(row As Integer, column As Integer) As String
            Return CStr(GetCellProp(row, column, PropNumberFormat))
        End Function

        ''' <summary>Test hook: the cell's text as the window shows it (value under its number format).</summary>
        Public Function CellText(row As Integer, column As Integer) As String
            Return DisplayText(row, column)
        End Function

        ''' <summary>Test hook: the highest row that holds a value (0 when the sheet is empty).</summary>
        Public ReadOnly Property LastRow As Integer
            Get
                Dim m = 0
                For Each kv In _cells
                    If kv.Value.HasValue Then m = Math.Max(m, KeyRow(kv.Key))
                Next
                Return m
            End Get
        End Property

        ''' <summary>Test hook: the highest column that holds a value (0 when the sheet is empty).</summary>
        Public ReadOnly Property LastColumn As Integer
            Get
                Dim m = 0
                For Each kv In _cells
                    If kv.Value.HasValue Then m = Math.Max(m, KeyColumn(kv.Key))
                Next
                Return m
            End Get
        End Property

        ''' <summary>Test hook: the window that shows this sheet (its grid brought up to date), or Nothing.</summary>
        Public ReadOnly Property ViewWindow As Form
            Get
                Dim v = _view
                If v IsNot Nothing AndAlso Not v.InvokeRequired Then v.FlushPending()
                Return v
            End Get
        End Property

        ' ---- Store ------------------------------------------------------------------------

        Friend ReadOnly Property Book As Workbook
            Get
                Return _book
            End Get
        End Property

        Friend ReadOnly Property ExtentRows As Integer
            Get
                Return _extentRows
            End Get
        End Property

        Friend ReadOnly Property ExtentColumns As Integer
            Get
                Return _extentColumns
            End Get
        End Property

        Friend ReadOnly Property AutoFitAreas As List(Of Area)
            Get
                Return _autoFit
            End Get
        End Property

        Private Shared Function Key(row As Integer, column As Integer) As Long
            Return (CLng(row) << 15) Or column
        End Function

        Private Shared Function KeyRow(k As Long) As Integer
            Return CInt(k >> 15)
        End Function

        Private Shared Function KeyColumn(k As Long) As Integer
            Return CInt(k And &H7FFFL)
        End Function

        Private Function Lookup(row As Integer, column As Integer) As CellData
            Dim d As CellData = Nothing
            _cells.TryGetValue(Key(row, column), d)
            Return d
        End Function

        Private Function GetOrAdd(row As Integer, column As Integer) As CellData
            Dim k = Key(row, column)
            Dim d As CellData = Nothing
            If Not _cells.TryGetValue(k, d) Then
                d = New CellData()
                _cells.Add(k, d)
            End If
            Return d
        End Function

        Friend Function ToArea(cell As Object) As Area
            If Util.IsMissing(cell) Then
                Throw New COMException("A range needs a cell address (Excel stand-in).", XlErrors.ExceptionOccurred)
            End If
            Dim r = TryCast(cell, Range)
            If r IsNot Nothing Then Return r.Area
            Return Area.Parse(Convert.ToString(cell, CultureInfo.InvariantCulture))
        End Function

        Friend Sub SetCellValue(row As Integer, column As Integer, value As Object)
            Dim rg = TryCast(value, Range)
            If rg IsNot Nothing Then value = rg.Value
            If Util.IsMissing(value) OrElse TypeOf value Is DBNull Then value = Nothing
            If value Is Nothing Then
                Dim d = Lookup(row, column)
                If d IsNot Nothing Then
                    d.HasValue = False
                    d.Value = Nothing
                    d.Held = Nothing
                End If
            Else
                Dim d = GetOrAdd(row, column)
                d.HasValue = True
                d.Value = value
                d.Held = Interpret(value, CStr(GetCellProp(row, column, PropNumberFormat)))
                GrowExtent(row, column)
            End If
            Dim v = _view
            If v IsNot Nothing Then v.OnUi(Sub() v.CellsChanged(New Area(row, column, row, column)))
        End Sub

        ''' <summary>Sets every cell of the area to the value, or spreads a 2-D array over it.</summary>
        Friend Sub SetAreaValue(a As Area, value As Object)
            Dim arr = TryCast(value, Array)
            If arr IsNot Nothing AndAlso arr.Rank = 2 Then
                Dim lr = arr.GetLowerBound(0), lc = arr.GetLowerBound(1)
                Dim rows = Math.Min(arr.GetLength(0), a.RowCount)
                Dim cols = Math.Min(arr.GetLength(1), a.ColumnCount)
                For i = 0 To rows - 1
                    For j = 0 To cols - 1
                        SetCellValue(a.R1 + i, a.C1 + j, arr.GetValue(lr + i, lc + j))
                    Next
                Next
                Return
            End If
            If a.CellCount > MaxCellsPerOperation Then
                Throw New NotSupportedException("The Excel stand-in cannot set a value on a range of " & a.CellCount.ToString(CultureInfo.InvariantCulture) & " cells.")
            End If
            For r = a.R1 To a.R2
                For c = a.C1 To a.C2
                    SetCellValue(r, c, value)
                Next
            Next
        End Sub

        ''' <summary>The value of one cell, or a 1-based 2-D array for a bigger area.</summary>
        Friend Function GetAreaValue(a As Area) As Object
            If a.CellCount = 1 Then Return CellValue(a.R1, a.C1)
            If a.CellCount > MaxCellsPerOperation Then
                Throw New NotSupportedException("The Excel stand-in cannot read the value of so big a range.")
            End If
            Dim arr = Array.CreateInstance(GetType(Object), New Integer() {a.RowCount, a.ColumnCount}, New Integer() {1, 1})
            For r = a.R1 To a.R2
                For c = a.C1 To a.C2
                    arr.SetValue(CellValue(r, c), r - a.R1 + 1, c - a.C1 + 1)
                Next
            Next
            Return arr
        End Function

        ''' <summary>Stores a format or style value on every cell of the area (whole columns keep it per column).</summary>
        Friend Sub SetAreaProp(a As Area, name As String, value As Object)
            If a.IsWholeColumns Then
                For c = a.C1 To a.C2
                    Dim bag As Dictionary(Of String, Object) = Nothing
                    If Not _columnProps.TryGetValue(c, bag) Then
                        bag = New Dictionary(Of String, Object)()
                        _columnProps.Add(c, bag)
                    End If
                    bag(name) = value
                Next
                ' Setting a whole column's format overrides what its cells had.
                For Each kv In _cells
                    Dim c = KeyColumn(kv.Key)
                    If c >= a.C1 AndAlso c <= a.C2 AndAlso kv.Value.Props IsNot Nothing Then kv.Value.Props.Remove(name)
                Next
            Else
                If a.CellCount > MaxCellsPerOperation Then
                    Throw New NotSupportedException("The Excel stand-in cannot format a range of " & a.CellCount.ToString(CultureInfo.InvariantCulture) & " cells.")
                End If
                For r = a.R1 To a.R2
                    For c = a.C1 To a.C2
                        Dim d = GetOrAdd(r, c)
                        If d.Props Is Nothing Then d.Props = New Dictionary(Of String, Object)()
                        d.Props(name) = value
                    Next
                Next
            End If
            Dim v = _view
            If v IsNot Nothing Then v.OnUi(Sub() v.CellsChanged(a))
        End Sub

        ''' <summary>The common value of a format or style over the area, or DBNull when the cells differ.</summary>
        Friend Function GetAreaProp(a As Area, name As String) As Object
            Dim first As Object = Nothing
            Dim have = False
            If a.CellCount > MaxCellsPerOperation Then
                ' Too big to walk: answer from the per-column values.
                For c = a.C1 To a.C2
                    Dim v = ColumnProp(c, name)
                    If Not have Then
                        first = v : have = True
                    ElseIf Not Object.Equals(first, v) Then
                        Return DBNull.Value
                    End If
                Next
                Return If(have, first, DefaultProp(name, 1, 1))
            End If
            For r = a.R1 To a.R2
                For c = a.C1 To a.C2
                    Dim v = GetCellProp(r, c, name)
                    If Not have Then
                        first = v : have = True
                    ElseIf Not Object.Equals(first, v) Then
                        Return DBNull.Value
                    End If
                Next
            Next
            Return first
        End Function

        ''' <summary>The explicit value of a format or style (cell, then column), or Nothing.</summary>
        Friend Function ExplicitProp(row As Integer, column As Integer, name As String) As Object
            Dim d = Lookup(row, column)
            Dim v As Object = Nothing
            If d IsNot Nothing AndAlso d.Props IsNot Nothing AndAlso d.Props.TryGetValue(name, v) Then Return v
            Dim bag As Dictionary(Of String, Object) = Nothing
            If _columnProps.TryGetValue(column, bag) AndAlso bag.TryGetValue(name, v) Then Return v
            Return Nothing
        End Function

        Friend Function GetCellProp(row As Integer, column As Integer, name As String) As Object
            Dim v = ExplicitProp(row, column, name)
            If v IsNot Nothing Then Return v
            Return DefaultProp(name, row, column)
        End Function

        Private Function ColumnProp(column As Integer, name As String) As Object
            Dim bag As Dictionary(Of String, Object) = Nothing
            Dim v As Object = Nothing
            If _columnProps.TryGetValue(column, bag) AndAlso bag.TryGetValue(name, v) Then Return v
            Return DefaultProp(name, 1, column)
        End Function

        ' Excel's values for a cell nobody formatted.
        Private Function DefaultProp(name As String, row As Integer, column As Integer) As Object
            Select Case name
                Case PropNumberFormat : Return "General"
                Case PropHAlign : Return CInt(XlHAlign.xlHAlignGeneral)
                Case PropFontName : Return "Calibri"
                Case PropFontSize : Return 11.0R
                Case PropFontBold : Return False
                Case PropColorIndex : Return XlNone
                Case PropPattern
                    ' Giving a cell a colour makes its pattern solid.
                    Return If(Util.PaletteIndex(ExplicitProp(row, column, PropColorIndex)) > 0, CInt(XlPattern.xlPatternSolid), XlNone)
                Case PropLineStyle : Return XlNone
                Case PropWeight : Return CInt(XlBorderWeight.xlThin)
                Case Else : Return Nothing
            End Select
        End Function

        Friend Const XlNone As Integer = -4142

        Friend Sub Merge(a As Area)
            If a.CellCount <= 1 Then Return
            Dim union = a
            For i = _merged.Count - 1 To 0 Step -1
                If _merged(i).Intersects(union) Then
                    union = union.Union(_merged(i))
                    _merged.RemoveAt(i)
                End If
            Next
            _merged.Add(union)
            If Not union.IsWholeColumns AndAlso union.C2 < MaxColumns Then GrowExtent(union.R2, union.C2)
            Dim v = _view
            If v IsNot Nothing Then v.OnUi(Sub() v.CellsChanged(union))
        End Sub

        ''' <summary>True when the area lies in one merged area, False when it touches none, else DBNull.</summary>
        Friend Function MergeState(a As Area) As Object
            Dim touches = False
            For Each m In _merged
                If m.Contains(a) Then Return True
                If m.Intersects(a) Then touches = True
            Next
            If touches Then Return DBNull.Value
            Return False
        End Function

        ''' <summary>The merged area the cell belongs to, or Nothing.</summary>
        Friend Function MergedAreaOf(row As Integer, column As Integer) As Area?
            For Each m In _merged
                If m.Contains(row, column) Then Return m
            Next
            Return Nothing
        End Function

        Friend Sub AutoFit(a As Area)
            _autoFit.Add(a)
            Dim v = _view
            If v IsNot Nothing Then v.OnUi(Sub() v.AutoFitColumns(a.C1, a.C2))
        End Sub

        Private Sub GrowExtent(row As Integer, column As Integer)
            If row > _extentRows Then _extentRows = row
            If column > _extentColumns Then _extentColumns = column
        End Sub

        ' ---- What Excel would hold and show -----------------------------------------------------

        ' Excel reads a string set from code as if it were typed in: "0123" becomes the number
        ' 123, "TRUE" a Boolean. A leading apostrophe, or the text format "@", keeps it as text.
        Private Shared Function Interpret(value As Object, format As String) As Object
            Select Case Type.GetTypeCode(value.GetType())
                Case TypeCode.Boolean, TypeCode.DateTime
                    Return value
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    If TypeOf value Is [Enum] Then Return CDbl(Convert.ToInt64(value, CultureInfo.InvariantCulture))
                    Return Convert.ToDouble(value, CultureInfo.InvariantCulture)
            End Select
            Dim s = Convert.ToString(value, CultureInfo.CurrentCulture)
            If s Is Nothing Then Return ""
            If format = "@" Then Return s
            If s.StartsWith("'", StringComparison.Ordinal) Then Return s.Substring(1)
            If s.Trim().Length = 0 Then Return s
            Dim d As Double
            If Double.TryParse(s, NumberStyles.Float, CultureInfo.CurrentCulture, d) Then Return d
            If String.Equals(s.Trim(), "TRUE", StringComparison.OrdinalIgnoreCase) Then Return True
            If String.Equals(s.Trim(), "FALSE", StringComparison.OrdinalIgnoreCase) Then Return False
            Return s
        End Function

        ''' <summary>The cell's text as Excel would show it.</summary>
        Friend Function DisplayText(row As Integer, column As Integer) As String
            Dim m = MergedAreaOf(row, column)
            If m.HasValue AndAlso (m.Value.R1 <> row OrElse m.Value.C1 <> column) Then Return ""
            Dim d = Lookup(row, column)
            If d Is Nothing OrElse Not d.HasValue Then Return ""
            Return Util.FormatHeld(d.Held, CStr(GetCellProp(row, column, PropNumberFormat)))
        End Function

        ''' <summary>True when the cell holds a number or a date (Excel puts those on the right).</summary>
        Friend Function HoldsNumber(row As Integer, column As Integer) As Boolean
            Dim d = Lookup(row, column)
            Return d IsNot Nothing AndAlso d.HasValue AndAlso (TypeOf d.Held Is Double OrElse TypeOf d.Held Is Date)
        End Function

        Friend Function HoldsBoolean(row As Integer, column As Integer) As Boolean
            Dim d = Lookup(row, column)
            Return d IsNot Nothing AndAlso d.HasValue AndAlso TypeOf d.Held Is Boolean
        End Function

        ' ---- Window ----------------------------------------------------------------------

        Friend Sub ShowView()
            If _view Is Nothing OrElse _view.IsDisposed Then
                Dim w As New SheetWindow(Me)
                AddHandler w.FormClosed, Sub(sender, e)
                                             If _view Is w Then _view = Nothing
                                         End Sub
                _view = w
                w.Rebuild()
            End If
            ApplyWindowState()
            _view.Show()
            _view.FlushPending()
        End Sub

        Friend Sub HideView()
            Dim v = _view
            If v IsNot Nothing Then v.OnUi(Sub() v.Hide())
        End Sub

        Friend Sub ApplyWindowState()
            Dim v = _view
            If v Is Nothing Then Return
            Dim state As FormWindowState
            Select Case _book.App.WindowState
                Case XlWindowState.xlMaximized : state = FormWindowState.Maximized
                Case XlWindowState.xlMinimized : state = FormWindowState.Minimized
                Case Else : state = FormWindowState.Normal
            End Select
            v.OnUi(Sub() v.WindowState = state)
        End Sub
    End Class

#End Region

#Region "Range, Font, Interior, Borders"

    Friend Enum RangeKind
        Cells
        Columns
    End Enum

    ''' <summary>A rectangle of cells on one worksheet.</summary>
    Public Class Range
        Private ReadOnly _sheet As Worksheet
        Private ReadOnly _area As Area
        Private ReadOnly _kind As RangeKind

        Friend Sub New(sheet As Worksheet, area As Area, kind As RangeKind)
            _sheet = sheet
            _area = area
            _kind = kind
        End Sub

        Friend ReadOnly Property Area As Area
            Get
                Return _area
            End Get
        End Property

        ''' <summary>
        ''' Get: Item(row, column) is the one cell at that place counted from the range's top-left
        ''' corner (Cells(1, 1) is A1); the column may be a letter. Item(n) alone is the n-th cell,
        ''' or on Columns the n-th column; Columns("A:C") names columns by letter.
        ''' Set: stores the value in that cell (or cells).
        ''' </summary>
        Default Public Property Item(row As Object, Optional column As Object = Nothing) As Object
            Get
                Return ItemRange(row, column)
            End Get
            Set(value As Object)
                Dim target = ItemRange(row, column)
                _sheet.SetAreaValue(target.Area, value)
            End Set
        End Property

        Private Function ItemRange(row As Object, column As Object) As Range
            If Not Util.IsMissing(column) Then
                Dim r = _area.R1 + Util.ToIndex(row) - 1
                Dim c = _area.C1 + Util.ToColumnIndex(column) - 1
                Return New Range(_sheet, New Area(r, c, r, c), RangeKind.Cells)
            End If
            Dim text = TryCast(row, String)
            If _kind = RangeKind.Columns Then
                If text IsNot Nothing AndAlso Not Util.IsInteger(text) Then
                    Dim a = Area.ParseColumns(text)
                    Return New Range(_sheet, a, RangeKind.Columns)
                End If
                Dim c = _area.C1 + Util.ToIndex(row) - 1
                Return New Range(_sheet, New Area(_area.R1, c, _area.R2, c), RangeKind.Columns)
            End If
            If text IsNot Nothing AndAlso Not Util.IsInteger(text) Then
                Return New Range(_sheet, Area.Parse(text), RangeKind.Cells)
            End If
            Dim n = CLng(Util.ToIndex(row)) - 1
            Dim width = _area.ColumnCount
            Dim rr = CInt(_area.R1 + n \ width)
            Dim cc = CInt(_area.C1 + n Mod width)
            Return New Range(_sheet, New Area(rr, cc, rr, cc), RangeKind.Cells)
        End Function

        ''' <summary>The value as the code set it (one cell), or a 1-based 2-D array (several cells).</summary>
        Public Property Value As Object
            Get
                Return _sheet.GetAreaValue(_area)
            End Get
            Set(value As Object)
                _sheet.SetAreaValue(_area, value)
            End Set
        End Property

        ''' <summary>The top-left cell's text as Excel shows it.</summary>
        Public ReadOnly Property Text As Object
            Get
                Return _sheet.DisplayText(_area.R1, _area.C1)
            End Get
        End Property

        Public Property NumberFormat As Object
            Get
                Return _sheet.GetAreaProp(_area, Worksheet.PropNumberFormat)
            End Get
            Set(value As Object)
                Dim s = If(Util.IsMissing(value), "General", Convert.ToString(value, CultureInfo.InvariantCulture))
                _sheet.SetAreaProp(_area, Worksheet.PropNumberFormat, s)
            End Set
        End Property

        Public Property HorizontalAlignment As Object
            Get
                Return _sheet.GetAreaProp(_area, Worksheet.PropHAlign)
            End Get
            Set(value As Object)
                _sheet.SetAreaProp(_area, Worksheet.PropHAlign, Util.AsInteger(value))
            End Set
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(Me)
            End Get
        End Property

        Public ReadOnly Property Borders As Borders
            Get
                Return New Borders(Me)
            End Get
        End Property

        ''' <summary>Merges the range into one cell; the window shows only the top-left value.</summary>
        Public Sub Merge(Optional across As Object = Nothing)
            Dim acrossRows = False
            If Not Util.IsMissing(across) Then acrossRows = Convert.ToBoolean(across, CultureInfo.InvariantCulture)
            If acrossRows Then
                For r = _area.R1 To _area.R2
                    _sheet.Merge(New Area(r, _area.C1, r, _area.C2))
                Next
            Else
                _sheet.Merge(_area)
            End If
        End Sub

        ''' <summary>True when the range lies in one merged area, False when it touches none, else DBNull.</summary>
        Public ReadOnly Property MergeCells As Object
            Get
                Return _sheet.MergeState(_area)
            End Get
        End Property

        ''' <summary>Sizes the shown columns to their contents; nothing is stored.</summary>
        Public Function AutoFit() As Object
            _sheet.AutoFit(_area)
            Return True
        End Function

        Public ReadOnly Property Row As Integer
            Get
                Return _area.R1
            End Get
        End Property

        Public ReadOnly Property Column As Integer
            Get
                Return _area.C1
            End Get
        End Property

        ''' <summary>Number of cells (of columns, for a range got from Columns).</summary>
        Public ReadOnly Property Count As Integer
            Get
                If _kind = RangeKind.Columns Then Return _area.ColumnCount
                Return CInt(Math.Min(_area.CellCount, Integer.MaxValue))
            End Get
        End Property

        ''' <summary>The address in absolute A1 form, e.g. "$A$1:$D$1".</summary>
        Public ReadOnly Property Address As String
            Get
                Return _area.ToAddress()
            End Get
        End Property

        Public ReadOnly Property Worksheet As Worksheet
            Get
                Return _sheet
            End Get
        End Property

        Friend Function GetProp(name As String) As Object
            Return _sheet.GetAreaProp(_area, name)
        End Function

        Friend Sub SetProp(name As String, value As Object)
            _sheet.SetAreaProp(_area, name, value)
        End Sub
    End Class

    ''' <summary>Font of a range (values are stored per cell and shown in the window).</summary>
    Public Class Font
        Private ReadOnly _range As Range

        Friend Sub New(range As Range)
            _range = range
        End Sub

        Public Property Name As Object
            Get
                Return _range.GetProp(Worksheet.PropFontName)
            End Get
            Set(value As Object)
                _range.SetProp(Worksheet.PropFontName, Convert.ToString(value, CultureInfo.InvariantCulture))
            End Set
        End Property

        Public Property Size As Object
            Get
                Return _range.GetProp(Worksheet.PropFontSize)
            End Get
            Set(value As Object)
                _range.SetProp(Worksheet.PropFontSize, Util.AsDouble(value))
            End Set
        End Property

        Public Property Bold As Object
            Get
                Return _range.GetProp(Worksheet.PropFontBold)
            End Get
            Set(value As Object)
                _range.SetProp(Worksheet.PropFontBold, Util.AsBoolean(value))
            End Set
        End Property
    End Class

    ''' <summary>Fill of a range (ColorIndex is a colour of Excel's 56-colour palette).</summary>
    Public Class Interior
        Private ReadOnly _range As Range

        Friend Sub New(range As Range)
            _range = range
        End Sub

        Public Property ColorIndex As Object
            Get
                Return _range.GetProp(Worksheet.PropColorIndex)
            End Get
            Set(value As Object)
                _range.SetProp(Worksheet.PropColorIndex, Util.AsInteger(value))
            End Set
        End Property

        Public Property Pattern As Object
            Get
                Return _range.GetProp(Worksheet.PropPattern)
            End Get
            Set(value As Object)
                _range.SetProp(Worksheet.PropPattern, Util.AsInteger(value))
            End Set
        End Property
    End Class

    ''' <summary>Borders of a range (values are kept, the window draws its usual grid lines).</summary>
    Public Class Borders
        Private ReadOnly _range As Range

        Friend Sub New(range As Range)
            _range = range
        End Sub

        Public Property LineStyle As Object
            Get
                Return _range.GetProp(Worksheet.PropLineStyle)
            End Get
            Set(value As Object)
                _range.SetProp(Worksheet.PropLineStyle, Util.AsInteger(value))
            End Set
        End Property

        Public Property Weight As Object
            Get
                Return _range.GetProp(Worksheet.PropWeight)
            End Get
            Set(value As Object)
                _range.SetProp(Worksheet.PropWeight, Util.AsInteger(value))
            End Set
        End Property
    End Class

#End Region

#Region "Helpers"

    ''' <summary>A rectangle R1:C1 to R2:C2, 1-based, inclusive.</summary>
    Friend Structure Area
        Public ReadOnly R1 As Integer
        Public ReadOnly C1 As Integer
        Public ReadOnly R2 As Integer
        Public ReadOnly C2 As Integer

        Public Sub New(r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            Me.R1 = Math.Min(r1, r2) : Me.R2 = Math.Max(r1, r2)
            Me.C1 = Math.Min(c1, c2) : Me.C2 = Math.Max(c1, c2)
            If Me.R1 < 1 OrElse Me.R2 > Worksheet.MaxRows OrElse Me.C1 < 1 OrElse Me.C2 > Worksheet.MaxColumns Then
                Throw New COMException("Cell reference outside the sheet (Excel stand-in).", XlErrors.ExceptionOccurred)
            End If
        End Sub

        Public ReadOnly Property RowCount As Integer
            Get
                Return R2 - R1 + 1
            End Get
        End Property

        Public ReadOnly Property ColumnCount As Integer
            Get
                Return C2 - C1 + 1
            End Get
        End Property

        Public ReadOnly Property CellCount As Long
            Get
                Return CLng(RowCount) * ColumnCount
            End Get
        End Property

        Public ReadOnly Property IsWholeColumns As Boolean
            Get
                Return R1 = 1 AndAlso R2 = Worksheet.MaxRows
            End Get
        End Property

        Public Function Contains(row As Integer, column As Integer) As Boolean
            Return row >= R1 AndAlso row <= R2 AndAlso column >= C1 AndAlso column <= C2
        End Function

        Public Function Contains(other As Area) As Boolean
            Return other.R1 >= R1 AndAlso other.R2 <= R2 AndAlso other.C1 >= C1 AndAlso other.C2 <= C2
        End Function

        Public Function Intersects(other As Area) As Boolean
            Return other.R1 <= R2 AndAlso other.R2 >= R1 AndAlso other.C1 <= C2 AndAlso other.C2 >= C1
        End Function

        Public Function Union(other As Area) As Area
            Return New Area(Math.Min(R1, other.R1), Math.Min(C1, other.C1), Math.Max(R2, other.R2), Math.Max(C2, other.C2))
        End Function

        Public Function ToAddress() As String
            Dim first = "$" & Util.ColumnLetters(C1) & "$" & R1.ToString(CultureInfo.InvariantCulture)
            If CellCount = 1 Then Return first
            Return first & ":$" & Util.ColumnLetters(C2) & "$" & R2.ToString(CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Reads "A1", "$A$1", "A1:D4", "A:C", "3:5" or "Sheet1!A1" (spaces are ignored).</summary>
        Public Shared Function Parse(text As String) As Area
            Dim s = Clean(text)
            Dim parts = s.Split(":"c)
            If parts.Length = 1 Then
                Dim r, c As Integer
                If ParseRef(parts(0), r, c) AndAlso r > 0 AndAlso c > 0 Then Return New Area(r, c, r, c)
            ElseIf parts.Length = 2 Then
                Dim r1, c1, r2, c2 As Integer
                If ParseRef(parts(0), r1, c1) AndAlso ParseRef(parts(1), r2, c2) Then
                    If r1 > 0 AndAlso c1 > 0 AndAlso r2 > 0 AndAlso c2 > 0 Then Return New Area(r1, c1, r2, c2)
                    If r1 = 0 AndAlso r2 = 0 AndAlso c1 > 0 AndAlso c2 > 0 Then Return New Area(1, c1, Worksheet.MaxRows, c2)
                    If c1 = 0 AndAlso c2 = 0 AndAlso r1 > 0 AndAlso r2 > 0 Then Return New Area(r1, 1, r2, Worksheet.MaxColumns)
                End If
            End If
            Throw New COMException("Range address not understood: '" & text & "' (Excel stand-in).", XlErrors.ExceptionOccurred)
        End Function

        ''' <summary>Reads "A", "A:A" or "A:C" as whole columns.</summary>
        Public Shared Function ParseColumns(text As String) As Area
            Dim s = Clean(text)
            Dim parts = s.Split(":"c)
            If parts.Length <= 2 Then
                Dim c1 = Util.ParseColumnLetters(parts(0))
                Dim c2 = If(parts.Length = 2, Util.ParseColumnLetters(parts(1)), c1)
                If c1 > 0 AndAlso c2 > 0 Then Return New Area(1, c1, Worksheet.MaxRows, c2)
            End If
            Return Parse(text)
        End Function

        Private Shared Function Clean(text As String) As String
            If text Is Nothing Then text = ""
            Dim sb As New System.Text.StringBuilder()
            For Each ch In text
                If Not Char.IsWhiteSpace(ch) AndAlso ch <> "$"c Then sb.Append(Char.ToUpperInvariant(ch))
            Next
            Dim s = sb.ToString()
            Dim bang = s.LastIndexOf("!"c)
            If bang >= 0 Then s = s.Substring(bang + 1)
            Return s
        End Function

        ' "B12" gives row 12, column 2; "B" gives column 2, row 0; "12" gives row 12, column 0.
        Private Shared Function ParseRef(s As String, ByRef row As Integer, ByRef column As Integer) As Boolean
            row = 0 : column = 0
            If s.Length = 0 Then Return False
            Dim i = 0
            While i < s.Length AndAlso s(i) >= "A"c AndAlso s(i) <= "Z"c
                i += 1
            End While
            Dim letters = s.Substring(0, i)
            Dim digits = s.Substring(i)
            If letters.Length = 0 AndAlso digits.Length = 0 Then Return False
            If letters.Length > 0 Then
                column = Util.ParseColumnLetters(letters)
                If column <= 0 Then Return False
            End If
            If digits.Length > 0 Then
                Dim r As Long
                If Not Long.TryParse(digits, NumberStyles.None, CultureInfo.InvariantCulture, r) OrElse r < 1 OrElse r > Worksheet.MaxRows Then Return False
                row = CInt(r)
            End If
            Return True
        End Function
    End Structure

    Friend NotInheritable Class XlErrors
        ''' <summary>0x800A03EC, the error Excel gives for a bad call.</summary>
        Public Const ExceptionOccurred As Integer = &H800A03EC
        ''' <summary>0x8002000B, DISP_E_BADINDEX.</summary>
        Public Const BadIndex As Integer = &H8002000B

        Private Sub New()
        End Sub
    End Class

    Friend NotInheritable Class Util
        Private Sub New()
        End Sub

        Public Shared Function IsMissing(value As Object) As Boolean
            Return value Is Nothing OrElse TypeOf value Is System.Reflection.Missing
        End Function

        Public Shared Function IsInteger(text As String) As Boolean
            Dim d As Double
            Return Double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, d)
        End Function

        ''' <summary>A 1-based index given as any number (1, 1D, 1.0) or numeric string.</summary>
        Public Shared Function ToIndex(value As Object) As Integer
            If IsMissing(value) Then
                Throw New COMException("An index is missing (Excel stand-in).", XlErrors.ExceptionOccurred)
            End If
            Try
                Return Convert.ToInt32(value, CultureInfo.InvariantCulture)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                Throw New COMException("Not an index: '" & Convert.ToString(value, CultureInfo.InvariantCulture) & "' (Excel stand-in).", XlErrors.ExceptionOccurred)
            End Try
        End Function

        ''' <summary>A column given as a number or as letters ("B").</summary>
        Public Shared Function ToColumnIndex(value As Object) As Integer
            Dim s = TryCast(value, String)
            If s IsNot Nothing AndAlso Not IsInteger(s) Then
                Dim c = ParseColumnLetters(s.Trim().ToUpperInvariant())
                If c > 0 Then Return c
            End If
            Return ToIndex(value)
        End Function

        Public Shared Function ColumnLetters(column As Integer) As String
            Dim s = ""
            Dim n = column
            While n > 0
                Dim m = (n - 1) Mod 26
                s = ChrW(AscW("A"c) + m) & s
                n = (n - 1) \ 26
            End While
            Return s
        End Function

        Public Shared Function ParseColumnLetters(letters As String) As Integer
            If String.IsNullOrEmpty(letters) OrElse letters.Length > 3 Then Return 0
            Dim n = 0
            For Each ch In letters.ToUpperInvariant()
                If ch < "A"c OrElse ch > "Z"c Then Return 0
                n = n * 26 + (AscW(ch) - AscW("A"c) + 1)
            Next
            If n > Worksheet.MaxColumns Then Return 0
            Return n
        End Function

        Public Shared Function AsInteger(value As Object) As Object
            If IsMissing(value) Then Return Nothing
            Try
                Return Convert.ToInt32(value, CultureInfo.InvariantCulture)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                Return value
            End Try
        End Function

        Public Shared Function AsDouble(value As Object) As Object
            If IsMissing(value) Then Return Nothing
            Try
                Return Convert.ToDouble(value, CultureInfo.InvariantCulture)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                Return value
            End Try
        End Function

        Public Shared Function AsBoolean(value As Object) As Object
            If IsMissing(value) Then Return Nothing
            Try
                Return Convert.ToBoolean(value, CultureInfo.InvariantCulture)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException
                Return value
            End Try
        End Function

        ''' <summary>1 to 56 for a colour of Excel's palette, else 0.</summary>
        Public Shared Function PaletteIndex(value As Object) As Integer
            If value Is Nothing OrElse Not TypeOf value Is Integer Then Return 0
            Dim i = CInt(value)
            Return If(i >= 1 AndAlso i <= 56, i, 0)
        End Function

        ' Excel's default 56-colour palette, as RGB.
        Private Shared ReadOnly s_palette As Integer() = {
            &H0, &HFFFFFF, &HFF0000, &HFF00, &HFF, &HFFFF00, &HFF00FF, &HFFFF,
            &H800000, &H8000, &H80, &H808000, &H800080, &H8080, &HC0C0C0, &H808080,
            &H9999FF, &H993366, &HFFFFCC, &HCCFFFF, &H660066, &HFF8080, &H66CC, &HCCCCFF,
            &H80, &HFF00FF, &HFFFF00, &HFFFF, &H800080, &H800000, &H8080, &HFF,
            &HCCFF, &HCCFFFF, &HCCFFCC, &HFFFF99, &H99CCFF, &HFF99CC, &HCC99FF, &HFFCC99,
            &H3366FF, &H33CCCC, &H99CC00, &HFFCC00, &HFF9900, &HFF6600, &H666699, &H969696,
            &H3366, &H339966, &H3300, &H333300, &H993300, &H993366, &H333399, &H333333}

        Public Shared Function PaletteColor(index As Integer) As System.Drawing.Color
            Dim rgb = s_palette(index - 1)
            Return System.Drawing.Color.FromArgb((rgb >> 16) And &HFF, (rgb >> 8) And &HFF, rgb And &HFF)
        End Function

        ''' <summary>Formats what a cell holds the way Excel shows it under the number format.</summary>
        Public Shared Function FormatHeld(held As Object, format As String) As String
            Dim culture = CultureInfo.CurrentCulture
            If held Is Nothing Then Return ""
            If TypeOf held Is String Then Return CStr(held)
            If TypeOf held Is Boolean Then Return If(CBool(held), "TRUE", "FALSE")
            If TypeOf held Is Date Then
                Dim dt = CDate(held)
                If IsNumberFormat(format) Then Return FormatNumber(dt.ToOADate(), format)
                If dt.TimeOfDay = TimeSpan.Zero Then Return dt.ToString(culture.DateTimeFormat.ShortDatePattern, culture)
                Return dt.ToString(culture.DateTimeFormat.ShortDatePattern & " " & culture.DateTimeFormat.ShortTimePattern, culture)
            End If
            If TypeOf held Is Double Then
                Dim d = CDbl(held)
                If IsNumberFormat(format) Then Return FormatNumber(d, format)
                Return FormatGeneral(d)
            End If
            Return Convert.ToString(held, culture)
        End Function

        ''' <summary>A digit format such as "0000", "0", "#,##0" or "0.00" (not General, not "@").</summary>
        Public Shared Function IsNumberFormat(format As String) As Boolean
            If String.IsNullOrEmpty(format) Then Return False
            If String.Equals(format, "General", StringComparison.OrdinalIgnoreCase) OrElse format = "@" Then Return False
            Return format.IndexOf("0"c) >= 0 OrElse format.IndexOf("#"c) >= 0
        End Function

        Private Shared Function FormatNumber(d As Double, format As String) As String
            Try
                Return d.ToString(format, CultureInfo.CurrentCulture)
            Catch ex As FormatException
                Return FormatGeneral(d)
            End Try
        End Function

        ' Excel's General format: whole numbers in full up to 11 digits, else up to 10
        ' significant digits, very big numbers in scientific form.
        Private Shared Function FormatGeneral(d As Double) As String
            Dim culture = CultureInfo.CurrentCulture
            If Math.Abs(d) >= 100000000000.0R Then Return d.ToString("0.#####E+00", culture)
            If d = Math.Truncate(d) Then Return d.ToString("0", culture)
            Return d.ToString("G10", culture)
        End Function
    End Class

#End Region

#Region "The window that shows a worksheet"

    ''' <summary>A plain window with a grid of one worksheet's cells, kept up to date.</summary>
    Friend NotInheritable Class SheetWindow
        Inherits Form

        Private Const DefaultColumnWidth As Integer = 64
        Private Shared s_opened As Integer
        Private Shared ReadOnly s_fonts As New Dictionary(Of String, System.Drawing.Font)()

        Private ReadOnly _sheet As Worksheet
        Private ReadOnly _grid As DataGridView
        Private _userTouched As Boolean
        Private ReadOnly _pending As New List(Of Area)()
        Private _flushPosted As Boolean
        Private ReadOnly _styles As New Dictionary(Of String, DataGridViewCellStyle)()
        Private ReadOnly _sincePaint As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()

        Friend Sub New(sheet As Worksheet)
            _sheet = sheet
            Text = sheet.Name
            StartPosition = FormStartPosition.Manual
            Dim n = s_opened Mod 8
            s_opened += 1
            Location = New System.Drawing.Point(40 + 30 * n, 40 + 30 * n)
            Size = New System.Drawing.Size(820, 520)
            _grid = New DataGridView() With {
                .Dock = DockStyle.Fill,
                .ReadOnly = True,
                .AllowUserToAddRows = False,
                .AllowUserToDeleteRows = False,
                .AllowUserToOrderColumns = False,
                .AllowUserToResizeRows = False,
                .BackgroundColor = System.Drawing.Color.White,
                .RowHeadersWidth = 60,
                .SelectionMode = DataGridViewSelectionMode.CellSelect
            }
            _grid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            _grid.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            _grid.RowTemplate.Height = 20
            ' Excel wraps nothing by default; a long text runs on in one line.
            _grid.DefaultCellStyle.WrapMode = DataGridViewTriState.False
            AddHandler _grid.CellPainting, AddressOf PaintMergedCell
            AddHandler _grid.Enter, AddressOf GridEnter
            AddHandler _grid.MouseDown, AddressOf GridTouched
            AddHandler _grid.KeyDown, AddressOf GridTouched
            Controls.Add(_grid)
        End Sub

        Protected Overrides Sub OnShown(e As EventArgs)
            MyBase.OnShown(e)
            ClearCurrentCell()
        End Sub

        ' The grid picks out A1 when it gets rows or the focus; the sheet is shown with nothing
        ' picked out until the user clicks or types in it.
        Private Sub ClearCurrentCell()
            If _userTouched OrElse _grid.RowCount = 0 Then Return
            _grid.CurrentCell = Nothing
            _grid.ClearSelection()
        End Sub

        Private Sub GridEnter(sender As Object, e As EventArgs)
            If Not _userTouched AndAlso IsHandleCreated Then BeginInvoke(New Action(AddressOf ClearCurrentCell))
        End Sub

        Private Sub GridTouched(sender As Object, e As EventArgs)
            _userTouched = True
        End Sub

        ''' <summary>Runs the action on the window's own thread.</summary>
        Friend Sub OnUi(action As Action)
            If IsDisposed Then Return
            If IsHandleCreated AndAlso InvokeRequired Then
                BeginInvoke(action)
            Else
                action()
            End If
        End Sub

        ''' <summary>Lays out every cell of the sheet afresh.</summary>
        Friend Sub Rebuild()
            _pending.Clear()
            _grid.Rows.Clear()
            _grid.Columns.Clear()
            EnsureExtent()
            For Each a In _sheet.AutoFitAreas
                AutoFitColumns(a.C1, a.C2)
            Next
        End Sub

        ''' <summary>
        ''' Notes that the cells of the area changed. The grid is brought up to date when the
        ''' program's thread is next idle, and meanwhile every quarter second, so rows can be seen
        ''' coming in while the program writes them in a loop, as in Excel.
        ''' </summary>
        Friend Sub CellsChanged(a As Area)
            If IsDisposed Then Return
            If _pending.Count >= 4096 Then
                ' Many scattered changes: keep one rectangle around them all.
                Dim all = a
                For Each p In _pending
                    all = all.Union(p)
                Next
                _pending.Clear()
                a = all
            End If
            _pending.Add(a)
            If Not _flushPosted AndAlso IsHandleCreated Then
                _flushPosted = True
                BeginInvoke(New Action(AddressOf FlushPosted))
            End If
            If Visible AndAlso _sincePaint.ElapsedMilliseconds > 250 Then
                FlushPending()
                _grid.Update()
                _sincePaint.Restart()
            End If
        End Sub

        Private Sub FlushPosted()
            _flushPosted = False
            FlushPending()
        End Sub

        ''' <summary>Lays out the changes noted so far.</summary>
        Friend Sub FlushPending()
            If IsDisposed Then Return
            EnsureExtent()
            If _pending.Count = 0 Then Return
            Dim areas = _pending.ToArray()
            _pending.Clear()
            For Each a In areas
                Dim r2 = Math.Min(a.R2, _grid.RowCount)
                Dim c2 = Math.Min(a.C2, _grid.ColumnCount)
                For r = a.R1 To r2
                    For c = a.C1 To c2
                        Render(r, c)
                    Next
                Next
                ' A merged area is painted as one; repaint all of its rows when any of it changes.
                For r = a.R1 To r2
                    Dim m As Area? = Nothing
                    For c = a.C1 To c2
                        m = _sheet.MergedAreaOf(r, c)
                        If m.HasValue Then Exit For
                    Next
                    If m.HasValue Then
                        For mr = m.Value.R1 To Math.Min(m.Value.R2, _grid.RowCount)
                            _grid.InvalidateRow(mr - 1)
                        Next
                    End If
                Next
            Next
        End Sub

        Private Sub EnsureExtent()
            Dim wantCols = _sheet.ExtentColumns
            Dim wantRows = _sheet.ExtentRows
            Dim oldCols = _grid.ColumnCount
            If wantCols > oldCols Then
                For c = oldCols + 1 To wantCols
                    Dim col As New DataGridViewTextBoxColumn() With {
                        .HeaderText = Util.ColumnLetters(c),
                        .Name = Util.ColumnLetters(c),
                        .Width = DefaultColumnWidth,
                        .SortMode = DataGridViewColumnSortMode.NotSortable
                    }
                    _grid.Columns.Add(col)
                Next
                For r = 1 To _grid.RowCount
                    For c = oldCols + 1 To wantCols
                        Render(r, c)
                    Next
                Next
            End If
            Dim oldRows = _grid.RowCount
            If wantRows > oldRows AndAlso _grid.ColumnCount > 0 Then
                _grid.Rows.Add(wantRows - oldRows)
                ClearCurrentCell()
                For r = oldRows + 1 To wantRows
                    _grid.Rows(r - 1).HeaderCell.Value = r.ToString(CultureInfo.InvariantCulture)
                    For c = 1 To _grid.ColumnCount
                        Render(r, c)
                    Next
                Next
            End If
        End Sub

        Private Sub Render(row As Integer, column As Integer)
            Dim cell = _grid.Rows(row - 1).Cells(column - 1)
            Dim text = _sheet.DisplayText(row, column)
            If Not Object.Equals(cell.Value, text) Then cell.Value = text
            Dim style = BuildStyle(row, column)
            If cell.HasStyle OrElse style IsNot Nothing Then
                If cell.Style IsNot style Then cell.Style = style
            End If
        End Sub

        ' Cells that look alike share one style object; none is made for a plain text cell.
        Private Function BuildStyle(row As Integer, column As Integer) As DataGridViewCellStyle
            Dim alignment As DataGridViewContentAlignment
            Dim align = _sheet.ExplicitProp(row, column, Worksheet.PropHAlign)
            Dim alignValue = If(TypeOf align Is Integer, CInt(align), CInt(XlHAlign.xlHAlignGeneral))
            Select Case alignValue
                Case XlHAlign.xlHAlignCenter, XlHAlign.xlHAlignCenterAcrossSelection
                    alignment = DataGridViewContentAlignment.MiddleCenter
                Case XlHAlign.xlHAlignRight
                    alignment = DataGridViewContentAlignment.MiddleRight
                Case XlHAlign.xlHAlignLeft, XlHAlign.xlHAlignFill, XlHAlign.xlHAlignJustify, XlHAlign.xlHAlignDistributed
                    alignment = DataGridViewContentAlignment.MiddleLeft
                Case Else
                    ' Excel's General alignment: numbers and dates right, TRUE/FALSE centred, text left.
                    If _sheet.HoldsNumber(row, column) Then
                        alignment = DataGridViewContentAlignment.MiddleRight
                    ElseIf _sheet.HoldsBoolean(row, column) Then
                        alignment = DataGridViewContentAlignment.MiddleCenter
                    Else
                        alignment = DataGridViewContentAlignment.MiddleLeft
                    End If
            End Select

            Dim colorIndex = Util.PaletteIndex(_sheet.ExplicitProp(row, column, Worksheet.PropColorIndex))
            If colorIndex > 0 AndAlso Object.Equals(_sheet.GetCellProp(row, column, Worksheet.PropPattern), Worksheet.XlNone) Then colorIndex = 0

            Dim fontName = TryCast(_sheet.ExplicitProp(row, column, Worksheet.PropFontName), String)
            Dim fontSize = _sheet.ExplicitProp(row, column, Worksheet.PropFontSize)
            Dim fontBold = _sheet.ExplicitProp(row, column, Worksheet.PropFontBold)
            Dim font As System.Drawing.Font = Nothing
            If fontName IsNot Nothing OrElse TypeOf fontSize Is Double OrElse TypeOf fontBold Is Boolean Then
                Dim baseFont = _grid.Font
                Dim name = If(String.IsNullOrEmpty(fontName), baseFont.FontFamily.Name, fontName)
                Dim size = If(TypeOf fontSize Is Double AndAlso CDbl(fontSize) > 0, CSng(CDbl(fontSize)), baseFont.Size)
                Dim bold = TypeOf fontBold Is Boolean AndAlso CBool(fontBold)
                font = GetFont(name, size, bold)
            End If

            If alignment = DataGridViewContentAlignment.MiddleLeft AndAlso colorIndex = 0 AndAlso font Is Nothing Then Return Nothing
            Dim k = CInt(alignment).ToString(CultureInfo.InvariantCulture) & "|" & colorIndex.ToString(CultureInfo.InvariantCulture) & "|" &
                If(font Is Nothing, "", font.Name & "|" & font.Size.ToString(CultureInfo.InvariantCulture) & "|" & font.Bold.ToString())
            Dim style As DataGridViewCellStyle = Nothing
            If Not _styles.TryGetValue(k, style) Then
                style = New DataGridViewCellStyle() With {.Alignment = alignment}
                If colorIndex > 0 Then style.BackColor = Util.PaletteColor(colorIndex)
                If font IsNot Nothing Then style.Font = font
                _styles.Add(k, style)
            End If
            Return style
        End Function

        Private Shared Function GetFont(name As String, size As Single, bold As Boolean) As System.Drawing.Font
            Dim k = name & "|" & size.ToString(CultureInfo.InvariantCulture) & "|" & bold.ToString()
            Dim f As System.Drawing.Font = Nothing
            SyncLock s_fonts
                If Not s_fonts.TryGetValue(k, f) Then
                    f = New System.Drawing.Font(name, size, If(bold, System.Drawing.FontStyle.Bold, System.Drawing.FontStyle.Regular))
                    s_fonts.Add(k, f)
                End If
            End SyncLock
            Return f
        End Function

        ''' <summary>
        ''' Paints a merged area as one cell: the top-left cell's fill, text and alignment over
        ''' the whole area. Every cell of the area paints the whole area, so it comes out right
        ''' whichever of them is repainted.
        ''' </summary>
        Private Sub PaintMergedCell(sender As Object, e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim found = _sheet.MergedAreaOf(e.RowIndex + 1, e.ColumnIndex + 1)
            If Not found.HasValue Then Return
            Dim a = found.Value
            Dim r1 = a.R1 - 1, c1 = a.C1 - 1
            Dim r2 = Math.Min(a.R2, _grid.RowCount) - 1
            Dim c2 = Math.Min(a.C2, _grid.ColumnCount) - 1
            If r1 >= _grid.RowCount OrElse c1 >= _grid.ColumnCount Then Return

            ' The area's rectangle, worked out from this cell's bounds and the sizes around it.
            Dim left = e.CellBounds.Left, right = e.CellBounds.Right
            Dim top = e.CellBounds.Top, bottom = e.CellBounds.Bottom
            For c = c1 To e.ColumnIndex - 1 : left -= _grid.Columns(c).Width : Next
            For c = e.ColumnIndex + 1 To c2 : right += _grid.Columns(c).Width : Next
            For r = r1 To e.RowIndex - 1 : top -= _grid.Rows(r).Height : Next
            For r = e.RowIndex + 1 To r2 : bottom += _grid.Rows(r).Height : Next
            Dim rect = System.Drawing.Rectangle.FromLTRB(left, top, right, bottom)

            Dim cell = _grid.Rows(r1).Cells(c1)
            Dim style = cell.InheritedStyle
            Dim selected = cell.Selected
            Dim back = If(selected, style.SelectionBackColor, style.BackColor)
            Dim fore = If(selected, style.SelectionForeColor, style.ForeColor)
            Using brush As New System.Drawing.SolidBrush(back)
                e.Graphics.FillRectangle(brush, rect)
            End Using
            Using pen As New System.Drawing.Pen(_grid.GridColor)
                e.Graphics.DrawLine(pen, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1)
                e.Graphics.DrawLine(pen, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1)
            End Using
            Dim flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis
            Select Case style.Alignment
                Case DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.TopCenter, DataGridViewContentAlignment.BottomCenter
                    flags = flags Or TextFormatFlags.HorizontalCenter
                Case DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.TopRight, DataGridViewContentAlignment.BottomRight
                    flags = flags Or TextFormatFlags.Right
                Case Else
                    flags = flags Or TextFormatFlags.Left
            End Select
            Dim textRect = System.Drawing.Rectangle.FromLTRB(rect.Left + 2, rect.Top, rect.Right - 3, rect.Bottom - 1)
            TextRenderer.DrawText(e.Graphics, TryCast(cell.Value, String), If(style.Font, _grid.Font), textRect, fore, flags)
            e.Handled = True
        End Sub

        ''' <summary>Sizes the columns to their longest text, as Excel's AutoFit (merged cells are skipped).</summary>
        Friend Sub AutoFitColumns(c1 As Integer, c2 As Integer)
            If IsDisposed Then Return
            FlushPending()
            Dim last = Math.Min(c2, _grid.ColumnCount)
            For c = c1 To last
                ' Measure only the longest few texts; that is enough to find the widest.
                Dim candidates As New List(Of KeyValuePair(Of String, System.Drawing.Font))()
                For r = 1 To _grid.RowCount
                    Dim m = _sheet.MergedAreaOf(r, c)
                    If m.HasValue AndAlso m.Value.ColumnCount > 1 Then Continue For
                    Dim cell = _grid.Rows(r - 1).Cells(c - 1)
                    Dim t = TryCast(cell.Value, String)
                    If String.IsNullOrEmpty(t) Then Continue For
                    Dim f = If(cell.Style IsNot Nothing AndAlso cell.Style.Font IsNot Nothing, cell.Style.Font, _grid.Font)
                    candidates.Add(New KeyValuePair(Of String, System.Drawing.Font)(t, f))
                Next
                If candidates.Count = 0 Then Continue For
                candidates.Sort(Function(x, y) y.Key.Length.CompareTo(x.Key.Length))
                Dim width = 0
                For i = 0 To Math.Min(candidates.Count, 8) - 1
                    Dim size = TextRenderer.MeasureText(candidates(i).Key, candidates(i).Value)
                    width = Math.Max(width, size.Width + 12)
                Next
                width = Math.Max(24, Math.Min(width, 800))
                _grid.Columns(c - 1).Width = width
            Next
        End Sub
    End Class

#End Region

End Namespace
