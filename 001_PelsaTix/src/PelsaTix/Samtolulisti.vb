Option Strict Off
Option Explicit On

Imports ASNA.VisualRPG.Runtime
Imports ASNA.DataGate.Common
Imports ASNA.DataGate.Client

Namespace PelsaTix
Public Class Samtolulisti
    '*
    <IndicatorType(), DimArrayType(New Integer() {100})> Protected Indicators As Char()
    <IndicatorType()> Protected ExtraIndicator1 As Char = "0"c
    <IndicatorType()> Protected ExtraIndicator2 As Char = "0"c
    '-------------------------------------------------------------------------------------
    <CharType(1)> Private ATEINK As String
    ''' <summary>
    ''' Read as ten zoned digits into athktal to get the month digits and the displayed number; on
    ''' the AM0107L side it is also the seek key.
    ''' </summary>
    Private ATKENN As Decimal
    <CharType(31)> Private ATNAFN As String
    <CharType(31)> Private ATRANA As String
    <CharType(21)> Private ATHEIM As String
    ''' <summary>
    ''' Records whose ATHEIT equals "UG" are skipped by every counting and listing loop on both
    ''' sides.
    ''' </summary>
    <CharType(21)> Private ATHEIT As String
    Private ATPONR As Decimal
    Private ATFDAG As Decimal
    Private ATFMAN As Decimal
    ''' <summary>
    ''' Used as the AM0105L seek key and as the loop bound: the AM0105L loops stop at the first
    ''' record whose ATFART differs from aridiar.
    ''' </summary>
    Private ATFART As Decimal
    <CharType(1)> Private ATKYN As String
    Private ATFJSK As Decimal
    <CharType(1)> Private ATHJU As String
    Private ATMAKI As Decimal
    Private ATUMBM As Decimal
    <CharType(3)> Private ATSOKN As String
    <CharType(1)> Private ATBANN As String
    Private ATKEVI As Decimal
    <CharType(31)> Private ATBTIL As String
    ''' <summary>
    ''' Four characters that select records: four blanks on the AM0105L side, "LÉST" on the AM0107L
    ''' side.
    ''' </summary>
    <CharType(4)> Private ATAFDR As String
    ''' <summary>
    ''' Six-digit value that afdrifdags splits into day, month and year parts on the AM0107L side.
    ''' </summary>
    Private ATDAGS As Decimal
    <CharType(4)> Private ATSVFE As String
    <CharType(1)> Private ATREKF As String
    <CharType(2)> Private ATREK2 As String
    <CharType(16)> Private ATSEMI As String
    Private ATPOHO As Decimal
    Private ATPOPO As Decimal
    <CharType(4)> Private ATSVF2 As String
    <CharType(4)> Private ATSVF3 As String
    Private ATAVGR As Decimal
    <CharType(5)> Private ATISAT As String
    <CharType(10)> Private ATVASK As String
    Private ATDABR As Decimal
    <CharType(12)> Private ATADSE As String
    <CharType(12)> Private ATSILO As String
    <CharType(12)> Private ATL112 As String
    Private ATNYSK As Decimal
    <CharType(1)> Private ATNYRA As String
    Private ATKDAG As Decimal
    ''' <summary>
    ''' Held as DBFile; the code casts it with TryCast to AM0105L_f or AM0107L_f whenever it needs
    ''' the KeyAM0001P1 key object.
    ''' </summary>
    Private AM0105L As DBFile
    Private AM0107L As DBFile
    '-------------------------------------------------------------------------------------
    <CharType(20)> Private mManud As String
    Private mFaeddir As Decimal
    Private mLatnir As Decimal
    ''' <summary>
    ''' Running row number for MemFileSamt1, raised before each Write: 1 to 12 for the months and 13
    ''' for the total row.
    ''' </summary>
    Private mRRN1 As Decimal
    Private MemFileSamt1 As MemoryFile
    <CharType(11)> Private mKenni As String
    <CharType(31)> Private mNafn As String
    <CharType(21)> Private mHeima As String
    ''' <summary>
    ''' Running row number for MemFileSamt2; after a detail build it equals the number of rows
    ''' written, and that count is then kept in wMemFileFjoldi.
    ''' </summary>
    Private mRRN2 As Decimal
    Private MemFileSamt2 As MemoryFile
    '*
    Private wMemFileFjoldi As Decimal   ' Samtala fjölda lína sem komu út í Memory Files til að sýna réttan fjölda í  " Skrifa Í Excel "
    ''' <summary>
    ''' Period text of 20 characters, padded with blanks, used in the detail heading rows and in the
    ''' Excel title.
    ''' </summary>
    <CharType(20)> Private wTimabilTxt As String
    ''' <summary>
    ''' The same instance is assigned as a style in both grids, so a change to any of its properties
    ''' shows in every cell that uses it.
    ''' </summary>
    Private BakColorGrar As DataGridViewCellStyle      ' Geymir litagildi á lit sem við ætlum að nota til Skiptingar á litum í DataGrid 
    Private BakcolorHvitur As DataGridViewCellStyle    ' Geymir litagildi á lit sem við ætlum að nota til Skiptingar á litum í DataGrid 
    ''' <summary>
    ''' Set to "1" once a read reaches end of file or a chain finds no record; every read loop
    ''' resets it to "0" just before reading.
    ''' </summary>
    <IndicatorType()> Private ekkitil As Char
    Private wLina As Decimal
    Public wklukkudagur As System.DateTime
    <CharType(8)> Private Wklukka As String
    Private wDagur As Decimal
    ''' <summary>
    ''' Becomes "1" the first time btnExcel_Click runs; FormClosing checks it before dropping the
    ''' Excel reference.
    ''' </summary>
    <IndicatorType()> Private wVarGertExcel As Char
    '*
    Private xlApp As Microsoft.Office.Interop.Excel.Application
    Private xlBook As Microsoft.Office.Interop.Excel.Workbook
    Private xlRange As Microsoft.Office.Interop.Excel.Range
    Private xlSheet As Microsoft.Office.Interop.Excel.Worksheet
    '*
    Private NewLineText As String
    <CharType(30)> Private Wtimi As String
    ''' <summary>
    ''' Teljari1 and Teljari2 count the rows listed on each side of the detail list; they decide
    ''' whether notice rows are written and whether the Excel button is shown.
    ''' </summary>
    Private Teljari1 As Decimal
    Private Teljari2 As Decimal
    ''' <summary>
    ''' Four-digit year set in btnUtlistun_Click and reused as the AM0105L seek key by both detail
    ''' builds, so those builds depend on the summary having run first.
    ''' </summary>
    Private aridiar As Decimal
    ''' <summary>
    ''' Totals of all counted AM0105L and AM0107L records; they feed the total row, not the month
    ''' rows.
    ''' </summary>
    Private faeddir As Decimal
    Private latnir As Decimal
    ''' <summary>
    ''' Two-digit year compared with afdrifar; the AM0107L loops recompute it for each record that
    ''' passes the field test.
    ''' </summary>
    Private artalar As Decimal
    ''' <summary>
    ''' Month counter for the summary loop, running from 1 to 12.
    ''' </summary>
    Private doteljari As Decimal
    '*
    Private xGlobalMan As Decimal
    ''' <summary>
    ''' Per-month counts indexed by two month digits: the AM0105L side uses the digits of ATKENN,
    ''' the AM0107L side those of ATDAGS.
    ''' </summary>
    <DimArrayType(New Integer() {13})> Private arrfjoldifaeddra As Decimal()
    <DimArrayType(New Integer() {13})> Private arrfjoldilatinna As Decimal()
    ''' <summary>
    ''' Splits ATKENN into athktaldag, athktalman, athktalar and athktalrest.
    ''' </summary>
    Private athktal As athktal_DS
    ''' <summary>
    ''' Splits ATDAGS into afdrifdag, afdrifman and afdrifar.
    ''' </summary>
    Private afdrifdags As afdrifdags_DS

    ''' <summary>
    ''' Builds the form state in a fixed order: indicators first, then InitializeFields, then the
    ''' designer setup, then the cell-style colours and the font handler.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' All 100 indicators start as "0".
        Indicators = New Char(99) {}
        For indicatorIndex As Integer = 0 To 99
            Indicators(indicatorIndex) = "0"c
        Next indicatorIndex

        ' Runs before InitializeComponent, so the files, memory files and cell styles already
        ' exist when the designer setup runs.
        InitializeFields()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        '
        BakColorGrar.BackColor = Color.LightGray
        BakcolorHvitur.BackColor = Color.White
        '
        'When open the form, Set the font to original font set
        Me.Font = System.Drawing.SystemFonts.IconTitleFont
        'Add a user preference change event 
        AddHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
    End Sub

    ''' <summary>
    ''' Fills the summary grid as the form appears, by running the same code as the Utlistun button;
    ''' the wait cursor covers the scan of both files.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '----------------------------------------------------
        ' Vinnslan velur X og Y ás til að miðja myndina á skjánum
        Me.CenterToScreen()
        '----------------------------------------------------
        Me.Cursor = Cursors.WaitCursor

        ' Setur tímateljara á Timer1
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Start()

        MemFileSamt1.Open()
        MemFileSamt2.Open()

        ' Called directly with the Load arguments, so the summary is built without a click; the
        ' button is disabled inside, which blocks a second run.
        btnUtlistun_Click(sender, e)

        Me.Cursor = Cursors.Default
        '
    End Sub

    '*
    'Handles user preference change events
    Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As Object, ByVal e As Microsoft.Win32.UserPreferenceChangedEventArgs)

        'Perform a test on the Category property to determine which setting has changed
        If e.Category = Microsoft.Win32.UserPreferenceCategory.Window Then
            ' Only window-category changes reset the font; the form follows the system icon-title
            ' font set in the constructor.
            Me.Font = System.Drawing.SystemFonts.IconTitleFont
        End If
    End Sub

    ''' <summary>
    ''' Runs on every close, including the one from timer1_Tick. The database files are closed here,
    ''' before the form goes away, and the Excel reference is only dropped, not quit, so an exported
    ''' workbook stays open for the user.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '--------------------------------------------------------------------------------------------------------------------------
        ' ÞEgar ýtt er á Hætta eða lesa vísir X er farið hingað til að loka File og fleira í þeim dúr 
        ' Lokar File áður en komið er á Form_Unload atburð.  Annars opnast allt File aftur!!!!!
        '
        AM0105L.Close()
        AM0107L.Close()

        ' wVarGertExcel is "1" only after an export, the only place xlApp is assigned.
        If wVarGertExcel = "1"c Then '  Þarf að senda Vísir null til að gera Excel óvirkt 
            xlApp = Nothing
        End If

        ' Remove method for user preferences.
        RemoveHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged

    End Sub

    ''' <summary>
    ''' Builds the summary: one keyed pass over AM0105L for the year in aridiar, one full pass over
    ''' AM0107L, then twelve month rows and a total row written to MemFileSamt1, whose first table
    ''' becomes the first grid's data source.
    ''' </summary>
    Private Sub btnUtlistun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUtlistun.Click
        '
        Me.Cursor = Cursors.WaitCursor
        '
        btnUtlistun.Enabled = False

        ' Each file is opened only if it is not open yet; the detail builds reuse these open
        ' files.
        If Not AM0105L.IsOpen Then AM0105L.Open(Globals.ValneroDB, CType(128, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        If Not AM0107L.IsOpen Then AM0107L.Open(Globals.ValneroDB, CType(128, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))

        '*
        progressBar1.Visible = True
        progressBar1.Minimum = 0
        progressBar1.Maximum = 100
        progressBar1.Step = 1
        '*
        faeddir = 0
        latnir = 0
        ' Four-digit year that is used as the AM0105L key value and that also bounds the loop
        ' below.
        aridiar = ASNA.VisualRPG.Runtime.DateTime.GetCommonYearAsDecimal4()

        ' Rauntilvísun 
        With AM0105L
            '
            With TryCast(AM0105L, AM0105L_f).KeyAM0001P1
                .ATFART = aridiar
                .KeyPartCount = 1
            End With
            .Seek("*FILE", TryCast(AM0105L, AM0105L_f).KeyAM0001P1, 47)

            ekkitil = "0"c
            ' Read step shared by every loop here: ekkitil is cleared, ReadSeq fills the AT*
            ' fields through populateFields, and ekkitil becomes "1" when the %eof flag in the
            ' thread's named data slot is set.
            .ReadSeq("*FILE", True, False, Indicators(99))
            ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

            ' Stops at end of file or at the first record whose ATFART differs from aridiar, so
            ' only the key range for that year is read and the file's key order is relied on.
            While ekkitil = "0"c AndAlso ATFART = aridiar

                ' A record counts only when ATAFDR is four blanks and ATHEIT is not "UG"; both
                ' detail builds repeat this test, so their lists agree with these counts while the
                ' files stay unchanged.
                If HelperFunctions.CompareStrings(ATAFDR, "    ") = 0 AndAlso HelperFunctions.CompareStrings(ATHEIT, "UG") <> 0 Then
                    ' Overlays athktal with ATKENN as ten zoned digits. For example, ATKENN
                    ' 0102030405 gives athktaldag 01, athktalman 02, athktalar 03 and athktalrest
                    ' 0405, so the month slot is 2.
                    athktal.LoadFromBuffer(MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ATKENN, 10, 0), athktal.DumpToBuffer()))

                    ' The month digits index the array directly; the array holds slots 0 to 12, so
                    ' a value above 12 raises IndexOutOfRangeException.
                    arrfjoldifaeddra(AVRConvert.ToInt32(athktalman)) = FixedDecimal.Truncate(arrfjoldifaeddra(AVRConvert.ToInt32(athktalman)) + 1D, 5, 0, False)

                    ' faeddir counts every matching record regardless of month and later becomes
                    ' the total row.
                    faeddir = FixedDecimal.Truncate(faeddir + 1D, 5, 0, False)
                End If

                ekkitil = "0"c
                .ReadSeq("*FILE", True, False, Indicators(99))
                ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

            End While
        End With

        '*
        With AM0107L '  Dánarskrá
            '
            With TryCast(AM0107L, AM0107L_f).KeyAM0001P1
                ' -9999999999 is the lowest value ten digits can hold, so the seek lands before
                ' every record and the loop below reads all of AM0107L.
                .ATKENN = -9999999999D
                .KeyPartCount = 1
            End With
            .Seek("*FILE", TryCast(AM0107L, AM0107L_f).KeyAM0001P1, 47)

            ekkitil = "0"c
            .ReadSeq("*FILE", True, False, Indicators(99))
            ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

            ' Only end of file ends this loop, since the file is not limited to one key range.
            While ekkitil = "0"c

                ' Here ATAFDR must equal "LÉST" rather than blanks; the "UG" exclusion is the same
                ' as in the first pass.
                If HelperFunctions.CompareStrings(ATAFDR, "LÉST") = 0 AndAlso HelperFunctions.CompareStrings(ATHEIT, "UG") <> 0 Then
                    ' Cut to two digits so it can be compared with the two-digit afdrifar.
                    artalar = FixedDecimal.Truncate(ASNA.VisualRPG.Runtime.DateTime.GetCommonYearAsDecimal4(), 2, 0, False)

                    ' Loads ATDAGS as six zoned digits into afdrifdags: digits 1–2 go to
                    ' afdrifdag, 3–4 to afdrifman and 5–6 to afdrifar. For example, ATDAGS 112233
                    ' gives 11, 22 and 33.
                    afdrifdags.LoadFromBuffer(MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ATDAGS, 6, 0), afdrifdags.DumpToBuffer()))
                    '
                    If artalar = afdrifar Then
                        ' Same 0–12 index range as the first pass.
                        arrfjoldilatinna(AVRConvert.ToInt32(afdrifman)) = FixedDecimal.Truncate(arrfjoldilatinna(AVRConvert.ToInt32(afdrifman)) + 1D, 5, 0, False)
                        '
                        latnir = FixedDecimal.Truncate(latnir + 1D, 5, 0, False)
                    End If
                End If

                ekkitil = "0"c
                .ReadSeq("*FILE", True, False, Indicators(99))
                ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

            End While
        End With
        '*
        mRRN1 = 0D

        ' Writes one MemFileSamt1 row for each month from 1 to 12, with a 20-character label
        ' chosen by the month number.
        doteljari = 1D
        While doteljari <= 12D
            If doteljari = 1D Then
                mManud = "1 / Janúar          "
            ElseIf doteljari = 2D Then
                mManud = "2 / Febrúar         "
            ElseIf doteljari = 3D Then
                mManud = "3 / Mars            "
            ElseIf doteljari = 4D Then
                mManud = "4 / Apríl           "
            ElseIf doteljari = 5D Then
                mManud = "5 / Maí             "
            ElseIf doteljari = 6D Then
                mManud = "6 / Júní            "
            ElseIf doteljari = 7D Then
                mManud = "7 / Júlí            "
            ElseIf doteljari = 8D Then
                mManud = "8 / Ágúst           "
            ElseIf doteljari = 9D Then
                mManud = "9 / September       "
            ElseIf doteljari = 10D Then
                mManud = "10 / Október        "
            ElseIf doteljari = 11D Then
                mManud = "11 / Nóvember       "
            ElseIf doteljari = 12D Then
                mManud = "12 / Desember       "
            End If

            '*
            mFaeddir = FixedDecimal.Truncate(arrfjoldifaeddra(AVRConvert.ToInt32(doteljari)), 5, 0, False)
            mLatnir = FixedDecimal.Truncate(arrfjoldilatinna(AVRConvert.ToInt32(doteljari)), 5, 0, False)
            '*
            mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)
            ' Write copies mManud with its trailing blanks trimmed, plus mFaeddir, mLatnir and
            ' mRRN1, into the memory file through populateBuffer.
            MemFileSamt1.Write("MemFileFmt1", Indicators)

            doteljari = FixedDecimal.Truncate(doteljari + 1D, 5, 0, False)
        End While
        '*
        mManud = "Alls samtals:       "

        mFaeddir = FixedDecimal.Truncate(faeddir, 5, 0, False)
        mLatnir = FixedDecimal.Truncate(latnir, 5, 0, False)
        ' mRRN1 reaches 13 here.
        mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)
        MemFileSamt1.Write("MemFileFmt1", Indicators)

        ' Binds the first table of the memory file's DataSet: row indexes 0–11 are the months and
        ' 12 is the total, the mapping that the click handlers rely on.
        dataGridView.DataSource = CType(MemFileSamt1.DataSet, System.Data.DataSet).Tables(0)

        ' Set the preferred with of the three Columns. 
        dataGridView.AutoResizeColumns()
        '

        Me.Cursor = Cursors.Default

        '
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same routine as the Click handler below; a double-click also raises Click first, so the
    ''' detail list is built twice.
    ''' </summary>
    Private Sub dataGridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dataGridView.DoubleClick
        '
        wLina = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridView.CurrentRow.Index + 1), 5, 0, False)  '  Línunúmer í Memory File 
        ' Row index + 1, so index 4 gives month 5; the total row at index 12 is routed to
        ' BirtaDataGrid2AlltArid, which does not filter by month.
        xGlobalMan = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridView.CurrentRow.Index + 1), 2, 0, False)
        '
        If dataGridView.CurrentRow.Index >= 0 AndAlso dataGridView.CurrentRow.Index < 12 Then
            BirtaDataGrid2()
        ElseIf dataGridView.CurrentRow.Index = 12 Then
            BirtaDataGrid2AlltArid()
        Else
            Msg.Text = "Smella á einhverja mánaðarlínu eða samtalslínuna "
        End If
        '
    End Sub


    ''' <summary>
    ''' Runs after dataGridView_MouseDown has emptied the detail list, so the list is rebuilt for
    ''' the row that is now current.
    ''' </summary>
    Private Sub dataGridView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dataGridView.Click
        '
        wLina = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridView.CurrentRow.Index + 1), 5, 0, False)  '  Línunúmer í Memory File 
        xGlobalMan = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridView.CurrentRow.Index + 1), 2, 0, False)
        '
        If dataGridView.CurrentRow.Index >= 0 AndAlso dataGridView.CurrentRow.Index < 12 Then
            BirtaDataGrid2()
        ElseIf dataGridView.CurrentRow.Index = 12 Then
            BirtaDataGrid2AlltArid()
        Else
            Msg.Text = "Smella á einhverja mánaðarlínu eða samtalslínuna "
        End If
        '
    End Sub

    ''' <summary>
    ''' Rebuilds MemFileSamt2 for the month in xGlobalMan: a heading row, one row per matching
    ''' AM0105L record or a notice row, a second heading, then one row per matching AM0107L record
    ''' or a notice row. For example, a month with two AM0105L matches and none from AM0107L gives a
    ''' heading, two names, a heading and a notice, so wMemFileFjoldi ends at 5.
    ''' </summary>
    Private Sub BirtaDataGrid2()
        '*
        wTimabilTxt = "Mánuður:            "
        ' Picks the period label by month number; any value outside 1–12 leaves it blank.
        If xGlobalMan = 1D Then
            wTimabilTxt = "janúar              "
        ElseIf xGlobalMan = 2D Then
            wTimabilTxt = "febrúar             "
        ElseIf xGlobalMan = 3D Then
            wTimabilTxt = "mars                "
        ElseIf xGlobalMan = 4D Then
            wTimabilTxt = "apríl               "
        ElseIf xGlobalMan = 5D Then
            wTimabilTxt = "maí                 "
        ElseIf xGlobalMan = 6D Then
            wTimabilTxt = "júní                "
        ElseIf xGlobalMan = 7D Then
            wTimabilTxt = "júlí                "
        ElseIf xGlobalMan = 8D Then
            wTimabilTxt = "ágúst               "
        ElseIf xGlobalMan = 9D Then
            wTimabilTxt = "september           "
        ElseIf xGlobalMan = 10D Then
            wTimabilTxt = "október             "
        ElseIf xGlobalMan = 11D Then
            wTimabilTxt = "nóvember            "
        ElseIf xGlobalMan = 12D Then
            wTimabilTxt = "desember            "
        Else
            wTimabilTxt = "                    "
        End If
        '*
        MemFileSamt2.ClearFileData()

        mRRN2 = 0D
        ' Heading rows carry an all-blank mKenni; dataGridView2_CellFormatting and the Excel
        ' export both use that blank to style them.
        mKenni = "           "
        ' AdjustRightLength fits the text to the 31 characters of mNafn.
        mNafn = FixedString.AdjustRightLength("Börn sem fæðast í " & wTimabilTxt, 31)
        mHeima = "                     "

        '*
        mRRN2 = FixedDecimal.Truncate(mRRN2 + 1D, 5, 0, False)
        MemFileSamt2.Write("MemFileFmt2", Indicators)
        Teljari1 = 0D
        '*

        ' Rauntilvísun 
        With AM0105L
            '
            With TryCast(AM0105L, AM0105L_f).KeyAM0001P1
                .ATFART = aridiar
                .KeyPartCount = 1
            End With
            ' Same seek as in btnUtlistun_Click; it depends on aridiar having been set there.
            .Seek("*FILE", TryCast(AM0105L, AM0105L_f).KeyAM0001P1, 47)

            ekkitil = "0"c
            .ReadSeq("*FILE", True, False, Indicators(99))
            ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

            While ekkitil = "0"c AndAlso ATFART = aridiar

                ' Same filter as the summary count, with a month test added below, so the number
                ' of names listed for a month equals that month's count.
                If HelperFunctions.CompareStrings(ATAFDR, "    ") = 0 AndAlso HelperFunctions.CompareStrings(ATHEIT, "UG") <> 0 Then
                    ' Reloads athktal from the current ATKENN. Its Dump text supplies both the
                    ' month digits and the displayed number: the first six digits, a hyphen, then
                    ' the last four, so 0102030405 becomes 010203-0405 in an 11-character mKenni.
                    athktal.LoadFromBuffer(MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ATKENN, 10, 0), athktal.DumpToBuffer()))
                    If athktalman = xGlobalMan OrElse xGlobalMan = 0D Then
                        '  
                        mKenni = FixedString.AdjustRightLength(HelperFunctions.DoBuiltInSubSt(athktal.ToString(), 1, 6) & "-" & HelperFunctions.DoBuiltInSubSt(athktal.ToString(), 7, 4), 11)

                        ' ATNAFN and ATHEIM come from the record just read and have the same
                        ' lengths as mNafn and mHeima; MemFileSamt2 trims them on write.
                        mNafn = ATNAFN

                        mHeima = ATHEIM

                        mRRN2 = FixedDecimal.Truncate(mRRN2 + 1D, 5, 0, False)
                        MemFileSamt2.Write("MemFileFmt2", Indicators)

                        ' Counts the names listed, so the notice row below is written only for an
                        ' empty month.
                        Teljari1 = FixedDecimal.Truncate(Teljari1 + 1D, 5, 0, False)
                    End If
                End If

                ekkitil = "0"c
                .ReadSeq("*FILE", True, False, Indicators(99))
                ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

            End While
        End With

        ' Notice row marked "ATH !" in mKenni; that value is not blank, so neither the grid nor
        ' the export styles it as a heading.
        If Teljari1 = 0D Then
            mKenni = "ATH !      "
            mNafn = FixedString.AdjustRightLength("Enginn nýburi í " & wTimabilTxt, 31)
            mHeima = "                     "

            mRRN2 = FixedDecimal.Truncate(mRRN2 + 1D, 5, 0, False)
            MemFileSamt2.Write("MemFileFmt2", Indicators)
        End If

        '*
        mKenni = "           "
        ' Second heading, for the AM0107L side, with the same blank mKenni as the first.
        mNafn = FixedString.AdjustRightLength("Aðilar sem létust í " & wTimabilTxt, 31)
        mHeima = "                     "
        mRRN2 = FixedDecimal.Truncate(mRRN2 + 1D, 5, 0, False)
        MemFileSamt2.Write("MemFileFmt2", Indicators)
        Teljari2 = 0D

        '*
        With AM0107L '  Dánarskrá
            '
            With TryCast(AM0107L, AM0107L_f).KeyAM0001P1
                ' Reads all of AM0107L again from its lowest key.
                .ATKENN = -9999999999D
                .KeyPartCount = 1
            End With
            .Seek("*FILE", TryCast(AM0107L, AM0107L_f).KeyAM0001P1, 47)

            ekkitil = "0"c
            .ReadSeq("*FILE", True, False, Indicators(99))
            ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

            While ekkitil = "0"c

                If HelperFunctions.CompareStrings(ATAFDR, "LÉST") = 0 AndAlso HelperFunctions.CompareStrings(ATHEIT, "UG") <> 0 Then
                    ' Recomputed two-digit year, as in the summary pass.
                    artalar = FixedDecimal.Truncate(ASNA.VisualRPG.Runtime.DateTime.GetCommonYearAsDecimal4(), 2, 0, False)
                    '
                    afdrifdags.LoadFromBuffer(MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ATDAGS, 6, 0), afdrifdags.DumpToBuffer()))
                    ' athktal is loaded from the AM0107L record here only for the displayed
                    ' number; the month test uses afdrifman.
                    athktal.LoadFromBuffer(MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ATKENN, 10, 0), athktal.DumpToBuffer()))

                    ' Year test first, then the month test, matching the summary's counting of
                    ' this side.
                    If artalar = afdrifar Then

                        If afdrifman = xGlobalMan OrElse xGlobalMan = 0D Then
                            '
                            mKenni = FixedString.AdjustRightLength(HelperFunctions.DoBuiltInSubSt(athktal.ToString(), 1, 6) & "-" & HelperFunctions.DoBuiltInSubSt(athktal.ToString(), 7, 4), 11)

                            mNafn = ATNAFN

                            mHeima = ATHEIM

                            mRRN2 = FixedDecimal.Truncate(mRRN2 + 1D, 5, 0, False)
                            MemFileSamt2.Write("MemFileFmt2", Indicators)

                            Teljari2 = FixedDecimal.Truncate(Teljari2 + 1D, 5, 0, False)
                        End If
                    End If
                End If

                ekkitil = "0"c
                .ReadSeq("*FILE", True, False, Indicators(99))
                ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

            End While
        End With

        ' Notice row when no AM0107L record matched the month.
        If Teljari2 = 0D Then
            mKenni = "ATH !      "
            mNafn = "Enginn lést á tímabilinu !     "
            mHeima = "                     "

            mRRN2 = FixedDecimal.Truncate(mRRN2 + 1D, 5, 0, False)
            MemFileSamt2.Write("MemFileFmt2", Indicators)

        End If

        ' The Excel button stays hidden when neither side matched, since the list then holds only
        ' headings and notice rows.
        If Teljari1 = 0D AndAlso Teljari2 = 0D Then
            btnExcel.Visible = False
            Msg.Text = "Smella á einhverja mánaðarlínu eða samtalslínuna "
        Else
            btnExcel.Visible = True
            Msg.Text = "Nú er hægt að setja gögnin í Excel "
        End If

        ' Saved for btnExcel_Click, which chains records 1 through this number.
        wMemFileFjoldi = mRRN2
        ' Rebinding shows the rows just written; AutoResizeColumns then fits the widths to them.
        dataGridView2.DataSource = CType(MemFileSamt2.DataSet, System.Data.DataSet).Tables(0)

        ' Set the preferred with of the three Columns. 
        dataGridView2.AutoResizeColumns()

        '
        progressBar1.Visible = False
        '
    End Sub

    ''' <summary>
    ''' Same layout as BirtaDataGrid2 but with no month test: every counted record of the year is
    ''' listed, AM0105L ones under the first heading and AM0107L ones under the second.
    ''' </summary>
    Private Sub BirtaDataGrid2AlltArid()
        '*
        wTimabilTxt = "Allt árið           "
        '*
        MemFileSamt2.ClearFileData()

        mRRN2 = 0D
        mKenni = "           "
        ' Exactly 31 characters, the length of mNafn, so no AdjustRightLength is needed.
        mNafn = "Börn sem fæðast á árinu:       "
        mHeima = "                     "

        '*
        mRRN2 = FixedDecimal.Truncate(mRRN2 + 1D, 5, 0, False)
        MemFileSamt2.Write("MemFileFmt2", Indicators)
        '
        Teljari1 = 0D

        ' Rauntilvísun
        With AM0105L
            '
            With TryCast(AM0105L, AM0105L_f).KeyAM0001P1
                .ATFART = aridiar
                .KeyPartCount = 1
            End With
            ' Same keyed seek on aridiar as the other AM0105L passes.
            .Seek("*FILE", TryCast(AM0105L, AM0105L_f).KeyAM0001P1, 47)

            ekkitil = "0"c
            .ReadSeq("*FILE", True, False, Indicators(99))
            ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

            While ekkitil = "0"c AndAlso ATFART = aridiar

                ' Same field test as the summary count, without any month check.
                If HelperFunctions.CompareStrings(ATAFDR, "    ") = 0 AndAlso HelperFunctions.CompareStrings(ATHEIT, "UG") <> 0 Then
                    athktal.LoadFromBuffer(MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ATKENN, 10, 0), athktal.DumpToBuffer()))
                    '
                    mKenni = FixedString.AdjustRightLength(HelperFunctions.DoBuiltInSubSt(athktal.ToString(), 1, 6) & "-" & HelperFunctions.DoBuiltInSubSt(athktal.ToString(), 7, 4), 11)

                    mNafn = ATNAFN

                    mHeima = ATHEIM

                    mRRN2 = FixedDecimal.Truncate(mRRN2 + 1D, 5, 0, False)
                    MemFileSamt2.Write("MemFileFmt2", Indicators)

                    Teljari1 = FixedDecimal.Truncate(Teljari1 + 1D, 5, 0, False)
                End If

                ekkitil = "0"c
                .ReadSeq("*FILE", True, False, Indicators(99))
                ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

            End While
        End With

        ' mRRN2 still being 1 means only the heading was written, so no AM0105L record matched;
        ' this is the same condition as Teljari1 = 0.
        If mRRN2 = 1D Then
            mKenni = "ATH !      "
            mNafn = "Enginn börn fæddust á árinu !  "
            mHeima = "                     "
            mRRN2 = FixedDecimal.Truncate(mRRN2 + 1D, 5, 0, False)
            MemFileSamt2.Write("MemFileFmt2", Indicators)
        End If
        '*
        mKenni = "           "
        mNafn = "Aðilar sem létust á árinu:     "
        mHeima = "                     "
        mRRN2 = FixedDecimal.Truncate(mRRN2 + 1D, 5, 0, False)
        MemFileSamt2.Write("MemFileFmt2", Indicators)
        '--------------------------------------------------------------------------------------------------------------------
        Teljari2 = 0D
        '*
        With AM0107L '  Dánarskrá
            '
            With TryCast(AM0107L, AM0107L_f).KeyAM0001P1
                .ATKENN = -9999999999D
                .KeyPartCount = 1
            End With
            ' Reads all of AM0107L from its lowest key, as the other passes over this file do.
            .Seek("*FILE", TryCast(AM0107L, AM0107L_f).KeyAM0001P1, 47)

            ekkitil = "0"c
            .ReadSeq("*FILE", True, False, Indicators(99))
            ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
            '
            While ekkitil = "0"c

                If HelperFunctions.CompareStrings(ATAFDR, "LÉST") = 0 AndAlso HelperFunctions.CompareStrings(ATHEIT, "UG") <> 0 Then
                    artalar = FixedDecimal.Truncate(ASNA.VisualRPG.Runtime.DateTime.GetCommonYearAsDecimal4(), 2, 0, False)

                    afdrifdags.LoadFromBuffer(MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ATDAGS, 6, 0), afdrifdags.DumpToBuffer()))
                    athktal.LoadFromBuffer(MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ATKENN, 10, 0), athktal.DumpToBuffer()))

                    ' Only the two year digits are checked; afdrifman is ignored for the
                    ' whole-year list.
                    If artalar = afdrifar Then
                        mKenni = FixedString.AdjustRightLength(HelperFunctions.DoBuiltInSubSt(athktal.ToString(), 1, 6) & "-" & HelperFunctions.DoBuiltInSubSt(athktal.ToString(), 7, 4), 11)

                        mNafn = ATNAFN

                        mHeima = ATHEIM

                        mRRN2 = FixedDecimal.Truncate(mRRN2 + 1D, 5, 0, False)
                        MemFileSamt2.Write("MemFileFmt2", Indicators)

                        Teljari2 = FixedDecimal.Truncate(Teljari2 + 1D, 5, 0, False)
                    End If
                End If

                ekkitil = "0"c
                .ReadSeq("*FILE", True, False, Indicators(99))
                ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

            End While
        End With

        ' Notice row when no AM0107L record of the year matched.
        If Teljari2 = 0D Then
            mKenni = "ATH !      "
            mNafn = "Enginn lést á árinu !          "
            mHeima = "                     "
            mRRN2 = FixedDecimal.Truncate(mRRN2 + 1D, 5, 0, False)
            MemFileSamt2.Write("MemFileFmt2", Indicators)
        End If
        '*
        wMemFileFjoldi = mRRN2
        dataGridView2.DataSource = CType(MemFileSamt2.DataSet, System.Data.DataSet).Tables(0)
        '*
        ' Set the preferred with of the three Columns. 
        dataGridView2.AutoResizeColumns()

        '
        If Teljari1 = 0D AndAlso Teljari2 = 0D Then
            btnExcel.Visible = False
            Msg.Text = "Tvísmella á einhverja mánaðarlínu eða samtalslínu til að sjá nöfnin"
        Else
            btnExcel.Visible = True
            Msg.Text = "Nú er hægt að setja gögnin í Excel eða velja aðra línu"
        End If
        '
    End Sub

    ''' <summary>
    ''' MouseDown comes before Click, so the detail grid is emptied and the Excel button hidden
    ''' before the Click handler rebuilds them; a press on a row outside 0–12 leaves them empty.
    ''' </summary>
    Private Sub dataGridView_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dataGridView.MouseDown
        '
        Msg.Text = "Smella á einhverja mánaðarlínu eða samtalslínu til að sjá nöfnin"
        '*
        MemFileSamt2.ClearFileData()
        ' Rebinding the cleared table makes the second grid show no rows.
        dataGridView2.DataSource = CType(MemFileSamt2.DataSet, System.Data.DataSet).Tables(0)
        btnExcel.Visible = False
        ' Set the preferred with of the three Columns. 
        dataGridView2.AutoResizeColumns()
        '

    End Sub

    ''' <summary>
    ''' Runs for every cell being painted. Alignment is set on the whole column, found by its header
    ''' text, so the same settings are applied again on each call.
    ''' </summary>
    Private Sub dataGridView_CellFormatting_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dataGridView.CellFormatting
        If HelperFunctions.CompareStrings(dataGridView.Columns(e.ColumnIndex).HeaderText.ToString(), "Mánuður") = 0 Then
            dataGridView.Columns(e.ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dataGridView.Columns(e.ColumnIndex).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        End If
        If HelperFunctions.CompareStrings(dataGridView.Columns(e.ColumnIndex).HeaderText.ToString(), "Fjöldi fæddra") = 0 Then
            dataGridView.Columns(e.ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If
        If HelperFunctions.CompareStrings(dataGridView.Columns(e.ColumnIndex).HeaderText.ToString(), "Fjöldi látinna") = 0 Then
            dataGridView.Columns(e.ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If
        ' For cells of the wManud column at index 0, the column takes the shared BakColorGrar
        ' style and the cell's row gets a bold font built from the form font; as each row is
        ' formatted, each one ends up bold.
        If HelperFunctions.CompareStrings(dataGridView.Columns(e.ColumnIndex).Name, "wManud") = 0 Then
            If e.ColumnIndex = 0 Then    '  Ef vill læsa dálki eða lit á dálki
                dataGridView.Columns(0).DefaultCellStyle = BakColorGrar    ' <-- Setur á dálkin 
                dataGridView.Rows(e.RowIndex).DefaultCellStyle.Font = New System.Drawing.Font(MyBase.Font.FontFamily, MyBase.Font.Size, FontStyle.Bold)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Centres the Kennitala column, left-aligns the Nafn header and styles heading rows.
    ''' </summary>
    Private Sub dataGridView2_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dataGridView2.CellFormatting
        If HelperFunctions.CompareStrings(dataGridView2.Columns(e.ColumnIndex).HeaderText.ToString(), "Kennitala") = 0 Then
            dataGridView2.Columns(e.ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If
        If HelperFunctions.CompareStrings(dataGridView2.Columns(e.ColumnIndex).HeaderText.ToString(), "Nafn") = 0 Then
            dataGridView2.Columns(e.ColumnIndex).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        End If
        If HelperFunctions.CompareStrings(dataGridView2.Columns(e.ColumnIndex).Name, "wKenni") = 0 Then
            ' A wKenni value that compares equal to a blank marks a heading row, since mKenni is
            ' written all blank and trimmed on write; name rows and "ATH !" rows do not match. The
            ' row takes the shared BakColorGrar instance, so the Font assignment also changes
            ' every other cell that uses BakColorGrar, including column 0 of dataGridView.
            If e.Value IsNot Nothing AndAlso HelperFunctions.CompareStrings(e.Value.ToString(), " ") = 0 Then
                dataGridView2.Rows(e.RowIndex).DefaultCellStyle = BakColorGrar
                dataGridView2.Rows(e.RowIndex).DefaultCellStyle.Font = New System.Drawing.Font(MyBase.Font.FontFamily, MyBase.Font.Size, FontStyle.Bold)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies MemFileSamt2 into a new, visible Excel workbook: a title in A1:C1, date and time in
    ''' rows 2–3, column headings in row 5, and one row per memory-file record from row 6.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Dim Wtim As String = "                                   "
        ' Lets FormClosing know that xlApp holds an Excel instance.
        wVarGertExcel = "1"c '  <--- er að gera Excel
        Msg.Text = "Er að skrifa út í Excel..."
        progressBar1.Visible = True
        progressBar1.Minimum = 0
        ' Maximum is the row count and PerformStep runs once per exported row, so with
        ' wMemFileFjoldi = 5 the bar is full after the fifth row.
        progressBar1.Maximum = AVRConvert.ToInt32(wMemFileFjoldi)
        progressBar1.Step = 1

        '*
        Dim wHvaLinaTotre As Decimal
        Dim wTeljari As Decimal
        Dim wExcelIOnnurLina As Decimal
        Dim wStoRasA As String
        Dim wStoRasL As String
        '*
        Dim OldCulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        '
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")

        '
        MyBase.Refresh()
        Me.Cursor = Cursors.WaitCursor
        '
        xlApp = New Microsoft.Office.Interop.Excel.ApplicationClass()
        xlBook = xlApp.Workbooks.Add()
        xlApp.Visible = True
        xlApp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlNormal

        ' Sheets(1) is the first sheet of the new workbook; it is renamed so the list has a fixed
        ' sheet name.
        xlSheet = TryCast(xlBook.Sheets(1D), Microsoft.Office.Interop.Excel.Worksheet)
        xlSheet.Name = "Samtolulisti"  ' <-- Nafnið á verkstæðinu í Excel
        '
        wDagur = 0D
        '
        ' Tölvan gefur mér upp tíma, kemur yfir í dag tíma og gefur upp réttan tíma í Excel
        wklukkudagur = System.DateTime.Now
        ' Day, month and year joined with dots and no zero padding, padded to 35 characters; the
        ' blanks are trimmed again when the text is written to A2.
        Wtim = _
             FixedString.AdjustRightLength( _
                     wklukkudagur.Day.ToString() & "." & _
                     wklukkudagur.Month.ToString() & "." & _
                     wklukkudagur.Year.ToString(), 35)
        ' Hours are written without a leading zero, so 09:05 gives "9:05".
        Wklukka = _
             FixedString.AdjustRightLength( _
                     wklukkudagur.Hour.ToString() & ":" & _
                     wklukkudagur.Minute.ToString("00"), 8)

        ' "Kl. " followed by the time, padded to 30 characters and trimmed when written to row 3.
        Wtimi = FixedString.AdjustRightLength( _
                    "Kl. " & _
                     Wklukka, 30)

        ' The title includes wTimabilTxt with its trailing blanks; A1:C1 is merged so the title
        ' spans all three data columns.
        xlSheet.Cells(1D, 1D) = "Íbúasýn - Samtölulisti sveitarfélags - Tímabil: " & wTimabilTxt
        xlRange = xlSheet.Range("A1", "C1")
        xlRange.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
        xlRange.Merge()
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .Font.Bold = 1D
            .Font.Name = "Arial"
            .Font.Size = 9D
            .Interior.ColorIndex = 15D
            .Interior.Pattern = Microsoft.Office.Interop.Excel.XlPattern.xlPatternSolid
            .Borders.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        End With
        '
        xlApp.Cells(2D, 1D) = "Gert: " & Wtim.Trim()
        ' These cells are set through xlApp.Cells, which addresses the active sheet, the one just
        ' renamed.
        xlApp.Cells(3D, 1D) = Wtimi.Trim()
        '*

        xlApp.Cells(5D, 1D) = "Kennitala "
        xlApp.Cells(5D, 2D) = "Nafn "
        xlApp.Cells(5D, 3D) = "Heimilisfang"

        ' Header row 5 gets the same grey, bold Arial 9 style as the title, but with hairline
        ' borders.
        xlRange = xlSheet.Range("A5", "C5")
        With xlRange
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .Font.Bold = 1D
            .Font.Name = "Arial"
            .Font.Size = 9D
            .Interior.ColorIndex = 15D
            .Interior.Pattern = Microsoft.Office.Interop.Excel.XlPattern.xlPatternSolid
            .Borders.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlHairline
        End With

        ' Data starts at Excel row 6, directly under the headings.
        wExcelIOnnurLina = 6D
        '
        wHvaLinaTotre = wMemFileFjoldi   '  <-- Línufjöldi Memory file
        wTeljari = 1D
        ' Walks memory-file records 1 to wMemFileFjoldi; ChainRRN fills mKenni, mNafn and mHeima
        ' through populateFields, padded back to 11, 31 and 21 characters.
        While wTeljari <= wHvaLinaTotre
            ' Sækir línu úr Memory File hér 
            ekkitil = "0"c
            MemFileSamt2.ChainRRN("*FILE", AVRConvert.ToInt32(wTeljari), False, Indicators(98))
            ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%notfound"))), True), "1"c, "0"c)
            ' Stops at the first record number that is not found, shown either by indicator 98 or
            ' by the %notfound flag.
            If Indicator98 <> "0"c OrElse ekkitil = "1"c Then Exit While
            '*
            progressBar1.PerformStep()
            progressBar1.Refresh()
            '*
            xlApp.Cells(wExcelIOnnurLina, 1D) = mKenni.Trim()
            xlApp.Cells(wExcelIOnnurLina, 2D) = mNafn
            xlApp.Cells(wExcelIOnnurLina, 3D) = mHeima

            ' Frjálst hvort maður vill hafa Mánaðarlínuna gráa
            '*
            If HelperFunctions.CompareStrings(mKenni, "           ") = 0 Then
                wStoRasA = "A" & FixedDecimal.ConvertToString(wExcelIOnnurLina, 7, 0, False)
                wStoRasL = "C" & FixedDecimal.ConvertToString(wExcelIOnnurLina, 7, 0, False)
                xlRange = xlSheet.Range(wStoRasA, wStoRasL)
                With xlRange
                    .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
                    .Font.Bold = 1D
                    .Interior.ColorIndex = 15D
                    .Interior.Pattern = Microsoft.Office.Interop.Excel.XlPattern.xlPatternSolid
                    .Borders.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                End With
            End If
            '
            '*
            wExcelIOnnurLina = FixedDecimal.Truncate(wExcelIOnnurLina + 1D, 7, 0, False)
            wTeljari = FixedDecimal.Truncate(wTeljari + 1D, 5, 0, False)
        End While

        '
        wStoRasA = "A" & FixedDecimal.ConvertToString(5D, 1, 0, False)
        wStoRasL = "A" & FixedDecimal.ConvertToString(wExcelIOnnurLina, 7, 0, False)
        xlRange = xlSheet.Range(wStoRasA, wStoRasL)
        With xlRange   ' Kennitölur og nöfn standi uppá rönd 
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 10D
        End With
        '*
        ' Fit the rows and Columns to the datatable info 
        xlRange = xlSheet.Columns
        ' AutoFit on all columns sizes them to the text just written.
        xlRange.AutoFit()
        progressBar1.Visible = False
        '*
        Me.Cursor = Cursors.Default
        '
        Msg.Text = "Búið að skrifa, er að birta Excel..."
        '
        System.Threading.Thread.CurrentThread.CurrentCulture = OldCulture
        ' Excel is already visible; the message box only reports completion, and focus then moves
        ' to btnExit.
        MessageBox.Show(Me, "Yfirfærslu í Excel lauk eðlilega", "Íbúasýn - Excel yfirfærslu lokið", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        btnExit.Focus()

    End Sub

    ''' <summary>
    ''' Disabling and re-enabling restarts the countdown from the full interval, and the interval is
    ''' read again from Globals.xgblTimerTimi2, so a changed setting takes effect on the next mouse
    ''' move.
    ''' </summary>
    Private Sub UpDateTimer()
        '**
        'Stoppa tímamæli við uppfærslu
        timer1.Enabled = False
        'Breyti tímamæli
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)

        'Endurræsi tímamæli
        timer1.Enabled = True
        '*
    End Sub

    ''' <summary>
    ''' One full interval without a restart closes the form, which runs MainForm_FormClosing and its
    ''' file cleanup.
    ''' </summary>
    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick
        '*
        Me.Close()
        '*
    End Sub

    ''' <summary>
    ''' Only pointer movement over the form's own surface raises this event; movement over child
    ''' controls such as the grids does not restart the timer.
    ''' </summary>
    Private Sub Samtolulisti_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        UpDateTimer()     'Endurstilli tímamæli þegar mús hreyfist á skjá
    End Sub

