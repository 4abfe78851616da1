' Lists the IT0000P database rows for one chosen year in a grid, and can copy them to the
' clipboard or write them into a new Excel workbook. On load the year box is filled and the search
' button is clicked in code, so a search for the current year runs at once. The search reads
' IT0000P by its year key into the form's fields and reshapes each row into mDags, mKlukka and
' mFjoldi. It then writes those into the memory file MemFileUpp, whose table feeds the grid. The
' Excel export reads the memory file back by relative record number, so it relies on the search
' having numbered the rows from 1 in mRRN1. A timer closes the form once the mouse has not moved
' over it for the configured interval.
Option Strict Off
Option Explicit On

Imports ASNA.VisualRPG.Runtime

Namespace PelsaTix
Partial Public Class Uppfaerslusaga
    Inherits System.Windows.Forms.Form

''' <summary>
''' One hundred indicator flags holding "0" or "1". The file reads in this form pass slot 99
''' (search) and slot 98 (Excel export) as their indicator, and In99 and In98 expose those two
''' slots.
''' </summary>
<IndicatorType(), DimArrayType(New Integer() {100})> Protected Indicators(99) As Char
<IndicatorType()> Protected IndicatorLR As Char = "0"
<IndicatorType()> Protected IndicatorRT As Char = "0"
''' <summary>
''' The following IT* fields mirror the IT0000P record: IT0000P_f copies them to and from its record
''' buffer. The search loop reads ITARTAL, ITTIMI, ITDAGSC and ITFJOLDI from here after each
''' sequential read.
''' </summary>
<FixedDecimalType2(4, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ITARTAL As Decimal
<FixedDecimalType2(8, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ITDAGS As Decimal
<FixedDecimalType2(6, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ITTIMI As Decimal
<CharType(10)> Private ITDAGSC As String
<FixedDecimalType2(7, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ITFJOLDI As Decimal
    Private IT0000P As DBFile
''' <summary>
''' mDags, mKlukka and mFjoldi are the display columns of one grid row, fixed at 10, 8 and 6
''' characters. MemFileUpp_f trims them when writing and pads them again when reading.
''' </summary>
<CharType(10)> Private mDags As String
<CharType(8)> Private mKlukka As String
<CharType(6)> Private mFjoldi As String
''' <summary>
''' Running row number: the search counts the rows read into it and stores it with each memory-file
''' row. If no row matches, it is forced to 1, and the Excel loop uses it as its upper bound.
''' </summary>
<FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private mRRN1 As Decimal
    Private MemFileUpp As MemoryFile
''' <summary>
''' Row count from the last search, used as the Excel progress bar maximum.
''' </summary>
<FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private memRecFjoldi As Decimal
    Private BakColorGrar As DataGridViewCellStyle
    Private BakcolorHvitur As DataGridViewCellStyle
''' <summary>
''' Set to "1" when a read reaches end of file or a chain finds no record, which ends the search and
''' export loops.
''' </summary>
<IndicatorType()> Private ekkitil As Char
<DateTimeTypeAttribute2(2, 0, 0)> Public wklukkudagur As Date
<CharType(8)> Private Wklukka As String
<FixedDecimalType2(8, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private wDagur As Decimal
''' <summary>
''' Becomes "1" once an Excel instance has been created, so closing the form only clears the Excel
''' reference when one exists.
''' </summary>
<IndicatorType()> Private wVarGertExcel As Char
<FixedDecimalType2(7, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private Teljari As Decimal
    Dim xlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlRange As Microsoft.Office.Interop.Excel.Range
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet
    Private NewLineStr As String
<CharType(30)> Private Wtimi As String
<FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private WW_artal As Decimal
''' <summary>
''' The year being searched, taken from the year box. The search loop compares each record's ITARTAL
''' against it.
''' </summary>
<FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private Leitarar As Decimal
<CharType(4)> Private Leitarar_char As String
'   ######################################################
    Public Sub New()
        ' Every indicator starts as "0". InitProgramFields must run before InitializeComponent so
        ' that the cell style objects exist when their colours are set below.
        MyBase.New()
        For indIdx As Integer = 0 To 99
            Indicators(indIdx) = "0"c
        Next
        InitProgramFields()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        BakColorGrar.BackColor = Color.LightGray
        BakcolorHvitur.BackColor = Color.White
        ' These three header alignments need the designer to have created at least three grid
        ' columns.
        dataGridView.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dataGridView.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dataGridView.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.Font = SystemFonts.IconTitleFont
        ' SystemEvents is static and keeps this handler alive, so the handler is removed again in
        ' FormClosing.
        AddHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf Me.SystemEvents_UserPreferenceChanged
    End Sub                                              'New

'$Region "  Form Handlers                       "
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CenterToScreen()
        Me.Cursor = Cursors.WaitCursor
        ' Starts the idle countdown. The tick handler closes the form, and mouse movement over the
        ' form restarts the count through UpDateTimer.
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Start()
        MemFileUpp.Open()
        WW_artal = ASNA.VisualRPG.Runtime.DateTime.GetCommonYearAsDecimal4()
        ' Fills the year box from the current year down to 2009, inclusive. For example, a current
        ' year four above 2009 gives five entries, newest first.
        Do While WW_artal >= 2009
            cboArtal.Items.Add(WW_artal.ToString)
            WW_artal = FixedDecimal.Truncate(WW_artal - 1, 4, 0, False)
        Loop
        ' WW_artal has been counted down past 2009 by the loop, so the current year is fetched
        ' again to preselect it.
        WW_artal = ASNA.VisualRPG.Runtime.DateTime.GetCommonYearAsDecimal4()
        cboArtal.Text = WW_artal.ToString
        Leitarar = FixedDecimal.Truncate(AVRConvert.ToDecimal(cboArtal.Text), 4, 0, False)

        ' Runs the search handler at once, so the grid shows the current year's rows without any
        ' user action.
        btnLeita.PerformClick()
        cboArtal.Focus()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As Object, ByVal e As Microsoft.Win32. _
    UserPreferenceChangedEventArgs)
        ' Adjust to changes in system font.
        If e.Category = Microsoft.Win32.UserPreferenceCategory.Window Then
            Me.Font = SystemFonts.IconTitleFont
        End If
    End Sub                                              'SystemEvents_UserPreferenceChanged

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms. _
    FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closes the database file that the search opened on first use.
        IT0000P.Close()
        If wVarGertExcel = "1" Then
            ' Only the reference is cleared. The Excel window itself was made visible and is left
            ' for the user.
            xlApp = Nothing
        End If
        RemoveHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf Me.SystemEvents_UserPreferenceChanged
    End Sub
'$End Region
'******************************************************************************
    Private Sub btnLeita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    btnLeita.Click
        ' Work buffer holding the six characters of the time value of the current record.
        Dim mDagsAFile As String = "      "
        Me.Cursor = Cursors.WaitCursor
        btnExcel1.Visible = False
        btnClip.Visible = False

        ' Empties the memory file and resets the counters, so each search starts numbering rows
        ' from 1 again.
        MemFileUpp.ClearFileData()
        LblTeljari1.Text = FixedDecimal.ConvertToString(0, 1, 0, False)
        mRRN1 = 0
        Teljari = 0
        ' The file is opened on the first search and stays open for later ones until the form
        ' closes.
        If IT0000P.IsOpen = False Then
            IT0000P.Open(Globals.ValneroDB, CType(128, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        End If
        progressBar1.Visible = True
        Msg.Text = "Er að leita... "
        ' PerformStep in the loop does not push the bar past this maximum, so years with more rows
        ' just leave the bar full.
        progressBar1.Maximum = 350
        progressBar1.Value = 1
        label6.Visible = True
        LblTeljari1.Visible = True
        Leitarar = FixedDecimal.Truncate(AVRConvert.ToDecimal(cboArtal.Text), 4, 0, False)
        ' A one-part key holding only the year. Seek positions the file by it, and the loop below
        ' then reads onward from that point.
        With TryCast(IT0000P, IT0000P_f).KeyIT0000P1
            .ITARTAL = Leitarar
            .KeyPartCount = 1
        End With
        IT0000P.Seek("*FILE", TryCast(IT0000P, IT0000P_f).KeyIT0000P1, 47)

        Leitarar_char = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(Leitarar, 4, 0), Leitarar_char)

        ekkitil = "0"
        ' Reads the next record into the form's fields. End of file is taken from the thread data
        ' slot named %eof after the read.
        IT0000P.ReadSeq("*FILE", True, False, Indicators(99))
        If ekkitil = "0" Then
            ekkitil = If(Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), "1"c, "0"c)
        Else
            ekkitil = "1"
        End If
        ' Continues only while a record was read and its year matches the searched year. Reading
        ' therefore stops at the first record of another year, or at end of file.
        Do While ekkitil = "0" AndAlso ITARTAL = Leitarar
            mDags = ITDAGSC
            ' Writes ITTIMI as six digit characters into the buffer.
            mDagsAFile = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ITTIMI, 6, 0), mDagsAFile)
            ' Splits the six characters into pairs joined by colons: the characters 093015 become
            ' 09:30:15, fitted to 8 characters.
            mKlukka = FixedString.AdjustRightLength(HelperFunctions.DoBuiltInSubSt(mDagsAFile, 1, 2) & ":" & HelperFunctions.DoBuiltInSubSt(mDagsAFile, 3, 2) & ":" & HelperFunctions.DoBuiltInSubSt(mDagsAFile, 5, 2), 8)
            mFjoldi = FixedString.AdjustRightLength(ITFJOLDI.ToString, 6)
            ' Each row gets the next number, 1, 2, 3 and so on. This number is written into the
            ' memory file with the row, and the Excel export chains by it.
            mRRN1 = FixedDecimal.Truncate(mRRN1 + 1, 5, 0, False)
            progressBar1.PerformStep()
            LblTeljari1.Text = FixedDecimal.ConvertToString(mRRN1, 5, 0, False)
            ' Writes the current mDags, mKlukka, mFjoldi and mRRN1 into the memory file through
            ' MemFileUpp_f.populateBuffer.
            MemFileUpp.Write("MemFileUppFmt1", Indicators)
            ' Repaints so that the counter label and progress bar update during a long read.
            Refresh()
            ekkitil = "0"
            IT0000P.ReadSeq("*FILE", True, False, Indicators(99))
            If ekkitil = "0" Then
                ekkitil = If(Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), "1"c, "0"c)
            Else
                ekkitil = "1"
            End If
        Loop
        ' With no matching rows, a single placeholder row is written so the grid is not empty. The
        ' export and copy buttons stay hidden, so Excel never sees this row.
        If mRRN1 = 0 Then
            mRRN1 = 1
            mDags = "Ekki til !"
            mKlukka = "        "
            mFjoldi = "      "
            MemFileUpp.Write("MemFileUppFmt1", Indicators)
            btnExcel1.Visible = False
            btnClip.Visible = False
        Else
            btnClip.Visible = True
            btnExcel1.Visible = True
            btnExcel1.Focus()
        End If
        ' Keeps the row count for the Excel progress bar. mRRN1 itself is overwritten later by
        ' chained reads.
        memRecFjoldi = mRRN1
        ' Binds the grid to the memory file's first table, so the grid shows the rows written
        ' above.
        dataGridView.DataSource = MemFileUpp.DataSet.Tables(0)
        progressBar1.Visible = False
        Msg.Text = "Nú er hægt að velja nýtt ártal eða flytja í Excel"
        Me.Cursor = Cursors.Default
    End Sub
    '   ###############################################################################
    Private Sub btnExcel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    btnExcel1.Click
        Dim wDagurTimiAr As String = "                                   "
        ' Marked before Excel is started, so FormClosing clears the reference even if the export
        ' stops partway.
        wVarGertExcel = "1"
        Msg.Text = "Er að skrifa út í Excel..."
        progressBar1.Visible = True
        progressBar1.Minimum = 0
        ' One step per memory-file row, with Step set to 1 so the bar ends full after the last
        ' row.
        progressBar1.Maximum = AVRConvert.ToInt32(memRecFjoldi)
        progressBar1.Step = 1
        Msg.Text = "Er að opna Excel og set gögnin þangað..."
        Refresh()
        Me.Cursor = Cursors.WaitCursor
        Dim dyr As Decimal
        Dim cellA As String
        Dim cellB As String
        '-         Opna Excel
        xlApp = New Microsoft.Office.Interop.Excel.Application
        xlBook = xlApp.Workbooks.Add
        xlApp.Visible = True
        xlApp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        ' The new workbook's first sheet receives all the output.
        xlSheet = TryCast(xlBook.Sheets(1), Microsoft.Office.Interop.Excel.Worksheet)
        xlSheet.Name = "Horfinna"
        wDagur = 0
        wklukkudagur = Date.Now
        ' Day, month and year without zero padding, so the 5th of March is written as 5.3 followed
        ' by the year.
        wDagurTimiAr = Date.Now.Day.ToString & "." & Date.Now.Month.ToString & "." & Date.Now.Year.ToString()
        wDagurTimiAr = FixedString.AdjustRightLength(wDagurTimiAr, 35)
        ' The hour is not padded but the minute is: hour 9 and minute 5 give 9:05.
        Wklukka = FixedString.AdjustRightLength(wklukkudagur.Hour.ToString & ":" & wklukkudagur.Minute.ToString("00"), 8)
        Wtimi = FixedString.AdjustRightLength("Kl. " & Wklukka, 30)

        xlSheet.Cells(1, 1) = "Íbúasýn - Uppfærslusaga"
        ' Row 1 holds the title across columns A to C, merged and framed.
        xlRange = xlSheet.Range("A1", "C1")
        xlRange.HorizontalAlignment = -4108
        xlRange.Merge()
        With xlRange
            .HorizontalAlignment = -4108    'xlCenter
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Microsoft.Office.Interop.Excel.XlPattern.xlPatternSolid
            .Borders.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        End With
        ' Rows 2 and 3 carry the creation date and time, trimmed of the fixed-length padding.
        xlApp.Cells(2, 1) = "Gert: " & wDagurTimiAr.Trim()
        xlApp.Cells(3, 1) = Wtimi.Trim()

        xlRange = xlSheet.Range("A2", "A3")
        With xlRange
            .HorizontalAlignment = -4152
            .Font.Name = "Arial"
            .Font.Size = 9
        End With
        ' Row 5 is the column header. Data rows start at row 6.
        xlApp.Cells(5, 1) = "Dagsetning"
        xlApp.Cells(5, 2) = "Klukka"
        xlApp.Cells(5, 3) = "Fjöldi"
        xlRange = xlSheet.Range("A5", "C5")
        With xlRange
            .HorizontalAlignment = -4152
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Microsoft.Office.Interop.Excel.XlPattern.xlPatternSolid
            .Borders.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlHairline
        End With

        '------   Nú þarf að fara að sækja dagana og færa þá úr memory file og yfir í Excel
        cellA = "B5"
        cellB = "B6"
        ' Column B, which holds the time, is given its own alignment before the data goes in.
        xlRange = xlSheet.Range(cellA, cellB)

        With xlRange
            .HorizontalAlignment = -4131
        End With
        ' The Excel row for the next data line, starting just under the header.
        dyr = 6
        ' VB evaluates the For limit once, before the loop starts. Chained reads overwrite mRRN1
        ' inside the loop, but that does not change the number of passes.
        For wDagur = 1 To 1 + mRRN1 - 1
            ekkitil = "0"
            ' Fetches the memory-file row whose relative record number is wDagur, which fills
            ' mDags, mKlukka and mFjoldi through populateFields. Not-found comes from the
            ' %notfound thread data slot.
            MemFileUpp.ChainRRN("*FILE", AVRConvert.ToInt32(wDagur), False, Indicators(98))
            If ekkitil = "0" Then
                ekkitil = If(Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%notfound"))), "1"c, "0"c)
            Else
                ekkitil = "1"
            End If
            ' Stops at the first missing row number. Rows written after that are not exported.
            If ekkitil = "1" Then
                Exit For
            End If
            progressBar1.PerformStep()
            progressBar1.Refresh()
            '- Senda gögnin í Excel
            xlApp.Cells(dyr, 1) = mDags
            xlApp.Cells(dyr, 2) = mKlukka
            xlApp.Cells(dyr, 3) = mFjoldi
            ' Kept to four digits, so the sheet row is moved down by one for each exported row.
            dyr = FixedDecimal.Truncate(dyr + 1, 4, 0, False)
        Next
        ' Formats column A from row 6 down to dyr, which after the loop is one past the last
        ' written row. Cells there get the "0000" number format.
        cellA = "A" & FixedDecimal.ConvertToString(6, 1, 0, False)
        cellB = "A" & FixedDecimal.ConvertToString(dyr, 4, 0, False)
        xlRange = xlSheet.Range(cellA, cellB)
        With xlRange
            .HorizontalAlignment = -4108
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "0000"
        End With
        ' Fits every column's width to the written content.
        xlRange = xlSheet.Columns
        xlRange.AutoFit()
        progressBar1.Visible = False
        Me.Cursor = Cursors.Default
        Msg.Text = "Búið að skrifa, er að birta Excel..."

        MessageBox.Show(Me, "Yfirfærslu í Excel lauk eðlilega", "Íbúasýn - Excel yfirfærslu lokið", _
            MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Msg.Text = "Veljið það ártal sem leita á eftir og smellið á hnappinn"
        btnExit.Focus()
    End Sub

    '******************************************************************************
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    btnExit.Click
        Me.Close()
    End Sub
    '******************************************************************************
    Private Sub btnClip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    btnClip.Click
        ' Copies only the selected cells. The status message is shown whether or not any cells
        ' were selected.
        If dataGridView.SelectedCells.Count > 0 Then Clipboard.SetDataObject(dataGridView.GetClipboardContent)
        Msg.Text = "Búið er að afrita valin gögn í klippiborðið"
    End Sub
    '******************************************************************************
    Private Sub UpDateTimer()
        ' Disabling and then enabling the timer restarts its countdown from zero. The interval is
        ' read again in case the global value has changed.
        timer1.Enabled = False
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Enabled = True
    End Sub
    Private Sub timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timer1.Tick
        ' Fires only after a whole interval with no restart, so an idle form closes itself.
        Me.Close()
    End Sub
    Private Sub Uppfaerslusaga_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Only movement over the form's own surface raises this event, not movement over its child
        ' controls, so only that keeps the form open.
        UpDateTimer()
    End Sub
    '   ***************************************************************************
    <IndicatorType()> Private Property In99 As Char
        Get
            ' Exposes indicator slot 99, which the search passes to its sequential reads.
            Dim ind As Char = "0"
            ind = Indicators(99)

            Return ind
        End Get
        Set(ByVal value As Char)
            Indicators(99) = value
        End Set
    End Property
    ''' <summary>
    ''' Exposes indicator slot 98, which the Excel export passes to its chained reads.
    ''' </summary>
    <IndicatorType()> Private Property In98 As Char
        Get
            Dim ind As Char = "0"
            ind = Indicators(98)

            Return ind
        End Get
        Set(ByVal value As Char)
            Indicators(98) = value
        End Set
    End Property
'   ##########################################################################
'   Program Item Data Structures
'   ##########################################################################
    <CharType(2)> Private Property afdrifdag As String
    Get
            ' Passes through to the afdrifdags structure. The setter fits the value to 2
            ' characters before storing it, and the following properties do the same at their own
            ' widths.
            Dim result As String = "  "
        result = Me.afdrifdags.afdrifdag
        Return result
    End Get
    Set (value As String)
            value = FixedString.AdjustRightLength(value, 2)
        Me.afdrifdags.afdrifdag = value
    End Set
End Property
    <CharType(2)> Private Property afdrifman As String
    Get
            Dim result As String = "  "
        result = Me.afdrifdags.afdrifman
        Return result
    End Get
    Set (value As String)
            value = FixedString.AdjustRightLength(value, 2)
        Me.afdrifdags.afdrifman = value
    End Set
End Property
    <CharType(4)> Private Property afdrifar As String
    Get
            Dim result As String = "    "
        result = Me.afdrifdags.afdrifar
        Return result
    End Get
    Set (value As String)
            value = FixedString.AdjustRightLength(value, 4)
        Me.afdrifdags.afdrifar = value
    End Set
End Property
    ''' <summary>
    ''' Passes through to the athktal structure, fitted to 6 characters on assignment.
    ''' </summary>
    <CharType(6)> Private Property athktal6 As String
    Get
            Dim result As String = "      "
        result = Me.athktal.athktal6
        Return result
    End Get
    Set (value As String)
            value = FixedString.AdjustRightLength(value, 6)
        Me.athktal.athktal6 = value
    End Set
End Property
    ''' <summary>
    ''' Passes through to the athktal structure, fitted to 4 characters on assignment.
    ''' </summary>
    <CharType(4)> Private Property athktalrest As String
    Get
            Dim result As String = "    "
        result = Me.athktal.athktalrest
        Return result
    End Get
    Set (value As String)
            value = FixedString.AdjustRightLength(value, 4)
        Me.athktal.athktalrest = value
    End Set
End Property
''' <summary>
''' The two structures behind the properties above. They are created in InitProgramFields.
''' </summary>
Private afdrifdags As afdrifdags_DS
Private athktal As athktal_DS

    ''' <summary>
    ''' Called from the constructor before InitializeComponent. It creates the database file and
    ''' memory file objects, opens the memory file and sets every fixed-length character field to
    ''' spaces of its width.
    ''' </summary>
    Private Sub InitProgramFields()
athktal = New athktal_DS()
afdrifdags = New afdrifdags_DS()
ITDAGSC = "          "
' Names the library and file of the database table. Opening is deferred to the first search.
IT0000P = New IT0000P_f(Me, "IBFIL/IT0000P", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
mDags = "          "
mKlukka = "        "
mFjoldi = "      "
' MemFileUpp_f needs this form as parent, because its buffer copies read and write the form's
' fields.
MemFileUpp = New MemFileUpp_f(Me)
MemFileUpp.Open()
BakColorGrar = New System.Windows.Forms.DataGridViewCellStyle()
BakcolorHvitur = New System.Windows.Forms.DataGridViewCellStyle()
ekkitil = "0"
Wklukka = "        "
wVarGertExcel = "0"
NewLineStr = System.Environment.NewLine
Wtimi = "                              "
Leitarar_char = "    "
wVarGertExcel = "0"
    End Sub
    ''' <summary>
    ''' An 8-character structure laid out as afdrifdag at positions 0 to 1, afdrifman at 2 to 3 and
    ''' afdrifar at 4 to 7. Dump and Load convert between the fields and that single string.
    ''' </summary>
    <DSBufferLength(CInt(8))> <DSLength(CInt(8))> Public NotInheritable Class afdrifdags_DS
        Implements IDS2
        <CharType(2)> Public afdrifdag As String
        <CharType(2)> Public afdrifman As String
        <CharType(4)> Public afdrifar As String
        Public Sub New()
            Me.initFields()
        End Sub
        Public Sub initFields() Implements IDS2.initFields
            afdrifdag = "  "
            afdrifman = "  "
            afdrifar = "    "
        End Sub
#Region "IDS2 Implementation"
        ''' <summary>
        ''' Builds the 8 characters by copying each field into its slot of the array.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim result As Char() = New Char(7) {}
            FixedString.GetChars(afdrifdag, result, 0, 2)
            FixedString.GetChars(afdrifman, result, 2, 2)
            FixedString.GetChars(afdrifar, result, 4, 4)
            Return New String(result)
        End Function ' Dump
        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function ' ToString
        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim result As Char() = New Char(7) {}
            FixedString.GetChars(afdrifdag, result, 0, 2)
            FixedString.GetChars(afdrifman, result, 2, 2)
            FixedString.GetChars(afdrifar, result, 4, 4)
            Return New String(result)
        End Function ' DumpToBuffer
        ''' <summary>
        ''' Inputs shorter than 8 characters throw. Only the first 8 characters of a longer input
        ''' are used, split into the three fields by position.
        ''' </summary>
        Public Sub Load(ByVal source As String) Implements IDS2.Load
            If source.Length < 8 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim temp As Char() = New Char(7) {}  ' karakterar=8
            source.CopyTo(0, temp, 0, 8)
            afdrifdag = FixedString.SetChars(afdrifdag, temp, 0, 2)
            afdrifman = FixedString.SetChars(afdrifman, temp, 2, 2)
            afdrifar = FixedString.SetChars(afdrifar, temp, 4, 4)
        End Sub ' Load
        ''' <summary>
        ''' Same splitting as Load: at least 8 characters are required, and only the first 8 are
        ''' read.
        ''' </summary>
        Public Sub LoadFromBuffer(ByVal source As String) Implements IDS2.LoadFromBuffer
            If source.Length < 8 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim temp As Char() = New Char(7) {}  ' karakterar=8
            source.CopyTo(0, temp, 0, 8)
            afdrifdag = FixedString.SetChars(afdrifdag, temp, 0, 2)
            afdrifman = FixedString.SetChars(afdrifman, temp, 2, 2)
            afdrifar = FixedString.SetChars(afdrifar, temp, 4, 4)
        End Sub ' LoadFromBuffer
        ''' <summary>
        ''' Resets the fields to spaces, as initFields does.
        ''' </summary>
        Public Sub Clear() Implements IDS2.Clear
            afdrifdag = "  "
            afdrifman = "  "
            afdrifar = "    "
        End Sub ' Clear
        Public ReadOnly Property Length() As Integer Implements IDS2.Length
            Get
                Return 8
            End Get
        End Property ' Length
        Public ReadOnly Property BufferLength() As Integer Implements IDS2.BufferLength
            Get
                Return 8
            End Get
        End Property ' BufferLength
        ''' <summary>
        ''' Passes each field to the host program call under its qualified name, matched through
        ''' parmMap.
        ''' </summary>
        Public Sub ObjectToParm(ByVal caller As ASNA.DataGate.Client.As400Program, ByVal parmMap As System.Int32( ), ByVal startIdx As System.Int32) Implements IDS2.ObjectToParm
            caller.ObjectToParm(Me.afdrifdag, "afdrifdags.afdrifdag", parmMap)
            caller.ObjectToParm(Me.afdrifman, "afdrifdags.afdrifman", parmMap)
            caller.ObjectToParm(Me.afdrifar, "afdrifdags.afdrifar", parmMap)
        End Sub ' ObjectToParm
        ''' <summary>
        ''' Reads each field back from the host program call by the same qualified names
        ''' ObjectToParm uses.
        ''' </summary>
        Public Sub ParmToObject(ByVal caller As ASNA.DataGate.Client.As400Program, ByVal parmMap As System.Int32( ), ByVal startIdx As System.Int32) Implements IDS2.ParmToObject
            afdrifdag = Convert.ToString(caller.ParmToObject(GetType(System.String), "afdrifdags.afdrifdag", parmMap))
            afdrifman = Convert.ToString(caller.ParmToObject(GetType(System.String), "afdrifdags.afdrifman", parmMap))
            afdrifar = Convert.ToString(caller.ParmToObject(GetType(System.String), "afdrifdags.afdrifar", parmMap))
        End Sub ' ParmToObject
#End Region ' IDS2 Implementation


    End Class
    ''' <summary>
    ''' A 10-character structure, with athktal6 at positions 0 to 5 and athktalrest at 6 to 9.
    ''' </summary>
    <DSLength(CInt(10)), DSBufferLength(CInt(10))>  Public NotInheritable Class athktal_DS
        Implements IDS2
        <CharType(6)> Public athktal6 As String
        <CharType(4)> Public athktalrest As String
        Public Sub New()
            Me.initFields()
        End Sub
        Public Sub initFields() Implements IDS2.initFields
            athktal6 = "      "
            athktalrest = "    "
        End Sub
#Region "IDS2 Implementation"
        ''' <summary>
        ''' Joins the two fields into one 10-character string by position.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim result As Char() = New Char(9) {}
            FixedString.GetChars(athktal6, result, 0, 6)
            FixedString.GetChars(athktalrest, result, 6, 4)
            Return New String(result)
        End Function ' Dump
        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function ' ToString
        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim result As Char() = New Char(9) {}
            FixedString.GetChars(athktal6, result, 0, 6)
            FixedString.GetChars(athktalrest, result, 6, 4)
            Return New String(result)
        End Function ' DumpToBuffer
        ''' <summary>
        ''' Inputs under 10 characters throw. The first 10 are split into the six-character and
        ''' four-character fields.
        ''' </summary>
        Public Sub Load(ByVal source As String) Implements IDS2.Load
            If source.Length < 10 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim temp As Char() = New Char(9) {}  ' karakterar=10
            source.CopyTo(0, temp, 0, 10)
            athktal6 = FixedString.SetChars(athktal6, temp, 0, 6)
            athktalrest = FixedString.SetChars(athktalrest, temp, 6, 4)
        End Sub ' Load
        ''' <summary>
        ''' Same 10-character rule and split as Load.
        ''' </summary>
        Public Sub LoadFromBuffer(ByVal source As String) Implements IDS2.LoadFromBuffer
            If source.Length < 10 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim temp As Char() = New Char(9) {}  ' karakterar=10
            source.CopyTo(0, temp, 0, 10)
            athktal6 = FixedString.SetChars(athktal6, temp, 0, 6)
            athktalrest = FixedString.SetChars(athktalrest, temp, 6, 4)
        End Sub ' LoadFromBuffer
        ''' <summary>
        ''' Resets both fields to spaces of their widths.
        ''' </summary>
        Public Sub Clear() Implements IDS2.Clear
            athktal6 = "      "
            athktalrest = "    "
        End Sub ' Clear
        Public ReadOnly Property Length() As Integer Implements IDS2.Length
            Get
                Return 10
            End Get
        End Property ' Length
        Public ReadOnly Property BufferLength() As Integer Implements IDS2.BufferLength
            Get
                Return 10
            End Get
        End Property ' BufferLength
        ''' <summary>
        ''' Passes both fields to the host program call under their qualified names.
        ''' </summary>
        Public Sub ObjectToParm(ByVal caller As ASNA.DataGate.Client.As400Program, ByVal parmMap As System.Int32( ), ByVal startIdx As System.Int32) Implements IDS2.ObjectToParm
            caller.ObjectToParm(Me.athktal6, "athktal.athktal6", parmMap)
            caller.ObjectToParm(Me.athktalrest, "athktal.athktalrest", parmMap)
        End Sub ' ObjectToParm
        ''' <summary>
        ''' Reads both fields back from the host program call by those same names.
        ''' </summary>
        Public Sub ParmToObject(ByVal caller As ASNA.DataGate.Client.As400Program, ByVal parmMap As System.Int32( ), ByVal startIdx As System.Int32) Implements IDS2.ParmToObject
            athktal6 = Convert.ToString(caller.ParmToObject(GetType(System.String), "athktal.athktal6", parmMap))
            athktalrest = Convert.ToString(caller.ParmToObject(GetType(System.String), "athktal.athktalrest", parmMap))
        End Sub ' ParmToObject
#End Region ' IDS2 Implementation


    End Class
End Class
'$Region "   File Definitions like   DF                          "
'   ##########################################
'   Database File FILE definitions
'  These are file and record BUFFERS
'  inner classes
 Partial Public Class Uppfaerslusaga
    ''' <summary>
    ''' Binds the IT0000P table to the form. Its buffer methods move the five record fields between
    ''' the table's record buffer and the form's IT* fields in each direction.
    ''' </summary>
    Private Class IT0000P_f
        Inherits DBFile

        Private buffer As FileBuffers.Uppfaerslusaga_IT0000P
        Private parent As Uppfaerslusaga

        ''' <summary>
        ''' The key used for positioning. The search sets only its year part and a part count of 1
        ''' before seeking.
        ''' </summary>
        Public KeyIT0000P1 As FileBuffers.Uppfaerslusaga_IT0000P.IT0000P1.Key
        Public KezIT0000P1 As FileBuffers.Uppfaerslusaga_IT0000P.IT0000P1.Key
        Public Sub New(ByVal parent As Uppfaerslusaga, ByVal location As String, ByVal startingMember As String,
            ByVal releaseNumber As Integer, ByVal openOption As String, ByVal commitmentControlled As Boolean,
            ByVal sortSequence As Integer, ByVal alternateCollatingSequence As String, ByVal usingClause1 As String,
            ByVal usingClause2 As String, ByVal [readOnly] As Boolean, ByVal nonShared As Boolean, ByVal readHandler As System.Action)
            ' Passes the fixed file name "IT0000P" along with the opening options the form
            ' supplies.
            MyBase.New("IT0000P", location,
                 startingMember, releaseNumber, openOption, commitmentControlled,
                 sortSequence, alternateCollatingSequence, usingClause1, usingClause2,
                 [readOnly], nonShared, readHandler)
            Me.parent = parent
        End Sub
        ''' <summary>
        ''' Creates the record buffer and both key objects together, so the keys exist once the
        ''' buffer has been allocated.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New FileBuffers.Uppfaerslusaga_IT0000P
            KeyIT0000P1 = New FileBuffers.Uppfaerslusaga_IT0000P.IT0000P1.Key()
            KezIT0000P1 = New FileBuffers.Uppfaerslusaga_IT0000P.IT0000P1.Key()

            Return buffer
        End Function
        ''' <summary>
        ''' Copies the form's IT* fields into the record buffer, all five at once.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)

            With buffer.RecIT0000P1
                .ITARTAL = parent.ITARTAL
                .ITDAGS = parent.ITDAGS
                .ITTIMI = parent.ITTIMI
                .ITDAGSC = parent.ITDAGSC
                .ITFJOLDI = parent.ITFJOLDI
            End With
        End Sub
        ''' <summary>
        ''' Names are uppercased in place in the caller's array before matching. The body runs
        ''' before the test, so the list must hold at least one name.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal fieldNames() As String)
            With buffer.RecIT0000P1
                Dim idx As Integer = 0
                Do
                    fieldNames(idx) = fieldNames(idx).ToUpper()
                    idx += 1
                Loop While idx < fieldNames.Length
                ' Populate the physical file buffer with all its fields from the 
                ' specified logical file's fields list.
                If Array.IndexOf(fieldNames, "ITARTAL") >= 0 Then
                    ' Each field is copied only if its uppercased name is in the list. Unlisted
                    ' fields keep whatever the buffer held.
                    .ITARTAL = parent.ITARTAL
                End If
                If Array.IndexOf(fieldNames, "ITDAGS") >= 0 Then
                    .ITDAGS = parent.ITDAGS
                End If
                If Array.IndexOf(fieldNames, "ITTIMI") >= 0 Then
                    .ITTIMI = parent.ITTIMI
                End If
                If Array.IndexOf(fieldNames, "ITDAGSC") >= 0 Then
                    .ITDAGSC = parent.ITDAGSC
                End If
                If Array.IndexOf(fieldNames, "ITFJOLDI") >= 0 Then
                    .ITFJOLDI = parent.ITFJOLDI
                End If

            End With
        End Sub
        ''' <summary>
        ''' Copies the current record buffer into the form's IT* fields. This is where the search
        ''' loop reads each record's year, time, text and count.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.RecIT0000P1

                parent.ITARTAL = .ITARTAL
                parent.ITDAGS = .ITDAGS
                parent.ITTIMI = .ITTIMI
                parent.ITDAGSC = .ITDAGSC
                parent.ITFJOLDI = .ITFJOLDI

            End With
        End Sub
        ''' <summary>
        ''' Unless only indicators are to be cleared, resets the form's IT* fields to zero or to
        ''' spaces of their width.
        ''' </summary>
        Friend Sub ClearIT0000P1(ByVal indicatorsOnly As Boolean, ByVal formatIndicatorsOnly As Boolean)
            With parent

                If Not (indicatorsOnly) Then
                    '* Clear the field buffers to their initial values on the form.
                    .ITARTAL = 0
                    .ITDAGS = 0
                    .ITTIMI = 0
                    .ITDAGSC = "          "
                    .ITFJOLDI = 0
                End If
            End With
        End Sub
    End Class
    ''' <summary>
    ''' A memory file holding the grid rows. It moves mDags, mKlukka, mFjoldi and mRRN1 between the
    ''' form and its in-memory record, which the grid shows through DataSet.Tables(0).
    ''' </summary>
    Private Class MemFileUpp_f
        Inherits MemoryFile

        Private buffer As MemFileBuffers.Uppfaerslusaga_MemFileUpp
        Private parent As Uppfaerslusaga

        ''' <summary>
        ''' Only the parent link is kept. The buffer is created later, in allocateBuffer.
        ''' </summary>
        Public Sub New(ByVal parent As Uppfaerslusaga)
            MyBase.New("MemFileUpp")
            Me.parent = parent
        End Sub
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New MemFileBuffers.Uppfaerslusaga_MemFileUpp

            Return buffer
        End Function
        ''' <summary>
        ''' Writes the form's row fields into the memory record. Trailing white space is stripped,
        ''' since TrimEnd with no characters given removes white space.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)

            With buffer.RecMemFileUppFmt1
                '--  Senda úr forriti í memory file
                .mDags = parent.mDags.TrimEnd(Nothing)
                ' The same trimming applies to the time and the count.
                .mKlukka = parent.mKlukka.TrimEnd(Nothing)
                .mFjoldi = parent.mFjoldi.TrimEnd(Nothing)
                ' Storing the row number with each row is what lets the Excel export find rows by
                ' relative record number.
                .mRRN1 = parent.mRRN1
            End With
        End Sub
        ''' <summary>
        ''' Names are uppercased in place, and the list must hold at least one name because the body
        ''' runs before the test.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal fieldNames() As String)
            With buffer.RecMemFileUppFmt1
                Dim idx As Integer = 0
                Do
                    fieldNames(idx) = fieldNames(idx).ToUpper()
                    idx += 1
                Loop While idx < fieldNames.Length
                ' Populate the physical file buffer with all its fields from the 
                ' specified logical file's fields list.
                If Array.IndexOf(fieldNames, "MDAGS") >= 0 Then
                    ' Only fields named in the list are copied, with the same trimming as
                    ' populateBuffer.
                    .mDags = parent.mDags.TrimEnd(Nothing)
                End If
                If Array.IndexOf(fieldNames, "MKLUKKA") >= 0 Then
                    .mKlukka = parent.mKlukka.TrimEnd(Nothing)
                End If
                If Array.IndexOf(fieldNames, "MFJOLDI") >= 0 Then
                    .mFjoldi = parent.mFjoldi.TrimEnd(Nothing)
                End If
                If Array.IndexOf(fieldNames, "MRRN1") >= 0 Then
                    .mRRN1 = parent.mRRN1
                End If

            End With
        End Sub
        ''' <summary>
        ''' Reads the memory record back into the form, fitting the trimmed text to the fixed widths
        ''' 10, 8 and 6 again.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.RecMemFileUppFmt1

                '--  Sækja úr memory file í forrit og varpa í þægilegri/réttari lengð

                parent.mDags = FixedString.AdjustRightLength(.mDags, 10)
                parent.mKlukka = FixedString.AdjustRightLength(.mKlukka, 8)
                parent.mFjoldi = FixedString.AdjustRightLength(.mFjoldi, 6)
                ' This overwrites the form's running row number with the stored one, which the
                ' Excel loop does on every chained read.
                parent.mRRN1 = .mRRN1
            End With
        End Sub
        ''' <summary>
        ''' Unless only indicators are to be cleared, puts the four row fields back to their initial
        ''' spaces and zero.
        ''' </summary>
        Friend Sub ClearMemFileUppFmt1(ByVal indicatorsOnly As Boolean, ByVal formatIndicatorsOnly As Boolean)
            With parent

                If Not (indicatorsOnly) Then
                    '* Clear the field buffers to their initial values on the form.
                    .mDags = "          "
                    .mKlukka = "        "
                    .mFjoldi = "      "
                    .mRRN1 = 0
                End If
            End With
        End Sub
    End Class
'   #########################################################################
' End Region

End Class
End Namespace
