' Reads the am0106l file from the low end of its ATBTIL key to end of file, and lists the records
' whose four-character Gata part of ATBTIL has no matching IGSTGR record in IG0001L. A record is
' skipped when ATHEIT is "UG", when ATAFDR is "LÉST", or when its 12-character Stadgreinir buffer
' repeats the last one listed. Hits are written to the MemFileGotur memory file, which backs the
' grid and is read back by relative record number when exporting to Excel. The nested file classes
' move each record between their buffers and the form's AT*, IG* and m* fields through a parent
' reference, and those fields are the state the handlers share. A search must run before an
' export, because the export walks record numbers 1 through the mRRN1 the search left. An idle
' timer closes the form unless mouse movement over it restarts the countdown.
Imports System.Threading
Imports System.Globalization
Imports ASNA.DataGate.Client
Imports ASNA.VisualRPG.Runtime

Namespace PelsaTix
Partial Public Class EruGoturOK
    Inherits System.Windows.Forms.Form

#Region "Define"

    ''' <summary>
    ''' Indicator array of 100 flags, each '0' or '1', filled in the constructor. Indicator98 and
    ''' Indicator99 read and write slots 98 and 99, and the whole array is passed to
    ''' MemFileGotur.Write.
    ''' </summary>
    <DimArrayType(New Integer() {100})>
    <IndicatorType>
    Protected bw As Char()
    <IndicatorType>
    Protected bx As Char
    <IndicatorType>
    Protected bz As Char

    ' Fields for AM0001P1
    <CharType(1)>
    Private ATEINK As String
    <FixedDecimalType2(10, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))>
    Private ATKENN As Decimal
    <CharType(31)>
    Private ATNAFN As String
    <CharType(31)>
    Private ATRANA As String
    ''' <summary>
    ''' ATHEIM, declared 21 wide, becomes the left part of the 25-character mGata column of each
    ''' listed row.
    ''' </summary>
    <CharType(21)>
    Private ATHEIM As String
    ''' <summary>
    ''' ATHEIT is tested against "UG" in the search filter.
    ''' </summary>
    <CharType(21)>
    Private ATHEIT As String
    <FixedDecimalType2(3, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))>
    Private ATPONR As Decimal
    <FixedDecimalType2(2, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))>
    Private ATFDAG As Decimal
    <FixedDecimalType2(2, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))>
    Private ATFMAN As Decimal
    <FixedDecimalType2(4, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))>
    Private ATFART As Decimal
    <CharType(1)>
    Private ATKYN As String
    <FixedDecimalType2(10, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))>
    Private ATFJSK As Decimal
    <CharType(1)>
    Private ATHJU As String
    <FixedDecimalType2(10, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))>
    Private ATMAKI As Decimal
    <FixedDecimalType2(10, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))>
    Private ATUMBM As Decimal
    <CharType(3)>
    Private ATSOKN As String
    <CharType(1)>
    Private ATBANN As String
    <FixedDecimalType2(10, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))>
    Private ATKEVI As Decimal
    ''' <summary>
    ''' ATBTIL is the key the search seeks on. At the top of each loop pass its leading 12
    ''' characters are loaded into Stadgreinir, which splits them into Sveitarfel, Gata and
    ''' husognumer.
    ''' </summary>
    <CharType(31)>
    Private ATBTIL As String
    ''' <summary>
    ''' ATAFDR is tested against "LÉST" in the search filter.
    ''' </summary>
    <CharType(4)>
    Private ATAFDR As String
    <FixedDecimalType2(6, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))>
    Private ATDAGS As Decimal
    <CharType(4)>
    Private ATSVFE As String
    <CharType(1)>
    Private ATREKF As String
    <CharType(2)>
    Private ATREK2 As String
    <CharType(16)>
    Private ATSEMI As String
    <FixedDecimalType2(5, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))>
    Private ATPOHO As Decimal
    <FixedDecimalType2(3, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))>
    Private ATPOPO As Decimal
    <CharType(4)>
    Private ATSVF2 As String
    <CharType(4)>
    Private ATSVF3 As String
    <FixedDecimalType2(3, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))>
    Private ATAVGR As Decimal
    <CharType(5)>
    Private ATISAT As String
    <CharType(10)>
    Private ATVASK As String
    <FixedDecimalType2(6, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))>
    Private ATDABR As Decimal
    <CharType(12)>
    Private ATADSE As String
    <CharType(12)>
    Private ATSILO As String
    <CharType(12)>
    Private ATL112 As String
    <FixedDecimalType2(6, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))>
    Private ATNYSK As Decimal
    <CharType(1)>
    Private ATNYRA As String
    <FixedDecimalType2(6, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))>
    Private ATKDAG As Decimal
    ''' <summary>
    ''' Created as an am0106l_f in InitializeFields and opened by the first search. After each read,
    ''' am0106l_f.populateFields copies the record into the AT* fields above, so inside the search
    ''' loop they always describe the current record.
    ''' </summary>
    Private am0106l As DBFile

    ' Fields for IG0000P1
    <CharType(31)>
    Private IGGATA As String
    <CharType(10)>
    Private IGGATS As String
    <CharType(4)>
    Private IGNUMF As String
    <CharType(4)>
    Private IGNUMT As String
    <CharType(1)>
    Private IGFLOK As String
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private IGHVER As Decimal
    ''' <summary>
    ''' IGSTGR is the only key part used when chaining to IG0001L.
    ''' </summary>
    <CharType(4)>
    Private IGSTGR As String
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private IGLEIK As Decimal
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private IGSKOL As Decimal
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private IGKJOR As Decimal
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private IGKOD1 As Decimal
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private IGKOD2 As Decimal
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private IGKOD3 As Decimal
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private IGKOD4 As Decimal
    ''' <summary>
    ''' IG0001L serves the search as an existence check. The search chains on IGSTGR and acts only
    ''' on the not-found result; the IG* fields are filled by each successful chain.
    ''' </summary>
    Private IG0001L As DBFile

    ' Fields for MemFileFmt1
    <CharType(4)>
    Private mStadgr As String
    <CharType(8)>
    Private mHus As String
    <CharType(25)>
    Private mGata As String
    ''' <summary>
    ''' mRRN1 counts the rows written to MemFileGotur during a search, and each row stores its own
    ''' count. The export reads rows 1 through this value by relative record number.
    ''' </summary>
    <FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private mRRN1 As Decimal
    ''' <summary>
    ''' In-memory table of search results. Its DataSet's first table is bound to the grid, and it is
    ''' emptied at the start of each search.
    ''' </summary>
    Private MemFileGotur As MemoryFile

    ''' <summary>
    ''' Number of hits from the last search. It is taken before mRRN1 is raised to 1 for the
    ''' placeholder row, and it sets the export progress maximum.
    ''' </summary>
    <FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private memRecFjoldi As Decimal
    ''' <summary>
    ''' Grey and white cell styles. Both objects are constructed in InitializeFields and given their
    ''' colours in the constructor, so that order must hold.
    ''' </summary>
    Private BakColorGrar As System.Windows.Forms.DataGridViewCellStyle
    Private BakcolorHvitur As System.Windows.Forms.DataGridViewCellStyle
    ''' <summary>
    ''' Result flag for file operations. It is cleared to '0' before each read or chain and set to
    ''' '1' when the runtime's thread slot reports end of file or record not found. The search loop
    ''' runs while it is '0'.
    ''' </summary>
    <IndicatorType>
    Private ekkitil As Char
    ''' <summary>
    ''' Time stamp taken when an export starts. Its day, month, year, hour and minute form rows 2
    ''' and 3 of the sheet.
    ''' </summary>
    <DateTimeTypeAttribute2(2, 0, 0)>
    Public wklukkudagur As System.DateTime
    <CharType(8)>
    Private Wklukka As String
    <FixedDecimalType2(8, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private wDagur As Decimal
    ''' <summary>
    ''' Set to '1' once an export has created an Excel instance; FormClosing drops xlApp only when
    ''' it is set.
    ''' </summary>
    <IndicatorType>
    Private wVarGertExcel As Char
    ''' <summary>
    ''' Excel objects from the last export. They stay as fields after the export, and the workbook
    ''' is left open in the visible Excel window.
    ''' </summary>
    Private xlApp As Microsoft.Office.Interop.Excel.Application
    Private xlBook As Microsoft.Office.Interop.Excel.Workbook
    Private xlRange As Microsoft.Office.Interop.Excel.Range
    Private xlSheet As Microsoft.Office.Interop.Excel.Worksheet
    Private cs As String
    ''' <summary>
    ''' 30-character line of "Kl. " plus Wklukka, written trimmed into row 3 of the sheet.
    ''' </summary>
    <CharType(30)>
    Private Wtimi As String
    <IndicatorType>
    Private Fannekki1 As Char
    ''' <summary>
    ''' 12-character Stadgreinir buffer of the last row written to the memory file. A record whose
    ''' buffer equals it is skipped, so a repeat of the last listed buffer is listed only once. It
    ''' is blanked at the start of each search.
    ''' </summary>
    <CharType(12)>
    Private GamliStadgreinir As String
    Private dagsDMY As dagsDMY_DS
    Private stadgr As stadgr_DS
    ''' <summary>
    ''' Stadgreinir holds the ATBTIL split used by the Gata and husognumer properties. dagsDMY and
    ''' stadgr are only created and initialised by the code shown here.
    ''' </summary>
    Private Stadgreinir As Stadgreinir_DS

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Indicators and fields are set before InitializeComponent. This means the cell-style objects
    ''' created in InitializeFields already exist when their colours are set below. The SystemEvents
    ''' subscription made here is removed again in FormClosing.
    ''' </summary>
    Public Sub New()

        bx = "0"c
        bz = "0"c
        ' New Char(99) allocates 100 elements, indices 0 to 99. The loop fills every one with '0',
        ' so each indicator starts off.
        bw = New Char(99) {}
        Dim index As Integer = 0
        Do
            bw(index) = "0"c
            index += 1
        Loop While index < 100

        ' Must run before the style colours are set and before any handler runs, because it
        ' creates the file wrappers, the data structures and the cell styles, and opens the memory
        ' file.
        InitializeFields()

        InitializeComponent()

        BakColorGrar.BackColor = Color.LightGray
        BakcolorHvitur.BackColor = Color.White

        ' The form font follows the system icon title font. SystemEvents_UserPreferenceChanged
        ' reapplies it when window preferences change.
        Me.Font = SystemFonts.IconTitleFont

        ' SystemEvents is static and holds a reference to this form until the handler is removed
        ' in FormClosing.
        AddHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged

    End Sub

    ''' <summary>
    ''' Gives every character field its declared CharType width in blanks and creates the three data
    ''' structures and the three file wrappers. The memory file is opened here; decimal fields keep
    ''' their zero default.
    ''' </summary>
    Private Sub InitializeFields()
        Stadgreinir = New Stadgreinir_DS()
        stadgr = New stadgr_DS()
        dagsDMY = New dagsDMY_DS()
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
        ' Wraps library/file "amfil/am0106l" with fixed settings. btnLeita_Click_1 opens it
        ' whenever IsOpen is false.
        am0106l = New am0106l_f(Me, "amfil/am0106l", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        IGGATA = "                               "
        IGGATS = "          "
        IGNUMF = "    "
        IGNUMT = "    "
        IGFLOK = " "
        IGSTGR = "    "
        ' Wraps "IBFIL/IG0001L" with the same settings as am0106l; it is opened on demand in the
        ' same way.
        IG0001L = New IG0001L_f(Me, "IBFIL/IG0001L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        mStadgr = "    "
        mHus = "        "
        mGata = "                         "
        ' The wrapper gets this form so its populate methods can read and write mStadgr, mHus,
        ' mGata and mRRN1.
        MemFileGotur = New MemFileGotur_f(Me)
        MemFileGotur.Open()
        BakColorGrar = New System.Windows.Forms.DataGridViewCellStyle()
        BakcolorHvitur = New System.Windows.Forms.DataGridViewCellStyle()
        ekkitil = "0"c
        Wklukka = "        "
        wVarGertExcel = "0"c
        cs = Environment.NewLine
        Wtimi = "                              "
        wVarGertExcel = "0"c
        Fannekki1 = "0"c
        GamliStadgreinir = "            "
    End Sub

#End Region

#Region "Subs"

    ''' <summary>
    ''' Centres the form and starts the idle-close timer. The interval comes from
    ''' Globals.xgblTimerTimi2 and is read as milliseconds, as Timer.Interval uses. Focus is then
    ''' put on the search button.
    ''' </summary>
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        CenterToScreen()

        Cursor = Cursors.WaitCursor
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Start()

        MemFileGotur.Open()

        Cursor = Cursors.Default

        btnLeita.Focus()

    End Sub

    Private Sub SystemEvents_UserPreferenceChanged(sender As Object, _
          e As Microsoft.Win32.UserPreferenceChangedEventArgs)

        ' Only Window-category preference changes reapply IconTitleFont; other categories leave
        ' the font as it is.
        If e.Category = Microsoft.Win32.UserPreferenceCategory.Window Then
            Me.Font = SystemFonts.IconTitleFont
        End If

    End Sub

    ''' <summary>
    ''' Runs for every close, whether from the exit button or the idle timer, since both call Close.
    ''' It closes both database files, drops the Excel reference after an export and detaches from
    ''' SystemEvents.
    ''' </summary>
    Private Sub MainForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        am0106l.Close()

        IG0001L.Close()

        If wVarGertExcel = "1"c Then
            ' Only the reference is cleared here, so the Excel window the export made visible
            ' stays with the user.
            xlApp = Nothing
        End If

        RemoveHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged

    End Sub


    ''' <summary>
    ''' Runs the whole search on the UI thread. It opens the files if needed, positions am0106l at
    ''' the low end of its key and reads it to end of file. Each record is filtered and looked up in
    ''' IG0001L, hits are written to MemFileGotur, and then the grid is bound. Counters and the
    ''' progress bar update only because the form is refreshed for each record.
    ''' </summary>
    Private Sub btnLeita_Click_1(sender As Object, e As EventArgs) Handles btnLeita.Click

        Cursor = Cursors.WaitCursor

        ' Files stay open between searches: they are opened only when IsOpen is false, on the
        ' Globals.ValneroDB connection, and closed in FormClosing.
        If Not am0106l.IsOpen Then
            am0106l.Open(Globals.ValneroDB, CType(128, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        End If

        If Not IG0001L.IsOpen Then
            IG0001L.Open(Globals.ValneroDB, CType(128, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        End If

        progressBar1.Visible = True
        progressBar1.Minimum = 0
        ' The maximum comes from Globals.xglbFjoldiIbua. PerformStep does not go past Maximum, so
        ' reading more records than that simply leaves the bar full.
        progressBar1.Maximum = AVRConvert.ToInt32(Globals.xglbFjoldiIbua)
        progressBar1.Step = 1

        LblTeljari1.Visible = True
        label6.Visible = True
        LblTeljaFann.Visible = True
        label7.Visible = True
        ' Per-search reset. Emptying the memory file, restarting mRRN1 at 0 and blanking
        ' GamliStadgreinir stops a second search from appending to, or comparing with, the first
        ' one's rows.
        Fannekki1 = "0"c
        MemFileGotur.ClearFileData()
        LblTeljari1.Text = FixedDecimal.ConvertToString(0D, 1, 0, False)
        mRRN1 = 0D
        GamliStadgreinir = "            "

        ' Builds a one-part key of 31 ChrW(0) characters for ATBTIL, the lowest character value in
        ' every position. Seeking on it means reading begins at the low end of the ATBTIL order.
        Dim setllFile As DBFile = am0106l
        Dim setllKey As a.AM0106L.AM0001P1.Key = TryCast(setllFile, am0106l_f).KeyAM0001P1
        setllKey.ATBTIL = "".PadLeft(31, ChrW(0))
        setllKey.KeyPartCount = 1
        setllFile.Seek("*FILE", CType(TryCast(am0106l, am0106l_f).KeyAM0001P1, AdgKeyTable), 47)

        ' Read pattern used throughout: clear ekkitil, read, then set ekkitil to '1' if the "%eof"
        ' thread data slot is true. Doing the first read before the loop lets an empty file skip
        ' the loop body entirely.
        ekkitil = "0"c
        am0106l.ReadSeq("*FILE", True, False, bw(99))
        ekkitil = If(ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), "0"c, "1"c)

        ' counter starts at zero by VB default and counts every record read, whereas mRRN1 counts
        ' only the records listed.
        Dim counter As Decimal
        Do While ekkitil = "0"c

            ' *<---- Sleppa gömlum og ekki...

            Stadgreinir.LoadFromBuffer(MemUnit.MergeLeft(ATBTIL, Stadgreinir.DumpToBuffer()))

            ' Kept within 7 digits and shown in LblTeljari1 as the running count of records read.
            counter = FixedDecimal.Truncate(counter + 1D, 7, 0, False)
            LblTeljari1.Text = FixedDecimal.ConvertToString(counter, 7, 0, False)

            progressBar1.PerformStep()

            ' Repaints the form on every record, because no window messages are processed while
            ' this loop runs.
            MyBase.Refresh()

            ' A record goes to the IG0001L lookup only if ATHEIT differs from "UG", ATAFDR differs
            ' from "LÉST", and its Stadgreinir buffer differs from the last listed one.
            ' Stadgreinir was loaded at the top of the loop by merging the leading characters of
            ' ATBTIL into its 12-character buffer. For example, ATBTIL beginning "AAAABBBBCCCC"
            ' gives Sveitarfel "AAAA", Gata "BBBB" and husognumer "CCCC".
            If HelperFunctions.CompareStrings(ATHEIT, "UG") <> 0 AndAlso HelperFunctions.CompareStrings(Stadgreinir.DumpToBuffer(), GamliStadgreinir) <> 0 AndAlso HelperFunctions.CompareStrings(ATAFDR, "LÉST") <> 0 Then

                ekkitil = "0"c
                Dim chainFile As DBFile = IG0001L
                Dim chainKey As a.EruGoturOK_IG0001L.IG0000P1.Key = TryCast(chainFile, IG0001L_f).KeyIG0000P1
                ' The key is the Gata part of ATBTIL, characters 5 to 8. With KeyPartCount 1, only
                ' IGSTGR is matched.
                chainKey.IGSTGR = Gata
                chainKey.KeyPartCount = 1
                chainFile.ChainKey("*FILE", CType(TryCast(IG0001L, IG0001L_f).KeyIG0000P1, AdgKeyTable), False)
                ' ekkitil becomes '1' when the "%notfound" slot is true, that is, when IG0001L has
                ' no record with this IGSTGR.
                ekkitil = If(ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "0"c, "1"c)

                ' Only records whose Gata value is missing from IG0001L are listed.
                If ekkitil = "1"c Then

                    ' MergeLeft fills the left of each target and leaves its remaining characters
                    ' as they were. Gata fills all 4 characters of mStadgr, ATHEIM the first 21 of
                    ' the 25 in mGata, and husognumer the first 4 of the 8 in mHus.
                    mStadgr = MemUnit.MergeLeft(Gata, mStadgr)
                    mGata = MemUnit.MergeLeft(ATHEIM, mGata)
                    mHus = MemUnit.MergeLeft(husognumer, mHus)

                    ' Remembering this buffer makes the test above skip a following record with
                    ' the same one.
                    GamliStadgreinir = Stadgreinir.DumpToBuffer()

                    ' mRRN1 is raised before the write, so each row stores its 1-based position.
                    ' With three hits the rows hold 1, 2 and 3, which is the range the export
                    ' reads back.
                    mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)
                    LblTeljaFann.Text = FixedDecimal.ConvertToString(mRRN1, 5, 0, False)

                    ' The write goes through MemFileGotur_f.populateBuffer, which trims trailing
                    ' blanks from the m* fields before storing them.
                    MemFileGotur.Write("MemFileFmt1", bw)
                End If
            End If

            ' Reads the next record with the same end-of-file handling as the read before the
            ' loop, which ends the loop once the file is exhausted.
            ekkitil = "0"c
            am0106l.ReadSeq("*FILE", True, False, bw(99))
            ekkitil = If(ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), "0"c, "1"c)
        Loop

        dataGridView.Visible = True
        ' The real hit count is saved here, before the empty case below overwrites mRRN1.
        memRecFjoldi = mRRN1

        ' With no hits, one placeholder row carrying a message in the Gata column is written so
        ' the grid is not empty, and mRRN1 becomes 1 for it. The Excel and copy buttons are
        ' hidden, so no export can read that row.
        If mRRN1 = 0D Then
            mRRN1 = 1D
            mGata = "Engar færslur fundust!   "
            mHus = "        "
            mStadgr = "    "
            MemFileGotur.Write("MemFileFmt1", bw)
            LblTeljari1.Text = "0"
            btnExcel1.Visible = False
            btnClip.Visible = False

            btnExit.Focus()

        Else
            btnExcel1.Visible = True
            btnClip.Visible = True
            btnExcel1.Focus()
        End If

        ' The grid is bound to the first table of the memory file's DataSet, so it shows exactly
        ' the rows written above.
        dataGridView.DataSource = CType(MemFileGotur.DataSet, System.Data.DataSet).Tables(0)

        ' Column widths are sized to the bound data once binding is done.
        dataGridView.AutoResizeColumns()

        ' Progress and counter controls are shown only while a search runs.
        progressBar1.Visible = False
        LblTeljari1.Visible = False
        label6.Visible = False
        LblTeljaFann.Visible = False
        label7.Visible = False

        Msg.Text = "Nú er hægt að afrita eða skrifa í Excel"

        Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Runs for every cell being formatted and sets the whole column's default alignment by its
    ''' header text. The "Staðgreinir" and "Húsnúmer" columns are centred and "Gata" is
    ''' left-aligned; other columns keep their style.
    ''' </summary>
    Private Sub dataGridView_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dataGridView.CellFormatting

        If HelperFunctions.CompareStrings(dataGridView.Columns(e.ColumnIndex).HeaderText.ToString(), "Staðgreinir") = 0 Then
            dataGridView.Columns(e.ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If

        If HelperFunctions.CompareStrings(dataGridView.Columns(e.ColumnIndex).HeaderText.ToString(), "Húsnúmer") = 0 Then
            dataGridView.Columns(e.ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If

        If HelperFunctions.CompareStrings(dataGridView.Columns(e.ColumnIndex).HeaderText.ToString(), "Gata") = 0 Then
            dataGridView.Columns(e.ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End If

    End Sub


    ''' <summary>
    ''' Creates a new visible Excel workbook and writes a title in row 1, the date and time in rows
    ''' 2 and 3, and headers in row 5. It then writes one row per memory-file record from row 6 on,
    ''' reading records 1 through mRRN1 by relative record number. The Excel calls run under en-US
    ''' culture, which is restored before the completion message.
    ''' </summary>
    Private Sub btnExcel1_Click_1(sender As Object, e As EventArgs) Handles btnExcel1.Click

        Dim OrdMan As String = "                                   "

        wVarGertExcel = "1"c
        Msg.Text = "Er að skrifa út í Excel..."
        progressBar1.Visible = True
        progressBar1.Minimum = 0
        ' Uses the saved hit count, so the bar fills as each record is written to the sheet.
        progressBar1.Maximum = AVRConvert.ToInt32(memRecFjoldi)
        progressBar1.Step = 1

        Dim LoopLimit As Decimal
        Dim ix As Decimal
        Dim LoopValue As Decimal
        Dim range As String
        Dim range2 As String

        ' The thread culture is switched to en-US for the Excel calls. The saved culture is put
        ' back after the sheet is written, so later formatting on this thread uses the user's
        ' culture again.
        Dim savedCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = CultureInfo.CreateSpecificCulture("en-US")

        MyBase.Refresh()
        Cursor = Cursors.WaitCursor
        ' Starting the application and adding a workbook gives one new workbook. Its first sheet
        ' is renamed "Gotuskra", and the rows below are written to it.
        xlApp = New Microsoft.Office.Interop.Excel.ApplicationClass()
        xlBook = xlApp.Workbooks.Add()
        xlApp.Visible = True
        xlApp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlNormal
        xlSheet = TryCast(xlBook.Sheets(1), Microsoft.Office.Interop.Excel.Worksheet)
        xlSheet.Name = "Gotuskra"

        wDagur = 0D
        wklukkudagur = System.DateTime.Now

        ' Day and month are not zero-padded, so the fifth day of the third month starts "5.3.".
        ' The result is fitted to 35 characters and written trimmed after "Gert: ".
        OrdMan = FixedString.AdjustRightLength(wklukkudagur.Day.ToString() & "." & wklukkudagur.Month.ToString() & "." & wklukkudagur.Year.ToString(), 35)

        ' Minutes are padded to two digits but hours are not, so five past nine gives "9:05". The
        ' value is fitted to the 8-character Wklukka.
        Wklukka = FixedString.AdjustRightLength(wklukkudagur.Hour.ToString() & ":" & wklukkudagur.Minute.ToString("00"), 8)
        Wtimi = FixedString.AdjustRightLength("Kl. " & Wklukka, 30)

        xlSheet.Cells(1, 1) = "Íbúasýn - Vantar í götuskrá"

        ' The title cell is merged across A1 to C1, the three data columns, and drawn bold, shaded
        ' and bordered.
        xlRange = xlSheet.Range("A1", "C1")
        xlRange.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
        xlRange.Merge()
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Microsoft.Office.Interop.Excel.XlPattern.xlPatternSolid
            .Borders.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        End With
        ' xlApp.Cells addresses the active sheet, which here is the new workbook's first sheet
        ' renamed above.
        xlApp.Cells(2, 1) = "Gert: " & OrdMan.Trim()
        xlApp.Cells(3, 1) = Wtimi.Trim()

        xlRange = xlSheet.Range("A2", "A3")
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
        End With

        ' Header row 5 names the three exported columns; data starts on the row below.
        xlApp.Cells(5, 1) = "Staðgreinir"
        xlApp.Cells(5, 2) = "Hús"
        xlApp.Cells(5, 3) = "Gata"

        xlRange = xlSheet.Range("A5", "C5")
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Microsoft.Office.Interop.Excel.XlPattern.xlPatternSolid
            .Borders.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlHairline
        End With

        ' Left-aligns B5 and B6. Only B5 keeps that alignment, because the later range starting at
        ' A6 centres B6 again.
        range = "B5"
        range2 = "B6"

        xlRange = xlSheet.Range(range, range2)
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignLeft
        End With

        ' Sheet rows start at 6 while ix walks memory-file records from 1. With three hits, rows
        ' 6, 7 and 8 are filled and LoopValue ends at 9.
        LoopValue = 6D
        LoopLimit = mRRN1
        ix = 1D

        Do Until ix > LoopLimit

            ekkitil = "0"c
            ' ChainRRN reads record ix into the m* fields through populateFields, which pads them
            ' back to 4, 8 and 25 characters.
            MemFileGotur.ChainRRN("*FILE", AVRConvert.ToInt32(ix), False, bw(98))
            ekkitil = If(ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "0"c, "1"c)

            ' The loop stops when indicator 98 is '1' or when "%notfound" is set. A missing record
            ' number therefore ends the export early instead of writing a blank row.
            If Indicator98 = "0"c Then
                If ekkitil = "1"c Then
                    Exit Do
                End If
            Else
                Exit Do
            End If

            progressBar1.PerformStep()
            progressBar1.Refresh()

            ' The padded field values are written as they stand, one column each for Staðgreinir,
            ' Hús and Gata.
            xlApp.Cells(LoopValue, 1) = mStadgr
            xlApp.Cells(LoopValue, 2) = mHus
            xlApp.Cells(LoopValue, 3) = mGata

            ' LoopValue is kept within 7 digits and ix within 5, the width of mRRN1.
            LoopValue = FixedDecimal.Truncate(LoopValue + 1D, 7, 0, False)
            ix = FixedDecimal.Truncate(ix + 1D, 5, 0, False)

        Loop

        ' Formats columns A and B from row 6 through row LoopValue, one past the last data row
        ' (A6:B9 in the three-hit example). The cells are centred, set to Arial 9 and given the
        ' number format "0000".
        range = "A" & FixedDecimal.ConvertToString(6D, 1, 0, False)
        range2 = "B" & FixedDecimal.ConvertToString(LoopValue, 7, 0, False)

        xlRange = xlSheet.Range(range, range2)
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "0000"
        End With

        ' Breiddin á dálkum
        xlRange = xlSheet.Columns
        ' AutoFit sizes every column of the sheet to its content, including the headers written
        ' above.
        xlRange.AutoFit()

        progressBar1.Visible = False
        Cursor = Cursors.Default
        Msg.Text = "Búið að skrifa, er að birta Excel..."
        ' The culture is restored before the message box, so the box and any later work on this
        ' thread use the user's culture.
        Thread.CurrentThread.CurrentCulture = savedCulture

        ' The message box is modal to this form, so the status text below changes only after it is
        ' dismissed.
        MessageBox.Show(Me, "Yfirfærslu í Excel lauk eðlilega", "Íbúasýn - Excel yfirfærslu lokið", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        Msg.Text = "Nú er hægt að afrita eða skrifa í Excel"
        btnExit.Focus()

    End Sub


    Private Sub btnExit_Click_1(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub btnClip_Click(sender As Object, e As EventArgs) Handles btnClip.Click
        ' Copies only when some cells are selected; GetClipboardContent builds the clipboard data
        ' from those cells.
        If dataGridView.SelectedCells.Count > 0 Then Clipboard.SetDataObject(dataGridView.GetClipboardContent())
    End Sub


#End Region

#Region "MouseHandler"

    ''' <summary>
    ''' Restarts the idle countdown. Disabling and re-enabling the timer begins a fresh interval,
    ''' and that interval is re-read from Globals.xgblTimerTimi2.
    ''' </summary>
    Private Sub UpDateTimer()

        timer1.Enabled = False
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Fires when a full interval passes without a restart. Close then runs FormClosing, which
    ''' releases the files.
    ''' </summary>
    Private Sub timer1_Tick(sender As Object, e As EventArgs) Handles timer1.Tick

        Close()

    End Sub

    ''' <summary>
    ''' Only mouse movement over the form's own surface reaches this handler. Movement over child
    ''' controls such as the grid raises their events instead, so it does not restart the timer.
    ''' </summary>
    Private Sub EruGoturOk_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove

        UpDateTimer()

    End Sub

#End Region

#Region "Indicators and data structure subfields"

    ''' <summary>
    ''' Maps indicator 99 onto bw(99). The initial "0" is always replaced, so the getter returns
    ''' bw(99) as it stands.
    ''' </summary>
    <IndicatorType>
    Private Property Indicator99 As Char
        <IndicatorType>
        Get
            Dim result As Char = "0"c
            result = bw(99)
            Return result
        End Get
        Set(value As Char)
            bw(99) = value
        End Set
    End Property

    ''' <summary>
    ''' Maps indicator 98 onto bw(98); the export loop tests it after each ChainRRN.
    ''' </summary>
    <IndicatorType>
    Private Property Indicator98 As Char
        <IndicatorType>
        Get
            Dim result As Char = "0"c
            result = bw(98)
            Return result
        End Get
        Set(value As Char)
            bw(98) = value
        End Set
    End Property

    ''' <summary>
    ''' These wrapper properties store into a data structure. Each setter fits the value to its
    ''' declared width with AdjustRightLength first, so the structure's fixed layout keeps every
    ''' field at that length.
    ''' </summary>
    <CharType(2)>
    Private Property Dagdmy As String
        <CharType(2)>
        Get
            Dim result As String = "  "
            result = dagsDMY.Dagdmy
            Return result
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 2)
            dagsDMY.Dagdmy = value
        End Set
    End Property

    <CharType(1)>
    Private Property Strik1dmy As String
        <CharType(1)>
        Get
            Dim result As String = " "
            result = dagsDMY.Strik1dmy
            Return result
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 1)
            dagsDMY.Strik1dmy = value
        End Set
    End Property

    <CharType(2)>
    Private Property Mandmy As String
        <CharType(2)>
        Get
            Dim result As String = "  "
            result = dagsDMY.Mandmy
            Return result
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 2)
            dagsDMY.Mandmy = value
        End Set
    End Property

    <CharType(1)>
    Private Property Strik2dmy As String
        <CharType(1)>
        Get
            Dim result As String = " "
            result = dagsDMY.Strik2dmy
            Return result
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 1)
            dagsDMY.Strik2dmy = value
        End Set
    End Property

    <CharType(4)>
    Private Property Ardmy As String
        <CharType(4)>
        Get
            Dim result As String = "    "
            result = dagsDMY.Ardmy
            Return result
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            dagsDMY.Ardmy = value
        End Set
    End Property

    <CharType(4)>
    Private Property stgrsvf As String
        <CharType(4)>
        Get
            Dim result As String = "    "
            result = stadgr.stgrsvf
            Return result
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrsvf = value
        End Set
    End Property

    <CharType(4)>
    Private Property stgrsta As String
        <CharType(4)>
        Get
            Dim result As String = "    "
            result = stadgr.stgrsta
            Return result
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrsta = value
        End Set
    End Property

    <CharType(4)>
    Private Property stgrhus As String
        <CharType(4)>
        Get
            Dim result As String = "    "
            result = stadgr.stgrhus
            Return result
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrhus = value
        End Set
    End Property

    <CharType(4)>
    Private Property Sveitarfel As String
        <CharType(4)>
        Get
            Dim result As String = "    "
            result = Stadgreinir.Sveitarfel
            Return result
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            Stadgreinir.Sveitarfel = value
        End Set
    End Property

    ''' <summary>
    ''' Reads characters 5 to 8 of the Stadgreinir buffer. The search uses it as the IG0001L key and
    ''' as the source of mStadgr.
    ''' </summary>
    <CharType(4)>
    Private Property Gata As String
        <CharType(4)>
        Get
            Dim result As String = "    "
            result = Stadgreinir.Gata
            Return result
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            Stadgreinir.Gata = value
        End Set
    End Property

    ''' <summary>
    ''' Reads characters 9 to 12 of the Stadgreinir buffer; the search merges it into the left of
    ''' mHus.
    ''' </summary>
    <CharType(4)>
    Private Property husognumer As String
        <CharType(4)>
        Get
            Dim result As String = "    "
            result = Stadgreinir.husognumer
            Return result
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            Stadgreinir.husognumer = value
        End Set
    End Property

#End Region

#Region " IDS dagsDMY_DS"

    ''' <summary>
    ''' Fixed 10-character layout: Dagdmy at positions 0–1, Strik1dmy at 2, Mandmy at 3–4, Strik2dmy
    ''' at 5 and Ardmy at 6–9. Loading "abcdefghij" gives Dagdmy "ab", Strik1dmy "c", Mandmy "de",
    ''' Strik2dmy "f" and Ardmy "ghij".
    ''' </summary>
    <DSBufferLength(10)>
    <DSLength(10)>
    Public NotInheritable Class dagsDMY_DS
        Implements IDS2

        <CharType(2)>
        Public Dagdmy As String

        <CharType(1)>
        Public Strik1dmy As String

        <CharType(2)>
        Public Mandmy As String

        <CharType(1)>
        Public Strik2dmy As String

        <CharType(4)>
        Public Ardmy As String

        Public Sub New()
            initFields()
        End Sub

        Public Sub initFields() Implements IDS2.initFields
            Dagdmy = "  "
            Strik1dmy = " "
            Mandmy = "  "
            Strik2dmy = " "
            Ardmy = "    "
        End Sub

        ''' <summary>
        ''' Copies each field into its slot of a 10-character work array. DumpToBuffer builds the
        ''' same string, because every field is a character field.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim work(9) As Char
            FixedString.GetChars(Dagdmy, work, 0, 2)
            FixedString.GetChars(Strik1dmy, work, 2, 1)
            FixedString.GetChars(Mandmy, work, 3, 2)
            FixedString.GetChars(Strik2dmy, work, 5, 1)
            FixedString.GetChars(Ardmy, work, 6, 4)
            Return New String(work)
        End Function

        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function

        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim work(9) As Char
            FixedString.GetChars(Dagdmy, work, 0, 2)
            FixedString.GetChars(Strik1dmy, work, 2, 1)
            FixedString.GetChars(Mandmy, work, 3, 2)
            FixedString.GetChars(Strik2dmy, work, 5, 1)
            FixedString.GetChars(Ardmy, work, 6, 4)
            Return New String(work)
        End Function

        Public Sub Load(input As String) Implements IDS2.Load
            ' Input shorter than 10 characters throws InvalidSourceLengthException; characters
            ' past the 10th are ignored. LoadFromBuffer applies the same rule.
            If input.Length < 10 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim work(9) As Char
            input.CopyTo(0, work, 0, 10)
            Dagdmy = FixedString.SetChars(Dagdmy, work, 0, 2)
            Strik1dmy = FixedString.SetChars(Strik1dmy, work, 2, 1)
            Mandmy = FixedString.SetChars(Mandmy, work, 3, 2)
            Strik2dmy = FixedString.SetChars(Strik2dmy, work, 5, 1)
            Ardmy = FixedString.SetChars(Ardmy, work, 6, 4)
        End Sub

        Public Sub LoadFromBuffer(input As String) Implements IDS2.LoadFromBuffer
            If input.Length < 10 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim work(9) As Char
            input.CopyTo(0, work, 0, 10)
            Dagdmy = FixedString.SetChars(Dagdmy, work, 0, 2)
            Strik1dmy = FixedString.SetChars(Strik1dmy, work, 2, 1)
            Mandmy = FixedString.SetChars(Mandmy, work, 3, 2)
            Strik2dmy = FixedString.SetChars(Strik2dmy, work, 5, 1)
            Ardmy = FixedString.SetChars(Ardmy, work, 6, 4)
        End Sub

        ''' <summary>
        ''' Resets every field to blanks of its width, the same values initFields sets.
        ''' </summary>
        Public Sub Clear() Implements IDS2.Clear
            Dagdmy = "  "
            Strik1dmy = " "
            Mandmy = "  "
            Strik2dmy = " "
            Ardmy = "    "
        End Sub

        Public ReadOnly Property Length As Integer Implements IDS2.Length
            Get
                Return 10
            End Get
        End Property

        Public ReadOnly Property BufferLength As Integer Implements IDS2.BufferLength
            Get
                Return 10
            End Get
        End Property

        ''' <summary>
        ''' Passes each field to the program under the name "dagsDMY.&lt;field&gt;". ParmToObject
        ''' reads them back by the same names and converts each with Convert.ToString.
        ''' </summary>
        Public Sub ObjectToParm(pgm As As400Program, parms() As Integer, i As Integer) Implements IDS2.ObjectToParm
            pgm.ObjectToParm(Dagdmy, "dagsDMY.Dagdmy", parms)
            pgm.ObjectToParm(Strik1dmy, "dagsDMY.Strik1dmy", parms)
            pgm.ObjectToParm(Mandmy, "dagsDMY.Mandmy", parms)
            pgm.ObjectToParm(Strik2dmy, "dagsDMY.Strik2dmy", parms)
            pgm.ObjectToParm(Ardmy, "dagsDMY.Ardmy", parms)
        End Sub

        Public Sub ParmToObject(pgm As As400Program, parms() As Integer, i As Integer) Implements IDS2.ParmToObject
            Dagdmy = Convert.ToString(pgm.ParmToObject(GetType(String), "dagsDMY.Dagdmy", parms))
            Strik1dmy = Convert.ToString(pgm.ParmToObject(GetType(String), "dagsDMY.Strik1dmy", parms))
            Mandmy = Convert.ToString(pgm.ParmToObject(GetType(String), "dagsDMY.Mandmy", parms))
            Strik2dmy = Convert.ToString(pgm.ParmToObject(GetType(String), "dagsDMY.Strik2dmy", parms))
            Ardmy = Convert.ToString(pgm.ParmToObject(GetType(String), "dagsDMY.Ardmy", parms))
        End Sub

    End Class

#End Region

#Region " IDS stadgr_DS"

    ''' <summary>
    ''' Fixed 12-character layout of three 4-character fields: stgrsvf at 0–3, stgrsta at 4–7 and
    ''' stgrhus at 8–11. Dump and DumpToBuffer give the same string.
    ''' </summary>
    <DSBufferLength(12)>
    <DSLength(12)>
    Public NotInheritable Class stadgr_DS
        Implements IDS2

        <CharType(4)>
        Public stgrsvf As String

        <CharType(4)>
        Public stgrsta As String

        <CharType(4)>
        Public stgrhus As String

        Public Sub New()
            initFields()
        End Sub

        Public Sub initFields() Implements IDS2.initFields
            stgrsvf = "    "
            stgrsta = "    "
            stgrhus = "    "
        End Sub

        Public Function Dump() As String Implements IDS2.Dump
            Dim work(11) As Char
            FixedString.GetChars(stgrsvf, work, 0, 4)
            FixedString.GetChars(stgrsta, work, 4, 4)
            FixedString.GetChars(stgrhus, work, 8, 4)
            Return New String(work)
        End Function

        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function

        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim work(11) As Char
            FixedString.GetChars(stgrsvf, work, 0, 4)
            FixedString.GetChars(stgrsta, work, 4, 4)
            FixedString.GetChars(stgrhus, work, 8, 4)
            Return New String(work)
        End Function

        Public Sub Load(input As String) Implements IDS2.Load
            ' Input shorter than 12 characters throws InvalidSourceLengthException; only the first
            ' 12 are used.
            If input.Length < 12 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim work(11) As Char
            input.CopyTo(0, work, 0, 12)
            stgrsvf = FixedString.SetChars(stgrsvf, work, 0, 4)
            stgrsta = FixedString.SetChars(stgrsta, work, 4, 4)
            stgrhus = FixedString.SetChars(stgrhus, work, 8, 4)
        End Sub

        Public Sub LoadFromBuffer(input As String) Implements IDS2.LoadFromBuffer
            If input.Length < 12 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim work(11) As Char
            input.CopyTo(0, work, 0, 12)
            stgrsvf = FixedString.SetChars(stgrsvf, work, 0, 4)
            stgrsta = FixedString.SetChars(stgrsta, work, 4, 4)
            stgrhus = FixedString.SetChars(stgrhus, work, 8, 4)
        End Sub

        Public Sub Clear() Implements IDS2.Clear
            stgrsvf = "    "
            stgrsta = "    "
            stgrhus = "    "
        End Sub

        Public ReadOnly Property Length As Integer Implements IDS2.Length
            Get
                Return 12
            End Get
        End Property

        Public ReadOnly Property BufferLength As Integer Implements IDS2.BufferLength
            Get
                Return 12
            End Get
        End Property

        ''' <summary>
        ''' Passes the three fields under the names "stadgr.stgrsvf", "stadgr.stgrsta" and
        ''' "stadgr.stgrhus", the same names ParmToObject reads back.
        ''' </summary>
        Public Sub ObjectToParm(pgm As As400Program, parms() As Integer, i As Integer) Implements IDS2.ObjectToParm
            pgm.ObjectToParm(stgrsvf, "stadgr.stgrsvf", parms)
            pgm.ObjectToParm(stgrsta, "stadgr.stgrsta", parms)
            pgm.ObjectToParm(stgrhus, "stadgr.stgrhus", parms)
        End Sub

        Public Sub ParmToObject(pgm As As400Program, parms() As Integer, i As Integer) Implements IDS2.ParmToObject
            stgrsvf = Convert.ToString(pgm.ParmToObject(GetType(String), "stadgr.stgrsvf", parms))
            stgrsta = Convert.ToString(pgm.ParmToObject(GetType(String), "stadgr.stgrsta", parms))
            stgrhus = Convert.ToString(pgm.ParmToObject(GetType(String), "stadgr.stgrhus", parms))
        End Sub

    End Class

#End Region

#Region " IDS Stadgreinir_DS"

    ''' <summary>
    ''' Fixed 12-character layout: Sveitarfel at 0–3, Gata at 4–7 and husognumer at 8–11. The search
    ''' fills it from ATBTIL with LoadFromBuffer and compares its DumpToBuffer with
    ''' GamliStadgreinir.
    ''' </summary>
    <DSBufferLength(12)>
    <DSLength(12)>
    Public NotInheritable Class Stadgreinir_DS
        Implements IDS2

        <CharType(4)>
        Public Sveitarfel As String

        <CharType(4)>
        Public Gata As String

        <CharType(4)>
        Public husognumer As String

        Public Sub New()
            initFields()
        End Sub

        Public Sub initFields() Implements IDS2.initFields
            Sveitarfel = "    "
            Gata = "    "
            husognumer = "    "
        End Sub

        Public Function Dump() As String Implements IDS2.Dump
            Dim work(11) As Char
            FixedString.GetChars(Sveitarfel, work, 0, 4)
            FixedString.GetChars(Gata, work, 4, 4)
            FixedString.GetChars(husognumer, work, 8, 4)
            Return New String(work)
        End Function

        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function

        ''' <summary>
        ''' Produces the same string as Dump. This string is what GamliStadgreinir stores and is
        ''' compared against.
        ''' </summary>
        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim work(11) As Char
            FixedString.GetChars(Sveitarfel, work, 0, 4)
            FixedString.GetChars(Gata, work, 4, 4)
            FixedString.GetChars(husognumer, work, 8, 4)
            Return New String(work)
        End Function

        Public Sub Load(input As String) Implements IDS2.Load
            If input.Length < 12 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim work(11) As Char
            input.CopyTo(0, work, 0, 12)
            Sveitarfel = FixedString.SetChars(Sveitarfel, work, 0, 4)
            Gata = FixedString.SetChars(Gata, work, 4, 4)
            husognumer = FixedString.SetChars(husognumer, work, 8, 4)
        End Sub

        Public Sub LoadFromBuffer(input As String) Implements IDS2.LoadFromBuffer
            ' An 11-character input would throw here, so the value merged in from ATBTIL must
            ' leave at least 12 characters.
            If input.Length < 12 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim work(11) As Char
            input.CopyTo(0, work, 0, 12)
            Sveitarfel = FixedString.SetChars(Sveitarfel, work, 0, 4)
            Gata = FixedString.SetChars(Gata, work, 4, 4)
            husognumer = FixedString.SetChars(husognumer, work, 8, 4)
        End Sub

        ''' <summary>
        ''' Blanks all three parts, the same values initFields sets.
        ''' </summary>
        Public Sub Clear() Implements IDS2.Clear
            Sveitarfel = "    "
            Gata = "    "
            husognumer = "    "
        End Sub

        Public ReadOnly Property Length As Integer Implements IDS2.Length
            Get
                Return 12
            End Get
        End Property

        Public ReadOnly Property BufferLength As Integer Implements IDS2.BufferLength
            Get
                Return 12
            End Get
        End Property

        ''' <summary>
        ''' Passes the three parts under "Stadgreinir.&lt;field&gt;" names; ParmToObject reads them
        ''' back by the same names.
        ''' </summary>
        Public Sub ObjectToParm(pgm As As400Program, parms() As Integer, i As Integer) Implements IDS2.ObjectToParm
            pgm.ObjectToParm(Sveitarfel, "Stadgreinir.Sveitarfel", parms)
            pgm.ObjectToParm(Gata, "Stadgreinir.Gata", parms)
            pgm.ObjectToParm(husognumer, "Stadgreinir.husognumer", parms)
        End Sub

        Public Sub ParmToObject(pgm As As400Program, parms() As Integer, i As Integer) Implements IDS2.ParmToObject
            Sveitarfel = Convert.ToString(pgm.ParmToObject(GetType(String), "Stadgreinir.Sveitarfel", parms))
            Gata = Convert.ToString(pgm.ParmToObject(GetType(String), "Stadgreinir.Gata", parms))
            husognumer = Convert.ToString(pgm.ParmToObject(GetType(String), "Stadgreinir.husognumer", parms))
        End Sub

    End Class

#End Region

#Region " amfil/am0106l "

    ''' <summary>
    ''' Binds the form to file am0106l. allocateBuffer creates the typed buffer and the key objects,
    ''' and populateFields copies a read record into the form's AT* fields. populateBuffer and
    ''' populateBufferWithFields copy values the other way, and ClearAM0001P1 blanks the fields. The
    ''' parent reference is how each of these reaches the form's private fields.
    ''' </summary>
    Private Class am0106l_f
        Inherits DBFile

        Private buffer As a.AM0106L
        Private parent As EruGoturOK

        ''' <summary>
        ''' KeyAM0001P1 is the key object the search fills before Seek. It and KezAM0001P1 are set
        ''' only when allocateBuffer runs.
        ''' </summary>
        Public KeyAM0001P1 As a.AM0106L.AM0001P1.Key
        Public KezAM0001P1 As a.AM0106L.AM0001P1.Key

        Public Sub New(ByVal pgm As EruGoturOK, ByVal razName As String, ByVal recordFormat As String, _
                       ByVal waitTime As Integer, ByVal overrideFile As String, ByVal isUpdatable As Boolean, _
                       ByVal openMode As Integer, ByVal commitLock As String, ByVal rowLock As String, _
                       ByVal iterFld As String, ByVal suppressMsgs As Boolean, _
                       ByVal validateIterFld As Boolean, ByVal ConnectionCompleted As System.Action)
            ' The base class gets the file name "am0106l" together with the settings
            ' InitializeFields passed in.
            MyBase.New("am0106l", razName, recordFormat, waitTime, overrideFile, isUpdatable, openMode, commitLock, _
                       rowLock, iterFld, suppressMsgs, validateIterFld, ConnectionCompleted)
            parent = pgm
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New a.AM0106L()
            KeyAM0001P1 = New a.AM0106L.AM0001P1.Key()
            KezAM0001P1 = New a.AM0106L.AM0001P1.Key()
            Return buffer
        End Function

        ''' <summary>
        ''' Copies every AT* field from the form into the AM0001P1 record buffer, overwriting each
        ''' buffer value.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal recFmt As String)
            Dim record As a.AM0106L.AM0001P1 = buffer.RecordAM0001P1
            Dim owner As EruGoturOK = parent
            record.ATEINK = owner.ATEINK
            record.ATKENN = owner.ATKENN
            record.ATNAFN = owner.ATNAFN
            record.ATRANA = owner.ATRANA
            record.ATHEIM = owner.ATHEIM
            record.ATHEIT = owner.ATHEIT
            record.ATPONR = owner.ATPONR
            record.ATFDAG = owner.ATFDAG
            record.ATFMAN = owner.ATFMAN
            record.ATFART = owner.ATFART
            record.ATKYN = owner.ATKYN
            record.ATFJSK = owner.ATFJSK
            record.ATHJU = owner.ATHJU
            record.ATMAKI = owner.ATMAKI
            record.ATUMBM = owner.ATUMBM
            record.ATSOKN = owner.ATSOKN
            record.ATBANN = owner.ATBANN
            record.ATKEVI = owner.ATKEVI
            record.ATBTIL = owner.ATBTIL
            record.ATAFDR = owner.ATAFDR
            record.ATDAGS = owner.ATDAGS
            record.ATSVFE = owner.ATSVFE
            record.ATREKF = owner.ATREKF
            record.ATREK2 = owner.ATREK2
            record.ATSEMI = owner.ATSEMI
            record.ATPOHO = owner.ATPOHO
            record.ATPOPO = owner.ATPOPO
            record.ATSVF2 = owner.ATSVF2
            record.ATSVF3 = owner.ATSVF3
            record.ATAVGR = owner.ATAVGR
            record.ATISAT = owner.ATISAT
            record.ATVASK = owner.ATVASK
            record.ATDABR = owner.ATDABR
            record.ATADSE = owner.ATADSE
            record.ATSILO = owner.ATSILO
            record.ATL112 = owner.ATL112
            record.ATNYSK = owner.ATNYSK
            record.ATNYRA = owner.ATNYRA
            record.ATKDAG = owner.ATKDAG
        End Sub

        ''' <summary>
        ''' Uppercases the caller's fieldList in place, then copies only the listed fields, so names
        ''' match regardless of case. The loop body runs before its test, so fieldList needs at
        ''' least one entry. Fields not in the list keep their current buffer value.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal recFmt As String, ByVal fieldList As String())
            Dim record As a.AM0106L.AM0001P1 = buffer.RecordAM0001P1
            Dim owner As EruGoturOK = parent

            Dim i As Integer = 0
            Do
                fieldList(i) = fieldList(i).ToUpper()
                i += 1
            Loop While i < fieldList.Length

            If Array.IndexOf(fieldList, "ATEINK") >= 0 Then
                record.ATEINK = owner.ATEINK
            End If
            If Array.IndexOf(fieldList, "ATKENN") >= 0 Then
                record.ATKENN = owner.ATKENN
            End If
            If Array.IndexOf(fieldList, "ATNAFN") >= 0 Then
                record.ATNAFN = owner.ATNAFN
            End If
            If Array.IndexOf(fieldList, "ATRANA") >= 0 Then
                record.ATRANA = owner.ATRANA
            End If
            If Array.IndexOf(fieldList, "ATHEIM") >= 0 Then
                record.ATHEIM = owner.ATHEIM
            End If
            If Array.IndexOf(fieldList, "ATHEIT") >= 0 Then
                record.ATHEIT = owner.ATHEIT
            End If
            If Array.IndexOf(fieldList, "ATPONR") >= 0 Then
                record.ATPONR = owner.ATPONR
            End If
            If Array.IndexOf(fieldList, "ATFDAG") >= 0 Then
                record.ATFDAG = owner.ATFDAG
            End If
            If Array.IndexOf(fieldList, "ATFMAN") >= 0 Then
                record.ATFMAN = owner.ATFMAN
            End If
            If Array.IndexOf(fieldList, "ATFART") >= 0 Then
                record.ATFART = owner.ATFART
            End If
            If Array.IndexOf(fieldList, "ATKYN") >= 0 Then
                record.ATKYN = owner.ATKYN
            End If
            If Array.IndexOf(fieldList, "ATFJSK") >= 0 Then
                record.ATFJSK = owner.ATFJSK
            End If
            If Array.IndexOf(fieldList, "ATHJU") >= 0 Then
                record.ATHJU = owner.ATHJU
            End If
            If Array.IndexOf(fieldList, "ATMAKI") >= 0 Then
                record.ATMAKI = owner.ATMAKI
            End If
            If Array.IndexOf(fieldList, "ATUMBM") >= 0 Then
                record.ATUMBM = owner.ATUMBM
            End If
            If Array.IndexOf(fieldList, "ATSOKN") >= 0 Then
                record.ATSOKN = owner.ATSOKN
            End If
            If Array.IndexOf(fieldList, "ATBANN") >= 0 Then
                record.ATBANN = owner.ATBANN
            End If
            If Array.IndexOf(fieldList, "ATKEVI") >= 0 Then
                record.ATKEVI = owner.ATKEVI
            End If
            If Array.IndexOf(fieldList, "ATBTIL") >= 0 Then
                record.ATBTIL = owner.ATBTIL
            End If
            If Array.IndexOf(fieldList, "ATAFDR") >= 0 Then
                record.ATAFDR = owner.ATAFDR
            End If
            If Array.IndexOf(fieldList, "ATDAGS") >= 0 Then
                record.ATDAGS = owner.ATDAGS
            End If
            If Array.IndexOf(fieldList, "ATSVFE") >= 0 Then
                record.ATSVFE = owner.ATSVFE
            End If
            If Array.IndexOf(fieldList, "ATREKF") >= 0 Then
                record.ATREKF = owner.ATREKF
            End If
            If Array.IndexOf(fieldList, "ATREK2") >= 0 Then
                record.ATREK2 = owner.ATREK2
            End If
            If Array.IndexOf(fieldList, "ATSEMI") >= 0 Then
                record.ATSEMI = owner.ATSEMI
            End If
            If Array.IndexOf(fieldList, "ATPOHO") >= 0 Then
                record.ATPOHO = owner.ATPOHO
            End If
            If Array.IndexOf(fieldList, "ATPOPO") >= 0 Then
                record.ATPOPO = owner.ATPOPO
            End If
            If Array.IndexOf(fieldList, "ATSVF2") >= 0 Then
                record.ATSVF2 = owner.ATSVF2
            End If
            If Array.IndexOf(fieldList, "ATSVF3") >= 0 Then
                record.ATSVF3 = owner.ATSVF3
            End If
            If Array.IndexOf(fieldList, "ATAVGR") >= 0 Then
                record.ATAVGR = owner.ATAVGR
            End If
            If Array.IndexOf(fieldList, "ATISAT") >= 0 Then
                record.ATISAT = owner.ATISAT
            End If
            If Array.IndexOf(fieldList, "ATVASK") >= 0 Then
                record.ATVASK = owner.ATVASK
            End If
            If Array.IndexOf(fieldList, "ATDABR") >= 0 Then
                record.ATDABR = owner.ATDABR
            End If
            If Array.IndexOf(fieldList, "ATADSE") >= 0 Then
                record.ATADSE = owner.ATADSE
            End If
            If Array.IndexOf(fieldList, "ATSILO") >= 0 Then
                record.ATSILO = owner.ATSILO
            End If
            If Array.IndexOf(fieldList, "ATL112") >= 0 Then
                record.ATL112 = owner.ATL112
            End If
            If Array.IndexOf(fieldList, "ATNYSK") >= 0 Then
                record.ATNYSK = owner.ATNYSK
            End If
            If Array.IndexOf(fieldList, "ATNYRA") >= 0 Then
                record.ATNYRA = owner.ATNYRA
            End If
            If Array.IndexOf(fieldList, "ATKDAG") >= 0 Then
                record.ATKDAG = owner.ATKDAG
            End If
        End Sub

        ''' <summary>
        ''' Copies the AM0001P1 record just read into the form's AT* fields. This is what keeps
        ''' ATBTIL, ATHEIT, ATAFDR and ATHEIM current for each pass of the search loop.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim record As a.AM0106L.AM0001P1 = buffer.RecordAM0001P1
            Dim owner As EruGoturOK = parent
            owner.ATEINK = record.ATEINK
            owner.ATKENN = record.ATKENN
            owner.ATNAFN = record.ATNAFN
            owner.ATRANA = record.ATRANA
            owner.ATHEIM = record.ATHEIM
            owner.ATHEIT = record.ATHEIT
            owner.ATPONR = record.ATPONR
            owner.ATFDAG = record.ATFDAG
            owner.ATFMAN = record.ATFMAN
            owner.ATFART = record.ATFART
            owner.ATKYN = record.ATKYN
            owner.ATFJSK = record.ATFJSK
            owner.ATHJU = record.ATHJU
            owner.ATMAKI = record.ATMAKI
            owner.ATUMBM = record.ATUMBM
            owner.ATSOKN = record.ATSOKN
            owner.ATBANN = record.ATBANN
            owner.ATKEVI = record.ATKEVI
            owner.ATBTIL = record.ATBTIL
            owner.ATAFDR = record.ATAFDR
            owner.ATDAGS = record.ATDAGS
            owner.ATSVFE = record.ATSVFE
            owner.ATREKF = record.ATREKF
            owner.ATREK2 = record.ATREK2
            owner.ATSEMI = record.ATSEMI
            owner.ATPOHO = record.ATPOHO
            owner.ATPOPO = record.ATPOPO
            owner.ATSVF2 = record.ATSVF2
            owner.ATSVF3 = record.ATSVF3
            owner.ATAVGR = record.ATAVGR
            owner.ATISAT = record.ATISAT
            owner.ATVASK = record.ATVASK
            owner.ATDABR = record.ATDABR
            owner.ATADSE = record.ATADSE
            owner.ATSILO = record.ATSILO
            owner.ATL112 = record.ATL112
            owner.ATNYSK = record.ATNYSK
            owner.ATNYRA = record.ATNYRA
            owner.ATKDAG = record.ATKDAG
        End Sub

        ''' <summary>
        ''' ATBTIL, ATFJSK and ATFART are reset only when skipKeyFields is False; every other AT*
        ''' field is always set to blanks or zero.
        ''' </summary>
        Friend Sub ClearAM0001P1(skipKeyFields As Boolean, clearFields As Boolean)
            Dim owner As EruGoturOK = parent
            If Not skipKeyFields Then
                owner.ATBTIL = "                               "
                owner.ATFJSK = 0D
                owner.ATFART = 0D
            End If

            owner.ATEINK = " "
            owner.ATKENN = 0D
            owner.ATNAFN = "                               "
            owner.ATRANA = "                               "
            owner.ATHEIM = "                     "
            owner.ATHEIT = "                     "
            owner.ATPONR = 0D
            owner.ATFDAG = 0D
            owner.ATFMAN = 0D
            owner.ATKYN = " "
            owner.ATHJU = " "
            owner.ATMAKI = 0D
            owner.ATUMBM = 0D
            owner.ATSOKN = "   "
            owner.ATBANN = " "
            owner.ATKEVI = 0D
            owner.ATAFDR = "    "
            owner.ATDAGS = 0D
            owner.ATSVFE = "    "
            owner.ATREKF = " "
            owner.ATREK2 = "  "
            owner.ATSEMI = "                "
            owner.ATPOHO = 0D
            owner.ATPOPO = 0D
            owner.ATSVF2 = "    "
            owner.ATSVF3 = "    "
            owner.ATAVGR = 0D
            owner.ATISAT = "     "
            owner.ATVASK = "          "
            owner.ATDABR = 0D
            owner.ATADSE = "            "
            owner.ATSILO = "            "
            owner.ATL112 = "            "
            owner.ATNYSK = 0D
            owner.ATNYRA = " "
            owner.ATKDAG = 0D
        End Sub

    End Class

#End Region

#Region " IBFIL/IG0001L "

    ''' <summary>
    ''' Binds the form to file IG0001L in the same way as am0106l_f, for the IG* fields of format
    ''' IG0000P1. The search fills KeyIG0000P1 before each chain.
    ''' </summary>
    Private Class IG0001L_f
        Inherits DBFile

        Private buffer As a.EruGoturOK_IG0001L
        Private parent As EruGoturOK

        Public KeyIG0000P1 As a.EruGoturOK_IG0001L.IG0000P1.Key
        Public KezIG0000P1 As a.EruGoturOK_IG0001L.IG0000P1.Key

        Public Sub New(ByVal pgm As EruGoturOK, ByVal razName As String, ByVal recordFormat As String, _
                       ByVal waitTime As Integer, ByVal overrideFile As String, ByVal isUpdatable As Boolean, _
                       ByVal openMode As Integer, ByVal commitLock As String, ByVal rowLock As String, _
                       ByVal iterFld As String, ByVal suppressMsgs As Boolean, _
                       ByVal validateIterFld As Boolean, ByVal ConnectionCompleted As System.Action)
            MyBase.New("IG0001L", razName, recordFormat, waitTime, overrideFile, isUpdatable, openMode, commitLock, _
                       rowLock, iterFld, suppressMsgs, validateIterFld, ConnectionCompleted)
            parent = pgm
        End Sub

        ''' <summary>
        ''' Creates the typed buffer and both key objects, so KeyIG0000P1 exists only after the
        ''' runtime has called this.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New a.EruGoturOK_IG0001L()
            KeyIG0000P1 = New a.EruGoturOK_IG0001L.IG0000P1.Key()
            KezIG0000P1 = New a.EruGoturOK_IG0001L.IG0000P1.Key()
            Return buffer
        End Function

        ''' <summary>
        ''' Copies every IG* field from the form into the IG0000P1 record buffer.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal recFmt As String)
            Dim record As a.EruGoturOK_IG0001L.IG0000P1 = buffer.RecordIG0000P1
            Dim owner As EruGoturOK = parent
            record.IGGATA = owner.IGGATA
            record.IGGATS = owner.IGGATS
            record.IGNUMF = owner.IGNUMF
            record.IGNUMT = owner.IGNUMT
            record.IGFLOK = owner.IGFLOK
            record.IGHVER = owner.IGHVER
            record.IGSTGR = owner.IGSTGR
            record.IGLEIK = owner.IGLEIK
            record.IGSKOL = owner.IGSKOL
            record.IGKJOR = owner.IGKJOR
            record.IGKOD1 = owner.IGKOD1
            record.IGKOD2 = owner.IGKOD2
            record.IGKOD3 = owner.IGKOD3
            record.IGKOD4 = owner.IGKOD4
        End Sub

        ''' <summary>
        ''' Same rule as the am0106l version: the caller's list is uppercased in place, must hold at
        ''' least one name, and only the listed fields are copied.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal recFmt As String, ByVal fieldList As String())
            Dim record As a.EruGoturOK_IG0001L.IG0000P1 = buffer.RecordIG0000P1
            Dim owner As EruGoturOK = parent

            Dim i As Integer = 0
            Do
                fieldList(i) = fieldList(i).ToUpper()
                i += 1
            Loop While i < fieldList.Length

            If Array.IndexOf(fieldList, "IGGATA") >= 0 Then
                record.IGGATA = owner.IGGATA
            End If
            If Array.IndexOf(fieldList, "IGGATS") >= 0 Then
                record.IGGATS = owner.IGGATS
            End If
            If Array.IndexOf(fieldList, "IGNUMF") >= 0 Then
                record.IGNUMF = owner.IGNUMF
            End If
            If Array.IndexOf(fieldList, "IGNUMT") >= 0 Then
                record.IGNUMT = owner.IGNUMT
            End If
            If Array.IndexOf(fieldList, "IGFLOK") >= 0 Then
                record.IGFLOK = owner.IGFLOK
            End If
            If Array.IndexOf(fieldList, "IGHVER") >= 0 Then
                record.IGHVER = owner.IGHVER
            End If
            If Array.IndexOf(fieldList, "IGSTGR") >= 0 Then
                record.IGSTGR = owner.IGSTGR
            End If
            If Array.IndexOf(fieldList, "IGLEIK") >= 0 Then
                record.IGLEIK = owner.IGLEIK
            End If
            If Array.IndexOf(fieldList, "IGSKOL") >= 0 Then
                record.IGSKOL = owner.IGSKOL
            End If
            If Array.IndexOf(fieldList, "IGKJOR") >= 0 Then
                record.IGKJOR = owner.IGKJOR
            End If
            If Array.IndexOf(fieldList, "IGKOD1") >= 0 Then
                record.IGKOD1 = owner.IGKOD1
            End If
            If Array.IndexOf(fieldList, "IGKOD2") >= 0 Then
                record.IGKOD2 = owner.IGKOD2
            End If
            If Array.IndexOf(fieldList, "IGKOD3") >= 0 Then
                record.IGKOD3 = owner.IGKOD3
            End If
            If Array.IndexOf(fieldList, "IGKOD4") >= 0 Then
                record.IGKOD4 = owner.IGKOD4
            End If
        End Sub

        ''' <summary>
        ''' Copies the IG0000P1 record found by a successful chain into the form's IG* fields.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim record As a.EruGoturOK_IG0001L.IG0000P1 = buffer.RecordIG0000P1
            Dim owner As EruGoturOK = parent
            owner.IGGATA = record.IGGATA
            owner.IGGATS = record.IGGATS
            owner.IGNUMF = record.IGNUMF
            owner.IGNUMT = record.IGNUMT
            owner.IGFLOK = record.IGFLOK
            owner.IGHVER = record.IGHVER
            owner.IGSTGR = record.IGSTGR
            owner.IGLEIK = record.IGLEIK
            owner.IGSKOL = record.IGSKOL
            owner.IGKJOR = record.IGKJOR
            owner.IGKOD1 = record.IGKOD1
            owner.IGKOD2 = record.IGKOD2
            owner.IGKOD3 = record.IGKOD3
            owner.IGKOD4 = record.IGKOD4
        End Sub

        ''' <summary>
        ''' IGSTGR, the key field, is reset only when skipKeyFields is False; the other IG* fields
        ''' are always blanked or zeroed.
        ''' </summary>
        Friend Sub ClearIG0000P1(skipKeyFields As Boolean, clearFields As Boolean)
            Dim owner As EruGoturOK = parent
            If Not skipKeyFields Then
                owner.IGSTGR = "    "
            End If

            owner.IGGATA = "                               "
            owner.IGGATS = "          "
            owner.IGNUMF = "    "
            owner.IGNUMT = "    "
            owner.IGFLOK = " "
            owner.IGHVER = 0D
            owner.IGLEIK = 0D
            owner.IGSKOL = 0D
            owner.IGKJOR = 0D
            owner.IGKOD1 = 0D
            owner.IGKOD2 = 0D
            owner.IGKOD3 = 0D
            owner.IGKOD4 = 0D
        End Sub

    End Class

#End Region

#Region " MemFileGotur "

    ''' <summary>
    ''' Memory-file wrapper for the result rows, with the single format MemFileFmt1. Values pass
    ''' through the form's mStadgr, mHus, mGata and mRRN1 fields. Writes store them trimmed, and
    ''' reads restore their fixed widths.
    ''' </summary>
    Private Class MemFileGotur_f
        Inherits MemoryFile

        Private buffer As b.EruGoturOK_MemFileGotur
        Private parent As EruGoturOK

        Public Sub New(ByVal pgm As EruGoturOK)
            MyBase.New("MemFileGotur")
            parent = pgm
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New b.EruGoturOK_MemFileGotur()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(ByVal recFmt As String)
            Dim record As b.EruGoturOK_MemFileGotur.MemFileFmt1 = buffer.RecordMemFileFmt1
            Dim owner As EruGoturOK = parent
            ' Trailing blanks are trimmed before storing, so an mHus of "12A" padded to 8 is
            ' stored as "12A". The grid therefore shows the text without padding.
            record.mStadgr = owner.mStadgr.TrimEnd()
            record.mHus = owner.mHus.TrimEnd()
            record.mGata = owner.mGata.TrimEnd()
            record.mRRN1 = owner.mRRN1
        End Sub

        Protected Overrides Sub populateBufferWithFields(ByVal recFmt As String, ByVal fieldList As String())
            Dim record As b.EruGoturOK_MemFileGotur.MemFileFmt1 = buffer.RecordMemFileFmt1
            Dim owner As EruGoturOK = parent

            Dim i As Integer = 0
            Do
                fieldList(i) = fieldList(i).ToUpper()
                i += 1
            Loop While i < fieldList.Length

            ' Only the listed fields are copied, trimmed like in populateBuffer. The list is
            ' uppercased in place and must not be empty.
            If Array.IndexOf(fieldList, "MSTADGR") >= 0 Then
                record.mStadgr = owner.mStadgr.TrimEnd()
            End If
            If Array.IndexOf(fieldList, "MHUS") >= 0 Then
                record.mHus = owner.mHus.TrimEnd()
            End If
            If Array.IndexOf(fieldList, "MGATA") >= 0 Then
                record.mGata = owner.mGata.TrimEnd()
            End If
            If Array.IndexOf(fieldList, "MRRN1") >= 0 Then
                record.mRRN1 = owner.mRRN1
            End If
        End Sub

        Protected Overrides Sub populateFields()
            Dim record As b.EruGoturOK_MemFileGotur.MemFileFmt1 = buffer.RecordMemFileFmt1
            Dim owner As EruGoturOK = parent
            ' Pads stored values back to 4, 8 and 25 characters. This lets the export and
            ' MergeLeft work on the same fixed widths the fields are declared with.
            owner.mStadgr = FixedString.AdjustRightLength(record.mStadgr, 4)
            owner.mHus = FixedString.AdjustRightLength(record.mHus, 8)
            owner.mGata = FixedString.AdjustRightLength(record.mGata, 25)
            owner.mRRN1 = record.mRRN1
        End Sub

        ''' <summary>
        ''' Acts only when clearFields is True, blanking the three text fields and zeroing mRRN1;
        ''' otherwise the fields keep their values.
        ''' </summary>
        Friend Sub ClearMemFileFmt1(ByVal skipKeyFields As Boolean, ByVal clearFields As Boolean)
            Dim owner As EruGoturOK = parent
            If clearFields Then
                owner.mStadgr = "    "
                owner.mHus = "        "
                owner.mGata = "                         "
                owner.mRRN1 = 0D
            End If
        End Sub

    End Class

#End Region

End Class
End Namespace