#Region "Runtime Variables."
    ''' <summary>
    ''' Named access to Indicators(99), the slot that every ReadSeq receives.
    ''' </summary>
    <IndicatorType()> _
    Private Property Indicator99() As Char
        Get
            Dim returnValue As Char = "0"c

            returnValue = Indicators(99)
            Return returnValue
        End Get
        Set(ByVal value As Char)
            Indicators(99) = value
        End Set
    End Property

    ''' <summary>
    ''' Named access to Indicators(98); btnExcel_Click tests it after each ChainRRN.
    ''' </summary>
    <IndicatorType()> _
    Private Property Indicator98() As Char
        Get
            Dim returnValue As Char = "0"c

            returnValue = Indicators(98)
            Return returnValue
        End Get
        Set(ByVal value As Char)
            Indicators(98) = value
        End Set
    End Property

    ''' <summary>
    ''' Wrappers over the athktal parts: each setter cuts the value to the part's size (two digits,
    ''' four for athktalrest) before storing, and each getter returns the stored part unchanged.
    ''' </summary>
    Private Property athktaldag() As Decimal
        Get
            Dim returnValue As Decimal = Me.athktal.athktaldag
            Return returnValue
        End Get
        Set(ByVal value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            Me.athktal.athktaldag = value
        End Set
    End Property

    ''' <summary>
    ''' Read by the month count and the month filter right after athktal.LoadFromBuffer, so it
    ''' reflects only the ATKENN loaded last.
    ''' </summary>
    Private Property athktalman() As Decimal
        Get
            Dim returnValue As Decimal = Me.athktal.athktalman
            Return returnValue
        End Get
        Set(ByVal value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            Me.athktal.athktalman = value
        End Set
    End Property

    Private Property athktalar() As Decimal
        Get
            Dim returnValue As Decimal = Me.athktal.athktalar
            Return returnValue
        End Get
        Set(ByVal value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            Me.athktal.athktalar = value
        End Set
    End Property

    Private Property athktalrest() As Decimal
        Get
            Dim returnValue As Decimal = Me.athktal.athktalrest
            Return returnValue
        End Get
        Set(ByVal value As Decimal)
            value = FixedDecimal.Truncate(value, 4, 0, False)
            Me.athktal.athktalrest = value
        End Set
    End Property

    Private Property afdrifdag() As Decimal
        Get
            Dim returnValue As Decimal = Me.afdrifdags.afdrifdag
            Return returnValue
        End Get
        Set(ByVal value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            Me.afdrifdags.afdrifdag = value
        End Set
    End Property

    ''' <summary>
    ''' Read after afdrifdags.LoadFromBuffer in the AM0107L loops; it picks the month slot and
    ''' drives the month filter on that side.
    ''' </summary>
    Private Property afdrifman() As Decimal
        Get
            Dim returnValue As Decimal = Me.afdrifdags.afdrifman
            Return returnValue
        End Get
        Set(ByVal value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            Me.afdrifdags.afdrifman = value
        End Set
    End Property

    ''' <summary>
    ''' Two-digit year part of the last ATDAGS loaded; compared with artalar in every AM0107L loop.
    ''' </summary>
    Private Property afdrifar() As Decimal
        Get
            Dim returnValue As Decimal = Me.afdrifdags.afdrifar
            Return returnValue
        End Get
        Set(ByVal value As Decimal)
            value = FixedDecimal.Truncate(value, 2, 0, False)
            Me.afdrifdags.afdrifar = value
        End Set
    End Property

#End Region
    ''' <summary>
    ''' Creates the two structures, both database file objects, both memory files (opened at once)
    ''' and the cell styles, and fills every character field with blanks of its declared length, so
    ''' fixed-length tests such as ATAFDR against four blanks see padded values.
    ''' </summary>
    Private Sub InitializeFields()
        '
        afdrifdags = New afdrifdags_DS()
        athktal = New athktal_DS()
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
        ' Created but not opened here; btnUtlistun_Click opens it on first use.
        AM0105L = New AM0105L_f(Me, "amfil/am0105l", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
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
        ' AM0107L is likewise created closed and opened in btnUtlistun_Click.
        AM0107L = New AM0107L_f(Me, "AMFIL/AM0107L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        mManud = "                    "
        ' Opened right away, so Write works as soon as btnUtlistun_Click runs.
        MemFileSamt1 = New MemFileSamt1_f(Me)
        MemFileSamt1.Open()
        mKenni = "           "
        mNafn = "                               "
        mHeima = "                     "
        MemFileSamt2 = New MemFileSamt2_f(Me)
        MemFileSamt2.Open()
        wTimabilTxt = "                    "
        BakColorGrar = New DataGridViewCellStyle()
        BakcolorHvitur = New DataGridViewCellStyle()
        ekkitil = "0"c
        Wklukka = "        "
        wVarGertExcel = "0"c
        NewLineText = System.Environment.NewLine
        Wtimi = "                              "
        ' New Decimal(12) gives 13 zeroed slots, indexes 0 to 12; the month rows read 1 to 12.
        arrfjoldifaeddra = New Decimal(12) {}
        arrfjoldilatinna = New Decimal(12) {}
    End Sub

    ''' <summary>
    ''' Ten-character zoned layout: athktaldag at 0–1, athktalman at 2–3, athktalar at 4–5 and
    ''' athktalrest at 6–9; the form fills it from ATKENN and reads the parts back.
    ''' </summary>
    <DSLength(10), DSBufferLength(10)> _
    Public NotInheritable Class athktal_DS
        Implements ASNA.VisualRPG.Runtime.IDS2

        Public athktaldag As Decimal

        Public athktalman As Decimal

        Public athktalar As Decimal

        Public athktalrest As Decimal

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Each part is written as zoned digits into its slice; Dump and DumpToBuffer build the
        ''' same text, which ToString also returns and which the form cuts up for mKenni.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim result As Char()
            result = New Char(9) {}
            HelperFunctions.GetZoned(athktaldag, result, 0, 2, 0)
            HelperFunctions.GetZoned(athktalman, result, 2, 2, 0)
            HelperFunctions.GetZoned(athktalar, result, 4, 2, 0)
            HelperFunctions.GetZoned(athktalrest, result, 6, 4, 0)
            Return New String(result)
        End Function

        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Me.Dump()
        End Function
        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim result As Char()
            result = New Char(9) {}
            HelperFunctions.GetZoned(athktaldag, result, 0, 2, 0)
            HelperFunctions.GetZoned(athktalman, result, 2, 2, 0)
            HelperFunctions.GetZoned(athktalar, result, 4, 2, 0)
            HelperFunctions.GetZoned(athktalrest, result, 6, 4, 0)
            Return New String(result)

        End Function

        ''' <summary>
        ''' Throws InvalidSourceLengthException for fewer than 10 characters; only the first 10 are
        ''' read, so longer input is cut off.
        ''' </summary>
        Public Sub Load(ByVal source As String) Implements IDS2.Load
            If (source.Length < 10) Then
                Throw New InvalidSourceLengthException()
            End If

            Dim chars As Char()
            chars = New Char(9) {}
            source.CopyTo(0, chars, 0, 10)
            athktaldag = HelperFunctions.GetDecimalFromZoned(chars, 0, 2, 0)
            athktalman = HelperFunctions.GetDecimalFromZoned(chars, 2, 2, 0)
            athktalar = HelperFunctions.GetDecimalFromZoned(chars, 4, 2, 0)
            athktalrest = HelperFunctions.GetDecimalFromZoned(chars, 6, 4, 0)
        End Sub
        ''' <summary>
        ''' Same parse as Load; this is the entry the form calls with the result of
        ''' MemUnit.MergeRight.
        ''' </summary>
        Public Sub LoadFromBuffer(ByVal source As String) Implements IDS2.LoadFromBuffer
            If (source.Length < 10) Then
                Throw New InvalidSourceLengthException()
            End If

            Dim chars As Char()
            chars = New Char(9) {}
            source.CopyTo(0, chars, 0, 10)
            athktaldag = HelperFunctions.GetDecimalFromZoned(chars, 0, 2, 0)
            athktalman = HelperFunctions.GetDecimalFromZoned(chars, 2, 2, 0)
            athktalar = HelperFunctions.GetDecimalFromZoned(chars, 4, 2, 0)
            athktalrest = HelperFunctions.GetDecimalFromZoned(chars, 6, 4, 0)

        End Sub

        ''' <summary>
        ''' Also serves as initFields; all four parts are set to zero.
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

        ''' <summary>
        ''' Passes each part to the As400Program under its qualified name, in layout order;
        ''' ParmToObject reads them back by the same names.
        ''' </summary>
        Public Sub ObjectToParm(ByVal p As As400Program, ByVal a As Integer(), ByVal b As Integer) Implements IDS2.ObjectToParm

            p.ObjectToParm(athktaldag, "athktal.athktaldag", a)
            p.ObjectToParm(athktalman, "athktal.athktalman", a)
            p.ObjectToParm(athktalar, "athktal.athktalar", a)
            p.ObjectToParm(athktalrest, "athktal.athktalrest", a)
        End Sub

        Public Sub ParmToObject(ByVal p As As400Program, ByVal a As Integer(), ByVal b As Integer) Implements IDS2.ParmToObject

            athktaldag = System.Convert.ToDecimal(p.ParmToObject(GetType(Decimal), "athktal.athktaldag", a))
            athktalman = System.Convert.ToDecimal(p.ParmToObject(GetType(Decimal), "athktal.athktalman", a))
            athktalar = System.Convert.ToDecimal(p.ParmToObject(GetType(Decimal), "athktal.athktalar", a))
            athktalrest = System.Convert.ToDecimal(p.ParmToObject(GetType(Decimal), "athktal.athktalrest", a))
        End Sub
    End Class

    ''' <summary>
    ''' Six-character zoned layout: afdrifdag at 0–1, afdrifman at 2–3 and afdrifar at 4–5, filled
    ''' from ATDAGS.
    ''' </summary>
    <DSLength(6), DSBufferLength(6)> _
    Public NotInheritable Class afdrifdags_DS
        Implements ASNA.VisualRPG.Runtime.IDS2

        Public afdrifdag As Decimal

        Public afdrifman As Decimal

        Public afdrifar As Decimal

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Writes the three parts as zoned digits in layout order; DumpToBuffer and ToString give
        ''' the same text.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim result As Char()
            result = New Char(5) {}
            HelperFunctions.GetZoned(afdrifdag, result, 0, 2, 0)
            HelperFunctions.GetZoned(afdrifman, result, 2, 2, 0)
            HelperFunctions.GetZoned(afdrifar, result, 4, 2, 0)
            Return New String(result)
        End Function

        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Me.Dump()
        End Function
        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim result As Char()
            result = New Char(5) {}
            HelperFunctions.GetZoned(afdrifdag, result, 0, 2, 0)
            HelperFunctions.GetZoned(afdrifman, result, 2, 2, 0)
            HelperFunctions.GetZoned(afdrifar, result, 4, 2, 0)
            Return New String(result)

        End Function

        ''' <summary>
        ''' Throws InvalidSourceLengthException for fewer than 6 characters; only the first 6 are
        ''' read.
        ''' </summary>
        Public Sub Load(ByVal source As String) Implements IDS2.Load
            If (source.Length < 6) Then
                Throw New InvalidSourceLengthException()
            End If

            Dim chars As Char()
            chars = New Char(5) {}
            source.CopyTo(0, chars, 0, 6)
            afdrifdag = HelperFunctions.GetDecimalFromZoned(chars, 0, 2, 0)
            afdrifman = HelperFunctions.GetDecimalFromZoned(chars, 2, 2, 0)
            afdrifar = HelperFunctions.GetDecimalFromZoned(chars, 4, 2, 0)
        End Sub
        ''' <summary>
        ''' Same parse as Load; the AM0107L loops call this one.
        ''' </summary>
        Public Sub LoadFromBuffer(ByVal source As String) Implements IDS2.LoadFromBuffer
            If (source.Length < 6) Then
                Throw New InvalidSourceLengthException()
            End If

            Dim chars As Char()
            chars = New Char(5) {}
            source.CopyTo(0, chars, 0, 6)
            afdrifdag = HelperFunctions.GetDecimalFromZoned(chars, 0, 2, 0)
            afdrifman = HelperFunctions.GetDecimalFromZoned(chars, 2, 2, 0)
            afdrifar = HelperFunctions.GetDecimalFromZoned(chars, 4, 2, 0)

        End Sub

        ''' <summary>
        ''' Also serves as initFields; all three parts are set to zero.
        ''' </summary>
        Public Sub Clear() Implements IDS2.Clear, IDS2.initFields
            afdrifdag = 0D
            afdrifman = 0D
            afdrifar = 0D
        End Sub

        Public ReadOnly Property Length() As Integer Implements IDS2.Length
            Get
                Return 6
            End Get
        End Property
        Public ReadOnly Property BufferLength() As Integer Implements IDS2.BufferLength
            Get
                Return 6
            End Get
        End Property

        ''' <summary>
        ''' Passes the three parts to the As400Program by qualified name; ParmToObject reads them
        ''' back in the same order.
        ''' </summary>
        Public Sub ObjectToParm(ByVal p As As400Program, ByVal a As Integer(), ByVal b As Integer) Implements IDS2.ObjectToParm

            p.ObjectToParm(afdrifdag, "afdrifdags.afdrifdag", a)
            p.ObjectToParm(afdrifman, "afdrifdags.afdrifman", a)
            p.ObjectToParm(afdrifar, "afdrifdags.afdrifar", a)
        End Sub

        Public Sub ParmToObject(ByVal p As As400Program, ByVal a As Integer(), ByVal b As Integer) Implements IDS2.ParmToObject

            afdrifdag = System.Convert.ToDecimal(p.ParmToObject(GetType(Decimal), "afdrifdags.afdrifdag", a))
            afdrifman = System.Convert.ToDecimal(p.ParmToObject(GetType(Decimal), "afdrifdags.afdrifman", a))
            afdrifar = System.Convert.ToDecimal(p.ParmToObject(GetType(Decimal), "afdrifdags.afdrifar", a))
        End Sub
    End Class
    '
    '
    Private Class AM0105L_f
        Inherits DBFile

        ''' <summary>
        ''' Record buffer created by allocateBuffer; the populate methods copy between its
        ''' RecordAM0001P1 and the parent form's AT* fields.
        ''' </summary>
        Private buffer As a.AM0105L
        ''' <summary>
        ''' The form whose AT* fields serve as this file's record area.
        ''' </summary>
        Private parent As Samtolulisti
        ' Implement fieldlevel keys
        Public KeyAM0001P1 As a.AM0105L.AM0001P1.Key
        ''' <summary>
        ''' Second key object, created together with KeyAM0001P1; the form's seeks use KeyAM0001P1.
        ''' </summary>
        Public KezAM0001P1 As a.AM0105L.AM0001P1.Key
        '
        Public Sub New(ByVal p As Samtolulisti, ByVal name As String, ByVal fileOpenMode As String, ByVal stackingLevel As Integer, ByVal fileFormat As String, ByVal inputOnly As Boolean, ByVal unitCount As Integer, ByVal unit1 As String, ByVal unit2 As String, ByVal openType As String, ByVal useOptionalArgs As Boolean, ByVal useCommitmentControl As Boolean, ByVal closeExit As System.Action)
            ' Passes the fixed name "AM0105L" followed by the caller's settings to DBFile.
            MyBase.New("AM0105L", name, fileOpenMode, stackingLevel, fileFormat, inputOnly, unitCount, unit1, unit2, openType, useOptionalArgs, useCommitmentControl, closeExit)
            Me.parent = p
        End Sub

        ''' <summary>
        ''' The key objects are created here, so they exist only once the base class has allocated
        ''' the buffer; the form reaches them after opening the file.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As AdgDataSet
            '
            Me.buffer = New a.AM0105L()
            KeyAM0001P1 = New a.AM0105L.AM0001P1.Key()
            KezAM0001P1 = New a.AM0105L.AM0001P1.Key()
            '        
            Return Me.buffer
        End Function

        ''' <summary>
        ''' Copies every parent AT* field into the record, all 39 of them.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)
            ' Populate buffer from fields 
            With Me.buffer.RecordAM0001P1
                .ATEINK = Me.parent.ATEINK
                .ATKENN = Me.parent.ATKENN
                .ATNAFN = Me.parent.ATNAFN
                .ATRANA = Me.parent.ATRANA
                .ATHEIM = Me.parent.ATHEIM
                .ATHEIT = Me.parent.ATHEIT
                .ATPONR = Me.parent.ATPONR
                .ATFDAG = Me.parent.ATFDAG
                .ATFMAN = Me.parent.ATFMAN
                .ATFART = Me.parent.ATFART
                .ATKYN = Me.parent.ATKYN
                .ATFJSK = Me.parent.ATFJSK
                .ATHJU = Me.parent.ATHJU
                .ATMAKI = Me.parent.ATMAKI
                .ATUMBM = Me.parent.ATUMBM
                .ATSOKN = Me.parent.ATSOKN
                .ATBANN = Me.parent.ATBANN
                .ATKEVI = Me.parent.ATKEVI
                .ATBTIL = Me.parent.ATBTIL
                .ATAFDR = Me.parent.ATAFDR
                .ATDAGS = Me.parent.ATDAGS
                .ATSVFE = Me.parent.ATSVFE
                .ATREKF = Me.parent.ATREKF
                .ATREK2 = Me.parent.ATREK2
                .ATSEMI = Me.parent.ATSEMI
                .ATPOHO = Me.parent.ATPOHO
                .ATPOPO = Me.parent.ATPOPO
                .ATSVF2 = Me.parent.ATSVF2
                .ATSVF3 = Me.parent.ATSVF3
                .ATAVGR = Me.parent.ATAVGR
                .ATISAT = Me.parent.ATISAT
                .ATVASK = Me.parent.ATVASK
                .ATDABR = Me.parent.ATDABR
                .ATADSE = Me.parent.ATADSE
                .ATSILO = Me.parent.ATSILO
                .ATL112 = Me.parent.ATL112
                .ATNYSK = Me.parent.ATNYSK
                .ATNYRA = Me.parent.ATNYRA
                .ATKDAG = Me.parent.ATKDAG
            End With
        End Sub

        ''' <summary>
        ''' Uppercases the caller's names array in place, then copies only the fields listed;
        ''' matching is by exact uppercase name. The Do body runs before the test, so an empty array
        ''' fails at names(0).
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal names As String())
            Dim i As Integer
            With Me.buffer.RecordAM0001P1
                i = 0
                Do
                    names(i) = names(i).ToUpper()
                    i = i + 1
                Loop While i < names.Length
                '
                If System.Array.IndexOf(names, "ATEINK") >= 0 Then .ATEINK = Me.parent.ATEINK
                If System.Array.IndexOf(names, "ATKENN") >= 0 Then .ATKENN = Me.parent.ATKENN
                If System.Array.IndexOf(names, "ATNAFN") >= 0 Then .ATNAFN = Me.parent.ATNAFN
                If System.Array.IndexOf(names, "ATRANA") >= 0 Then .ATRANA = Me.parent.ATRANA
                If System.Array.IndexOf(names, "ATHEIM") >= 0 Then .ATHEIM = Me.parent.ATHEIM
                If System.Array.IndexOf(names, "ATHEIT") >= 0 Then .ATHEIT = Me.parent.ATHEIT
                If System.Array.IndexOf(names, "ATPONR") >= 0 Then .ATPONR = Me.parent.ATPONR
                If System.Array.IndexOf(names, "ATFDAG") >= 0 Then .ATFDAG = Me.parent.ATFDAG
                If System.Array.IndexOf(names, "ATFMAN") >= 0 Then .ATFMAN = Me.parent.ATFMAN
                If System.Array.IndexOf(names, "ATFART") >= 0 Then .ATFART = Me.parent.ATFART
                If System.Array.IndexOf(names, "ATKYN") >= 0 Then .ATKYN = Me.parent.ATKYN
                If System.Array.IndexOf(names, "ATFJSK") >= 0 Then .ATFJSK = Me.parent.ATFJSK
                If System.Array.IndexOf(names, "ATHJU") >= 0 Then .ATHJU = Me.parent.ATHJU
                If System.Array.IndexOf(names, "ATMAKI") >= 0 Then .ATMAKI = Me.parent.ATMAKI
                If System.Array.IndexOf(names, "ATUMBM") >= 0 Then .ATUMBM = Me.parent.ATUMBM
                If System.Array.IndexOf(names, "ATSOKN") >= 0 Then .ATSOKN = Me.parent.ATSOKN
                If System.Array.IndexOf(names, "ATBANN") >= 0 Then .ATBANN = Me.parent.ATBANN
                If System.Array.IndexOf(names, "ATKEVI") >= 0 Then .ATKEVI = Me.parent.ATKEVI
                If System.Array.IndexOf(names, "ATBTIL") >= 0 Then .ATBTIL = Me.parent.ATBTIL
                If System.Array.IndexOf(names, "ATAFDR") >= 0 Then .ATAFDR = Me.parent.ATAFDR
                If System.Array.IndexOf(names, "ATDAGS") >= 0 Then .ATDAGS = Me.parent.ATDAGS
                If System.Array.IndexOf(names, "ATSVFE") >= 0 Then .ATSVFE = Me.parent.ATSVFE
                If System.Array.IndexOf(names, "ATREKF") >= 0 Then .ATREKF = Me.parent.ATREKF
                If System.Array.IndexOf(names, "ATREK2") >= 0 Then .ATREK2 = Me.parent.ATREK2
                If System.Array.IndexOf(names, "ATSEMI") >= 0 Then .ATSEMI = Me.parent.ATSEMI
                If System.Array.IndexOf(names, "ATPOHO") >= 0 Then .ATPOHO = Me.parent.ATPOHO
                If System.Array.IndexOf(names, "ATPOPO") >= 0 Then .ATPOPO = Me.parent.ATPOPO
                If System.Array.IndexOf(names, "ATSVF2") >= 0 Then .ATSVF2 = Me.parent.ATSVF2
                If System.Array.IndexOf(names, "ATSVF3") >= 0 Then .ATSVF3 = Me.parent.ATSVF3
                If System.Array.IndexOf(names, "ATAVGR") >= 0 Then .ATAVGR = Me.parent.ATAVGR
                If System.Array.IndexOf(names, "ATISAT") >= 0 Then .ATISAT = Me.parent.ATISAT
                If System.Array.IndexOf(names, "ATVASK") >= 0 Then .ATVASK = Me.parent.ATVASK
                If System.Array.IndexOf(names, "ATDABR") >= 0 Then .ATDABR = Me.parent.ATDABR
                If System.Array.IndexOf(names, "ATADSE") >= 0 Then .ATADSE = Me.parent.ATADSE
                If System.Array.IndexOf(names, "ATSILO") >= 0 Then .ATSILO = Me.parent.ATSILO
                If System.Array.IndexOf(names, "ATL112") >= 0 Then .ATL112 = Me.parent.ATL112
                If System.Array.IndexOf(names, "ATNYSK") >= 0 Then .ATNYSK = Me.parent.ATNYSK
                If System.Array.IndexOf(names, "ATNYRA") >= 0 Then .ATNYRA = Me.parent.ATNYRA
                If System.Array.IndexOf(names, "ATKDAG") >= 0 Then .ATKDAG = Me.parent.ATKDAG
            End With
        End Sub

        ''' <summary>
        ''' Copies the record into the parent's AT* fields. The read loops rely on this copy to see
        ''' ATFART, ATAFDR, ATHEIT, ATKENN, ATNAFN and ATHEIM, and it overwrites whatever an AM0107L
        ''' read left there.
        ''' </summary>
        Protected Overrides Sub populateFields()
            ' Populate fields from buffer
            With Me.buffer.RecordAM0001P1
                Me.parent.ATEINK = .ATEINK
                Me.parent.ATKENN = .ATKENN
                Me.parent.ATNAFN = .ATNAFN
                Me.parent.ATRANA = .ATRANA
                Me.parent.ATHEIM = .ATHEIM
                Me.parent.ATHEIT = .ATHEIT
                Me.parent.ATPONR = .ATPONR
                Me.parent.ATFDAG = .ATFDAG
                Me.parent.ATFMAN = .ATFMAN
                Me.parent.ATFART = .ATFART
                Me.parent.ATKYN = .ATKYN
                Me.parent.ATFJSK = .ATFJSK
                Me.parent.ATHJU = .ATHJU
                Me.parent.ATMAKI = .ATMAKI
                Me.parent.ATUMBM = .ATUMBM
                Me.parent.ATSOKN = .ATSOKN
                Me.parent.ATBANN = .ATBANN
                Me.parent.ATKEVI = .ATKEVI
                Me.parent.ATBTIL = .ATBTIL
                Me.parent.ATAFDR = .ATAFDR
                Me.parent.ATDAGS = .ATDAGS
                Me.parent.ATSVFE = .ATSVFE
                Me.parent.ATREKF = .ATREKF
                Me.parent.ATREK2 = .ATREK2
                Me.parent.ATSEMI = .ATSEMI
                Me.parent.ATPOHO = .ATPOHO
                Me.parent.ATPOPO = .ATPOPO
                Me.parent.ATSVF2 = .ATSVF2
                Me.parent.ATSVF3 = .ATSVF3
                Me.parent.ATAVGR = .ATAVGR
                Me.parent.ATISAT = .ATISAT
                Me.parent.ATVASK = .ATVASK
                Me.parent.ATDABR = .ATDABR
                Me.parent.ATADSE = .ATADSE
                Me.parent.ATSILO = .ATSILO
                Me.parent.ATL112 = .ATL112
                Me.parent.ATNYSK = .ATNYSK
                Me.parent.ATNYRA = .ATNYRA
                Me.parent.ATKDAG = .ATKDAG
            End With
        End Sub

        ''' <summary>
        ''' Resets the parent fields to blanks and zeros; ATFART and ATRANA are treated as key
        ''' fields and kept when keepKeyFields is True.
        ''' </summary>
        Friend Sub ClearAM0001P1(ByVal keepKeyFields As Boolean, ByVal resetAllFields As Boolean)
            With Me.parent
                If Not keepKeyFields Then
                    .ATFART = 0D
                    .ATRANA = "                               "
                End If
                .ATEINK = " "
                .ATKENN = 0D
                .ATNAFN = "                               "
                .ATHEIM = "                     "
                .ATHEIT = "                     "
                .ATPONR = 0D
                .ATFDAG = 0D
                .ATFMAN = 0D
                .ATKYN = " "
                .ATFJSK = 0D
                .ATHJU = " "
                .ATMAKI = 0D
                .ATUMBM = 0D
                .ATSOKN = "   "
                .ATBANN = " "
                .ATKEVI = 0D
                .ATBTIL = "                               "
                .ATAFDR = "    "
                .ATDAGS = 0D
                .ATSVFE = "    "
                .ATREKF = " "
                .ATREK2 = "  "
                .ATSEMI = "                "
                .ATPOHO = 0D
                .ATPOPO = 0D
                .ATSVF2 = "    "
                .ATSVF3 = "    "
                .ATAVGR = 0D
                .ATISAT = "     "
                .ATVASK = "          "
                .ATDABR = 0D
                .ATADSE = "            "
                .ATSILO = "            "
                .ATL112 = "            "
                .ATNYSK = 0D
                .ATNYRA = " "
                .ATKDAG = 0D
            End With
        End Sub
    End Class


    ''' <summary>
    ''' Same mapping as AM0105L_f onto the same parent fields, so a read from either file replaces
    ''' the values from the other.
    ''' </summary>
    Private Class AM0107L_f
        Inherits DBFile

        Private buffer As a.AM0107L
        Private parent As Samtolulisti
        ' Implement fieldlevel keys
        Public KeyAM0001P1 As a.AM0107L.AM0001P1.Key
        Public KezAM0001P1 As a.AM0107L.AM0001P1.Key
        '
        Public Sub New(ByVal p As Samtolulisti, ByVal name As String, ByVal fileOpenMode As String, ByVal stackingLevel As Integer, ByVal fileFormat As String, ByVal inputOnly As Boolean, ByVal unitCount As Integer, ByVal unit1 As String, ByVal unit2 As String, ByVal openType As String, ByVal useOptionalArgs As Boolean, ByVal useCommitmentControl As Boolean, ByVal closeExit As System.Action)
            ' Passes the fixed name "AM0107L" followed by the caller's settings to DBFile.
            MyBase.New("AM0107L", name, fileOpenMode, stackingLevel, fileFormat, inputOnly, unitCount, unit1, unit2, openType, useOptionalArgs, useCommitmentControl, closeExit)
            Me.parent = p
        End Sub

        ''' <summary>
        ''' Creates the buffer and both key objects; the form sets KeyAM0001P1.ATKENN before each
        ''' seek on this file.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As AdgDataSet
            '
            Me.buffer = New a.AM0107L()
            KeyAM0001P1 = New a.AM0107L.AM0001P1.Key()
            KezAM0001P1 = New a.AM0107L.AM0001P1.Key()
            '
            Return Me.buffer
        End Function

        ''' <summary>
        ''' Copies every parent AT* field into the record, as in AM0105L_f.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)
            ' Populate buffer from fields 
            With Me.buffer.RecordAM0001P1
                .ATEINK = Me.parent.ATEINK
                .ATKENN = Me.parent.ATKENN
                .ATNAFN = Me.parent.ATNAFN
                .ATRANA = Me.parent.ATRANA
                .ATHEIM = Me.parent.ATHEIM
                .ATHEIT = Me.parent.ATHEIT
                .ATPONR = Me.parent.ATPONR
                .ATFDAG = Me.parent.ATFDAG
                .ATFMAN = Me.parent.ATFMAN
                .ATFART = Me.parent.ATFART
                .ATKYN = Me.parent.ATKYN
                .ATFJSK = Me.parent.ATFJSK
                .ATHJU = Me.parent.ATHJU
                .ATMAKI = Me.parent.ATMAKI
                .ATUMBM = Me.parent.ATUMBM
                .ATSOKN = Me.parent.ATSOKN
                .ATBANN = Me.parent.ATBANN
                .ATKEVI = Me.parent.ATKEVI
                .ATBTIL = Me.parent.ATBTIL
                .ATAFDR = Me.parent.ATAFDR
                .ATDAGS = Me.parent.ATDAGS
                .ATSVFE = Me.parent.ATSVFE
                .ATREKF = Me.parent.ATREKF
                .ATREK2 = Me.parent.ATREK2
                .ATSEMI = Me.parent.ATSEMI
                .ATPOHO = Me.parent.ATPOHO
                .ATPOPO = Me.parent.ATPOPO
                .ATSVF2 = Me.parent.ATSVF2
                .ATSVF3 = Me.parent.ATSVF3
                .ATAVGR = Me.parent.ATAVGR
                .ATISAT = Me.parent.ATISAT
                .ATVASK = Me.parent.ATVASK
                .ATDABR = Me.parent.ATDABR
                .ATADSE = Me.parent.ATADSE
                .ATSILO = Me.parent.ATSILO
                .ATL112 = Me.parent.ATL112
                .ATNYSK = Me.parent.ATNYSK
                .ATNYRA = Me.parent.ATNYRA
                .ATKDAG = Me.parent.ATKDAG
            End With
        End Sub

        ''' <summary>
        ''' Same in-place uppercasing and selective copy as in AM0105L_f, with the same failure on
        ''' an empty names array.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal names As String())
            Dim i As Integer
            With Me.buffer.RecordAM0001P1
                i = 0
                Do
                    names(i) = names(i).ToUpper()
                    i = i + 1
                Loop While i < names.Length
                '
                If System.Array.IndexOf(names, "ATEINK") >= 0 Then .ATEINK = Me.parent.ATEINK
                If System.Array.IndexOf(names, "ATKENN") >= 0 Then .ATKENN = Me.parent.ATKENN
                If System.Array.IndexOf(names, "ATNAFN") >= 0 Then .ATNAFN = Me.parent.ATNAFN
                If System.Array.IndexOf(names, "ATRANA") >= 0 Then .ATRANA = Me.parent.ATRANA
                If System.Array.IndexOf(names, "ATHEIM") >= 0 Then .ATHEIM = Me.parent.ATHEIM
                If System.Array.IndexOf(names, "ATHEIT") >= 0 Then .ATHEIT = Me.parent.ATHEIT
                If System.Array.IndexOf(names, "ATPONR") >= 0 Then .ATPONR = Me.parent.ATPONR
                If System.Array.IndexOf(names, "ATFDAG") >= 0 Then .ATFDAG = Me.parent.ATFDAG
                If System.Array.IndexOf(names, "ATFMAN") >= 0 Then .ATFMAN = Me.parent.ATFMAN
                If System.Array.IndexOf(names, "ATFART") >= 0 Then .ATFART = Me.parent.ATFART
                If System.Array.IndexOf(names, "ATKYN") >= 0 Then .ATKYN = Me.parent.ATKYN
                If System.Array.IndexOf(names, "ATFJSK") >= 0 Then .ATFJSK = Me.parent.ATFJSK
                If System.Array.IndexOf(names, "ATHJU") >= 0 Then .ATHJU = Me.parent.ATHJU
                If System.Array.IndexOf(names, "ATMAKI") >= 0 Then .ATMAKI = Me.parent.ATMAKI
                If System.Array.IndexOf(names, "ATUMBM") >= 0 Then .ATUMBM = Me.parent.ATUMBM
                If System.Array.IndexOf(names, "ATSOKN") >= 0 Then .ATSOKN = Me.parent.ATSOKN
                If System.Array.IndexOf(names, "ATBANN") >= 0 Then .ATBANN = Me.parent.ATBANN
                If System.Array.IndexOf(names, "ATKEVI") >= 0 Then .ATKEVI = Me.parent.ATKEVI
                If System.Array.IndexOf(names, "ATBTIL") >= 0 Then .ATBTIL = Me.parent.ATBTIL
                If System.Array.IndexOf(names, "ATAFDR") >= 0 Then .ATAFDR = Me.parent.ATAFDR
                If System.Array.IndexOf(names, "ATDAGS") >= 0 Then .ATDAGS = Me.parent.ATDAGS
                If System.Array.IndexOf(names, "ATSVFE") >= 0 Then .ATSVFE = Me.parent.ATSVFE
                If System.Array.IndexOf(names, "ATREKF") >= 0 Then .ATREKF = Me.parent.ATREKF
                If System.Array.IndexOf(names, "ATREK2") >= 0 Then .ATREK2 = Me.parent.ATREK2
                If System.Array.IndexOf(names, "ATSEMI") >= 0 Then .ATSEMI = Me.parent.ATSEMI
                If System.Array.IndexOf(names, "ATPOHO") >= 0 Then .ATPOHO = Me.parent.ATPOHO
                If System.Array.IndexOf(names, "ATPOPO") >= 0 Then .ATPOPO = Me.parent.ATPOPO
                If System.Array.IndexOf(names, "ATSVF2") >= 0 Then .ATSVF2 = Me.parent.ATSVF2
                If System.Array.IndexOf(names, "ATSVF3") >= 0 Then .ATSVF3 = Me.parent.ATSVF3
                If System.Array.IndexOf(names, "ATAVGR") >= 0 Then .ATAVGR = Me.parent.ATAVGR
                If System.Array.IndexOf(names, "ATISAT") >= 0 Then .ATISAT = Me.parent.ATISAT
                If System.Array.IndexOf(names, "ATVASK") >= 0 Then .ATVASK = Me.parent.ATVASK
                If System.Array.IndexOf(names, "ATDABR") >= 0 Then .ATDABR = Me.parent.ATDABR
                If System.Array.IndexOf(names, "ATADSE") >= 0 Then .ATADSE = Me.parent.ATADSE
                If System.Array.IndexOf(names, "ATSILO") >= 0 Then .ATSILO = Me.parent.ATSILO
                If System.Array.IndexOf(names, "ATL112") >= 0 Then .ATL112 = Me.parent.ATL112
                If System.Array.IndexOf(names, "ATNYSK") >= 0 Then .ATNYSK = Me.parent.ATNYSK
                If System.Array.IndexOf(names, "ATNYRA") >= 0 Then .ATNYRA = Me.parent.ATNYRA
                If System.Array.IndexOf(names, "ATKDAG") >= 0 Then .ATKDAG = Me.parent.ATKDAG
            End With
        End Sub

        ''' <summary>
        ''' Copies the record into the shared AT* fields; the AM0107L loops read ATAFDR, ATHEIT,
        ''' ATDAGS, ATKENN, ATNAFN and ATHEIM from here.
        ''' </summary>
        Protected Overrides Sub populateFields()
            ' Populate fields from buffer
            With Me.buffer.RecordAM0001P1
                Me.parent.ATEINK = .ATEINK
                Me.parent.ATKENN = .ATKENN
                Me.parent.ATNAFN = .ATNAFN
                Me.parent.ATRANA = .ATRANA
                Me.parent.ATHEIM = .ATHEIM
                Me.parent.ATHEIT = .ATHEIT
                Me.parent.ATPONR = .ATPONR
                Me.parent.ATFDAG = .ATFDAG
                Me.parent.ATFMAN = .ATFMAN
                Me.parent.ATFART = .ATFART
                Me.parent.ATKYN = .ATKYN
                Me.parent.ATFJSK = .ATFJSK
                Me.parent.ATHJU = .ATHJU
                Me.parent.ATMAKI = .ATMAKI
                Me.parent.ATUMBM = .ATUMBM
                Me.parent.ATSOKN = .ATSOKN
                Me.parent.ATBANN = .ATBANN
                Me.parent.ATKEVI = .ATKEVI
                Me.parent.ATBTIL = .ATBTIL
                Me.parent.ATAFDR = .ATAFDR
                Me.parent.ATDAGS = .ATDAGS
                Me.parent.ATSVFE = .ATSVFE
                Me.parent.ATREKF = .ATREKF
                Me.parent.ATREK2 = .ATREK2
                Me.parent.ATSEMI = .ATSEMI
                Me.parent.ATPOHO = .ATPOHO
                Me.parent.ATPOPO = .ATPOPO
                Me.parent.ATSVF2 = .ATSVF2
                Me.parent.ATSVF3 = .ATSVF3
                Me.parent.ATAVGR = .ATAVGR
                Me.parent.ATISAT = .ATISAT
                Me.parent.ATVASK = .ATVASK
                Me.parent.ATDABR = .ATDABR
                Me.parent.ATADSE = .ATADSE
                Me.parent.ATSILO = .ATSILO
                Me.parent.ATL112 = .ATL112
                Me.parent.ATNYSK = .ATNYSK
                Me.parent.ATNYRA = .ATNYRA
                Me.parent.ATKDAG = .ATKDAG
            End With
        End Sub

        ''' <summary>
        ''' Here only ATKENN is treated as the key and kept when keepKeyFields is True; ATFART is
        ''' cleared like any other field.
        ''' </summary>
        Friend Sub ClearAM0001P1(ByVal keepKeyFields As Boolean, ByVal resetAllFields As Boolean)
            With Me.parent
                If Not keepKeyFields Then
                    .ATKENN = 0D
                End If
                .ATEINK = " "
                .ATNAFN = "                               "
                .ATRANA = "                               "
                .ATHEIM = "                     "
                .ATHEIT = "                     "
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
                .ATBTIL = "                               "
                .ATAFDR = "    "
                .ATDAGS = 0D
                .ATSVFE = "    "
                .ATREKF = " "
                .ATREK2 = "  "
                .ATSEMI = "                "
                .ATPOHO = 0D
                .ATPOPO = 0D
                .ATSVF2 = "    "
                .ATSVF3 = "    "
                .ATAVGR = 0D
                .ATISAT = "     "
                .ATVASK = "          "
                .ATDABR = 0D
                .ATADSE = "            "
                .ATSILO = "            "
                .ATL112 = "            "
                .ATNYSK = 0D
                .ATNYRA = " "
                .ATKDAG = 0D
            End With
        End Sub
    End Class


    '
    Private Class MemFileSamt1_f
        Inherits MemoryFile
        '
        Private buffer As MemBuffers.Samtolulisti_MemFileSamt1
        ''' <summary>
        ''' The form whose mManud, mFaeddir, mLatnir and mRRN1 make up this memory file's record.
        ''' </summary>
        Private parent As Samtolulisti
        '
        Public Sub New(ByVal p As Samtolulisti)
            MyBase.New("MemFileSamt1")
            Me.parent = p
        End Sub
        '
        Protected Overrides Function allocateBuffer() As AdgDataSet
            '
            Me.buffer = New MemBuffers.Samtolulisti_MemFileSamt1()
            '
            Return Me.buffer
        End Function
        '
        Protected Overrides Sub populateBuffer(ByVal format As String)
            ' Trailing blanks are trimmed from mManud before it is stored, so the grid shows the
            ' label without padding; the numbers go in unchanged.
            With Me.buffer.RecordMemFileFmt1
                .mManud = Me.parent.mManud.TrimEnd()
                .mFaeddir = Me.parent.mFaeddir
                .mLatnir = Me.parent.mLatnir
                .mRRN1 = Me.parent.mRRN1
            End With
        End Sub
        '
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal names As String())
            ' Same in-place uppercasing as the database file classes, followed by a copy of only
            ' the listed m* fields.
            Dim i As Integer
            '
            With Me.buffer.RecordMemFileFmt1

                i = 0
                Do
                    names(i) = names(i).ToUpper()
                    i = i + 1
                Loop While i < names.Length
                '
                If System.Array.IndexOf(names, "MMANUD") >= 0 Then .mManud = Me.parent.mManud.TrimEnd()
                If System.Array.IndexOf(names, "MFAEDDIR") >= 0 Then .mFaeddir = Me.parent.mFaeddir
                If System.Array.IndexOf(names, "MLATNIR") >= 0 Then .mLatnir = Me.parent.mLatnir
                If System.Array.IndexOf(names, "MRRN1") >= 0 Then .mRRN1 = Me.parent.mRRN1

            End With
        End Sub
        '
        Protected Overrides Sub populateFields()
            ' Pads mManud back to 20 characters, so the form's fixed-length field keeps its size
            ' after a read.
            With Me.buffer.RecordMemFileFmt1
                Me.parent.mManud = FixedString.AdjustRightLength(.mManud, 20)
                Me.parent.mFaeddir = .mFaeddir
                Me.parent.mLatnir = .mLatnir
                Me.parent.mRRN1 = .mRRN1
            End With
        End Sub
        '
        Friend Sub ClearMemFileFmt1(ByVal keepKeyFields As Boolean, ByVal resetAllFields As Boolean)
            ' Nothing is reset unless resetAllFields is True.
            With Me.parent
                If resetAllFields Then
                    .mManud = "                    "
                    .mFaeddir = 0D
                    .mLatnir = 0D
                    .mRRN1 = 0D
                End If
            End With
        End Sub
        '
    End Class
    '
    Private Class MemFileSamt2_f
        Inherits MemoryFile
        '
        Private buffer As MemBuffers.Samtolulisti_MemFileSamt2
        ''' <summary>
        ''' The form whose mKenni, mNafn, mHeima and mRRN2 make up this memory file's record.
        ''' </summary>
        Private parent As Samtolulisti
        '
        Public Sub New(ByVal p As Samtolulisti)
            MyBase.New("MemFileSamt2")
            Me.parent = p
        End Sub
        '
        Protected Overrides Function allocateBuffer() As AdgDataSet
            '
            Me.buffer = New MemBuffers.Samtolulisti_MemFileSamt2()
            '
            Return Me.buffer
        End Function
        '
        Protected Overrides Sub populateBuffer(ByVal format As String)
            ' Trimming hands an empty string for the all-blank mKenni of heading rows; the three
            ' texts lose their padding and mRRN2 goes in unchanged.
            With Me.buffer.RecordMemFileFmt2
                .mKenni = Me.parent.mKenni.TrimEnd()
                .mNafn = Me.parent.mNafn.TrimEnd()
                .mHeima = Me.parent.mHeima.TrimEnd()
                .mRRN2 = Me.parent.mRRN2
            End With
        End Sub
        '
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal names As String())
            ' Copies only the named m* fields after uppercasing the names in place; an empty names
            ' array fails at names(0).
            Dim i As Integer
            '
            With Me.buffer.RecordMemFileFmt2

                i = 0
                Do
                    names(i) = names(i).ToUpper()
                    i = i + 1
                Loop While i < names.Length
                '
                If System.Array.IndexOf(names, "MKENNI") >= 0 Then .mKenni = Me.parent.mKenni.TrimEnd()
                If System.Array.IndexOf(names, "MNAFN") >= 0 Then .mNafn = Me.parent.mNafn.TrimEnd()
                If System.Array.IndexOf(names, "MHEIMA") >= 0 Then .mHeima = Me.parent.mHeima.TrimEnd()
                If System.Array.IndexOf(names, "MRRN2") >= 0 Then .mRRN2 = Me.parent.mRRN2

            End With
        End Sub
        '
        Protected Overrides Sub populateFields()
            With Me.buffer.RecordMemFileFmt2
                ' Pads the three texts back to 11, 31 and 21 characters, so after ChainRRN
                ' btnExcel_Click can compare mKenni with eleven blanks.
                Me.parent.mKenni = FixedString.AdjustRightLength(.mKenni, 11)
                Me.parent.mNafn = FixedString.AdjustRightLength(.mNafn, 31)
                Me.parent.mHeima = FixedString.AdjustRightLength(.mHeima, 21)

                Me.parent.mRRN2 = .mRRN2
            End With
        End Sub
        '
        Friend Sub ClearMemFileFmt2(ByVal keepKeyFields As Boolean, ByVal resetAllFields As Boolean)
            With Me.parent
                ' Nothing is reset unless resetAllFields is True.
                If resetAllFields Then
                    .mKenni = "           "
                    .mNafn = "                               "
                    .mHeima = "                     "
                    .mRRN2 = 0D
                End If
            End With
        End Sub
        '
    End Class
    '
End Class
End Namespace
