' Searches and maintains the records of AM0030L/AM0030P through a grid that shows the in-memory
' file MemFileHus. btnLeita seeks AM0030L on the value in Globals.xglbsvnr plus the typed text and
' copies up to 31 following rows into MemFileHus. btnExcel1 repeats the same seek with no row cap
' and writes each row to a new Excel sheet, adding APPOST from AM0005P looked up by AHPONR.
' btn_Confirm scans Talnefenstofn (AM0001P) and inserts an AM0030P row for each ATBTIL value not
' found there. Each file reads and writes the form's own fields, which the nested DBFile
' subclasses copy to and from record buffers; end-of-file and not-found come back through named
' thread data slots.
Imports Microsoft.Win32
Imports System.Threading
Imports Microsoft.Office.Interop
Imports ASNA.VisualRPG.Runtime
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace PelsaTix
Partial Public Class Husaskra
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Indicator array of 100 chars, each "0"c or "1"c, all set to "0"c in the constructor; entries
    ''' 77 and 99 are reached through In77 and In99, and the whole array is passed to each Write.
    ''' </summary>
    <IndicatorType()> <DimArrayType(New Integer() {100})> Protected nn(99) As Char
    <IndicatorType()> Protected inLR As Char = "0"c
    <IndicatorType()> Protected inRT As Char = "0"c
    ''' <summary>
    ''' The AH fields are shared by AM0030L and AM0030P: both wrappers copy these same four form
    ''' fields into and out of their record buffers, so a read on one file overwrites what the other
    ''' last read.
    ''' </summary>
    <CharType(12)> Private AHLOGK As String
    <CharType(21)> Private AHHEIM As String
    <CharType(4)> Private AHSVFE As String
    <FixedDecimalType2(3, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Private AHPONR As Decimal
    ''' <summary>
    ''' AM0030L is opened read-only for browsing and export, while AM0030P is opened with RWCD
    ''' access only in btn_Confirm, where new rows are added.
    ''' </summary>
    Private AM0030L As DBFile
    Private AM0030P As DBFile
    ''' <summary>
    ''' The AT fields mirror every field of the AM0001P record. Talnefenstofn_f fills them after
    ''' each read and resets them in ClearAM0001P1; the lengths in the attributes match the blank
    ''' strings set in InitializeFields.
    ''' </summary>
    <CharType(1)> Private ATEINK As String
    <FixedDecimalType2(10, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Private ATKENN As Decimal
    <CharType(31)> Private ATNAFN As String
    <CharType(31)> Private ATRANA As String
    <CharType(21)> Private ATHEIM As String
    <CharType(21)> Private ATHEIT As String
    <FixedDecimalType2(3, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Private ATPONR As Decimal
    <FixedDecimalType2(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Private ATFDAG As Decimal
    <FixedDecimalType2(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Private ATFMAN As Decimal
    <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Private ATFART As Decimal
    <CharType(1)> Private ATKYN As String
    <FixedDecimalType2(10, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Private ATFJSK As Decimal
    <CharType(1)> Private ATHJU As String
    <FixedDecimalType2(10, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Private ATMAKI As Decimal
    <FixedDecimalType2(10, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Private ATUMBM As Decimal
    <CharType(3)> Private ATSOKN As String
    <CharType(1)> Private ATBANN As String
    <FixedDecimalType2(10, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Private ATKEVI As Decimal
    <CharType(31)> Private ATBTIL As String
    <CharType(4)> Private ATAFDR As String
    <FixedDecimalType2(6, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Private ATDAGS As Decimal
    <CharType(4)> Private ATSVFE As String
    <CharType(1)> Private ATREKF As String
    <CharType(2)> Private ATREK2 As String
    <CharType(16)> Private ATSEMI As String
    <FixedDecimalType2(5, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Private ATPOHO As Decimal
    <FixedDecimalType2(3, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Private ATPOPO As Decimal
    <CharType(4)> Private ATSVF2 As String
    <CharType(4)> Private ATSVF3 As String
    <FixedDecimalType2(3, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Private ATAVGR As Decimal
    <CharType(5)> Private ATISAT As String
    <CharType(10)> Private ATVASK As String
    <FixedDecimalType2(6, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Private ATDABR As Decimal
    <CharType(12)> Private ATADSE As String
    <CharType(12)> Private ATSILO As String
    <CharType(12)> Private ATL112 As String
    <FixedDecimalType2(6, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Private ATNYSK As Decimal
    <CharType(1)> Private ATNYRA As String
    <FixedDecimalType2(6, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Private ATKDAG As Decimal
    ''' <summary>
    ''' Wrapper over AMFIL/AM0001P, keyed on ATKENN and read sequentially from its lowest key in
    ''' btn_Confirm.
    ''' </summary>
    Private Talnefenstofn As DBFile
    ''' <summary>
    ''' Filled by AM0005P chains during the Excel export; APPOST is the only one of these written to
    ''' the sheet.
    ''' </summary>
    <FixedDecimalType2(3, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Private APPONR As Decimal
    <CharType(21)> Private APPOST As String
    <FixedDecimalType2(3, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Private APUMBO As Decimal
    Private AM0005P As DBFile
    ''' <summary>
    ''' The m fields make up one MemFileHus row. They are set before each MemFileHus.Write and
    ''' trimmed by populateBuffer, and populateFields pads them back to 21, 12 and 3 characters.
    ''' </summary>
    <CharType(21)> Private mHeim As String
    <CharType(12)> Private mLogk As String
    <CharType(3)> Private mPonr As String
    ''' <summary>
    ''' Running row number of the grid. btnLeita restarts it at 0 and adds 1 per row, and the export
    ''' reads it into wSimi.
    ''' </summary>
    <FixedDecimalType2(7, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Private mRRN1 As Decimal
    Private MemFileHus As MemoryFile

    <FixedDecimalType2(5, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Private memRecFjoldi As Decimal
    Private BakColorGrar, BakcolorHvitur As DataGridViewCellStyle
    ''' <summary>
    ''' End-of-data flag for the read loops: "1"c once the runtime reports end-of-file after
    ''' ReadSeq, or not-found after ChainKey in btn_Confirm.
    ''' </summary>
    <IndicatorType()> Private ekkitil As Char
    <DateTimeTypeAttribute2(2, 0, 0)> Public wklukkudagur As System.DateTime
    <CharType(8)> Private Wklukka As String
    <FixedDecimalType2(8, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Private wDagur As Decimal  '9(08)
    ''' <summary>
    ''' Set to "1"c on the first export so that FormClosing knows an Excel application reference
    ''' exists.
    ''' </summary>
    <IndicatorType()> Private wVarGertExcel As Char
    ''' <summary>
    ''' Caps the search at 31 rows; see the loop condition in btnLeita_Click.
    ''' </summary>
    <FixedDecimalType2(7, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Private Teljari As Decimal  'Teljari 

    ''' <summary>
    ''' Interop objects for the export; every click of btnExcel1 starts a new Excel application and
    ''' workbook and replaces these references.
    ''' </summary>
    Private xlApp As Microsoft.Office.Interop.Excel.Application
    Private xlBook As Microsoft.Office.Interop.Excel.Workbook
    Private xlRange As Microsoft.Office.Interop.Excel.Range
    Private xlSheet As Microsoft.Office.Interop.Excel.Worksheet
    Private NewLineText As String
    <CharType(30)> Private Wtimi As String
    ''' <summary>
    ''' Search text fitted to 21 characters. btnLeita sets it and btnExcel1 reuses it, so the export
    ''' starts from the last searched key, not from the current text box contents.
    ''' </summary>
    <CharType(21)> Private xHeimili As String

    ''' <summary>
    ''' Resets all indicators to "0"c, creates the field values and file wrappers, builds the
    ''' controls, and then styles the grid cell objects created in InitializeFields.
    ''' </summary>
    Public Sub New()
        Dim idx As Integer
        Do
            nn(idx) = "0"c
            idx += 1
        Loop While idx < 100

        ' Must be called first
        InitializeFields()

        InitializeComponent()
        ' BakColorGrar and BakcolorHvitur are created in InitializeFields, so these lines must
        ' stay after that call or they fail on a null style.
        BakColorGrar.BackColor = Color.LightGray
        BakcolorHvitur.BackColor = Color.White

        'Sets the default font of this form
        Me.Font = System.Drawing.SystemFonts.IconTitleFont

        ' The handler is detached in FormClosing; SystemEvents events are static, so a handler
        ' left attached would keep this form alive after it closes.
        AddHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
    End Sub

    ''' <summary>
    ''' Centers the form, starts timer1 with the interval from Globals.xgblTimerTimi2, opens
    ''' MemFileHus and runs one search so the grid is filled as soon as the form shows.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CenterToScreen()
        Cursor = Cursors.WaitCursor
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Start()
        dataGridView.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        'Open required opens here
        MemFileHus.Open()

        ' PerformClick runs btnLeita_Click with whatever txtHeima holds at load, so the first grid
        ' starts at the lowest AHHEIM for the Globals.xglbsvnr value when the box is empty.
        btnLeita.PerformClick()
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Keeps the form font equal to the system icon-title font after the user changes window
    ''' metrics.
    ''' </summary>
    Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As Object, ByVal e As Microsoft.Win32.UserPreferenceChangedEventArgs)

        ' Update the form's font if the system font has changed.
        If e.Category = UserPreferenceCategory.Window Then
            Me.Font = System.Drawing.SystemFonts.IconTitleFont
        End If

    End Sub

    ''' <summary>
    ''' Closes the four database files before the form goes away; the Excel workbook, if any, stays
    ''' open for the user because Quit is never called, and only the form's reference is dropped.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        'Close opens here **********************************************************
        AM0030L.Close()
        AM0030P.Close()
        Talnefenstofn.Close()
        AM0005P.Close()
        '***************************************************************************
        If wVarGertExcel = "1"c Then xlApp = Nothing
        RemoveHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged

    End Sub

    ''' <summary>
    ''' Fills the grid from AM0030L, starting at the key built from Globals.xglbsvnr and the typed
    ''' text, reading forward while AHSVFE still equals Globals.xglbsvnr and at most 31 rows. If
    ''' nothing matches, the grid shows one placeholder row and the copy button stays hidden.
    ''' </summary>
    Private Sub btnLeita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeita.Click

        Cursor = Cursors.WaitCursor
        progressBar1.Visible = True
        btnClip.Visible = False

        ' Empties the in-memory rows so that each search replaces the grid contents instead of
        ' appending to them.
        MemFileHus.ClearFileData()
        LblTeljari1.Text = FixedDecimal.ConvertToString(0D, 1, 0, False)
        mRRN1 = 0D
        Teljari = 0D

        ' The file is opened on first use only, so repeated searches reuse the open cursor and
        ' re-seek it below.
        If Not AM0030L.IsOpen Then
            AM0030L.Open(Globals.ValneroDB, AccessMode.Read, False, False, ServerCursors.Default)
        End If

        Msg.Text = "Er að leita... "
        ' The bar maximum matches the row cap; the bar is filled by one step per row read.
        progressBar1.Maximum = 30
        progressBar1.Value = 1
        label6.Visible = True
        LblTeljari1.Visible = True
        ' Fitted to 21 characters to match the AHHEIM key field. The text is uppercased here,
        ' as in the Excel export.
        xHeimili = FixedString.AdjustRightLength(txtHeima.Text.ToString.Trim.ToUpper, 21)

        ' Two-part key: AHSVFE first, then AHHEIM. With KeyPartCount 2, both parts take part in
        ' the positioning.
        With DirectCast(AM0030L, AM0030L_f).KeyAM0030P1
            .AHSVFE = Globals.xglbsvnr
            .AHHEIM = xHeimili
            .KeyPartCount = 2
        End With
        ' Seek only sets the start point; rows that follow are not filtered by the typed text, so
        ' a search for "A" also lists every later AHHEIM for the same AHSVFE, up to the cap.
        AM0030L.Seek("*FILE", CType(DirectCast(AM0030L, AM0030L_f).KeyAM0030P1, AdgKeyTable), 47)

        ' Resetting ekkitil first makes the expression below depend only on the "%eof" slot the
        ' runtime set during ReadSeq: true gives "1"c, false gives "0"c.
        ekkitil = "0"c
        AM0030L.ReadSeq("*FILE", True, False, nn(99))
        ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
        ' Teljari is tested before it is incremented, so the row read when Teljari is 30 is still
        ' written: counts 0 through 30 give 31 rows, after which Teljari is 31 and the loop stops.
        While ekkitil = "0"c AndAlso HelperFunctions.CompareStrings(Globals.xglbsvnr, AHSVFE) = 0 AndAlso Teljari <= 30D

            mHeim = AHHEIM
            mLogk = AHLOGK
            ' AHPONR becomes text fitted to 3 characters; for example 101 gives "101".
            mPonr = FixedString.AdjustRightLength(AHPONR.ToString(), 3)
            mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 7, 0, False)
            Teljari = FixedDecimal.Truncate(Teljari + 1D, 7, 0, False)
            progressBar1.PerformStep()

            ' Write calls MemFileHus_f.populateBuffer, which copies the current m fields into a
            ' new in-memory row.
            MemFileHus.Write("MemFileFmt1", nn)

            ekkitil = "0"c
            AM0030L.ReadSeq("*FILE", True, False, nn(99))
            ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
        End While
        ' mRRN1 still at 0 means no row was written. One row with the text "Ekki til !" and blank
        ' other columns is added, so the grid is never empty.
        If mRRN1 = 0D Then
            mRRN1 = 1D
            mHeim = "Ekki til !           "
            mLogk = "            "
            mPonr = "   "
            MemFileHus.Write("MemFileFmt1", nn)
            btnClip.Visible = False

        Else
            btnClip.Visible = True
        End If
        memRecFjoldi = FixedDecimal.Truncate(mRRN1, 5, 0, False)
        ' The grid binds to the first table of the memory file's DataSet, which holds the
        ' MemFileFmt1 rows just written.
        dataGridView.DataSource = MemFileHus.DataSet.Tables(0)
        progressBar1.Visible = False
        Msg.Text = "Sláðu inn nýja leit ...."
        txtHeima.SelectAll()
        txtHeima.Focus()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds a new Excel workbook with a title block in rows 1 to 3, headers in row 5 and one data
    ''' row per AM0030L record from row 6 onward. Rows come from the same key start as the last
    ''' search but are not capped, and each row's fourth column is filled from AM0005P.
    ''' </summary>
    Private Sub btnExcel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel1.Click
        Dim Timi22 As New String(" "c, 35)

        wVarGertExcel = "1"c
        Msg.Text = "Er að skrifa út í Excel..."
        progressBar1.Visible = True
        progressBar1.Minimum = 0
        progressBar1.Maximum = 100
        progressBar1.Step = 1
        Msg.Text = "Er að opna Excel og set gögnin þangað..."
        Me.Refresh()

        Cursor = Cursors.WaitCursor
        ' Excel is made visible and maximized before the rows are written, so the user watches the
        ' sheet fill.
        xlApp = New Microsoft.Office.Interop.Excel.Application
        xlBook = xlApp.Workbooks.Add
        xlApp.Visible = True
        xlApp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        xlSheet = xlBook.Sheets(1)
        xlSheet.Name = "Husaskra"

        Dim wSimi As Decimal
        Dim ssString As Decimal
        Dim wSinna, wSinna2 As String

        wDagur = 0
        wklukkudagur = Date.Now
        ' Day, month and year are joined with dots and not zero-padded, unlike the minutes below.
        Timi22 = FixedString.AdjustRightLength(
          CStr(wklukkudagur.Day) & "." &
          CStr(wklukkudagur.Month) & "." &
          CStr(wklukkudagur.Year), 35)

        ' Hour and minute are joined with the minute padded to two digits; for example, 14 and 5
        ' give "14:05", which Wtimi then prefixes with "Kl. ".
        Wklukka =
         FixedString.AdjustRightLength(CStr(wklukkudagur.Hour.ToString & ":" & wklukkudagur.Minute.ToString("00")), 8)

        Wtimi = FixedString.AdjustRightLength(CStr("Kl. " & Wklukka), 30)

        ' The title is written to A1 and then centered across A1:D1 by merging that range.
        xlSheet.Cells(1, 1) = "Íbúasýn - Húsaskrá sveitarfélagsins"
        xlRange = xlSheet.Range("A1", "D1")
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .Merge()
        End With

        ' xlRange still refers to the merged A1:D1, so this block styles the title cell.
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Microsoft.Office.Interop.Excel.Constants.xlSolid
            .Borders.LineStyle = Microsoft.Office.Interop.Excel.Constants.xlSolid
            .Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThick
        End With

        ' xlApp.Cells addresses the active sheet, which is the first sheet of the workbook added
        ' above.
        xlApp.Cells(2, 1) = "Gert: " & Timi22.Trim
        xlApp.Cells(3, 1) = Wtimi.Trim


        xlRange = xlSheet.Range("A2", "A3")
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
        End With

        ' Header row 5 covers the four columns written per record below.
        xlApp.Cells(5, 1) = "Heimilisfang"
        xlApp.Cells(5, 2) = "Lögheimiliskódi"
        xlApp.Cells(5, 3) = "Póstnúmer"
        xlApp.Cells(5, 4) = "Póstfang"

        xlRange = xlSheet.Range("A5", "D5")
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlLeft
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Microsoft.Office.Interop.Excel.Constants.xlSolid
            .Borders.LineStyle = Microsoft.Office.Interop.Excel.Constants.xlSolid
            .Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        End With
        ' First data row; ssString is the sheet row counter despite its name and is incremented
        ' once per record written.
        ssString = 6

        ' Either file may still be closed here if the export runs before a search or the first
        ' export, so both are opened on demand.
        If Not AM0030L.IsOpen Then
            AM0030L.Open(Globals.ValneroDB, AccessMode.Read, False, False, ServerCursors.Default)
        End If

        If Not AM0005P.IsOpen Then
            AM0005P.Open(Globals.ValneroDB, AccessMode.Read, False, False, ServerCursors.Default)
        End If

        wSimi = FixedDecimal.Truncate(mRRN1, 5, 0, False)
        ' xHeimili was already fitted by btnLeita; fitting it again keeps the key at exactly 21
        ' characters, uppercased like the search.
        xHeimili = FixedString.AdjustRightLength(xHeimili.Trim.ToUpper, 21)

        ' Same two-part key as the search, so the export starts at the same record as the grid.
        With DirectCast(AM0030L, AM0030L_f).KeyAM0030P1
            .AHSVFE = Globals.xglbsvnr
            .AHHEIM = xHeimili
            .KeyPartCount = 2
        End With
        AM0030L.Seek("*FILE", CType(DirectCast(AM0030L, AM0030L_f).KeyAM0030P1, AdgKeyTable), 47)

        ekkitil = "0"c
        AM0030L.ReadSeq("*FILE", True, False, nn(99))
        ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

        ' Unlike the search, this loop has no row cap; it stops only at end-of-file or at the
        ' first record whose AHSVFE differs from Globals.xglbsvnr.
        While ekkitil = "0"c
            If HelperFunctions.CompareStrings(Globals.xglbsvnr, AHSVFE) <> 0 Then
                Exit While
            End If

            ' Refresh repaints the bar at once, because the loop keeps the UI thread busy.
            progressBar1.PerformStep()
            progressBar1.Refresh()

            xlApp.Cells(ssString, 1) = AHHEIM
            xlApp.Cells(ssString, 2) = AHLOGK
            xlApp.Cells(ssString, 3) = AHPONR


            ' In77 is cleared first so that the expression below reflects only the "%notfound"
            ' slot set by ChainKey.
            In77 = "0"c
            With DirectCast(AM0005P, AM0005P_f).KeyAM0005P1
                .APPONR = AHPONR 'mPonr'
                .KeyPartCount = 1
            End With
            ' Single-part key on APPONR, taken from the AHPONR of the current AM0030L record; a
            ' successful chain fills APPOST through AM0005P_f.populateFields.
            AM0005P.ChainKey("*FILE", CType(DirectCast(AM0005P, AM0005P_f).KeyAM0005P1, AdgKeyTable), False)
            In77 = If(If(In77 = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), True), "1"c, "0"c)

            ' A missing AM0005P record writes the text "Finnst ekki" in column 4 instead of
            ' leaving it blank.
            If In77 = "0"c Then
                xlApp.Cells(ssString, 4) = APPOST
            Else
                xlApp.Cells(ssString, 4) = "Finnst ekki"
            End If

            ' Moves to the next sheet row; after the loop ssString is one past the last data row.
            ssString = FixedDecimal.Truncate(ssString + 1D, 7, 0, False)

            ekkitil = "0"c
            AM0030L.ReadSeq("*FILE", True, False, nn(99))
            ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

            ' With 100 steps as maximum, the bar wraps back to 1 when it fills, so it shows
            ' activity rather than a share of the total.
            If progressBar1.Value = progressBar1.Maximum Then progressBar1.Value = 1
        End While
        ' Each column range runs from row 6 through row ssString, one row past the data, and gets
        ' its own alignment and number format.
        wSinna = "A" & CStr(6)
        wSinna2 = "A" & CStr(ssString)
        xlRange = xlSheet.Range(wSinna, wSinna2)
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "0000"
        End With

        wSinna = "B" & CStr(6)
        wSinna2 = "B" & CStr(ssString)
        xlRange = xlSheet.Range(wSinna, wSinna2)
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            ' Twelve zeros keep AHLOGK values shown as 12 digits with leading zeros when Excel
            ' stores them as numbers.
            .NumberFormat = "000000000000"
        End With

        wSinna = "C" & CStr(6)
        wSinna2 = "C" & CStr(ssString)
        xlRange = xlSheet.Range(wSinna, wSinna2)
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            ' Three zeros show AHPONR as three digits, for example 7 as 007.
            .NumberFormat = "000"
        End With

        wSinna = "D" & CStr(6)
        wSinna2 = "D" & CStr(ssString)
        xlRange = xlSheet.Range(wSinna, wSinna2)
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlLeft
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "0000"
        End With

        ' AutoFit over all columns sizes each to its widest value after the formats above are
        ' applied.
        xlRange = xlSheet.Columns
        xlRange.AutoFit()

        progressBar1.Visible = False
        Cursor = Cursors.Arrow
        Msg.Text = "Búið að skrifa í Excel..."
        MessageBox.Show(Me, "Yfirfærslu í Excel lauk eðlilega",
                        "Íbúasýn - Excel yfirfærslu lokið",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information,
                        MessageBoxDefaultButton.Button1)

        Msg.Text = "Sláið inn í leitarsvæði eða smellið á hnapp fyrir heildaruppfærslu"
        btnExit.Focus()

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnClip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClip.Click
        ' GetClipboardContent copies only the selected cells, with header text as the grid's
        ' settings allow.
        If dataGridView.SelectedCells.Count > 0 Then Clipboard.SetDataObject(dataGridView.GetClipboardContent())
        Msg.Text = "Búið er að afrita valin gögn í klippiborðið"
    End Sub


    ''' <summary>
    ''' Shows the confirmation group and a notice; the scan itself runs only when btn_Confirm is
    ''' clicked.
    ''' </summary>
    Private Sub btn_Uppf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Uppf.Click

        groupConfirm.Visible = True
        MessageBox.Show(Me, "ATH: Keyrslan tekur smá stund því öll þjóðskráin er lesin !  " &
                            "- Best að einhver ákveðinn sjái um þessa keyrslu t.d. tvisvar á ári",
                        "Ef gangsett, þá tekur það smá tíma og verður að leyfa keyrslunni að klára !",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information,
                        MessageBoxDefaultButton.Button1)
        btn_Confirm.Focus()

    End Sub

    ''' <summary>
    ''' Reads every Talnefenstofn record with ATKENN below 4000000000 and, for each whose ATBTIL
    ''' fitted to 12 characters has no AM0030P row, writes a new row built from ATHEIM, ATSVFE and
    ''' ATPONR. lblFinn shows all rows added; lblNy shows those whose ATSVFE equals
    ''' Globals.xglbsvnr.
    ''' </summary>
    Private Sub btn_Confirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Confirm.Click
        ' nyTeljari is not assigned before use and starts at the default 0 of a Decimal local.
        Dim nyTeljari, skraTeljari, xlast, WBILteljari As Decimal
        Dim xHeimili2 As String = "            "
        WBILteljari = 0D
        xlast = 0D
        skraTeljari = 0D

        Msg.Text = "Er að lesa þjóðskrá til að bera við Húsaskrá..."
        LblTeljari1.Text = WBILteljari.ToString

        Cursor = Cursors.WaitCursor

        progressBar2.Value = 1

        ' RWCD access is needed because this loop writes new rows to AM0030P.
        If Not AM0030P.IsOpen Then
            AM0030P.Open(Globals.ValneroDB, AccessMode.RWCD, False, False, ServerCursors.Default)
        End If

        If Not Talnefenstofn.IsOpen Then
            Talnefenstofn.Open(Globals.ValneroDB, AccessMode.Read, False, False, ServerCursors.Default)
        End If

        ' The bar maximum is the file's record count; records at or above the ATKENN cutoff are
        ' counted there but never read.
        progressBar2.Maximum = CInt(Talnefenstofn.RecCount)

        With DirectCast(Talnefenstofn, Talnefenstofn_f).KeyAM0001P1
            ' -9999999999 is the lowest value a 10-digit ATKENN can hold, so the seek places the
            ' cursor before the first record.
            .ATKENN = -9999999999D
            .KeyPartCount = 1
        End With
        Talnefenstofn.Seek("*FILE", CType(DirectCast(Talnefenstofn, Talnefenstofn_f).KeyAM0001P1, AdgKeyTable), 47)

        ekkitil = "0"c
        Talnefenstofn.ReadSeq("*FILE", True, False, nn(99))
        ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
        ' Reading stops at end-of-file or at the first ATKENN of 4000000000 or more; since the
        ' file is read in key order, no later record passes.
        While ekkitil = "0"c AndAlso ATKENN < 4000000000D
            progressBar2.PerformStep()

            ' ATBTIL is 31 characters and AHLOGK 12, so the trimmed value is fitted to 12 to serve
            ' as the AM0030P key.
            xHeimili2 = FixedString.AdjustRightLength(ATBTIL.Trim(), 12)

            ekkitil = "0"c
            With DirectCast(AM0030P, AM0030P_f).KeyAM0030P1
                .AHLOGK = xHeimili2
                .KeyPartCount = 1
            End With
            ' On a hit, populateFields overwrites the AH fields with the found row; on a miss, the
            ' fields are all set below before the write.
            AM0030P.ChainKey("*FILE", CType(DirectCast(AM0030P, AM0030P_f).KeyAM0030P1, AdgKeyTable), False)
            ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), True), "1"c, "0"c)


            ' ekkitil is "1"c here when the chain did not find the key. After this record is
            ' written, a later Talnefenstofn record with the same fitted ATBTIL finds it, so the
            ' code gets one row.
            If ekkitil <> "0"c Then

                AHLOGK = xHeimili2
                AHHEIM = ATHEIM
                AHSVFE = ATSVFE
                AHPONR = ATPONR

                nyTeljari = FixedDecimal.Truncate(nyTeljari + 1D, 5, 0, False)
                lblFinn.Text = FixedDecimal.ConvertToString(nyTeljari, 5, 0, False)
                ' Write goes through AM0030P_f.populateBuffer, which copies the four AH fields
                ' just set into the new record.
                AM0030P.Write("AM0030P1", nn)

                If HelperFunctions.CompareStrings(ATSVFE, Globals.xglbsvnr) = 0 Then
                    skraTeljari = FixedDecimal.Truncate(skraTeljari + 1D, 5, 0, False)
                    lblNy.Text = FixedDecimal.ConvertToString(skraTeljari, 5, 0, False)
                End If

            End If

            ' WBILteljari is shown before its increment and xlast steps by 100: the first pass
            ' shows nothing (0 is not above 0), the second shows 1 and sets xlast to 100, then 101
            ' is shown with xlast at 200, and so on.
            If WBILteljari > xlast Then
                LblTeljari1.Text = FixedDecimal.ConvertToString(WBILteljari, 7, 0, False)
                xlast = FixedDecimal.Truncate(xlast + 100D, 7, 0, False)
                Me.Refresh()
            End If

            WBILteljari = FixedDecimal.Truncate(WBILteljari + 1D, 7, 0, False)

            ekkitil = "0"c
            Talnefenstofn.ReadSeq("*FILE", True, False, nn(99))
            ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

        End While

        Me.Refresh()

        ' Disabling the group and btn_Uppf lets the scan run only once per opening of the form.
        groupConfirm.Enabled = False
        btn_Uppf.Enabled = False
        Msg.Text = "Búið er að uppfæra Húsaskrá !"
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Indicator 99 as a property over nn(99); ReadSeq calls in this form receive nn(99) directly.
    ''' </summary>
    <IndicatorType()>
    Private Property In99 As Char
        <IndicatorType()>
        Get
            Dim ind As Char = "0"c
            ind = nn(99)
            Return ind
        End Get
        Set(ByVal value As Char)
            nn(99) = value
        End Set
    End Property

    ''' <summary>
    ''' Indicator 77 over nn(77), used as the not-found flag for AM0005P chains in the export.
    ''' </summary>
    <IndicatorType()>
    Private Property In77 As Char
        <IndicatorType()>
        Get
            Dim ind As Char = "0"c
            ind = nn(77)
            Return ind
        End Get
        Set(ByVal value As Char)
            nn(77) = value
        End Set
    End Property

    ''' <summary>
    ''' Gives every character field a blank value of its declared length and creates the file
    ''' wrappers, each bound to a library/file name and this form. MemFileHus is also opened here,
    ''' and MainForm_Load opens it again.
    ''' </summary>
    Private Sub InitializeFields()
        AHLOGK = "            "
        AHHEIM = "                     "
        AHSVFE = "    "
        ' AM0030L and AM0030P both share this form's AH fields; the "-1" and "0" arguments differ
        ' only in blockingFactor.
        AM0030L = New AM0030L_f(Me, "AMFIL/AM0030L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        AHLOGK = "            "
        AHHEIM = "                     "
        AHSVFE = "    "
        AM0030P = New AM0030P_f(Me, "AMFIL/AM0030P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        ATEINK = " "
        ATNAFN = "                               "
        ATRANA = "                               "
        ATHEIM = "                     "
        ATHEIT = "                     "
        ATKYN = " "
        ATHJU = " "
        ATSOKN = "   "
        ATBANN = " "
        ATBTIL = "                               "
        ATAFDR = "    "
        ATSVFE = "    "
        ATREKF = " "
        ATREK2 = "  "
        ATSEMI = "                "
        ATSVF2 = "    "
        ATSVF3 = "    "
        ATISAT = "     "
        ATVASK = "          "
        ATADSE = "            "
        ATSILO = "            "
        ATL112 = "            "
        ATNYRA = " "
        Talnefenstofn = New Talnefenstofn_f(Me, "AMFIL/AM0001P", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        APPOST = "                     "
        AM0005P = New AM0005P_f(Me, "AMFIL/AM0005P", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        mHeim = "                     "
        mLogk = "            "
        mPonr = "   "
        MemFileHus = New MemFileHus_f(Me)
        MemFileHus.Open()
        BakColorGrar = New DataGridViewCellStyle()
        BakcolorHvitur = New DataGridViewCellStyle()
        ekkitil = "0"c
        Wklukka = "        "
        wVarGertExcel = "0"c
        NewLineText = Environment.NewLine
        Wtimi = "                              "
        wVarGertExcel = "0"c
        xHeimili = "                     "
    End Sub

    ''' <summary>
    ''' DBFile wrapper for AM0030L that maps its record format to the form's AH fields.
    ''' allocateBuffer creates the buffer and key tables, populateBuffer and
    ''' populateBufferWithFields copy form fields out before a write, and populateFields copies a
    ''' read record back into the form.
    ''' </summary>
    Private Class AM0030L_f
        Inherits DBFile

        Private buffer As FileData.Husaskra_AM0030L
        Private parent As Husaskra
        ''' <summary>
        ''' Key table set by btnLeita and btnExcel1 with AHSVFE, AHHEIM and KeyPartCount before each
        ''' Seek.
        ''' </summary>
        Public KeyAM0030P1 As FileData.Husaskra_AM0030L.AM0030P1.Key
        Public KezAM0030P1 As FileData.Husaskra_AM0030L.AM0030P1.Key

        Public Sub New(ByVal owner As Husaskra, ByVal dbName As String, ByVal startPosition As String, ByVal blockingFactor As Integer, ByVal memberName As String, ByVal shareOpen As Boolean, ByVal waitRecord As Integer, ByVal impOpen As String, ByVal usrOpen As String, ByVal nameKind As String, ByVal addRecords As Boolean, ByVal isInput As Boolean, ByVal onOpen As System.Action)
            MyBase.New("AM0030L", dbName, startPosition, blockingFactor, memberName, shareOpen, waitRecord, impOpen, usrOpen, nameKind, addRecords, isInput, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New FileData.Husaskra_AM0030L()
            KeyAM0030P1 = New FileData.Husaskra_AM0030L.AM0030P1.Key()
            KezAM0030P1 = New FileData.Husaskra_AM0030L.AM0030P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(ByVal formatName As String)
            Dim rec As FileData.Husaskra_AM0030L.AM0030P1 = buffer.RecordFormat
            Dim p As Husaskra = parent
            rec.AHLOGK = p.AHLOGK
            rec.AHHEIM = p.AHHEIM
            rec.AHSVFE = p.AHSVFE
            rec.AHPONR = p.AHPONR
        End Sub

        ''' <summary>
        ''' Field names are uppercased in the caller's array before matching, so "ahlogk" and
        ''' "AHLOGK" both select the AHLOGK field.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal formatName As String, ByVal fields As String())
            Dim rec As FileData.Husaskra_AM0030L.AM0030P1 = buffer.RecordFormat
            Dim p As Husaskra = parent
            Dim idx As Integer = 0
            Do
                fields(idx) = fields(idx).ToUpper()
                idx += 1
            Loop While idx < fields.Length
            If Array.IndexOf(fields, "AHLOGK") >= 0 Then
                rec.AHLOGK = p.AHLOGK
            End If
            If Array.IndexOf(fields, "AHHEIM") >= 0 Then
                rec.AHHEIM = p.AHHEIM
            End If
            If Array.IndexOf(fields, "AHSVFE") >= 0 Then
                rec.AHSVFE = p.AHSVFE
            End If
            If Array.IndexOf(fields, "AHPONR") >= 0 Then
                rec.AHPONR = p.AHPONR
            End If
        End Sub

        ''' <summary>
        ''' Runs after a record is read, so the AH fields of the form always hold the last AM0030L
        ''' or AM0030P record read.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim rec As FileData.Husaskra_AM0030L.AM0030P1 = buffer.RecordFormat
            Dim p As Husaskra = parent
            p.AHLOGK = rec.AHLOGK
            p.AHHEIM = rec.AHHEIM
            p.AHSVFE = rec.AHSVFE
            p.AHPONR = rec.AHPONR
        End Sub

        ''' <summary>
        ''' AHSVFE and AHHEIM, the key parts of this file, are cleared only when exceptKeys is
        ''' False; allFields has no effect here.
        ''' </summary>
        Friend Sub ClearAM0030P1(ByVal exceptKeys As Boolean, ByVal allFields As Boolean)
            Dim p As Husaskra = parent
            If Not exceptKeys Then
                p.AHSVFE = "    "
                p.AHHEIM = "                     "
            End If
            p.AHLOGK = "            "
            p.AHPONR = 0D
        End Sub
    End Class

    ''' <summary>
    ''' Same mapping as AM0030L_f, but over the physical file AM0030P, whose key is AHLOGK alone, as
    ''' btn_Confirm's chain shows.
    ''' </summary>
    Private Class AM0030P_f
        Inherits DBFile

        Private buffer As FileData.Husaskra_AM0030P
        Private parent As Husaskra
        Public KeyAM0030P1 As FileData.Husaskra_AM0030P.AM0030P1.Key
        Public KezAM0030P1 As FileData.Husaskra_AM0030P.AM0030P1.Key

        Public Sub New(ByVal owner As Husaskra, ByVal dbName As String, ByVal startPosition As String, ByVal blockingFactor As Integer, ByVal memberName As String, ByVal shareOpen As Boolean, ByVal waitRecord As Integer, ByVal impOpen As String, ByVal usrOpen As String, ByVal nameKind As String, ByVal addRecords As Boolean, ByVal isInput As Boolean, ByVal onOpen As System.Action)
            MyBase.New("AM0030P", dbName, startPosition, blockingFactor, memberName, shareOpen, waitRecord, impOpen, usrOpen, nameKind, addRecords, isInput, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New FileData.Husaskra_AM0030P()
            KeyAM0030P1 = New FileData.Husaskra_AM0030P.AM0030P1.Key()
            KezAM0030P1 = New FileData.Husaskra_AM0030P.AM0030P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(ByVal formatName As String)
            Dim rec As FileData.Husaskra_AM0030P.AM0030P1 = buffer.RecordFormat
            Dim p As Husaskra = parent
            rec.AHLOGK = p.AHLOGK
            rec.AHHEIM = p.AHHEIM
            rec.AHSVFE = p.AHSVFE
            rec.AHPONR = p.AHPONR
        End Sub

        Protected Overrides Sub populateBufferWithFields(ByVal formatName As String, ByVal fields As String())
            Dim rec As FileData.Husaskra_AM0030P.AM0030P1 = buffer.RecordFormat
            Dim p As Husaskra = parent
            Dim idx As Integer = 0
            Do
                fields(idx) = fields(idx).ToUpper()
                idx += 1
            Loop While idx < fields.Length
            If Array.IndexOf(fields, "AHLOGK") >= 0 Then
                rec.AHLOGK = p.AHLOGK
            End If
            If Array.IndexOf(fields, "AHHEIM") >= 0 Then
                rec.AHHEIM = p.AHHEIM
            End If
            If Array.IndexOf(fields, "AHSVFE") >= 0 Then
                rec.AHSVFE = p.AHSVFE
            End If
            If Array.IndexOf(fields, "AHPONR") >= 0 Then
                rec.AHPONR = p.AHPONR
            End If
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec As FileData.Husaskra_AM0030P.AM0030P1 = buffer.RecordFormat
            Dim p As Husaskra = parent
            p.AHLOGK = rec.AHLOGK
            p.AHHEIM = rec.AHHEIM
            p.AHSVFE = rec.AHSVFE
            p.AHPONR = rec.AHPONR
        End Sub

        ''' <summary>
        ''' Here AHLOGK is the key field kept when exceptKeys is True, unlike AM0030L_f, which keeps
        ''' AHSVFE and AHHEIM.
        ''' </summary>
        Friend Sub ClearAM0030P1(ByVal exceptKeys As Boolean, ByVal allFields As Boolean)
            Dim p As Husaskra = parent
            If Not exceptKeys Then
                p.AHLOGK = "            "
            End If
            p.AHHEIM = "                     "
            p.AHSVFE = "    "
            p.AHPONR = 0D
        End Sub
    End Class

    ''' <summary>
    ''' Wrapper for AMFIL/AM0001P under the name Talnefenstofn, copying every AT field in both
    ''' directions; the buffer and key types come from the namespace a.
    ''' </summary>
    Private Class Talnefenstofn_f
        Inherits DBFile

        Private buffer As a.AM0001P
        Private parent As Husaskra
        Public KeyAM0001P1 As a.AM0001P.AM0001P1.Key
        Public KezAM0001P1 As a.AM0001P.AM0001P1.Key

        Public Sub New(ByVal owner As Husaskra, ByVal dbName As String, ByVal startPosition As String, ByVal blockingFactor As Integer, ByVal memberName As String, ByVal shareOpen As Boolean, ByVal waitRecord As Integer, ByVal impOpen As String, ByVal usrOpen As String, ByVal nameKind As String, ByVal addRecords As Boolean, ByVal isInput As Boolean, ByVal onOpen As System.Action)
            MyBase.New("Talnefenstofn", dbName, startPosition, blockingFactor, memberName, shareOpen, waitRecord, impOpen, usrOpen, nameKind, addRecords, isInput, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New a.AM0001P()
            KeyAM0001P1 = New a.AM0001P.AM0001P1.Key()
            KezAM0001P1 = New a.AM0001P.AM0001P1.Key()
            Return buffer
        End Function

        ''' <summary>
        ''' Copies all 39 AT fields into the buffer; ATKENN is the key used by the seek in
        ''' btn_Confirm.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal formatName As String)
            Dim rec As a.AM0001P.AM0001P1 = buffer.RecordAM0001P1
            Dim p As Husaskra = parent
            rec.ATEINK = p.ATEINK
            rec.ATKENN = p.ATKENN
            rec.ATNAFN = p.ATNAFN
            rec.ATRANA = p.ATRANA
            rec.ATHEIM = p.ATHEIM
            rec.ATHEIT = p.ATHEIT
            rec.ATPONR = p.ATPONR
            rec.ATFDAG = p.ATFDAG
            rec.ATFMAN = p.ATFMAN
            rec.ATFART = p.ATFART
            rec.ATKYN = p.ATKYN
            rec.ATFJSK = p.ATFJSK
            rec.ATHJU = p.ATHJU
            rec.ATMAKI = p.ATMAKI
            rec.ATUMBM = p.ATUMBM
            rec.ATSOKN = p.ATSOKN
            rec.ATBANN = p.ATBANN
            rec.ATKEVI = p.ATKEVI
            rec.ATBTIL = p.ATBTIL
            rec.ATAFDR = p.ATAFDR
            rec.ATDAGS = p.ATDAGS
            rec.ATSVFE = p.ATSVFE
            rec.ATREKF = p.ATREKF
            rec.ATREK2 = p.ATREK2
            rec.ATSEMI = p.ATSEMI
            rec.ATPOHO = p.ATPOHO
            rec.ATPOPO = p.ATPOPO
            rec.ATSVF2 = p.ATSVF2
            rec.ATSVF3 = p.ATSVF3
            rec.ATAVGR = p.ATAVGR
            rec.ATISAT = p.ATISAT
            rec.ATVASK = p.ATVASK
            rec.ATDABR = p.ATDABR
            rec.ATADSE = p.ATADSE
            rec.ATSILO = p.ATSILO
            rec.ATL112 = p.ATL112
            rec.ATNYSK = p.ATNYSK
            rec.ATNYRA = p.ATNYRA
            rec.ATKDAG = p.ATKDAG
        End Sub

        Protected Overrides Sub populateBufferWithFields(ByVal formatName As String, ByVal fields As String())
            Dim rec As a.AM0001P.AM0001P1 = buffer.RecordAM0001P1
            Dim p As Husaskra = parent
            Dim idx As Integer = 0
            Do
                fields(idx) = fields(idx).ToUpper()
                idx += 1
            Loop While idx < fields.Length
            If Array.IndexOf(fields, "ATEINK") >= 0 Then
                rec.ATEINK = p.ATEINK
            End If
            If Array.IndexOf(fields, "ATKENN") >= 0 Then
                rec.ATKENN = p.ATKENN
            End If
            If Array.IndexOf(fields, "ATNAFN") >= 0 Then
                rec.ATNAFN = p.ATNAFN
            End If
            If Array.IndexOf(fields, "ATRANA") >= 0 Then
                rec.ATRANA = p.ATRANA
            End If
            If Array.IndexOf(fields, "ATHEIM") >= 0 Then
                rec.ATHEIM = p.ATHEIM
            End If
            If Array.IndexOf(fields, "ATHEIT") >= 0 Then
                rec.ATHEIT = p.ATHEIT
            End If
            If Array.IndexOf(fields, "ATPONR") >= 0 Then
                rec.ATPONR = p.ATPONR
            End If
            If Array.IndexOf(fields, "ATFDAG") >= 0 Then
                rec.ATFDAG = p.ATFDAG
            End If
            If Array.IndexOf(fields, "ATFMAN") >= 0 Then
                rec.ATFMAN = p.ATFMAN
            End If
            If Array.IndexOf(fields, "ATFART") >= 0 Then
                rec.ATFART = p.ATFART
            End If
            If Array.IndexOf(fields, "ATKYN") >= 0 Then
                rec.ATKYN = p.ATKYN
            End If
            If Array.IndexOf(fields, "ATFJSK") >= 0 Then
                rec.ATFJSK = p.ATFJSK
            End If
            If Array.IndexOf(fields, "ATHJU") >= 0 Then
                rec.ATHJU = p.ATHJU
            End If
            If Array.IndexOf(fields, "ATMAKI") >= 0 Then
                rec.ATMAKI = p.ATMAKI
            End If
            If Array.IndexOf(fields, "ATUMBM") >= 0 Then
                rec.ATUMBM = p.ATUMBM
            End If
            If Array.IndexOf(fields, "ATSOKN") >= 0 Then
                rec.ATSOKN = p.ATSOKN
            End If
            If Array.IndexOf(fields, "ATBANN") >= 0 Then
                rec.ATBANN = p.ATBANN
            End If
            If Array.IndexOf(fields, "ATKEVI") >= 0 Then
                rec.ATKEVI = p.ATKEVI
            End If
            If Array.IndexOf(fields, "ATBTIL") >= 0 Then
                rec.ATBTIL = p.ATBTIL
            End If
            If Array.IndexOf(fields, "ATAFDR") >= 0 Then
                rec.ATAFDR = p.ATAFDR
            End If
            If Array.IndexOf(fields, "ATDAGS") >= 0 Then
                rec.ATDAGS = p.ATDAGS
            End If
            If Array.IndexOf(fields, "ATSVFE") >= 0 Then
                rec.ATSVFE = p.ATSVFE
            End If
            If Array.IndexOf(fields, "ATREKF") >= 0 Then
                rec.ATREKF = p.ATREKF
            End If
            If Array.IndexOf(fields, "ATREK2") >= 0 Then
                rec.ATREK2 = p.ATREK2
            End If
            If Array.IndexOf(fields, "ATSEMI") >= 0 Then
                rec.ATSEMI = p.ATSEMI
            End If
            If Array.IndexOf(fields, "ATPOHO") >= 0 Then
                rec.ATPOHO = p.ATPOHO
            End If
            If Array.IndexOf(fields, "ATPOPO") >= 0 Then
                rec.ATPOPO = p.ATPOPO
            End If
            If Array.IndexOf(fields, "ATSVF2") >= 0 Then
                rec.ATSVF2 = p.ATSVF2
            End If
            If Array.IndexOf(fields, "ATSVF3") >= 0 Then
                rec.ATSVF3 = p.ATSVF3
            End If
            If Array.IndexOf(fields, "ATAVGR") >= 0 Then
                rec.ATAVGR = p.ATAVGR
            End If
            If Array.IndexOf(fields, "ATISAT") >= 0 Then
                rec.ATISAT = p.ATISAT
            End If
            If Array.IndexOf(fields, "ATVASK") >= 0 Then
                rec.ATVASK = p.ATVASK
            End If
            If Array.IndexOf(fields, "ATDABR") >= 0 Then
                rec.ATDABR = p.ATDABR
            End If
            If Array.IndexOf(fields, "ATADSE") >= 0 Then
                rec.ATADSE = p.ATADSE
            End If
            If Array.IndexOf(fields, "ATSILO") >= 0 Then
                rec.ATSILO = p.ATSILO
            End If
            If Array.IndexOf(fields, "ATL112") >= 0 Then
                rec.ATL112 = p.ATL112
            End If
            If Array.IndexOf(fields, "ATNYSK") >= 0 Then
                rec.ATNYSK = p.ATNYSK
            End If
            If Array.IndexOf(fields, "ATNYRA") >= 0 Then
                rec.ATNYRA = p.ATNYRA
            End If
            If Array.IndexOf(fields, "ATKDAG") >= 0 Then
                rec.ATKDAG = p.ATKDAG
            End If
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec As a.AM0001P.AM0001P1 = buffer.RecordAM0001P1
            Dim p As Husaskra = parent
            p.ATEINK = rec.ATEINK
            p.ATKENN = rec.ATKENN
            p.ATNAFN = rec.ATNAFN
            p.ATRANA = rec.ATRANA
            p.ATHEIM = rec.ATHEIM
            p.ATHEIT = rec.ATHEIT
            p.ATPONR = rec.ATPONR
            p.ATFDAG = rec.ATFDAG
            p.ATFMAN = rec.ATFMAN
            p.ATFART = rec.ATFART
            p.ATKYN = rec.ATKYN
            p.ATFJSK = rec.ATFJSK
            p.ATHJU = rec.ATHJU
            p.ATMAKI = rec.ATMAKI
            p.ATUMBM = rec.ATUMBM
            p.ATSOKN = rec.ATSOKN
            p.ATBANN = rec.ATBANN
            p.ATKEVI = rec.ATKEVI
            p.ATBTIL = rec.ATBTIL
            p.ATAFDR = rec.ATAFDR
            p.ATDAGS = rec.ATDAGS
            p.ATSVFE = rec.ATSVFE
            p.ATREKF = rec.ATREKF
            p.ATREK2 = rec.ATREK2
            p.ATSEMI = rec.ATSEMI
            p.ATPOHO = rec.ATPOHO
            p.ATPOPO = rec.ATPOPO
            p.ATSVF2 = rec.ATSVF2
            p.ATSVF3 = rec.ATSVF3
            p.ATAVGR = rec.ATAVGR
            p.ATISAT = rec.ATISAT
            p.ATVASK = rec.ATVASK
            p.ATDABR = rec.ATDABR
            p.ATADSE = rec.ATADSE
            p.ATSILO = rec.ATSILO
            p.ATL112 = rec.ATL112
            p.ATNYSK = rec.ATNYSK
            p.ATNYRA = rec.ATNYRA
            p.ATKDAG = rec.ATKDAG
        End Sub

        ''' <summary>
        ''' Resets every AT field to blanks or zero; ATKENN, the key, is kept when exceptKeys is
        ''' True.
        ''' </summary>
        Friend Sub ClearAM0001P1(ByVal exceptKeys As Boolean, ByVal allFields As Boolean)
            Dim p As Husaskra = parent
            If Not exceptKeys Then
                p.ATKENN = 0D
            End If
            p.ATEINK = " "
            p.ATNAFN = "                               "
            p.ATRANA = "                               "
            p.ATHEIM = "                     "
            p.ATHEIT = "                     "
            p.ATPONR = 0D
            p.ATFDAG = 0D
            p.ATFMAN = 0D
            p.ATFART = 0D
            p.ATKYN = " "
            p.ATFJSK = 0D
            p.ATHJU = " "
            p.ATMAKI = 0D
            p.ATUMBM = 0D
            p.ATSOKN = "   "
            p.ATBANN = " "
            p.ATKEVI = 0D
            p.ATBTIL = "                               "
            p.ATAFDR = "    "
            p.ATDAGS = 0D
            p.ATSVFE = "    "
            p.ATREKF = " "
            p.ATREK2 = "  "
            p.ATSEMI = "                "
            p.ATPOHO = 0D
            p.ATPOPO = 0D
            p.ATSVF2 = "    "
            p.ATSVF3 = "    "
            p.ATAVGR = 0D
            p.ATISAT = "     "
            p.ATVASK = "          "
            p.ATDABR = 0D
            p.ATADSE = "            "
            p.ATSILO = "            "
            p.ATL112 = "            "
            p.ATNYSK = 0D
            p.ATNYRA = " "
            p.ATKDAG = 0D
        End Sub
    End Class

    ''' <summary>
    ''' Wrapper for AM0005P keyed on APPONR; the export chains on it to fill APPOST for each sheet
    ''' row.
    ''' </summary>
    Private Class AM0005P_f
        Inherits DBFile

        Private buffer As FileDefinitions.Adsetur_AM0005P
        Private parent As Husaskra
        Public KeyAM0005P1 As FileDefinitions.Adsetur_AM0005P.AM0005P1.Key
        Public KezAM0005P1 As FileDefinitions.Adsetur_AM0005P.AM0005P1.Key

        Public Sub New(ByVal owner As Husaskra, ByVal dbName As String, ByVal startPosition As String, ByVal blockingFactor As Integer, ByVal memberName As String, ByVal shareOpen As Boolean, ByVal waitRecord As Integer, ByVal impOpen As String, ByVal usrOpen As String, ByVal nameKind As String, ByVal addRecords As Boolean, ByVal isInput As Boolean, ByVal onOpen As System.Action)
            MyBase.New("AM0005P", dbName, startPosition, blockingFactor, memberName, shareOpen, waitRecord, impOpen, usrOpen, nameKind, addRecords, isInput, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New FileDefinitions.Adsetur_AM0005P()
            KeyAM0005P1 = New FileDefinitions.Adsetur_AM0005P.AM0005P1.Key()
            KezAM0005P1 = New FileDefinitions.Adsetur_AM0005P.AM0005P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(ByVal formatName As String)
            Dim rec As FileDefinitions.Adsetur_AM0005P.AM0005P1 = buffer.RecordFormat
            Dim p As Husaskra = parent
            rec.APPONR = p.APPONR
            rec.APPOST = p.APPOST
            rec.APUMBO = p.APUMBO
        End Sub

        Protected Overrides Sub populateBufferWithFields(ByVal formatName As String, ByVal fields As String())
            Dim rec As FileDefinitions.Adsetur_AM0005P.AM0005P1 = buffer.RecordFormat
            Dim p As Husaskra = parent
            Dim idx As Integer = 0
            Do
                fields(idx) = fields(idx).ToUpper()
                idx += 1
            Loop While idx < fields.Length
            If Array.IndexOf(fields, "APPONR") >= 0 Then
                rec.APPONR = p.APPONR
            End If
            If Array.IndexOf(fields, "APPOST") >= 0 Then
                rec.APPOST = p.APPOST
            End If
            If Array.IndexOf(fields, "APUMBO") >= 0 Then
                rec.APUMBO = p.APUMBO
            End If
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec As FileDefinitions.Adsetur_AM0005P.AM0005P1 = buffer.RecordFormat
            Dim p As Husaskra = parent
            p.APPONR = rec.APPONR
            p.APPOST = rec.APPOST
            p.APUMBO = rec.APUMBO
        End Sub

        ''' <summary>
        ''' APPONR is the only key part, so it alone survives when exceptKeys is True.
        ''' </summary>
        Friend Sub ClearAM0005P1(ByVal exceptKeys As Boolean, ByVal allFields As Boolean)
            Dim p As Husaskra = parent
            If Not exceptKeys Then
                p.APPONR = 0D
            End If
            p.APPOST = "                     "
            p.APUMBO = 0D
        End Sub
    End Class

    ''' <summary>
    ''' Memory file behind the grid. Its rows are written from the m fields, and its DataSet table
    ''' is bound to dataGridView in btnLeita_Click.
    ''' </summary>
    Private Class MemFileHus_f
        Inherits MemoryFile

        Private buffer As MemData.Husaskra_MemFileHus
        Private parent As Husaskra

        Public Sub New(ByVal owner As Husaskra)
            MyBase.New("MemFileHus")
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New MemData.Husaskra_MemFileHus()
            Return buffer
        End Function

        ''' <summary>
        ''' Trailing blanks are trimmed so the grid shows "Ekki til !" rather than the 21-character
        ''' padded text; mRRN1 is copied unchanged.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal formatName As String)
            Dim rec As MemData.Husaskra_MemFileHus.MemFileFmt1 = buffer.RecordFormat
            Dim p As Husaskra = parent
            rec.mHeim = p.mHeim.TrimEnd()
            rec.mLogk = p.mLogk.TrimEnd()
            rec.mPonr = p.mPonr.TrimEnd()
            rec.mRRN1 = p.mRRN1
        End Sub

        Protected Overrides Sub populateBufferWithFields(ByVal formatName As String, ByVal fields As String())
            Dim rec As MemData.Husaskra_MemFileHus.MemFileFmt1 = buffer.RecordFormat
            Dim p As Husaskra = parent
            Dim idx As Integer = 0
            Do
                fields(idx) = fields(idx).ToUpper()
                idx += 1
            Loop While idx < fields.Length
            If Array.IndexOf(fields, "MHEIM") >= 0 Then
                rec.mHeim = p.mHeim.TrimEnd()
            End If
            If Array.IndexOf(fields, "MLOGK") >= 0 Then
                rec.mLogk = p.mLogk.TrimEnd()
            End If
            If Array.IndexOf(fields, "MPONR") >= 0 Then
                rec.mPonr = p.mPonr.TrimEnd()
            End If
            If Array.IndexOf(fields, "MRRN1") >= 0 Then
                rec.mRRN1 = p.mRRN1
            End If
        End Sub

        ''' <summary>
        ''' Pads each value back to its fixed width (21, 12, 3), undoing the trim done by
        ''' populateBuffer.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim rec As MemData.Husaskra_MemFileHus.MemFileFmt1 = buffer.RecordFormat
            Dim p As Husaskra = parent
            p.mHeim = FixedString.AdjustRightLength(rec.mHeim, 21)
            p.mLogk = FixedString.AdjustRightLength(rec.mLogk, 12)
            p.mPonr = FixedString.AdjustRightLength(rec.mPonr, 3)
            p.mRRN1 = rec.mRRN1
        End Sub

        ''' <summary>
        ''' Unlike the DBFile wrappers, this clears the m fields only when allFields is True, and
        ''' exceptKeys is not consulted.
        ''' </summary>
        Friend Sub ClearMemFileFmt1(ByVal exceptKeys As Boolean, ByVal allFields As Boolean)
            Dim p As Husaskra = parent
            If allFields Then
                p.mHeim = "                     "
                p.mLogk = "            "
                p.mPonr = "   "
                p.mRRN1 = 0D
            End If
        End Sub
    End Class
End Class
End Namespace
