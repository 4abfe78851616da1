' Windows form that scans the am0101l file from its first record and keeps each record whose
' ATAFDR is four blanks and whose trimmed ATISAT is not "IS". For each kept record it looks up the
' country name in am0006p, using the first two characters of ATISAT as the key, and writes one
' formatted row to the in-memory file MemRikisfFile, whose first table then feeds the grid. The
' Excel button reads those rows back by record number into a new workbook, and the copy button
' puts the selected grid rows on the clipboard. Record data moves between the files and the form
' only through the form's own fields: the nested am0101l_f, am0006p_f and MemRikisfFile_f classes
' copy the AT*, AR* and m* fields into and out of their record buffers. A timer closes the form
' after an idle interval, and mouse movement over the form restarts it.
Imports System.Globalization
Imports System.Threading
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common
Imports ASNA.VisualRPG.Runtime
Imports Microsoft.Office.Interop
Imports Microsoft.Win32

Namespace PelsaTix
Partial Public Class Rikisfong

#Region " INDICATORS"
    ''' <summary>
    ''' Hundred indicator slots, each "0" or "1", all set to "0" by the constructor. Slot 99 is
    ''' passed to each sequential read of am0101l, and slot 98 to each memory-file lookup in the
    ''' export. In99 and In98 read them back.
    ''' </summary>
    <IndicatorType(), DimArrayType(New Integer() {100})>
    Protected Indicators(99) As Char
    <IndicatorType()>
    Protected FirstIndicator As Char = "0"c
    <IndicatorType()>
    Protected SecondIndicator As Char = "0"c
#End Region

#Region " [file] am0101l"
    ''' <summary>
    ''' Fields of the am0101l record, filled by am0101l_f.populateFields after each read. The
    ''' CharType and FixedDecimalType2 widths give each string its fixed, blank-padded length and
    ''' each decimal its digit count.
    ''' </summary>
    <CharType(1)> Private ATEINK As String
    ''' <summary>
    ''' ATKENN is the 10-digit key the scan is positioned by. After reformatting it also becomes the
    ''' first column of each memory row.
    ''' </summary>
    <FixedDecimalType2(10, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATKENN As Decimal
    <CharType(31)> Private ATNAFN As String
    <CharType(31)> Private ATRANA As String
    <CharType(21)> Private ATHEIM As String
    <CharType(21)> Private ATHEIT As String
    <FixedDecimalType2(3, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATPONR As Decimal
    <FixedDecimalType2(2, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATFDAG As Decimal
    <FixedDecimalType2(2, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATFMAN As Decimal
    <FixedDecimalType2(4, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATFART As Decimal
    <CharType(1)> Private ATKYN As String
    <FixedDecimalType2(10, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATFJSK As Decimal
    <CharType(1)> Private ATHJU As String
    <FixedDecimalType2(10, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATMAKI As Decimal
    <FixedDecimalType2(10, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATUMBM As Decimal
    <CharType(3)> Private ATSOKN As String
    <CharType(1)> Private ATBANN As String
    <FixedDecimalType2(10, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATKEVI As Decimal
    <CharType(31)> Private ATBTIL As String
    ''' <summary>
    ''' ATAFDR: a record is listed only when this holds exactly four blanks.
    ''' </summary>
    <CharType(4)> Private ATAFDR As String
    <FixedDecimalType2(6, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATDAGS As Decimal
    <CharType(4)> Private ATSVFE As String
    <CharType(1)> Private ATREKF As String
    <CharType(2)> Private ATREK2 As String
    <CharType(16)> Private ATSEMI As String
    <FixedDecimalType2(5, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATPOHO As Decimal
    <FixedDecimalType2(3, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATPOPO As Decimal
    <CharType(4)> Private ATSVF2 As String
    <CharType(4)> Private ATSVF3 As String
    <FixedDecimalType2(3, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATAVGR As Decimal
    ''' <summary>
    ''' ATISAT: five characters. Records whose trimmed value is "IS" are skipped, and its leading
    ''' characters form the am0006p lookup key.
    ''' </summary>
    <CharType(5)> Private ATISAT As String
    <CharType(10)> Private ATVASK As String
    <FixedDecimalType2(6, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATDABR As Decimal
    <CharType(12)> Private ATADSE As String
    <CharType(12)> Private ATSILO As String
    <CharType(12)> Private ATL112 As String
    <FixedDecimalType2(6, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATNYSK As Decimal
    <CharType(1)> Private ATNYRA As String
    <FixedDecimalType2(6, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private ATKDAG As Decimal
    ''' <summary>
    ''' Database file object for am0101l. It is built in InitializeFields, opened on the first
    ''' search and closed in FormClosing.
    ''' </summary>
    Private am0101l As DBFile
#End Region

#Region " [file] am0006p"
    ''' <summary>
    ''' ARIFKO is the two-character key of am0006p, and ARFANG the name that a successful chain
    ''' fills in through am0006p_f.populateFields.
    ''' </summary>
    <CharType(2)> Private ARIFKO As String
    <CharType(21)> Private ARFANG As String
    Private am0006p As DBFile
#End Region

#Region " [file] MemRikisfFile"
    ''' <summary>
    ''' Fields of one MemRikisfFile row. The search sets them before each write, and ChainRRN
    ''' refills them for the Excel export. These widths are what populateFields pads back to, after
    ''' the trimmed values come out of the buffer.
    ''' </summary>
    <CharType(11)> Private mKtal As String
    <CharType(31)> Private mNafn As String
    <CharType(21)> Private mHeimili As String
    <CharType(3)> Private mponr As String
    <CharType(25)> Private mRikisfang As String
    <CharType(10)> Private mFart As String
    ''' <summary>
    ''' mRRN1 counts the rows written and is stored in each row. Truncate keeps it to 5 digits.
    ''' </summary>
    <FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private mRRN1 As Decimal
    Private MemRikisfFile As MemoryFile
#End Region

#Region "Variables"
    ''' <summary>
    ''' Number of MemRikisfFile rows after a search, including the single placeholder row when
    ''' nothing matched. The Excel export reads exactly this many rows.
    ''' </summary>
    <FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private memRecFjoldi As Decimal
    ''' <summary>
    ''' Cell styles created in InitializeFields, then given gray and white back colours in the
    ''' constructor.
    ''' </summary>
    Private BakColorGrar As DataGridViewCellStyle
    Private BakcolorHvitur As DataGridViewCellStyle
    <IndicatorType()>
    Private ekkitil As Char
    ''' <summary>
    ''' Time of the Excel export, turned into the Xtxt date text and the Wklukka and Wtimi time
    ''' texts for rows 2 and 3 of the sheet.
    ''' </summary>
    <DateTimeTypeAttribute2(2, 0, 0)>
    Public wklukkudagur As System.DateTime
    <CharType(8)>
    Private Wklukka As String
    <FixedDecimalType2(8, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private wDagur As Decimal
    ''' <summary>
    ''' Set to "1" by the Excel button. FormClosing then drops the xlApp reference.
    ''' </summary>
    <IndicatorType()>
    Private wVarGertExcel As Char
    ''' <summary>
    ''' Counts every am0101l record read, whether it matched or not. It drives LblTeljari1 and the
    ''' progress bar maximum and is kept to 7 digits.
    ''' </summary>
    <FixedDecimalType2(7, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private Teljari As Decimal
    ''' <summary>
    ''' Excel COM objects of the latest export. Each export replaces them with a new application and
    ''' workbook.
    ''' </summary>
    Private xlApp As Excel.Application
    Private xlBook As Excel.Workbook
    Private xlRange As Excel.Range
    Private xlSheet As Excel.Worksheet
    Private nl As String
    <CharType(30)>
    Private Wtimi As String
    <CharType(4)>
    Private xglbsvnr As String
    <CharType(4)>
    Private xglbsvnrChar As String
    ''' <summary>
    ''' Data structures created in InitializeFields and reached through the afdrifdag, afdrifman,
    ''' afdrifar and athktal* properties.
    ''' </summary>
    Private afdrifdags As afdrifdags_DS
    Private athktal As athktal_DS
#End Region

    ''' <summary>
    ''' Sets every indicator to "0" before anything else can read one.
    ''' </summary>
    Public Sub New()
        Dim idx As Integer = 0
        Do
            Indicators(idx) = "0"c
            idx += 1
        Loop While idx < 100

        ' InitializeFields has to run before the BackColor lines below, because it creates both
        ' cell styles; setting BackColor before that would hit a Nothing reference.
        InitializeFields()
        InitializeComponent()
        BakColorGrar.BackColor = Color.LightGray ' Grátt á röndum
        BakcolorHvitur.BackColor = Color.White   ' Hvítt á röndum

        ' Follows the system icon-title font. The handler below reapplies it when the user changes
        ' window settings.
        Me.Font = System.Drawing.SystemFonts.IconTitleFont
        ' SystemEvents events are static, so this subscription keeps a reference to the form until
        ' RemoveHandler runs in FormClosing.
        AddHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf Me.SystemEvents_UserPreferenceChanged
    End Sub

    ''' <summary>
    ''' Centres the form, starts the idle timer with the global interval and opens the memory file
    ''' before any search writes to it.
    ''' </summary>
    Private Sub MainForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        CenterToScreen()
        Cursor = Cursors.WaitCursor

        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Start()

        MemRikisfFile.Open()

        xglbsvnr = xglbsvnr
        ' The form field takes the global value here. btnLeita_Click may replace it with "1300".
        xglbsvnr = Globals.xglbsvnr

        btnLeita.Focus()

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reapplies the system font only for window-related preference changes; other categories are
    ''' ignored.
    ''' </summary>
    Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As Object, ByVal e As UserPreferenceChangedEventArgs)
        If e.Category = Microsoft.Win32.UserPreferenceCategory.Window Then
            Me.Font = System.Drawing.SystemFonts.IconTitleFont
        End If
    End Sub

    ''' <summary>
    ''' Closes both database files opened by the search. Setting xlApp to Nothing only drops the
    ''' form's reference and does not call Quit, so a visible workbook stays with the user.
    ''' </summary>
    Private Sub MainForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Loka gagnaskrám sem þetta form opnaði
        Me.am0101l.Close()
        Me.am0006p.Close()
        If Me.wVarGertExcel = "1"c Then
            xlApp = Nothing
        End If

        RemoveHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf Me.SystemEvents_UserPreferenceChanged

    End Sub

    ''' <summary>
    ''' Runs the search. It clears the memory file and counters, opens both database files if
    ''' needed, reads am0101l in key order from the lowest possible key, and writes one
    ''' MemRikisfFile row for each record that passes the ATAFDR and ATISAT tests. It then binds the
    ''' grid to the result and disables itself.
    ''' </summary>
    Private Sub btnLeita_Click(sender As Object, e As System.EventArgs) Handles btnLeita.Click

        ' Within this method the local wVarGertExcel hides the form field of the same name.
        Dim wVarGertExcel As Char
        Dim wlkRagnagreip As String
        Dim xls As String = "  "
        wVarGertExcel = "0"c
        ' wlkRagnagreip is a 10-character work area for ATKENN's digits, and xls is the
        ' 2-character key for am0006p.
        wlkRagnagreip = "          "

        Cursor = Cursors.WaitCursor
        ' Empties the memory file so every run starts with no rows. mRRN1 and Teljari restart at
        ' zero to match.
        MemRikisfFile.ClearFileData()
        dataGridView.ClearSelection()

        LblTeljari1.Text = FixedDecimal.ConvertToString(0D, 1, 0, False)
        mRRN1 = 0D
        Teljari = 0D

        ' Opna gagnaskrár ef þær eru lokaðar
        If Not Me.am0101l.IsOpen Then
            ' Each file is opened only when it is closed. Both stay open after the search until
            ' FormClosing.
            Me.am0101l.Open(Globals.ValneroDB, CType(128, AccessMode), False, False, CType(0, ServerCursors))
        End If

        If Not Me.am0006p.IsOpen Then
            Me.am0006p.Open(Globals.ValneroDB, CType(128, AccessMode), False, False, CType(0, ServerCursors))
        End If

        progressBar1.Visible = True

        ' When the global value is "ALLT", the form field xglbsvnr becomes "1300" and a notice is
        ' shown. The test itself reads Globals.xglbsvnr, and in this case Teljari starts at 1
        ' instead of 0.
        If HelperFunctions.CompareStrings(Globals.xglbsvnr, "ALLT") = 0 Then
            xglbsvnr = "1300"
            System.Windows.Forms.MessageBox.Show(Me, "Sveitarfélagi breytt í 1300 fyrir test v/ALLT", "", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk, System.Windows.Forms.MessageBoxDefaultButton.Button1)
            Teljari = FixedDecimal.Truncate(Teljari + 1D, 7, 0, False)
            wVarGertExcel = "1"c
        Else
            wVarGertExcel = "0"c
        End If

        Me.Msg.Text = "Er að leita... "
        ' The bar starts with a maximum of 500 and steps once per match. The loop raises the
        ' maximum by 500 whenever Teljari passes it.
        progressBar1.Maximum = 500
        progressBar1.Value = 1
        Me.label6.Visible = True
        Me.LblTeljari1.Visible = True
        Me.LblTeljaFann.Visible = True
        Me.label7.Visible = True
        progressBar1.PerformStep()

        ' Staðsetja á fyrstu færslu skrárinnar
        Dim personFile As DBFile = am0101l
        ' Positions before the first record: -9999999999 is the smallest value a 10-digit ATKENN
        ' can hold, and KeyPartCount 1 uses only that key part.
        Dim personKey As a.AM0101L.AM0001P1.Key = CType(personFile, am0101l_f).KeyAM0001P1
        personKey.ATKENN = -9999999999D
        personKey.KeyPartCount = 1
        personFile.Seek("*FILE", CType(am0101l, am0101l_f).KeyAM0001P1, 47)
        ekkitil = "0"c
        ' ekkitil becomes "1" when this read sets the "%eof" thread slot, which keeps the loop
        ' from starting. It is set to "0" just before the read, so only this read's result counts.
        Me.am0101l.ReadSeq("*FILE", True, False, Indicators(99))
        ekkitil = If(ekkitil <> "0"c OrElse Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), "1"c, "0"c)

        ' One pass per record read. The two tests below decide whether a memory row is written,
        ' while Teljari counts every record.
        Do While ekkitil = "0"c

            ' Aðeins þeir sem ekki eru fluttir
            If HelperFunctions.CompareStrings(Me.ATAFDR, "    ") = 0 Then
                ' Ríkisfang annað en íslenskt
                If HelperFunctions.CompareStrings(Me.ATISAT.Trim(), "IS") <> 0 Then

                    ' MergeRight places ATKENN's 10 digits in wlkRagnagreip, and the next line
                    ' puts a dash after the sixth character. For example, 1234567890 becomes
                    ' "123456-7890", exactly 11 characters.
                    wlkRagnagreip = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ATKENN, 10, 0), wlkRagnagreip)
                    Me.mKtal = FixedString.AdjustRightLength(HelperFunctions.DoBuiltInSubSt(wlkRagnagreip, 1, 6) & "-" & HelperFunctions.DoBuiltInSubSt(wlkRagnagreip, 7, 4), 11)

                    Me.mNafn = Me.ATNAFN
                    Me.mHeimili = Me.ATHEIM
                    ' ATPONR is a 3-digit decimal. ToString gives its digits without padding, and
                    ' the result is fitted to 3 characters.
                    Me.mponr = FixedString.AdjustRightLength(Me.ATPONR.ToString(), 3)

                    Me.mRikisfang = FixedString.AdjustRightLength(Me.ATISAT, 25)
                    ' ATFART is shown as its plain digits, fitted to 10 characters.
                    Me.mFart = FixedString.AdjustRightLength(Me.ATFART.ToString(), 10)

                    ' Fletta upp heiti ríkisfangs í landaskrá
                    xls = MemUnit.MergeLeft(Me.ATISAT, xls)
                    ' xls now holds ATISAT placed left in its two characters. ekkitil is reset
                    ' here because it now serves as the not-found flag of the country lookup.
                    ekkitil = "0"c

                    Dim countryFile As DBFile = am0006p
                    Dim countryKey As Rikisfong_WindowsDF.Rikisfong_am0006p.AM0006P1.Key = CType(countryFile, am0006p_f).KeyAM0006P1
                    countryKey.ARIFKO = xls
                    countryKey.KeyPartCount = 1
                    ' ChainKey reads the am0006p record whose ARIFKO equals xls. On success ARFANG
                    ' is filled; otherwise the "%notfound" slot is set and ekkitil becomes "1".
                    countryFile.ChainKey("*FILE", CType(am0006p, am0006p_f).KeyAM0006P1, False)
                    ekkitil = If(ekkitil <> "0"c OrElse Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "1"c, "0"c)

                    ' The country column reads code, dash and name; for example, code "AB" with a
                    ' found name gives "AB-" followed by the trimmed ARFANG. A missing code gets
                    ' the fixed text instead, and either result is cut or padded to 25 characters.
                    If ekkitil = "0"c Then
                        Me.mRikisfang = FixedString.AdjustRightLength(Me.ATISAT.Trim() & "-" & Me.ARFANG.Trim(), 25)
                    Else
                        Me.mRikisfang = FixedString.AdjustRightLength(Me.ATISAT.Trim() & "-" & "Ekki til í landaskrá".Trim(), 25)
                    End If

                    ' mRRN1 is both the number stored with this row and the running match count
                    ' shown in LblTeljaFann.
                    mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)
                    LblTeljaFann.Text = FixedDecimal.ConvertToString(mRRN1, 5, 0, False)
                    ' Write adds a new memory-file row from the m* fields through
                    ' MemRikisfFile_f.populateBuffer, which trims trailing blanks.
                    MemRikisfFile.Write("MemFileFmt1", Indicators)
                    progressBar1.PerformStep()
                    ' Repaints the form so the counters and the bar move during the loop, which
                    ' runs on the UI thread.
                    MyBase.Refresh()

                End If
            End If

            Teljari = FixedDecimal.Truncate(Teljari + 1D, 7, 0, False)

            ' For example, at the 501st record Teljari is 501 > 500, so the maximum becomes 1000
            ' and the bar restarts near the start. It is raised again after record 1000.
            If AVRConvert.ToInt32(Teljari) > progressBar1.Maximum Then
                progressBar1.Maximum = progressBar1.Maximum + 500
                progressBar1.Value = 1
                progressBar1.PerformStep()
            End If

            LblTeljari1.Text = FixedDecimal.ConvertToString(Teljari, 7, 0, False)

            ' This reset is needed: a failed country lookup leaves ekkitil at "1", which would
            ' otherwise end the scan at the read test below.
            ekkitil = "0"c
            Me.am0101l.ReadSeq("*FILE", True, False, Indicators(99))
            ekkitil = If(ekkitil <> "0"c OrElse Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), "1"c, "0"c)

        Loop

        progressBar1.Visible = False
        Me.LblTeljari1.Visible = False
        Me.label6.Visible = False

        ' With no matches, one placeholder row with a message in the name column is written so the
        ' grid is not empty. mRRN1 is set to 1 so memRecFjoldi counts that row, and the export and
        ' copy buttons are hidden.
        If mRRN1 = 0D Then
            mRRN1 = 1D
            Me.mNafn = "Engar færslur fundust!" & Space(9)
            Me.mKtal = Space(11)
            Me.mRikisfang = Space(25)
            Me.mFart = Space(10)
            Me.mponr = "   "
            MemRikisfFile.Write("MemFileFmt1", Indicators)
            btnExcel1.Visible = False
            btnClip.Visible = False
        Else
            btnClip.Visible = True
            btnExcel1.Visible = True
            btnExcel1.Focus()
        End If

        ' Fixes the row count that the Excel export will read back.
        memRecFjoldi = mRRN1

        ' The grid binds directly to the memory file's first table, so it shows the trimmed stored
        ' values.
        dataGridView.DataSource = MemRikisfFile.DataSet.Tables(0)

        dataGridView.AutoResizeColumns()

        ' After a search the button stays disabled for this form, so the grid keeps this run's
        ' rows.
        btnLeita.Enabled = False
        Me.progressBar1.Visible = False
        Me.Msg.Text = "Nú er hægt að afrita gögn eða flytja í Excel"
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs for every cell formatted. Whenever the cell's column header is one of the four listed
    ''' texts, that whole column's default alignment is set to centred, so the setting also covers
    ''' the column's other cells.
    ''' </summary>
    Private Sub dataGridView_CellFormatting_1(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dataGridView.CellFormatting

        If HelperFunctions.CompareStrings(dataGridView.Columns(e.ColumnIndex).HeaderText.ToString(), "Kennitala") = 0 Then
            dataGridView.Columns(e.ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If

        If HelperFunctions.CompareStrings(dataGridView.Columns(e.ColumnIndex).HeaderText.ToString(), "Póstnúmer") = 0 Then
            dataGridView.Columns(e.ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If

        If HelperFunctions.CompareStrings(dataGridView.Columns(e.ColumnIndex).HeaderText.ToString(), "Skattsv.félag") = 0 Then
            dataGridView.Columns(e.ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If

        If HelperFunctions.CompareStrings(dataGridView.Columns(e.ColumnIndex).HeaderText.ToString(), "Umboðsaðili") = 0 Then
            dataGridView.Columns(e.ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If

    End Sub

    ''' <summary>
    ''' Builds a new, visible Excel workbook: title merged over A1:E1, creation date in row 2, time
    ''' in row 3 and column headers in row 5. From row 6 on comes one row per memory-file record,
    ''' read back by record number from 1 to memRecFjoldi.
    ''' </summary>
    Private Sub btnExcel1_Click(sender As Object, e As EventArgs) Handles btnExcel1.Click
        '----------------------------------------------------------------------------
        ' vinnsla sem hefst eftir að Excel hnappur er ýttur á
        '----------------------------------------------------------------------------

        Dim Xtxt As String = Space(35)

        wVarGertExcel = "1"c
        Msg.Text = "Er að skrifa út í Excel..."
        progressBar1.Visible = True

        progressBar1.Minimum = 0
        progressBar1.Value = 0
        ' One step per exported row, plus one for the header block.
        progressBar1.Maximum = AVRConvert.ToInt32(memRecFjoldi)
        progressBar1.Step = 1
        Msg.Text = "Er að opna Excel og set gögnin þangað..."

        Dim lastRec, i, count As Decimal
        Dim range, rangeEnd As String

        Dim culture = Thread.CurrentThread.CurrentCulture
        ' The Excel calls run under en-US. The caller's culture is saved first and put back once
        ' the sheet is finished.
        Thread.CurrentThread.CurrentCulture = CultureInfo.CreateSpecificCulture("en-US")
        MyBase.Refresh()

        Cursor = Cursors.WaitCursor

        xlApp = New Excel.Application
        xlBook = xlApp.Workbooks.Add
        xlApp.Visible = True
        xlApp.WindowState = Excel.XlWindowState.xlNormal
        ' Sheet index 1 is the workbook's first sheet, renamed for the export.
        xlSheet = TryCast(xlBook.Sheets(1D), Excel.Worksheet)
        xlSheet.Name = "Rikisfong"

        wDagur = 0D
        wklukkudagur = System.DateTime.Now
        ' Day, month and year are joined with dots and no zero padding, while the minute uses
        ' "00". For example, 9 hours 5 minutes gives "9:05", written as "Kl. 9:05".
        Xtxt = FixedString.AdjustRightLength(wklukkudagur.Day.ToString & "." & wklukkudagur.Month.ToString & "." & wklukkudagur.Year.ToString, 35)

        Wklukka = FixedString.AdjustRightLength(wklukkudagur.Hour.ToString & ":" & wklukkudagur.Minute.ToString("00"), 8)
        Wtimi = FixedString.AdjustRightLength("Kl. " & Wklukka, 30)

        ' Vista fyrirsögn
        xlSheet.Cells(1, 1) = "Íbúasýn - aðilar með erlend ríkisföng"
        ' The title is merged and centred over A to E, while the header row below spans A to F.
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

        xlApp.Cells(2, 1) = "Gert: " & Xtxt.Trim
        xlApp.Cells(3, 1) = Wtimi.Trim

        ' Only column A of rows 2 and 3 is centred and given the small Arial font.
        xlRange = xlSheet.Range("A2", "A3")
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
        End With

        progressBar1.PerformStep()

        ' Vista dálkaheiti
        xlApp.Cells(5, 1) = "Kennitala"
        xlApp.Cells(5, 2) = "Nafn"
        xlApp.Cells(5, 3) = "Heimili"
        xlApp.Cells(5, 4) = "Pónr"
        xlApp.Cells(5, 5) = "Ríkisfang"
        xlApp.Cells(5, 6) = "F.ár"
        xlRange = xlSheet.Range("A5", "F5")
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

        ' B5:B6 are left-aligned. The data rows get their alignment again after the loop.
        range = "B5"
        rangeEnd = "B6"
        xlRange = xlSheet.Range(range, rangeEnd)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
        End With

        ' count is the sheet row for the next record; data starts at row 6, under the header row
        ' 5. i is the memory-file record number.
        count = 6D
        lastRec = memRecFjoldi
        i = 1D
        Do Until i > lastRec

            ekkitil = "0"c
            ' ChainRRN loads record number i into the m* fields through populateFields, which pads
            ' them back to their widths. A missing record or indicator 98 set to a value other
            ' than "0" stops the export early.
            MemRikisfFile.ChainRRN("*FILE", AVRConvert.ToInt32(i), False, Indicators(98))
            ekkitil = If(ekkitil <> "0"c OrElse Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "1"c, "0"c)

            If In98 <> "0"c OrElse ekkitil = "1"c Then
                Exit Do
            End If

            progressBar1.PerformStep()
            progressBar1.Refresh()
            xlApp.Cells(count, 1) = Me.mKtal
            xlApp.Cells(count, 2) = Me.mNafn
            xlApp.Cells(count, 3) = Me.mHeimili
            xlApp.Cells(count, 4) = Me.mponr
            xlApp.Cells(count, 5) = Me.mRikisfang
            xlApp.Cells(count, 6) = Me.mFart
            ' count is the next free sheet row, kept to 7 digits.
            count = FixedDecimal.Truncate(count + 1D, 7, 0, False)
            i = FixedDecimal.Truncate(i + 1D, 5, 0, False)
        Loop

        ' After the loop count is one past the last data row. For example, 3 records fill rows 6
        ' to 8 and leave count at 9, so these ranges run from row 6 to row 9.
        range = "A" & FixedDecimal.ConvertToString(6D, 1, 0, False)
        rangeEnd = "A" & FixedDecimal.ConvertToString(count, 7, 0, False)
        xlRange = xlSheet.Range(range, rangeEnd)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "0#########"
        End With

        range = "B" & FixedDecimal.ConvertToString(6D, 1, 0, False)
        rangeEnd = "C" & FixedDecimal.ConvertToString(count, 7, 0, False)
        xlRange = xlSheet.Range(range, rangeEnd)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
            .NumberFormat = "0"
        End With

        ' Columns D to F hold the postal code, country and F.ár values, all centred.
        range = "D" & FixedDecimal.ConvertToString(6D, 1, 0, False)
        rangeEnd = "F" & FixedDecimal.ConvertToString(count, 7, 0, False)
        xlRange = xlSheet.Range(range, rangeEnd)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .NumberFormat = "0"
        End With

        ' Aðlaga breidd á dálkum að innihaldi
        xlRange = xlSheet.Columns
        ' AutoFit runs over all columns once the data is in, so widths follow the longest entry in
        ' each column.
        xlRange.AutoFit()

        progressBar1.Visible = False
        Cursor = Cursors.Default
        Msg.Text = "Búið að skrifa, er að birta Excel..."

        ' The saved culture is restored before the message box, so later UI text uses the user's
        ' setting.
        Thread.CurrentThread.CurrentCulture = culture

        System.Windows.Forms.MessageBox.Show(Me, "Yfirfærslu í Excel lauk eðlilega", "Íbúasýn - Excel yfirfærslu lokið", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk, System.Windows.Forms.MessageBoxDefaultButton.Button1)
        Msg.Text = "Nú er hægt að afrita gögn eða flytja í Excel"

        btnExit.Focus()

    End Sub

    ''' <summary>
    ''' Closing the form raises FormClosing, which closes the database files.
    ''' </summary>
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnClip_Click(sender As Object, e As EventArgs) Handles btnClip.Click
        ' With FullRowSelect this copies the selected rows. With nothing selected nothing is
        ' copied.
        If dataGridView.SelectedCells.Count > 0 Then Clipboard.SetDataObject(dataGridView.GetClipboardContent())
    End Sub

    Private Sub Msg_Click(sender As Object, e As EventArgs) Handles Msg.Click

    End Sub

    ''' <summary>
    ''' Restarts the idle countdown: disabling and re-enabling the timer resets its elapsed time,
    ''' and the interval is reread from the global value.
    ''' </summary>
    Private Sub UpDateTimer()
        Me.timer1.Enabled = False
        Me.timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        Me.timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Fires only when no restart happened within the interval, and closes the form as an idle
    ''' timeout.
    ''' </summary>
    Private Sub timer1_Tick(sender As Object, e As EventArgs) Handles timer1.Tick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only movement over the form's own surface raises this event, so the pointer over child
    ''' controls does not restart the countdown.
    ''' </summary>
    Private Sub Rikisfong_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        UpDateTimer()
    End Sub

#Region " Indicator and DS properties"
    ''' <summary>
    ''' Named access to slots 99 and 98 of Indicators. In98 is tested after each ChainRRN in the
    ''' export.
    ''' </summary>
    <IndicatorType()>
    Private Property In99 As Char
        <IndicatorType()>
        Get
            Return Indicators(99)
        End Get
        Set(value As Char)
            Indicators(99) = value
        End Set
    End Property

    <IndicatorType()>
    Private Property In98 As Char
        <IndicatorType()>
        Get
            Return Indicators(98)
        End Get
        Set(value As Char)
            Indicators(98) = value
        End Set
    End Property

    ''' <summary>
    ''' The setters fit each value to its fixed width before storing it in afdrifdags: 2 characters
    ''' for day and month, 4 for afdrifar.
    ''' </summary>
    <CharType(2)>
    Private Property afdrifdag As String
        <CharType(2)>
        Get
            Return afdrifdags.afdrifdag
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 2)
            afdrifdags.afdrifdag = value
        End Set
    End Property

    <CharType(2)>
    Private Property afdrifman As String
        <CharType(2)>
        Get
            Return afdrifdags.afdrifman
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 2)
            afdrifdags.afdrifman = value
        End Set
    End Property

    <CharType(4)>
    Private Property afdrifar As String
        <CharType(4)>
        Get
            Return afdrifdags.afdrifar
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            afdrifdags.afdrifar = value
        End Set
    End Property

    ''' <summary>
    ''' Setters truncate a value to the declared digits before storing it in athktal: 2 digits here
    ''' and for athktalman and athktalar, 4 for athktalrest.
    ''' </summary>
    <FixedDecimalType2(2, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private Property athktaldag As Decimal
        <FixedDecimalType2(2, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
        Get
            Return athktal.athktaldag
        End Get
        Set(value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            athktal.athktaldag = value
        End Set
    End Property

    <FixedDecimalType2(2, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private Property athktalman As Decimal
        <FixedDecimalType2(2, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
        Get
            Return athktal.athktalman
        End Get
        Set(value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            athktal.athktalman = value
        End Set
    End Property

    <FixedDecimalType2(2, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private Property athktalar As Decimal
        <FixedDecimalType2(2, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
        Get
            Return athktal.athktalar
        End Get
        Set(value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            athktal.athktalar = value
        End Set
    End Property

    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private Property athktalrest As Decimal
        <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
        Get
            Return athktal.athktalrest
        End Get
        Set(value As Decimal)
            value = FixedDecimal.Truncate(value, 4, 0, False)
            athktal.athktalrest = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Gives every record field its blank-filled start value of the declared width, while the
    ''' decimal fields keep their default of 0. It also creates both data structures and all three
    ''' file objects. Only the memory file is opened here; btnLeita_Click opens the database files.
    ''' </summary>
    Private Sub InitializeFields()
        athktal = New athktal_DS()
        afdrifdags = New afdrifdags_DS()
        ATEINK = " "
        ATNAFN = Space(31)
        ATRANA = Space(31)
        ATHEIM = Space(21)
        ATHEIT = Space(21)
        ATKYN = " "
        ATHJU = " "
        ATSOKN = "   "
        ATBANN = " "
        ATBTIL = Space(31)
        ATAFDR = "    "
        ATSVFE = "    "
        ATREKF = " "
        ATREK2 = "  "
        ATSEMI = Space(16)
        ATSVF2 = "    "
        ATSVF3 = "    "
        ATISAT = "     "
        ATVASK = Space(10)
        ATADSE = Space(12)
        ATSILO = Space(12)
        ATL112 = Space(12)
        ATNYRA = " "
        ' The file objects get a back-reference to the form so their populate methods can read and
        ' write its fields.
        am0101l = New am0101l_f(Me, "amfil/am0101l", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        ARIFKO = "  "
        ARFANG = Space(21)
        am0006p = New am0006p_f(Me, "amfil/am0006p", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        mKtal = Space(11)
        mNafn = Space(31)
        mHeimili = Space(21)
        mponr = "   "
        mRikisfang = Space(25)
        mFart = Space(10)
        MemRikisfFile = New MemRikisfFile_f(Me)
        MemRikisfFile.Open()
        BakColorGrar = New DataGridViewCellStyle()
        BakcolorHvitur = New DataGridViewCellStyle()
        ekkitil = "0"c
        Wklukka = Space(8)
        wVarGertExcel = "0"c
        nl = System.Environment.NewLine
        Wtimi = Space(30)
        xglbsvnr = "    "
        xglbsvnrChar = "    "
    End Sub

#Region " DS CODE"

    ''' <summary>
    ''' 8-character structure: afdrifdag at offset 0 and afdrifman at offset 2, 2 characters each,
    ''' then afdrifar at offset 4 with 4 characters.
    ''' </summary>
    <DSBufferLength(8), DSLength(8)>
    Public NotInheritable Class afdrifdags_DS
        Implements IDS2

        <CharType(2)>
        Public afdrifdag As String
        <CharType(2)>
        Public afdrifman As String
        <CharType(4)>
        Public afdrifar As String

        Public Sub New()
            initFields()
        End Sub

        Public Sub initFields() Implements IDS2.initFields
            afdrifdag = "  "
            afdrifman = "  "
            afdrifar = "    "
        End Sub

        ''' <summary>
        ''' Dump and DumpToBuffer build the same 8-character string from the three fields in layout
        ''' order.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim buffer(7) As Char
            FixedString.GetChars(afdrifdag, buffer, 0, 2)
            FixedString.GetChars(afdrifman, buffer, 2, 2)
            FixedString.GetChars(afdrifar, buffer, 4, 4)
            Return New String(buffer)
        End Function

        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function

        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim buffer(7) As Char
            FixedString.GetChars(afdrifdag, buffer, 0, 2)
            FixedString.GetChars(afdrifman, buffer, 2, 2)
            FixedString.GetChars(afdrifar, buffer, 4, 4)
            Return New String(buffer)
        End Function

        ''' <summary>
        ''' Load and LoadFromBuffer read the first 8 characters of theString into the fields. A
        ''' shorter string throws InvalidSourceLengthException, and characters beyond 8 are ignored.
        ''' </summary>
        Public Sub Load(ByVal theString As String) Implements IDS2.Load
            If theString.Length < 8 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim buffer(7) As Char
            theString.CopyTo(0, buffer, 0, 8)
            afdrifdag = FixedString.SetChars(afdrifdag, buffer, 0, 2)
            afdrifman = FixedString.SetChars(afdrifman, buffer, 2, 2)
            afdrifar = FixedString.SetChars(afdrifar, buffer, 4, 4)
        End Sub

        Public Sub LoadFromBuffer(ByVal theString As String) Implements IDS2.LoadFromBuffer
            If theString.Length < 8 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim buffer(7) As Char
            theString.CopyTo(0, buffer, 0, 8)
            afdrifdag = FixedString.SetChars(afdrifdag, buffer, 0, 2)
            afdrifman = FixedString.SetChars(afdrifman, buffer, 2, 2)
            afdrifar = FixedString.SetChars(afdrifar, buffer, 4, 4)
        End Sub

        ''' <summary>
        ''' Sets the same blanks as initFields.
        ''' </summary>
        Public Sub Clear() Implements IDS2.Clear
            afdrifdag = "  "
            afdrifman = "  "
            afdrifar = "    "
        End Sub

        Public ReadOnly Property Length() As Integer Implements IDS2.Length
            Get
                Return 8
            End Get
        End Property

        Public ReadOnly Property BufferLength() As Integer Implements IDS2.BufferLength
            Get
                Return 8
            End Get
        End Property

        ''' <summary>
        ''' Passes each field to the program call under its qualified name. ParmToObject reads them
        ''' back under the same names.
        ''' </summary>
        Public Sub ObjectToParm(ByVal Pgm As As400Program, ByVal parmList As Integer(), ByVal parmPosition As Integer) Implements IDS2.ObjectToParm
            Pgm.ObjectToParm(afdrifdag, "afdrifdags.afdrifdag", parmList)
            Pgm.ObjectToParm(afdrifman, "afdrifdags.afdrifman", parmList)
            Pgm.ObjectToParm(afdrifar, "afdrifdags.afdrifar", parmList)
        End Sub

        Public Sub ParmToObject(ByVal Pgm As As400Program, ByVal parmList As Integer(), ByVal parmPosition As Integer) Implements IDS2.ParmToObject
            afdrifdag = Convert.ToString(Pgm.ParmToObject(GetType(String), "afdrifdags.afdrifdag", parmList))
            afdrifman = Convert.ToString(Pgm.ParmToObject(GetType(String), "afdrifdags.afdrifman", parmList))
            afdrifar = Convert.ToString(Pgm.ParmToObject(GetType(String), "afdrifdags.afdrifar", parmList))
        End Sub
    End Class

    ''' <summary>
    ''' 10-character structure of zoned decimals: athktaldag, athktalman and athktalar have 2 digits
    ''' each at offsets 0, 2 and 4, and athktalrest has 4 digits at offset 6.
    ''' </summary>
    <DSBufferLength(10), DSLength(10)>
    Public NotInheritable Class athktal_DS
        Implements IDS2

        <FixedDecimalType2(2, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
        Public athktaldag As Decimal
        <FixedDecimalType2(2, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
        Public athktalman As Decimal
        <FixedDecimalType2(2, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
        Public athktalar As Decimal
        <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
        Public athktalrest As Decimal

        ''' <summary>
        ''' Writes each value as zoned digits into its slot. DumpToBuffer builds the same string.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim buffer(9) As Char
            HelperFunctions.GetZoned(athktaldag, buffer, 0, 2, 0)
            HelperFunctions.GetZoned(athktalman, buffer, 2, 2, 0)
            HelperFunctions.GetZoned(athktalar, buffer, 4, 2, 0)
            HelperFunctions.GetZoned(athktalrest, buffer, 6, 4, 0)
            Return New String(buffer)
        End Function

        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function

        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim buffer(9) As Char
            HelperFunctions.GetZoned(athktaldag, buffer, 0, 2, 0)
            HelperFunctions.GetZoned(athktalman, buffer, 2, 2, 0)
            HelperFunctions.GetZoned(athktalar, buffer, 4, 2, 0)
            HelperFunctions.GetZoned(athktalrest, buffer, 6, 4, 0)
            Return New String(buffer)
        End Function

        ''' <summary>
        ''' Follows the same length rule as afdrifdags_DS but with 10 characters, and parses each
        ''' slot as zoned digits.
        ''' </summary>
        Public Sub Load(ByVal theString As String) Implements IDS2.Load
            If theString.Length < 10 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim buffer(9) As Char
            theString.CopyTo(0, buffer, 0, 10)
            athktaldag = HelperFunctions.GetDecimalFromZoned(buffer, 0, 2, 0)
            athktalman = HelperFunctions.GetDecimalFromZoned(buffer, 2, 2, 0)
            athktalar = HelperFunctions.GetDecimalFromZoned(buffer, 4, 2, 0)
            athktalrest = HelperFunctions.GetDecimalFromZoned(buffer, 6, 4, 0)
        End Sub

        Public Sub LoadFromBuffer(ByVal theString As String) Implements IDS2.LoadFromBuffer
            If theString.Length < 10 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim buffer(9) As Char
            theString.CopyTo(0, buffer, 0, 10)
            athktaldag = HelperFunctions.GetDecimalFromZoned(buffer, 0, 2, 0)
            athktalman = HelperFunctions.GetDecimalFromZoned(buffer, 2, 2, 0)
            athktalar = HelperFunctions.GetDecimalFromZoned(buffer, 4, 2, 0)
            athktalrest = HelperFunctions.GetDecimalFromZoned(buffer, 6, 4, 0)
        End Sub

        ''' <summary>
        ''' Clear also serves as initFields, so both set all four values to 0. The class has no
        ''' constructor, so new instances start at 0 from the Decimal default.
        ''' </summary>
        Public Sub Clear() Implements IDS2.Clear, IDS2.initFields
            athktaldag = 0D
            athktalman = 0D
            athktalar = 0D
            athktalrest = 0D
        End Sub

        Public ReadOnly Property Length() As Integer Implements IDS2.Length
            Get
                Return 10
            End Get
        End Property

        Public ReadOnly Property BufferLength() As Integer Implements IDS2.BufferLength
            Get
                Return 10
            End Get
        End Property

        Public Sub ObjectToParm(ByVal Pgm As As400Program, ByVal parmList As Integer(), ByVal parmPosition As Integer) Implements IDS2.ObjectToParm
            Pgm.ObjectToParm(athktaldag, "athktal.athktaldag", parmList)
            Pgm.ObjectToParm(athktalman, "athktal.athktalman", parmList)
            Pgm.ObjectToParm(athktalar, "athktal.athktalar", parmList)
            Pgm.ObjectToParm(athktalrest, "athktal.athktalrest", parmList)
        End Sub

        Public Sub ParmToObject(ByVal Pgm As As400Program, ByVal parmList As Integer(), ByVal parmPosition As Integer) Implements IDS2.ParmToObject
            athktaldag = Convert.ToDecimal(Pgm.ParmToObject(GetType(Decimal), "athktal.athktaldag", parmList))
            athktalman = Convert.ToDecimal(Pgm.ParmToObject(GetType(Decimal), "athktal.athktalman", parmList))
            athktalar = Convert.ToDecimal(Pgm.ParmToObject(GetType(Decimal), "athktal.athktalar", parmList))
            athktalrest = Convert.ToDecimal(Pgm.ParmToObject(GetType(Decimal), "athktal.athktalrest", parmList))
        End Sub
    End Class

#End Region

#Region " DATA FILES"

    ''' <summary>
    ''' Links am0101l to the form. allocateBuffer creates the record buffer and the key objects that
    ''' btnLeita_Click fills. populateFields copies a buffered record into the parent's AT* fields,
    ''' and populateBuffer copies them the other way.
    ''' </summary>
    Private Class am0101l_f
        Inherits DBFile
        Private buffer As a.AM0101L
        Private parent As Rikisfong
        ''' <summary>
        ''' KeyAM0001P1 receives the starting key in btnLeita_Click before the Seek.
        ''' </summary>
        Public KeyAM0001P1 As a.AM0101L.AM0001P1.Key
        Public KezAM0001P1 As a.AM0101L.AM0001P1.Key

        Public Sub New(ByVal parent As Rikisfong, ByVal DbgFilePath As String, ByVal DbgPosition As String, ByVal DbgLineNumber As Integer,
          ByVal DbgName As String, ByVal DbgIsReferenced As Boolean, ByVal DbgSize As Integer, ByVal DbgOpenMode As String,
          ByVal DbgRecordFormat As String, ByVal DbgRecordFormatAccess As String, ByVal DbgUsage As Boolean,
          ByVal DbgIsVisible As Boolean, ByVal DbgDesignReload As System.Action)
            MyBase.New("am0101l", DbgFilePath, DbgPosition, DbgLineNumber, DbgName, DbgIsReferenced, DbgSize, DbgOpenMode,
              DbgRecordFormat, DbgRecordFormatAccess, DbgUsage, DbgIsVisible, DbgDesignReload)
            Me.parent = parent
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New a.AM0101L()
            KeyAM0001P1 = New a.AM0101L.AM0001P1.Key()
            KezAM0001P1 = New a.AM0101L.AM0001P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(ByVal recordFormatName As String)
            Dim brw As a.AM0101L.AM0001P1 = buffer.RecordAM0001P1
            With parent
                brw.ATEINK = .ATEINK
                brw.ATKENN = .ATKENN
                brw.ATNAFN = .ATNAFN
                brw.ATRANA = .ATRANA
                brw.ATHEIM = .ATHEIM
                brw.ATHEIT = .ATHEIT
                brw.ATPONR = .ATPONR
                brw.ATFDAG = .ATFDAG
                brw.ATFMAN = .ATFMAN
                brw.ATFART = .ATFART
                brw.ATKYN = .ATKYN
                brw.ATFJSK = .ATFJSK
                brw.ATHJU = .ATHJU
                brw.ATMAKI = .ATMAKI
                brw.ATUMBM = .ATUMBM
                brw.ATSOKN = .ATSOKN
                brw.ATBANN = .ATBANN
                brw.ATKEVI = .ATKEVI
                brw.ATBTIL = .ATBTIL
                brw.ATAFDR = .ATAFDR
                brw.ATDAGS = .ATDAGS
                brw.ATSVFE = .ATSVFE
                brw.ATREKF = .ATREKF
                brw.ATREK2 = .ATREK2
                brw.ATSEMI = .ATSEMI
                brw.ATPOHO = .ATPOHO
                brw.ATPOPO = .ATPOPO
                brw.ATSVF2 = .ATSVF2
                brw.ATSVF3 = .ATSVF3
                brw.ATAVGR = .ATAVGR
                brw.ATISAT = .ATISAT
                brw.ATVASK = .ATVASK
                brw.ATDABR = .ATDABR
                brw.ATADSE = .ATADSE
                brw.ATSILO = .ATSILO
                brw.ATL112 = .ATL112
                brw.ATNYSK = .ATNYSK
                brw.ATNYRA = .ATNYRA
                brw.ATKDAG = .ATKDAG
            End With
        End Sub

        ''' <summary>
        ''' Copies only the named fields. The names are upper-cased in the caller's array before the
        ''' lookups, so matching ignores case and the array is changed in place.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal recordFormatName As String, ByVal fields() As String)
            Dim brw As a.AM0101L.AM0001P1 = buffer.RecordAM0001P1
            With parent

                Dim i As Integer = 0
                Do
                    fields(i) = fields(i).ToUpper()
                    i += 1
                Loop While i < fields.Length
                If System.Array.IndexOf(fields, "ATEINK") >= 0 Then
                    brw.ATEINK = .ATEINK
                End If
                If System.Array.IndexOf(fields, "ATKENN") >= 0 Then
                    brw.ATKENN = .ATKENN
                End If
                If System.Array.IndexOf(fields, "ATNAFN") >= 0 Then
                    brw.ATNAFN = .ATNAFN
                End If
                If System.Array.IndexOf(fields, "ATRANA") >= 0 Then
                    brw.ATRANA = .ATRANA
                End If
                If System.Array.IndexOf(fields, "ATHEIM") >= 0 Then
                    brw.ATHEIM = .ATHEIM
                End If
                If System.Array.IndexOf(fields, "ATHEIT") >= 0 Then
                    brw.ATHEIT = .ATHEIT
                End If
                If System.Array.IndexOf(fields, "ATPONR") >= 0 Then
                    brw.ATPONR = .ATPONR
                End If
                If System.Array.IndexOf(fields, "ATFDAG") >= 0 Then
                    brw.ATFDAG = .ATFDAG
                End If
                If System.Array.IndexOf(fields, "ATFMAN") >= 0 Then
                    brw.ATFMAN = .ATFMAN
                End If
                If System.Array.IndexOf(fields, "ATFART") >= 0 Then
                    brw.ATFART = .ATFART
                End If
                If System.Array.IndexOf(fields, "ATKYN") >= 0 Then
                    brw.ATKYN = .ATKYN
                End If
                If System.Array.IndexOf(fields, "ATFJSK") >= 0 Then
                    brw.ATFJSK = .ATFJSK
                End If
                If System.Array.IndexOf(fields, "ATHJU") >= 0 Then
                    brw.ATHJU = .ATHJU
                End If
                If System.Array.IndexOf(fields, "ATMAKI") >= 0 Then
                    brw.ATMAKI = .ATMAKI
                End If
                If System.Array.IndexOf(fields, "ATUMBM") >= 0 Then
                    brw.ATUMBM = .ATUMBM
                End If
                If System.Array.IndexOf(fields, "ATSOKN") >= 0 Then
                    brw.ATSOKN = .ATSOKN
                End If
                If System.Array.IndexOf(fields, "ATBANN") >= 0 Then
                    brw.ATBANN = .ATBANN
                End If
                If System.Array.IndexOf(fields, "ATKEVI") >= 0 Then
                    brw.ATKEVI = .ATKEVI
                End If
                If System.Array.IndexOf(fields, "ATBTIL") >= 0 Then
                    brw.ATBTIL = .ATBTIL
                End If
                If System.Array.IndexOf(fields, "ATAFDR") >= 0 Then
                    brw.ATAFDR = .ATAFDR
                End If
                If System.Array.IndexOf(fields, "ATDAGS") >= 0 Then
                    brw.ATDAGS = .ATDAGS
                End If
                If System.Array.IndexOf(fields, "ATSVFE") >= 0 Then
                    brw.ATSVFE = .ATSVFE
                End If
                If System.Array.IndexOf(fields, "ATREKF") >= 0 Then
                    brw.ATREKF = .ATREKF
                End If
                If System.Array.IndexOf(fields, "ATREK2") >= 0 Then
                    brw.ATREK2 = .ATREK2
                End If
                If System.Array.IndexOf(fields, "ATSEMI") >= 0 Then
                    brw.ATSEMI = .ATSEMI
                End If
                If System.Array.IndexOf(fields, "ATPOHO") >= 0 Then
                    brw.ATPOHO = .ATPOHO
                End If
                If System.Array.IndexOf(fields, "ATPOPO") >= 0 Then
                    brw.ATPOPO = .ATPOPO
                End If
                If System.Array.IndexOf(fields, "ATSVF2") >= 0 Then
                    brw.ATSVF2 = .ATSVF2
                End If
                If System.Array.IndexOf(fields, "ATSVF3") >= 0 Then
                    brw.ATSVF3 = .ATSVF3
                End If
                If System.Array.IndexOf(fields, "ATAVGR") >= 0 Then
                    brw.ATAVGR = .ATAVGR
                End If
                If System.Array.IndexOf(fields, "ATISAT") >= 0 Then
                    brw.ATISAT = .ATISAT
                End If
                If System.Array.IndexOf(fields, "ATVASK") >= 0 Then
                    brw.ATVASK = .ATVASK
                End If
                If System.Array.IndexOf(fields, "ATDABR") >= 0 Then
                    brw.ATDABR = .ATDABR
                End If
                If System.Array.IndexOf(fields, "ATADSE") >= 0 Then
                    brw.ATADSE = .ATADSE
                End If
                If System.Array.IndexOf(fields, "ATSILO") >= 0 Then
                    brw.ATSILO = .ATSILO
                End If
                If System.Array.IndexOf(fields, "ATL112") >= 0 Then
                    brw.ATL112 = .ATL112
                End If
                If System.Array.IndexOf(fields, "ATNYSK") >= 0 Then
                    brw.ATNYSK = .ATNYSK
                End If
                If System.Array.IndexOf(fields, "ATNYRA") >= 0 Then
                    brw.ATNYRA = .ATNYRA
                End If
                If System.Array.IndexOf(fields, "ATKDAG") >= 0 Then
                    brw.ATKDAG = .ATKDAG
                End If

            End With
        End Sub

        Protected Overrides Sub populateFields()
            Dim brw As a.AM0101L.AM0001P1 = buffer.RecordAM0001P1
            With parent
                .ATEINK = brw.ATEINK
                .ATKENN = brw.ATKENN
                .ATNAFN = brw.ATNAFN
                .ATRANA = brw.ATRANA
                .ATHEIM = brw.ATHEIM
                .ATHEIT = brw.ATHEIT
                .ATPONR = brw.ATPONR
                .ATFDAG = brw.ATFDAG
                .ATFMAN = brw.ATFMAN
                .ATFART = brw.ATFART
                .ATKYN = brw.ATKYN
                .ATFJSK = brw.ATFJSK
                .ATHJU = brw.ATHJU
                .ATMAKI = brw.ATMAKI
                .ATUMBM = brw.ATUMBM
                .ATSOKN = brw.ATSOKN
                .ATBANN = brw.ATBANN
                .ATKEVI = brw.ATKEVI
                .ATBTIL = brw.ATBTIL
                .ATAFDR = brw.ATAFDR
                .ATDAGS = brw.ATDAGS
                .ATSVFE = brw.ATSVFE
                .ATREKF = brw.ATREKF
                .ATREK2 = brw.ATREK2
                .ATSEMI = brw.ATSEMI
                .ATPOHO = brw.ATPOHO
                .ATPOPO = brw.ATPOPO
                .ATSVF2 = brw.ATSVF2
                .ATSVF3 = brw.ATSVF3
                .ATAVGR = brw.ATAVGR
                .ATISAT = brw.ATISAT
                .ATVASK = brw.ATVASK
                .ATDABR = brw.ATDABR
                .ATADSE = brw.ATADSE
                .ATSILO = brw.ATSILO
                .ATL112 = brw.ATL112
                .ATNYSK = brw.ATNYSK
                .ATNYRA = brw.ATNYRA
                .ATKDAG = brw.ATKDAG
            End With
        End Sub

        ''' <summary>
        ''' Resets the AT* fields to blanks or zero. ATKENN, the key field, keeps its value when
        ''' keepKeys is true.
        ''' </summary>
        Friend Sub ClearAM0001P1(ByVal keepKeys As Boolean, ByVal resetFields As Boolean)
            With parent
                If Not keepKeys Then
                    .ATKENN = 0D
                End If
                .ATEINK = " "
                .ATNAFN = Space(31)
                .ATRANA = Space(31)
                .ATHEIM = Space(21)
                .ATHEIT = Space(21)
                .ATPONR = 0D
                .ATFDAG = 0D
                .ATFMAN = 0D
                .ATFART = 0D
                .ATKYN = " "
                .ATFJSK = 0D
                .ATHJU = " "
                .ATMAKI = 0D
                .ATUMBM = 0D
                .ATSOKN = "   "
                .ATBANN = " "
                .ATKEVI = 0D
                .ATBTIL = Space(31)
                .ATAFDR = "    "
                .ATDAGS = 0D
                .ATSVFE = "    "
                .ATREKF = " "
                .ATREK2 = "  "
                .ATSEMI = Space(16)
                .ATPOHO = 0D
                .ATPOPO = 0D
                .ATSVF2 = "    "
                .ATSVF3 = "    "
                .ATAVGR = 0D
                .ATISAT = "     "
                .ATVASK = Space(10)
                .ATDABR = 0D
                .ATADSE = Space(12)
                .ATSILO = Space(12)
                .ATL112 = Space(12)
                .ATNYSK = 0D
                .ATNYRA = " "
                .ATKDAG = 0D
            End With
        End Sub
    End Class

    ''' <summary>
    ''' Uses the same pattern for am0006p with its two fields. KeyAM0006P1 carries the ARIFKO value
    ''' for the ChainKey in the search.
    ''' </summary>
    Private Class am0006p_f
        Inherits DBFile
        Private buffer As Rikisfong_WindowsDF.Rikisfong_am0006p
        Private parent As Rikisfong
        Public KeyAM0006P1 As Rikisfong_WindowsDF.Rikisfong_am0006p.AM0006P1.Key
        Public KezAM0006P1 As Rikisfong_WindowsDF.Rikisfong_am0006p.AM0006P1.Key

        Public Sub New(ByVal parent As Rikisfong, ByVal DbgFilePath As String, ByVal DbgPosition As String, ByVal DbgLineNumber As Integer,
          ByVal DbgName As String, ByVal DbgIsReferenced As Boolean, ByVal DbgSize As Integer, ByVal DbgOpenMode As String,
          ByVal DbgRecordFormat As String, ByVal DbgRecordFormatAccess As String, ByVal DbgUsage As Boolean,
          ByVal DbgIsVisible As Boolean, ByVal DbgDesignReload As System.Action)
            MyBase.New("am0006p", DbgFilePath, DbgPosition, DbgLineNumber, DbgName, DbgIsReferenced, DbgSize, DbgOpenMode,
              DbgRecordFormat, DbgRecordFormatAccess, DbgUsage, DbgIsVisible, DbgDesignReload)
            Me.parent = parent
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New Rikisfong_WindowsDF.Rikisfong_am0006p()
            KeyAM0006P1 = New Rikisfong_WindowsDF.Rikisfong_am0006p.AM0006P1.Key()
            KezAM0006P1 = New Rikisfong_WindowsDF.Rikisfong_am0006p.AM0006P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(ByVal recordFormatName As String)
            Dim brw As Rikisfong_WindowsDF.Rikisfong_am0006p.AM0006P1 = buffer.AM0006P1Record
            With parent
                brw.ARIFKO = .ARIFKO
                brw.ARFANG = .ARFANG
            End With
        End Sub

        ''' <summary>
        ''' Upper-cases the names in place, as am0101l_f does, then copies only the listed fields.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal recordFormatName As String, ByVal fields() As String)
            Dim brw As Rikisfong_WindowsDF.Rikisfong_am0006p.AM0006P1 = buffer.AM0006P1Record
            With parent

                Dim i As Integer = 0
                Do
                    fields(i) = fields(i).ToUpper()
                    i += 1
                Loop While i < fields.Length
                If System.Array.IndexOf(fields, "ARIFKO") >= 0 Then
                    brw.ARIFKO = .ARIFKO
                End If
                If System.Array.IndexOf(fields, "ARFANG") >= 0 Then
                    brw.ARFANG = .ARFANG
                End If

            End With
        End Sub

        Protected Overrides Sub populateFields()
            Dim brw As Rikisfong_WindowsDF.Rikisfong_am0006p.AM0006P1 = buffer.AM0006P1Record
            With parent
                .ARIFKO = brw.ARIFKO
                .ARFANG = brw.ARFANG
            End With
        End Sub

        ''' <summary>
        ''' ARIFKO is cleared only when keepKeys is false; ARFANG is always cleared.
        ''' </summary>
        Friend Sub ClearAM0006P1(ByVal keepKeys As Boolean, ByVal resetFields As Boolean)
            With parent
                If Not keepKeys Then
                    .ARIFKO = "  "
                End If
                .ARFANG = Space(21)
            End With
        End Sub
    End Class

    ''' <summary>
    ''' Memory file behind both the grid and the Excel export. Its rows live in the DataSet buffer
    ''' that allocateBuffer creates.
    ''' </summary>
    Private Class MemRikisfFile_f
        Inherits MemoryFile
        Private buffer As ApplicationDF.Rikisfong_MemRikisfFile
        Private parent As Rikisfong

        Public Sub New(ByVal parent As Rikisfong)
            MyBase.New("MemRikisfFile")
            Me.parent = parent
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New ApplicationDF.Rikisfong_MemRikisfFile()
            Return buffer
        End Function

        ''' <summary>
        ''' Trailing blanks are trimmed on the way in, so the grid and the clipboard show values
        ''' without padding. mRRN1 is stored as is.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal recordFormatName As String)
            Dim brw As ApplicationDF.Rikisfong_MemRikisfFile.MemFileFmt1 = buffer.MemFileFmt1Record
            With parent
                brw.mKtal = .mKtal.TrimEnd()
                brw.mNafn = .mNafn.TrimEnd()
                brw.mHeimili = .mHeimili.TrimEnd()
                brw.mponr = .mponr.TrimEnd()
                brw.mRikisfang = .mRikisfang.TrimEnd()
                brw.mFart = .mFart.TrimEnd()
                brw.mRRN1 = .mRRN1
            End With
        End Sub

        ''' <summary>
        ''' Applies the same trimming as populateBuffer, limited to the named fields after they are
        ''' upper-cased in place.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal recordFormatName As String, ByVal fields() As String)
            Dim brw As ApplicationDF.Rikisfong_MemRikisfFile.MemFileFmt1 = buffer.MemFileFmt1Record
            With parent

                Dim i As Integer = 0
                Do
                    fields(i) = fields(i).ToUpper()
                    i += 1
                Loop While i < fields.Length
                If System.Array.IndexOf(fields, "MKTAL") >= 0 Then
                    brw.mKtal = .mKtal.TrimEnd()
                End If
                If System.Array.IndexOf(fields, "MNAFN") >= 0 Then
                    brw.mNafn = .mNafn.TrimEnd()
                End If
                If System.Array.IndexOf(fields, "MHEIMILI") >= 0 Then
                    brw.mHeimili = .mHeimili.TrimEnd()
                End If
                If System.Array.IndexOf(fields, "MPONR") >= 0 Then
                    brw.mponr = .mponr.TrimEnd()
                End If
                If System.Array.IndexOf(fields, "MRIKISFANG") >= 0 Then
                    brw.mRikisfang = .mRikisfang.TrimEnd()
                End If
                If System.Array.IndexOf(fields, "MFART") >= 0 Then
                    brw.mFart = .mFart.TrimEnd()
                End If
                If System.Array.IndexOf(fields, "MRRN1") >= 0 Then
                    brw.mRRN1 = .mRRN1
                End If

            End With
        End Sub

        ''' <summary>
        ''' Pads values read back to the form's fixed widths; for example, a 5-character name
        ''' becomes 31 characters. The fields keep their declared lengths for the export.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim brw As ApplicationDF.Rikisfong_MemRikisfFile.MemFileFmt1 = buffer.MemFileFmt1Record
            With parent
                .mKtal = FixedString.AdjustRightLength(brw.mKtal, 11)
                .mNafn = FixedString.AdjustRightLength(brw.mNafn, 31)
                .mHeimili = FixedString.AdjustRightLength(brw.mHeimili, 21)
                .mponr = FixedString.AdjustRightLength(brw.mponr, 3)
                .mRikisfang = FixedString.AdjustRightLength(brw.mRikisfang, 25)
                .mFart = FixedString.AdjustRightLength(brw.mFart, 10)
                .mRRN1 = brw.mRRN1
            End With
        End Sub

        ''' <summary>
        ''' Clears the m* fields only when resetFields is true; otherwise they keep their current
        ''' values.
        ''' </summary>
        Friend Sub ClearMemFileFmt1(ByVal keepKeys As Boolean, ByVal resetFields As Boolean)
            With parent
                If resetFields Then
                    .mKtal = Space(11)
                    .mNafn = Space(31)
                    .mHeimili = Space(21)
                    .mponr = "   "
                    .mRikisfang = Space(25)
                    .mFart = Space(10)
                    .mRRN1 = 0D
                End If
            End With
        End Sub
    End Class

#End Region

End Class
End Namespace
