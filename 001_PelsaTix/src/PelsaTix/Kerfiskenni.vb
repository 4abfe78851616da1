' Lists, for one municipality code, the records of the keyed database file am0545L whose ATKTALA
' field is blank, shows them in a grid, and can copy them to the clipboard or write them to a new
' Excel workbook. The search seeks on the municipality code and reads sequentially. Each matching
' record is formatted into the m* fields and written as a row of an in-memory file whose DataSet
' backs the grid. The Excel export reads that memory file back by record number, from 1 to
' memRecFjoldi, so it depends on a finished search. The nested file classes copy between their
' record buffers and the form's AT* and m* fields in both directions, making those fields shared
' state that every read, chain and write fills or consumes. A timer closes the form once the
' configured idle time passes with no mouse move over it.
Imports System.Globalization
Imports System.Threading
Imports ASNA.VisualRPG.Runtime
Imports Microsoft.Office.Interop

Namespace PelsaTix
''' <summary>
''' Strings carry their width in CharTypeAttribute and decimals their digit count in
''' FixedDecimalType2Attribute. Init_TitlVars starts each string at that width in blanks.
''' </summary>
Public Class Kerfiskenni

    ''' <summary>
    ''' Slots 0 to 99 hold '0' for off and '1' for on, and the constructor sets every slot to '0'.
    ''' Slot 99 is passed to each ReadSeq on am0545L and slot 98 to each ChainRRN on the memory
    ''' file. The whole array goes with each memory-file write.
    ''' </summary>
    <IndicatorTypeAttribute()>
    <DimArrayTypeAttribute(New Integer() {100})>
    Protected Indicators As Char() = New Char(99) {}
    <IndicatorTypeAttribute()>
    Protected IndicatorFlag1 As Char = "0"c
    <IndicatorTypeAttribute()>
    Protected IndicatorFlag2 As Char = "0"c

    ''' <summary>
    ''' The AT* fields receive one record of am0545L: populateFields in am0545L_f copies the record
    ''' buffer into them after each read, and the search loop tests and formats them from there.
    ''' </summary>
    <CharTypeAttribute(2)>
    Private ATEIN2 As String
    <CharTypeAttribute(8)>
    Private ATFDAGS As String
    <CharTypeAttribute(10)>
    Private ATKTALA As String
    <CharTypeAttribute(10)>
    Private ATKERFI As String
    <CharTypeAttribute(10)>
    Private ATFYRRK As String
    <CharTypeAttribute(4)>
    Private ATSVSK As String
    <CharTypeAttribute(4)>
    Private ATSVPO As String
    <FixedDecimalType2Attribute(3, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ATPONR As Decimal
    <CharTypeAttribute(21)>
    Private ATHEIM As String
    <CharTypeAttribute(31)>
    Private ATNAFN As String
    <CharTypeAttribute(1)>
    Private ATEINK As String
    <CharTypeAttribute(31)>
    Private ATPOSTF As String
    <CharTypeAttribute(10)>
    Private ATKBEID As String
    <CharTypeAttribute(8)>
    Private ATBREY As String
    <CharTypeAttribute(5)>
    Private ATTOMT2 As String
    <CharTypeAttribute(8)>
    Private ATDANY As String
    <CharTypeAttribute(2)>
    Private ATRFAN As String
    <CharTypeAttribute(1)>
    Private ATKYN As String
    <CharTypeAttribute(31)>
    Private ATRANA As String
    ''' <summary>
    ''' Created as an am0545L_f in Init_TitlVars, opened read-only at the start of each search in
    ''' btnLeita_Click and closed in FormClosing.
    ''' </summary>
    Private am0545L As DBFile
    ''' <summary>
    ''' The m* fields stage one grid row: btnLeita_Click fills them before each Write to the memory
    ''' file, and ChainRRN in the Excel export refills them from the row it reads.
    ''' </summary>
    <CharTypeAttribute(11)>
    Private mKtal As String
    <CharTypeAttribute(31)>
    Private mNafn As String
    <CharTypeAttribute(3)>
    Private mponr As String
    <CharTypeAttribute(4)>
    Private mSvsk As String
    <CharTypeAttribute(11)>
    Private mUmbm As String
    ''' <summary>
    ''' Row number stored with each memory-file row; counts the rows written in the current search
    ''' and is kept to 5 digits by Truncate.
    ''' </summary>
    <FixedDecimalType2Attribute(5, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private mRRN1 As Decimal
    ''' <summary>
    ''' In-memory file whose DataSet table backs the grid and whose rows are read back by record
    ''' number for the Excel export.
    ''' </summary>
    Private MemFileKerfiskIbuar As MemoryFile

    ''' <summary>
    ''' Row count left by the last search; it bounds the export loop and sets the progress bar
    ''' maximum there, and is 1 after a search with no matches because of the placeholder row.
    ''' </summary>
    <FixedDecimalType2Attribute(5, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private memRecFjoldi As Decimal
    ''' <summary>
    ''' Cell styles created in Init_TitlVars whose back colours are set in the constructor.
    ''' </summary>
    Private BakColorGrar As DataGridViewCellStyle
    Private BakcolorHvitur As DataGridViewCellStyle
    ''' <summary>
    ''' '1' after a read or chain that hit end of file or found no record, '0' otherwise; each loop
    ''' over a file stops once it is '1'.
    ''' </summary>
    <IndicatorTypeAttribute()>
    Private ekkitil As Char
    <DateTimeTypeAttribute2(2, 0, 0)>
    Public wklukkudagur As Date
    <CharTypeAttribute(8)>
    Private Wklukka As String
    <FixedDecimalType2Attribute(8, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private wDagur As Decimal
    ''' <summary>
    ''' Set to '1' when an export starts, so FormClosing knows an Excel reference was taken.
    ''' </summary>
    <IndicatorTypeAttribute()>
    Private wVarGertExcel As Char
    ''' <summary>
    ''' Counts the rows written during a search, plus one when the ALLT code is swapped; kept to 7
    ''' digits.
    ''' </summary>
    <FixedDecimalType2Attribute(7, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private Teljari As Decimal

    ''' <summary>
    ''' Excel objects from the latest export; each export creates a new Excel instance and
    ''' overwrites these.
    ''' </summary>
    Private xlApp As Excel.Application
    Private xlBook As Excel.Workbook
    Private xlRange As Excel.Range
    Private xlSheet As Excel.Worksheet

    Private crlf As String
    <CharTypeAttribute(30)>
    Private Wtimi As String
    ''' <summary>
    ''' Data structures read and written through the afdrif* and athktal* properties below.
    ''' </summary>
    Private afdrifdags As afdrifdags_DS
    Private athktal As athktal_DS

    ''' <summary>
    ''' Init_TitlVars must run before the two BackColor assignments, because it creates the cell
    ''' styles they change. The Load, FormClosing and MouseMove handlers are attached here by
    ''' AddHandler rather than by Handles.
    ''' </summary>
    Public Sub New()
        For index As Integer = 0 To 99
            Indicators(index) = "0"c
        Next
        AddHandler Load, AddressOf Kerfiskenni_Load
        AddHandler FormClosing, AddressOf Kerfiskenni_FormClosing
        AddHandler MouseMove, AddressOf KerfisKenni_MouseMove
        Init_TitlVars()
        InitializeComponent()
        BakColorGrar.BackColor = Color.LightGray
        BakcolorHvitur.BackColor = Color.White
        Me.Font = SystemFonts.IconTitleFont
        ' SystemEvents is static and holds this handler, and with it the form, until FormClosing
        ' removes it.
        AddHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
    End Sub

    ''' <summary>
    ''' Starts the idle timer: its interval comes from Globals.xgblTimerTimi2, timer1_Tick closes
    ''' the form, and each mouse move over the form restarts it through UpDateTimer.
    ''' </summary>
    Private Sub Kerfiskenni_Load(sender As Object, e As EventArgs)
        Me.CenterToScreen()                   ' Miðjar forminu á skjánum
        Me.Cursor = Cursors.WaitCursor

        Me.timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        Me.timer1.Start()
        Me.dataGridView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        MemFileKerfiskIbuar.Open()
        Me.btnLeita.Focus()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Keeps the form font in step with the system icon-title font when window-related settings
    ''' change, matching the font set in the constructor.
    ''' </summary>
    Private Sub SystemEvents_UserPreferenceChanged(sender As Object, e As Microsoft.Win32.UserPreferenceChangedEventArgs)
        If e.Category = Microsoft.Win32.UserPreferenceCategory.Window Then
            Me.Font = System.Drawing.SystemFonts.IconTitleFont
        End If
    End Sub

    ''' <summary>
    ''' Closes the database file and, after an export, drops the Excel reference; setting the field
    ''' to Nothing does not quit Excel, so the visible workbook stays open for the user.
    ''' </summary>
    Private Sub Kerfiskenni_FormClosing(sender As Object, e As FormClosingEventArgs)
        DirectCast(am0545L, RpgFile).Close()
        If wVarGertExcel = "1"c Then
            xlApp = Nothing
        End If
        ' Without this removal the static SystemEvents would keep a reference to the form and call
        ' into it after it has closed.
        RemoveHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
    End Sub

    ''' <summary>
    ''' Fills the memory file with the municipality's records whose ATKTALA is blank and binds the
    ''' grid to it. Counters and the memory file are reset first, the database file is opened
    ''' read-only, and any open failure closes the form. The button is disabled at the end, so one
    ''' search runs per form.
    ''' </summary>
    Private Sub btnLeita_Click(sender As Object, e As EventArgs) Handles btnLeita.Click
        Dim sLeita_sveitarfelag As String = "    "
        Dim svarID As Char = "0"c
        Dim wLengdLeita As String = New String(" "c, 10)

        Me.Cursor = Cursors.WaitCursor
        ' Earlier rows are removed so record numbers restart at 1, which the export's ChainRRN
        ' loop relies on.
        MemFileKerfiskIbuar.ClearFileData()
        Me.dataGridView.ClearSelection()
        ' LblTeljari1 shows the running row count; it starts at 0 for every search.
        Me.LblTeljari1.Text = FixedDecimal.ConvertToString(0D, 1, 0, False)
        mRRN1 = 0D
        Teljari = 0D
        Try
            ' A DataGateException on open shows a message saying the file is not set up; any other
            ' exception closes the form without a message box.
            am0545L.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.Read, False, False, ASNA.DataGate.Common.ServerCursors.Default)
        Catch gle As ASNA.VisualRPG.Runtime.DataGateException
            MessageBox.Show(Me, "Hafið samband við þjónustuaðila Íbúasýnar ef þið viljið bæta Kerfiskennitöluskrá við í gagnadreifingu..", "ATH: Kerfiskennitöluskráin hefur ekki verið sett upp hjá ykkur !", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
            Me.Cursor = Cursors.Default
            Me.Msg.Text = "Smelltu á Ljúka hnappinn til að fara til baka !!"
            Me.btnExit.Focus()
            ' PerformClick runs btnExit_Click, which closes the form; Exit Sub then ends the
            ' search.
            Me.btnExit.PerformClick()
            Exit Sub
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Me.Msg.Text = "Smelltu á Ljúka hnappinn til að fara til baka !!"
            Me.btnExit.Focus()
            Me.btnExit.PerformClick()
            Exit Sub
        End Try
        Me.progressBar1.Visible = True                           ' Sýna framvindustikuna.

        ' "ALLT" is swapped for a single municipality during the search. svarID remembers the swap
        ' so the global can be set back to "ALLT" after the search, also when the file is empty.
        If HelperFunctions.CompareStrings(Globals.xglbsvnr, "ALLT") = 0 Then
            Globals.xglbsvnr = "1300"
            MessageBox.Show(Me, "Sveitarfélagi breytt í 1300 fyrir test v/ALLT", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Teljari = FixedDecimal.Truncate(Teljari + 1D, 7, 0, False)
            svarID = "1"c
        Else
            svarID = "0"c
        End If

        Me.Msg.Text = "Er að leita... "
        ' The bar covers 50 steps however many records follow, and PerformStep never pushes Value
        ' past Maximum, so long reads leave it full.
        Me.progressBar1.Maximum = 50
        Me.progressBar1.Value = 1
        Me.label6.Visible = True
        Me.LblTeljari1.Visible = True

        ' Only the first key part, ATSVSK, is set, so the seek positions at the municipality's
        ' first record. ClearAM0540P1 treats ATSVSK and ATKERFI as the key fields, so records
        ' follow in ATSVSK order.
        With DirectCast(am0545L, am0545L_f).KeyAM0540P1
            .ATSVSK = Globals.xglbsvnr
            .KeyPartCount = 1
        End With
        am0545L.Seek("*FILE", DirectCast(am0545L, am0545L_f).KeyAM0540P1, 47)

        Me.progressBar1.PerformStep()
        ekkitil = "0"c
        ' ReadSeq copies the record into the AT* fields through populateFields; end of file is
        ' read from the thread's named data slot '%eof' and folded into ekkitil.
        am0545L.ReadSeq("*FILE", True, False, Indicators(99))
        ekkitil = If(ekkitil <> "0"c OrElse Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), "1"c, "0"c)

        ' The search code is put into a 4-character field of the same width as ATSVSK, so the loop
        ' can compare the two record by record.
        sLeita_sveitarfelag = MemUnit.MergeRight(Globals.xglbsvnr, sLeita_sveitarfelag)

        ' Tests only the first read: if nothing follows the seek position, a message is shown and
        ' the loop is skipped, leaving the placeholder row below.
        If ekkitil = "1"c Then
            MessageBox.Show(Me, "ATH: Kerfiskennitöluskráin er tóm hjá ykkur, skoða þarf dreifingu gagna !", "Hafið samband við þjónustuaðila Íbúasýnar", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
        Else
            ' Stops at end of file or at the first record of another municipality, since the
            ' records come in key order.
            Do While ekkitil = "0"c AndAlso HelperFunctions.CompareStrings(ATSVSK, sLeita_sveitarfelag) = 0
                ' tekur aðeins færslur án kennitölu
                If HelperFunctions.CompareStrings(ATKTALA, "          ") = 0 Then
                    ' ATKERFI is split into 6 and 4 characters around a hyphen: 0123456789 becomes
                    ' 012345-6789, 11 characters, the width of mKtal.
                    wLengdLeita = MemUnit.MergeRight(ATKERFI, wLengdLeita)
                    mKtal = FixedString.AdjustRightLength(HelperFunctions.DoBuiltInSubSt(wLengdLeita, 1, 6) & "-" & HelperFunctions.DoBuiltInSubSt(wLengdLeita, 7, 4), 11)
                    mNafn = ATNAFN

                    ' An ATKBEID equal to the one-character zero string leaves the column blank;
                    ' any other value gets the same 6-4 split as ATKERFI.
                    If HelperFunctions.CompareStrings(ATKBEID, FixedDecimal.ConvertToString(0D, 1, 0, False)) = 0 Then
                        mUmbm = New String(" "c, 11)
                    Else
                        wLengdLeita = MemUnit.MergeRight(ATKBEID, wLengdLeita)
                        mUmbm = FixedString.AdjustRightLength(HelperFunctions.DoBuiltInSubSt(wLengdLeita, 1, 6) & "-" & HelperFunctions.DoBuiltInSubSt(wLengdLeita, 7, 4), 11)
                    End If
                    mSvsk = FixedString.AdjustRightLength(ATSVSK.ToString(), 4)
                    ' ATPONR is a 3-digit decimal, so its text fits the 3 characters of mponr.
                    mponr = FixedString.AdjustRightLength(ATPONR.ToString(), 3)
                    mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)
                    ' The label is updated as each row is written, so the user sees the count
                    ' grow.
                    Me.LblTeljari1.Text = FixedDecimal.ConvertToString(mRRN1, 5, 0, False)
                    ' The write takes the current m* fields, with mRRN1 as the row number, so all
                    ' of them must be set before this line.
                    DirectCast(MemFileKerfiskIbuar, RpgFile).Write("MemFileFmt1", Indicators)

                    Teljari = FixedDecimal.Truncate(Teljari + 1D, 7, 0, False)
                End If

                Me.progressBar1.PerformStep()
                ekkitil = "0"c
                am0545L.ReadSeq("*FILE", True, False, Indicators(99))
                ekkitil = If(ekkitil <> "0"c OrElse Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), "1"c, "0"c)
            Loop

            Dim y As Integer = Me.progressBar1.Maximum

            Me.progressBar1.Visible = False
        End If

        If svarID <> "0"c Then
            Globals.xglbsvnr = "ALLT"
        End If
        ' With no matches, a single placeholder row with a message in mNafn is written as row 1,
        ' so the grid shows it and memRecFjoldi becomes 1. The Excel and clipboard buttons are
        ' then hidden so the placeholder can't be exported.
        If mRRN1 = 0D Then
            mRRN1 = 1D
            mNafn = "Engar færslur fundust!         "
            mKtal = New String(" "c, 11)
            mSvsk = "    "
            mponr = "   "
            DirectCast(MemFileKerfiskIbuar, RpgFile).Write("MemFileFmt1", Indicators)
            Me.btnExcel1.Visible = False
            Me.btnClip.Visible = False
        Else
            Me.btnClip.Visible = True
            Me.btnExcel1.Visible = True
            Me.btnExcel1.Focus()
        End If

        memRecFjoldi = mRRN1

        ' The grid shows the memory file's DataSet directly; populateBuffer trims the values
        ' there, so the m* padding does not appear in the cells.
        Me.dataGridView.DataSource = DirectCast(MemFileKerfiskIbuar.DataSet, System.Data.DataSet).Tables(0)
        Me.dataGridView.AutoResizeColumns()

        ' Stays disabled for the life of the form; a new search needs a new form.
        Me.btnLeita.Enabled = False

        Me.progressBar1.Visible = False                               ' Fela framvindustikuna.
        Me.Msg.Text = "Nú er hægt að afrita gögn eða flytja í Excel"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs for every cell being formatted and centres four columns chosen by header text; the
    ''' alignment is set on the column, so repeating it for each cell changes nothing more.
    ''' </summary>
    Private Sub dataGridView_CellFormatting_1(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dataGridView.CellFormatting
        If HelperFunctions.CompareStrings(Me.dataGridView.Columns(e.ColumnIndex).HeaderText.ToString(), "Kerfiskennitala") = 0 Then
            Me.dataGridView.Columns(e.ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If
        If HelperFunctions.CompareStrings(Me.dataGridView.Columns(e.ColumnIndex).HeaderText.ToString(), "Póstnúmer") = 0 Then
            Me.dataGridView.Columns(e.ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If
        If HelperFunctions.CompareStrings(Me.dataGridView.Columns(e.ColumnIndex).HeaderText.ToString(), "Skattsv.félag") = 0 Then
            Me.dataGridView.Columns(e.ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If
        If HelperFunctions.CompareStrings(Me.dataGridView.Columns(e.ColumnIndex).HeaderText.ToString(), "Kennitölubeiðandi") = 0 Then
            Me.dataGridView.Columns(e.ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If
    End Sub

    ''' <summary>
    ''' Writes the grid rows to a new visible Excel workbook: a merged title in A1:E1, date and time
    ''' in A2 and A3, headers in row 5, and one row per record from row 6. Rows are read back with
    ''' ChainRRN from 1 to memRecFjoldi, the count left by btnLeita_Click.
    ''' </summary>
    Private Sub btnExcel1_Click(sender As Object, e As EventArgs) Handles btnExcel1.Click
        Dim wSAMANAFN As String = New String(" "c, 35)

        wVarGertExcel = "1"c

        Me.Msg.Text = "Er að skrifa út í Excel..."
        Me.progressBar1.Visible = True
        Me.progressBar1.Minimum = 0
        Me.progressBar1.Value = 0
        Me.progressBar1.Maximum = AVRConvert.ToInt32(memRecFjoldi)
        Me.progressBar1.Step = 1

        Me.Msg.Text = "Er að opna Excel og set gögnin þangað..."
        Dim wHamark As Decimal
        Dim r As Decimal
        Dim wVnÆð As Decimal
        Dim wTopcA As String
        Dim wDownA As String

        ' The current culture is saved here and put back once the sheet is written, before the
        ' closing message box.
        Dim oldCI As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = CultureInfo.CreateSpecificCulture("en-US")

        MyBase.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ' *** Opna Excel
        xlApp = New Excel.ApplicationClass
        xlBook = xlApp.Workbooks.Add()
        xlApp.Visible = True
        xlApp.WindowState = Excel.XlWindowState.xlNormal
        xlSheet = TryCast(xlBook.Sheets(1), Excel.Worksheet)
        xlSheet.Name = "Kerfiskenni"

        Me.wDagur = 0D

        Me.wklukkudagur = System.DateTime.Now
        Dim wDagurinn As String = wklukkudagur.Day.ToString() & "."
        ' Day and month have no leading zeros: day 5 of month 3 gives 5.3. with the year appended
        ' after it.
        Dim wMan As String = wDagurinn & wklukkudagur.Month.ToString() & "."
        wSAMANAFN = FixedString.AdjustRightLength(wMan & wklukkudagur.Year.ToString(), 35)

        ' Minutes are padded: 9 hours and 5 minutes gives "9:05".
        Me.Wklukka = FixedString.AdjustRightLength(wklukkudagur.Hour.ToString() & ":" & wklukkudagur.Minute.ToString("00"), 8)
        ' Wtimi puts a Kl. prefix before the time and is trimmed when written to A3.
        Me.Wtimi = FixedString.AdjustRightLength("Kl. " & Wklukka, 30)

        ' *** Setja haus í skýrsluna
        xlSheet.Cells(1, 1) = "Íbúasýn - Kerfiskennitölur í sveitarfélaginu"
        ' Merging A1:E1 centres the title over the five data columns.
        xlRange = xlSheet.Range("A1", "E1")
        xlRange.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
        xlRange.Merge()
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Excel.XlPattern.xlPatternSolid
            .Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Excel.XlBorderWeight.xlThin
        End With

        ' xlApp.Cells addresses the active sheet, which right after Workbooks.Add is the new
        ' book's first sheet, the same one as xlSheet.
        xlApp.Cells(2, 1) = "Gert: " & wSAMANAFN.Trim()
        xlApp.Cells(3, 1) = Wtimi.Trim()
        xlRange = xlSheet.Range("A2", "A3")
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
        End With

        Me.progressBar1.PerformStep()

        ' *** Setja fyrirsagnirnar hér
        xlApp.Cells(5, 1) = "Kerfiskennitala"
        xlApp.Cells(5, 2) = "Nafn"
        xlApp.Cells(5, 3) = "Pónr"
        xlApp.Cells(5, 4) = "Skattsv.fél"
        xlApp.Cells(5, 5) = "Kennitölubeiðandi"

        xlRange = xlSheet.Range("A5", "E5")
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Excel.XlPattern.xlPatternSolid
            .Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Excel.XlBorderWeight.xlHairline
        End With

        ' Left-aligns B5 and B6, the Nafn header and the first name cell, over the centring set on
        ' row 5.
        wTopcA = "B5"
        wDownA = "B6"
        xlRange = xlSheet.Range(wTopcA, wDownA)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
        End With

        ' *** Setja nú gögnin í töfluna
        wVnÆð = 6D
        wHamark = memRecFjoldi
        r = 1D
        Do While r <= wHamark
            ekkitil = "0"c
            ' ChainRRN reads row r into the m* fields through populateFields, which pads them back
            ' to their fixed widths. Not found is read from the '%notfound' slot, and either that
            ' flag or indicator 98 ends the loop early.
            DirectCast(MemFileKerfiskIbuar, RpgFile).ChainRRN("*FILE", AVRConvert.ToInt32(r), False, Indicators(98))
            ekkitil = If(ekkitil <> "0"c OrElse Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "1"c, "0"c)
            If Indicator98 <> "0"c OrElse ekkitil = "1"c Then
                Exit Do
            End If

            Me.progressBar1.PerformStep()
            Me.progressBar1.Refresh()

            xlApp.Cells(wVnÆð, 1) = mKtal
            xlApp.Cells(wVnÆð, 2) = mNafn
            xlApp.Cells(wVnÆð, 3) = mponr
            xlApp.Cells(wVnÆð, 4) = mSvsk
            xlApp.Cells(wVnÆð, 5) = mUmbm
            ' After the loop, wVnÆð is one past the last filled row: 3 rows fill rows 6 to 8 and
            ' leave 9, so the two ranges below run from row 6 to row 9.
            wVnÆð = FixedDecimal.Truncate(wVnÆð + 1D, 4, 0, False)
            r = FixedDecimal.Truncate(r + 1D, 5, 0, False)
        Loop

        ' *** Kerfiskennitölur sniðnar sem texti
        wTopcA = "A" & FixedDecimal.ConvertToString(6D, 1, 0, False)
        wDownA = "A" & FixedDecimal.ConvertToString(wVnÆð, 4, 0, False)
        xlRange = xlSheet.Range(wTopcA, wDownA)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "0#########"
        End With

        wTopcA = "C" & FixedDecimal.ConvertToString(6D, 1, 0, False)
        wDownA = "E" & FixedDecimal.ConvertToString(wVnÆð, 4, 0, False)
        xlRange = xlSheet.Range(wTopcA, wDownA)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "0"
        End With

        ' *** Laga dálkabreiddir
        xlRange = xlSheet.Columns
        xlRange.AutoFit()

        Me.progressBar1.Visible = False

        Me.Cursor = Cursors.Default
        Me.Msg.Text = "Búið að skrifa, er að birta Excel..."

        ' Restored before the message box, so the dialog and everything after it run under the
        ' saved culture.
        Thread.CurrentThread.CurrentCulture = oldCI
        MessageBox.Show(Me, "Yfirfærslu í Excel lauk eðlilega", "Íbúasýn - Excel yfirfærslu lokið", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        Me.Msg.Text = "Nú er hægt að afrita gögn eða flytja í Excel"
        Me.btnExit.Focus()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies only when cells are selected; with full-row selection set in Load, a selected row is
    ''' copied whole.
    ''' </summary>
    Private Sub btnClip_Click(sender As Object, e As EventArgs) Handles btnClip.Click
        If Me.dataGridView.SelectedCells.Count > 0 Then Clipboard.SetDataObject(Me.dataGridView.GetClipboardContent())
    End Sub

    ''' <summary>
    ''' Turning the timer off and on again restarts its countdown; the interval is read from the
    ''' global again so a changed value takes effect.
    ''' </summary>
    Private Sub UpDateTimer()
        timer1.Enabled = False
        Me.timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Fires only after a full interval with no restart, and closes the form through the normal
    ''' FormClosing path.
    ''' </summary>
    Private Sub timer1_Tick(sender As Object, e As EventArgs) Handles timer1.Tick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Raised only while the pointer is over the form's own surface, not over its child controls,
    ''' so moves over the grid do not restart the timer.
    ''' </summary>
    Private Sub KerfisKenni_MouseMove(sender As Object, e As MouseEventArgs)
        UpDateTimer()
    End Sub

    ''' <summary>
    ''' Reads and writes slot 99 of Indicators, the slot passed to ReadSeq in the search.
    ''' </summary>
    <IndicatorTypeAttribute()>
    Private Property Indicator99 As Char
        <IndicatorTypeAttribute()>
        Get
            Indicator99 = "0"c
            Indicator99 = Indicators(99)
        End Get
        Set(value As Char)
            Indicators(99) = value
        End Set
    End Property

    ''' <summary>
    ''' Slot 98 of Indicators, the slot passed to ChainRRN and tested after it in the export loop.
    ''' </summary>
    <IndicatorTypeAttribute()>
    Private Property Indicator98 As Char
        <IndicatorTypeAttribute()>
        Get
            Indicator98 = "0"c
            Indicator98 = Indicators(98)
        End Get
        Set(value As Char)
            Indicators(98) = value
        End Set
    End Property

    ''' <summary>
    ''' The afdrif* properties view the parts of afdrifdags; each setter fits the value to its
    ''' part's width before storing it, 2 characters here and 4 for afdrifar.
    ''' </summary>
    <CharTypeAttribute(2)>
    Private Property afdrifdag As String
        <CharTypeAttribute(2)>
        Get
            afdrifdag = "  "
            afdrifdag = afdrifdags.afdrifdag
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 2)
            afdrifdags.afdrifdag = value
        End Set
    End Property

    <CharTypeAttribute(2)>
    Private Property afdrifman As String
        <CharTypeAttribute(2)>
        Get
            afdrifman = "  "
            afdrifman = afdrifdags.afdrifman
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 2)
            afdrifdags.afdrifman = value
        End Set
    End Property

    <CharTypeAttribute(4)>
    Private Property afdrifar As String
        <CharTypeAttribute(4)>
        Get
            afdrifar = "    "
            afdrifar = afdrifdags.afdrifar
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            afdrifdags.afdrifar = value
        End Set
    End Property

    ''' <summary>
    ''' The athktal* properties store into athktal after FixedDecimal.Truncate to 2 whole digits.
    ''' </summary>
    <FixedDecimalType2Attribute(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private Property athktaldag As Decimal
        <FixedDecimalType2Attribute(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
        Get
            Return athktal.athktaldag
        End Get
        Set(value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            athktal.athktaldag = value
        End Set
    End Property

    <FixedDecimalType2Attribute(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private Property athktalman As Decimal
        <FixedDecimalType2Attribute(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
        Get
            Return athktal.athktalman
        End Get
        Set(value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            athktal.athktalman = value
        End Set
    End Property

    <FixedDecimalType2Attribute(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private Property athktalar As Decimal
        <FixedDecimalType2Attribute(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
        Get
            Return athktal.athktalar
        End Get
        Set(value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            athktal.athktalar = value
        End Set
    End Property

    ''' <summary>
    ''' Gives every record and staging field its declared width in blanks and creates both data
    ''' structures, the database file wrapper and the memory file. It also opens the memory file,
    ''' and runs from the constructor before InitializeComponent.
    ''' </summary>
    Private Sub Init_TitlVars()
        athktal = New athktal_DS()
        afdrifdags = New afdrifdags_DS()
        ATEIN2 = "  "
        ATFDAGS = New String(" "c, 8)
        ATKTALA = New String(" "c, 10)
        ATKERFI = New String(" "c, 10)
        ATFYRRK = New String(" "c, 10)
        ATSVSK = "    "
        ATSVPO = "    "
        ATHEIM = New String(" "c, 21)
        ATNAFN = New String(" "c, 31)
        ATEINK = " "
        ATPOSTF = New String(" "c, 31)
        ATKBEID = New String(" "c, 10)
        ATBREY = New String(" "c, 8)
        ATTOMT2 = New String(" "c, 5)
        ATDANY = New String(" "c, 8)
        ATRFAN = "  "
        ATKYN = " "
        ATRANA = New String(" "c, 31)
        ' The file is only constructed here; btnLeita_Click opens it for each search.
        am0545L = New am0545L_f(Me, "amfil/am0545L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        mKtal = New String(" "c, 11)
        mNafn = New String(" "c, 31)
        mponr = "   "
        mSvsk = "    "
        mUmbm = New String(" "c, 11)
        MemFileKerfiskIbuar = New MemFileKerfiskIbuar_f(Me)
        MemFileKerfiskIbuar.Open()
        BakColorGrar = New DataGridViewCellStyle()
        BakcolorHvitur = New DataGridViewCellStyle()
        ekkitil = "0"c
        Wklukka = New String(" "c, 8)
        wVarGertExcel = "0"c
        crlf = System.Environment.NewLine
        Wtimi = New String(" "c, 30)
        wVarGertExcel = "0"c
    End Sub

    ''' <summary>
    ''' Eight-character layout: afdrifdag in positions 0-1, afdrifman in 2-3 and afdrifar in 4-7.
    ''' </summary>
    <DSBufferLengthAttribute(8)>
    <DSLengthAttribute(8)>
    Public NotInheritable Class afdrifdags_DS
        Implements ASNA.VisualRPG.Runtime.IDS2

        <CharTypeAttribute(2)>
        Public afdrifdag As String
        <CharTypeAttribute(2)>
        Public afdrifman As String
        <CharTypeAttribute(4)>
        Public afdrifar As String

        Public Sub New()
            initFields()
        End Sub

        Public Sub initFields() Implements ASNA.VisualRPG.Runtime.IDS2.initFields
            Me.afdrifdag = "  "
            Me.afdrifman = "  "
            Me.afdrifar = "    "
        End Sub

        ''' <summary>
        ''' Dump and DumpToBuffer build the same 8 characters from the three parts in layout order.
        ''' </summary>
        Public Function Dump() As String Implements ASNA.VisualRPG.Runtime.IDS2.Dump
            Dim chars(7) As Char
            FixedString.GetChars(Me.afdrifdag, chars, 0, 2)
            FixedString.GetChars(Me.afdrifman, chars, 2, 2)
            FixedString.GetChars(Me.afdrifar, chars, 4, 4)
            Return New String(chars)
        End Function

        Public Overrides Function ToString() As String Implements ASNA.VisualRPG.Runtime.IDS2.ToString
            Return Dump()
        End Function

        Public Function DumpToBuffer() As String Implements ASNA.VisualRPG.Runtime.IDS2.DumpToBuffer
            Dim chars(7) As Char
            FixedString.GetChars(Me.afdrifdag, chars, 0, 2)
            FixedString.GetChars(Me.afdrifman, chars, 2, 2)
            FixedString.GetChars(Me.afdrifar, chars, 4, 4)
            Return New String(chars)
        End Function

        ''' <summary>
        ''' Load and LoadFromBuffer need at least 8 characters and throw
        ''' InvalidSourceLengthException otherwise; anything past the eighth character is ignored.
        ''' </summary>
        Public Sub Load(data As String) Implements ASNA.VisualRPG.Runtime.IDS2.Load
            If data.Length < 8 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim chars(7) As Char
            data.CopyTo(0, chars, 0, 8)

            afdrifdag = FixedString.SetChars(afdrifdag, chars, 0, 2)
            afdrifman = FixedString.SetChars(afdrifman, chars, 2, 2)
            afdrifar = FixedString.SetChars(afdrifar, chars, 4, 4)
        End Sub

        Public Sub LoadFromBuffer(data As String) Implements ASNA.VisualRPG.Runtime.IDS2.LoadFromBuffer
            If data.Length < 8 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim chars(7) As Char
            data.CopyTo(0, chars, 0, 8)

            afdrifdag = FixedString.SetChars(afdrifdag, chars, 0, 2)
            afdrifman = FixedString.SetChars(afdrifman, chars, 2, 2)
            afdrifar = FixedString.SetChars(afdrifar, chars, 4, 4)
        End Sub

        Public Sub Clear() Implements ASNA.VisualRPG.Runtime.IDS2.Clear
            afdrifdag = "  "
            afdrifman = "  "
            afdrifar = "    "
        End Sub

        Public ReadOnly Property Length As Integer Implements ASNA.VisualRPG.Runtime.IDS2.Length
            Get
                Return 8
            End Get
        End Property

        Public ReadOnly Property BufferLength As Integer Implements ASNA.VisualRPG.Runtime.IDS2.BufferLength
            Get
                Return 8
            End Get
        End Property

        ''' <summary>
        ''' Passes each part under its qualified name to an As400Program call; ParmToObject reads
        ''' them back under the same names.
        ''' </summary>
        Public Sub ObjectToParm(program As ASNA.DataGate.Client.As400Program, indicators() As Integer, startingIndicator As Integer) Implements ASNA.VisualRPG.Runtime.IDS2.ObjectToParm
            program.ObjectToParm(afdrifdag, "afdrifdags.afdrifdag", indicators)
            program.ObjectToParm(afdrifman, "afdrifdags.afdrifman", indicators)
            program.ObjectToParm(afdrifar, "afdrifdags.afdrifar", indicators)
        End Sub

        Public Sub ParmToObject(program As ASNA.DataGate.Client.As400Program, indicators() As Integer, startingIndicator As Integer) Implements ASNA.VisualRPG.Runtime.IDS2.ParmToObject
            afdrifdag = Convert.ToString(program.ParmToObject(GetType(String), "afdrifdags.afdrifdag", indicators))
            afdrifman = Convert.ToString(program.ParmToObject(GetType(String), "afdrifdags.afdrifman", indicators))
            afdrifar = Convert.ToString(program.ParmToObject(GetType(String), "afdrifdags.afdrifar", indicators))
        End Sub
    End Class

    ''' <summary>
    ''' Six characters holding three 2-digit zoned decimals: athktaldag in 0-1, athktalman in 2-3
    ''' and athktalar in 4-5.
    ''' </summary>
    <DSBufferLengthAttribute(6)>
    <DSLengthAttribute(6)>
    Public NotInheritable Class athktal_DS
        Implements ASNA.VisualRPG.Runtime.IDS2

        <FixedDecimalType2Attribute(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
        Public athktaldag As Decimal
        <FixedDecimalType2Attribute(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
        Public athktalman As Decimal
        <FixedDecimalType2Attribute(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
        Public athktalar As Decimal

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Writes each value as 2 zoned digits in layout order; DumpToBuffer produces the same
        ''' string.
        ''' </summary>
        Public Function Dump() As String Implements ASNA.VisualRPG.Runtime.IDS2.Dump
            Dim chars(5) As Char
            HelperFunctions.GetZoned(athktaldag, chars, 0, 2, 0)
            HelperFunctions.GetZoned(athktalman, chars, 2, 2, 0)
            HelperFunctions.GetZoned(athktalar, chars, 4, 2, 0)
            Return New String(chars)
        End Function

        Public Overrides Function ToString() As String Implements ASNA.VisualRPG.Runtime.IDS2.ToString
            Return Dump()
        End Function

        Public Function DumpToBuffer() As String Implements ASNA.VisualRPG.Runtime.IDS2.DumpToBuffer
            Dim chars(5) As Char
            HelperFunctions.GetZoned(athktaldag, chars, 0, 2, 0)
            HelperFunctions.GetZoned(athktalman, chars, 2, 2, 0)
            HelperFunctions.GetZoned(athktalar, chars, 4, 2, 0)
            Return New String(chars)
        End Function

        ''' <summary>
        ''' Needs at least 6 characters, like LoadFromBuffer; each pair is parsed as a 2-digit zoned
        ''' number.
        ''' </summary>
        Public Sub Load(data As String) Implements ASNA.VisualRPG.Runtime.IDS2.Load
            If data.Length < 6 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim chars(5) As Char
            data.CopyTo(0, chars, 0, 6)

            athktaldag = HelperFunctions.GetDecimalFromZoned(chars, 0, 2, 0)
            athktalman = HelperFunctions.GetDecimalFromZoned(chars, 2, 2, 0)
            athktalar = HelperFunctions.GetDecimalFromZoned(chars, 4, 2, 0)
        End Sub

        Public Sub LoadFromBuffer(data As String) Implements ASNA.VisualRPG.Runtime.IDS2.LoadFromBuffer
            If data.Length < 6 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim chars(5) As Char
            data.CopyTo(0, chars, 0, 6)

            athktaldag = HelperFunctions.GetDecimalFromZoned(chars, 0, 2, 0)
            athktalman = HelperFunctions.GetDecimalFromZoned(chars, 2, 2, 0)
            athktalar = HelperFunctions.GetDecimalFromZoned(chars, 4, 2, 0)
        End Sub

        ''' <summary>
        ''' Clear also serves as initFields, setting all three values to zero; the empty constructor
        ''' relies on Decimal's default of 0.
        ''' </summary>
        Public Sub Clear() Implements ASNA.VisualRPG.Runtime.IDS2.Clear, ASNA.VisualRPG.Runtime.IDS2.initFields
            athktaldag = 0D
            athktalman = 0D
            athktalar = 0D
        End Sub

        Public ReadOnly Property Length As Integer Implements ASNA.VisualRPG.Runtime.IDS2.Length
            Get
                Return 6
            End Get
        End Property

        Public ReadOnly Property BufferLength As Integer Implements ASNA.VisualRPG.Runtime.IDS2.BufferLength
            Get
                Return 6
            End Get
        End Property

        Public Sub ObjectToParm(program As ASNA.DataGate.Client.As400Program, indicators() As Integer, startingIndicator As Integer) Implements ASNA.VisualRPG.Runtime.IDS2.ObjectToParm
            program.ObjectToParm(athktaldag, "athktal.athktaldag", indicators)
            program.ObjectToParm(athktalman, "athktal.athktalman", indicators)
            program.ObjectToParm(athktalar, "athktal.athktalar", indicators)
        End Sub

        Public Sub ParmToObject(program As ASNA.DataGate.Client.As400Program, indicators() As Integer, startingIndicator As Integer) Implements ASNA.VisualRPG.Runtime.IDS2.ParmToObject
            athktaldag = Convert.ToDecimal(program.ParmToObject(GetType(Decimal), "athktal.athktaldag", indicators))
            athktalman = Convert.ToDecimal(program.ParmToObject(GetType(Decimal), "athktal.athktalman", indicators))
            athktalar = Convert.ToDecimal(program.ParmToObject(GetType(Decimal), "athktal.athktalar", indicators))
        End Sub
    End Class

    '/// DBFile "am0545L", færslusnið AM0540P1
    Private Class am0545L_f
        Inherits ASNA.VisualRPG.Runtime.DBFile

        ''' <summary>
        ''' Connects am0545L to the form: reads fill the form's AT* fields from this record buffer,
        ''' and output operations take their values from those fields.
        ''' </summary>
        Private buffer As a.AM0545L
        Private parent As Kerfiskenni
        ''' <summary>
        ''' Key objects created in allocateBuffer; btnLeita_Click sets ATSVSK and the key part count
        ''' on KeyAM0540P1 before its seek.
        ''' </summary>
        Public KeyAM0540P1 As a.AM0545L.AM0540P1.Key
        Public KezAM0540P1 As a.AM0545L.AM0540P1.Key

        Public Sub New(parent As Kerfiskenni, dateOrdName As String,
                       resetName As String, openCloseErrorName As Integer, errorNumberName As String, fdBackName As Boolean,
                       errorStatusName As Integer, eofName As String, notfoundName As String, fileStatusName As String,
                       cachedInput As Boolean, extensionName As Boolean, applyName As Action)
            MyBase.New("am0545L", dateOrdName, resetName, openCloseErrorName, errorNumberName, fdBackName,
                       errorStatusName, eofName, notfoundName, fileStatusName, cachedInput, extensionName, applyName)
            Me.parent = parent
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            Me.buffer = New a.AM0545L()
            Me.KeyAM0540P1 = New a.AM0545L.AM0540P1.Key()
            Me.KezAM0540P1 = New a.AM0545L.AM0540P1.Key()
            Return Me.buffer
        End Function

        ''' <summary>
        ''' Copies every AT* field of the form into the AM0540P1 record.
        ''' </summary>
        Protected Overrides Sub populateBuffer(format As String)
            With buffer.AM0540P1Record
                .ATEIN2 = parent.ATEIN2
                .ATFDAGS = parent.ATFDAGS
                .ATKTALA = parent.ATKTALA
                .ATKERFI = parent.ATKERFI
                .ATFYRRK = parent.ATFYRRK
                .ATSVSK = parent.ATSVSK
                .ATSVPO = parent.ATSVPO
                .ATPONR = parent.ATPONR
                .ATHEIM = parent.ATHEIM
                .ATNAFN = parent.ATNAFN
                .ATEINK = parent.ATEINK
                .ATPOSTF = parent.ATPOSTF
                .ATKBEID = parent.ATKBEID
                .ATBREY = parent.ATBREY
                .ATTOMT2 = parent.ATTOMT2
                .ATDANY = parent.ATDANY
                .ATRFAN = parent.ATRFAN
                .ATKYN = parent.ATKYN
                .ATRANA = parent.ATRANA
            End With
        End Sub

        ''' <summary>
        ''' Copies only the named fields, matched without regard to case by uppercasing the caller's
        ''' array in place. The loop body runs before its test, so at least one name is expected.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(format As String, fields() As String)
            With buffer.AM0540P1Record
                Dim i As Integer = 0
                Do
                    fields(i) = fields(i).ToUpper()
                    i += 1
                Loop While i < fields.Length

                If Array.IndexOf(fields, "ATEIN2") >= 0 Then .ATEIN2 = parent.ATEIN2
                If Array.IndexOf(fields, "ATFDAGS") >= 0 Then .ATFDAGS = parent.ATFDAGS
                If Array.IndexOf(fields, "ATKTALA") >= 0 Then .ATKTALA = parent.ATKTALA
                If Array.IndexOf(fields, "ATKERFI") >= 0 Then .ATKERFI = parent.ATKERFI
                If Array.IndexOf(fields, "ATFYRRK") >= 0 Then .ATFYRRK = parent.ATFYRRK
                If Array.IndexOf(fields, "ATSVSK") >= 0 Then .ATSVSK = parent.ATSVSK
                If Array.IndexOf(fields, "ATSVPO") >= 0 Then .ATSVPO = parent.ATSVPO
                If Array.IndexOf(fields, "ATPONR") >= 0 Then .ATPONR = parent.ATPONR
                If Array.IndexOf(fields, "ATHEIM") >= 0 Then .ATHEIM = parent.ATHEIM
                If Array.IndexOf(fields, "ATNAFN") >= 0 Then .ATNAFN = parent.ATNAFN
                If Array.IndexOf(fields, "ATEINK") >= 0 Then .ATEINK = parent.ATEINK
                If Array.IndexOf(fields, "ATPOSTF") >= 0 Then .ATPOSTF = parent.ATPOSTF
                If Array.IndexOf(fields, "ATKBEID") >= 0 Then .ATKBEID = parent.ATKBEID
                If Array.IndexOf(fields, "ATBREY") >= 0 Then .ATBREY = parent.ATBREY
                If Array.IndexOf(fields, "ATTOMT2") >= 0 Then .ATTOMT2 = parent.ATTOMT2
                If Array.IndexOf(fields, "ATDANY") >= 0 Then .ATDANY = parent.ATDANY
                If Array.IndexOf(fields, "ATRFAN") >= 0 Then .ATRFAN = parent.ATRFAN
                If Array.IndexOf(fields, "ATKYN") >= 0 Then .ATKYN = parent.ATKYN
                If Array.IndexOf(fields, "ATRANA") >= 0 Then .ATRANA = parent.ATRANA
            End With
        End Sub

        ''' <summary>
        ''' Copies the record just read into the form's AT* fields; this is how ReadSeq makes
        ''' ATSVSK, ATKTALA and the rest visible to the search loop.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.AM0540P1Record
                parent.ATEIN2 = .ATEIN2
                parent.ATFDAGS = .ATFDAGS
                parent.ATKTALA = .ATKTALA
                parent.ATKERFI = .ATKERFI
                parent.ATFYRRK = .ATFYRRK
                parent.ATSVSK = .ATSVSK
                parent.ATSVPO = .ATSVPO
                parent.ATPONR = .ATPONR
                parent.ATHEIM = .ATHEIM
                parent.ATNAFN = .ATNAFN
                parent.ATEINK = .ATEINK
                parent.ATPOSTF = .ATPOSTF
                parent.ATKBEID = .ATKBEID
                parent.ATBREY = .ATBREY
                parent.ATTOMT2 = .ATTOMT2
                parent.ATDANY = .ATDANY
                parent.ATRFAN = .ATRFAN
                parent.ATKYN = .ATKYN
                parent.ATRANA = .ATRANA
            End With
        End Sub

        ''' <summary>
        ''' With clearOnlyThoseNotKeyed set, the key fields ATSVSK and ATKERFI keep their values;
        ''' every other field is blanked to its width, or zeroed for ATPONR.
        ''' </summary>
        Friend Sub ClearAM0540P1(clearOnlyThoseNotKeyed As Boolean, clearDateFields As Boolean)
            With parent
                If Not clearOnlyThoseNotKeyed Then
                    .ATSVSK = "    "
                    .ATKERFI = New String(" "c, 10)
                End If
                .ATEIN2 = "  "
                .ATFDAGS = New String(" "c, 8)
                .ATKTALA = New String(" "c, 10)
                .ATFYRRK = New String(" "c, 10)
                .ATSVPO = "    "
                .ATPONR = 0D
                .ATHEIM = New String(" "c, 21)
                .ATNAFN = New String(" "c, 31)
                .ATEINK = " "
                .ATPOSTF = New String(" "c, 31)
                .ATKBEID = New String(" "c, 10)
                .ATBREY = New String(" "c, 8)
                .ATTOMT2 = New String(" "c, 5)
                .ATDANY = New String(" "c, 8)
                .ATRFAN = "  "
                .ATKYN = " "
                .ATRANA = New String(" "c, 31)
            End With
        End Sub
    End Class

    '/// MemoryFile "MemFileKerfiskIbuar", færslusnið MemFileFmt1
    Private Class MemFileKerfiskIbuar_f
        Inherits ASNA.VisualRPG.Runtime.MemoryFile

        ''' <summary>
        ''' Maps the form's m* fields to the MemFileFmt1 record of the in-memory file whose DataSet
        ''' the grid shows.
        ''' </summary>
        Private buffer As MemBuffers.UtangardsIbuar_MemFileUtangIbuar
        Private parent As Kerfiskenni

        Public Sub New(parent As Kerfiskenni)
            MyBase.New("MemFileKerfiskIbuar")
            Me.parent = parent
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            Me.buffer = New MemBuffers.UtangardsIbuar_MemFileUtangIbuar()
            Return Me.buffer
        End Function

        ''' <summary>
        ''' Trailing white space is trimmed (TrimEnd with Nothing trims white space), so stored
        ''' values and grid cells carry no padding; mRRN1 is copied as is.
        ''' </summary>
        Protected Overrides Sub populateBuffer(format As String)
            With buffer.MemFileFmt1Record
                .mKtal = parent.mKtal.TrimEnd(Nothing)
                .mNafn = parent.mNafn.TrimEnd(Nothing)
                .mponr = parent.mponr.TrimEnd(Nothing)
                .mSvsk = parent.mSvsk.TrimEnd(Nothing)
                .mUmbm = parent.mUmbm.TrimEnd(Nothing)
                .mRRN1 = parent.mRRN1
            End With
        End Sub

        ''' <summary>
        ''' Same case-insensitive name matching as in am0545L_f, here on the m* field names.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(format As String, fields() As String)
            With buffer.MemFileFmt1Record
                Dim i As Integer = 0
                Do
                    fields(i) = fields(i).ToUpper()
                    i += 1
                Loop While i < fields.Length

                If Array.IndexOf(fields, "MKTAL") >= 0 Then .mKtal = parent.mKtal.TrimEnd(Nothing)
                If Array.IndexOf(fields, "MNAFN") >= 0 Then .mNafn = parent.mNafn.TrimEnd(Nothing)
                If Array.IndexOf(fields, "MPONR") >= 0 Then .mponr = parent.mponr.TrimEnd(Nothing)
                If Array.IndexOf(fields, "MSVSK") >= 0 Then .mSvsk = parent.mSvsk.TrimEnd(Nothing)
                If Array.IndexOf(fields, "MUMBM") >= 0 Then .mUmbm = parent.mUmbm.TrimEnd(Nothing)
                If Array.IndexOf(fields, "MRRN1") >= 0 Then .mRRN1 = parent.mRRN1
            End With
        End Sub

        ''' <summary>
        ''' Pads the values back to the fields' fixed widths, reversing the trim done in
        ''' populateBuffer.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.MemFileFmt1Record
                parent.mKtal = FixedString.AdjustRightLength(.mKtal, 11)
                parent.mNafn = FixedString.AdjustRightLength(.mNafn, 31)
                parent.mponr = FixedString.AdjustRightLength(.mponr, 3)
                parent.mSvsk = FixedString.AdjustRightLength(.mSvsk, 4)
                parent.mUmbm = FixedString.AdjustRightLength(.mUmbm, 11)
                parent.mRRN1 = .mRRN1
            End With
        End Sub

        ''' <summary>
        ''' Resets the m* fields only when initMr is set; initLev has no effect here.
        ''' </summary>
        Friend Sub ClearMemFileFmt1(initLev As Boolean, initMr As Boolean)
            With parent
                If initMr Then
                    .mKtal = New String(" "c, 11)
                    .mNafn = New String(" "c, 31)
                    .mponr = "   "
                    .mSvsk = "    "
                    .mUmbm = New String(" "c, 11)
                    .mRRN1 = 0D
                End If
            End With
        End Sub
    End Class
End Class
End Namespace
