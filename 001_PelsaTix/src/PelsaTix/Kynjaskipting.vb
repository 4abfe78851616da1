' Counts AM0106l records street by street for each IG0001l record, splits the counts by the ATKYN
' code, adds texts looked up in five keyed files, and stores one MemKynFile row per street. The
' grid shows those rows, and btnExcel_Click writes them to a new Excel sheet with a totals row.
' The form's own fields act as record buffers: each nested *_f class copies them to and from its
' file's record, so a read leaves its values in fields such as ATBTIL and IGSTGR.
' btnUtlistun_Click must run first, because the export fetches MemKynFile rows by record number up
' to mRRN1. An idle timer closes the form.
Imports Microsoft.Office.Interop
Imports System.Threading
Imports System.Globalization
Imports ASNA.VisualRPG.Runtime

Namespace PelsaTix
  Partial Public Class Kynjaskipting

    ''' <summary>
    ''' Hundred indicator slots, all set to "0" in the constructor. Every ReadSeq call passes slot
    ''' 99 and the export's ChainRRN passes slot 98; the In99 and In98 properties wrap those two
    ''' slots.
    ''' </summary>
    Protected Indicators As Char()
    Protected IndicatorA As Char = "0"c
    Protected IndicatorB As Char = "0"c

    ' AM0001P / AM0106l
    Private ATEINK As String
    ''' <summary>
    ''' Key field of AM0001P. ClearAM0001P1 keeps it when keepKeys is True; the seek in
    ''' btnUtlistun_Click sets the separate key object, not this field.
    ''' </summary>
    Private ATKENN As Decimal
    Private ATNAFN As String
    Private ATRANA As String
    Private ATHEIM As String
    Private ATHEIT As String
    Private ATPONR As Decimal
    Private ATFDAG As Decimal
    Private ATFMAN As Decimal
    Private ATFART As Decimal
    ''' <summary>
    ''' One-character code from the current AM0106l record. Codes 1, 2, 3, 4, 7 and 8 each select
    ''' one fjoldikyn counter; a record with any other code still adds to teljari but to no counter.
    ''' </summary>
    Private ATKYN As String
    Private ATFJSK As Decimal
    Private ATHJU As String
    Private ATMAKI As Decimal
    Private ATUMBM As Decimal
    Private ATSOKN As String
    Private ATBANN As String
    Private ATKEVI As Decimal
    ''' <summary>
    ''' After each AM0106l read, its first 12 characters are loaded into stadgr, whose middle part
    ''' decides when a street's records end.
    ''' </summary>
    Private ATBTIL As String
    ''' <summary>
    ''' A record is counted only when ATAFDR is four blanks and ATHEIT is not "UG"; other records
    ''' are read past without changing any counter.
    ''' </summary>
    Private ATAFDR As String
    Private ATDAGS As Decimal
    ''' <summary>
    ''' Taken once, from the first AM0001P record, and placed as the left four characters of every
    ''' AM0106l seek key.
    ''' </summary>
    Private ATSVFE As String
    Private ATREKF As String
    Private ATREK2 As String
    Private ATSEMI As String
    Private ATPOHO As Decimal
    Private ATPOPO As Decimal
    Private ATSVF2 As String
    Private ATSVF3 As String
    Private ATAVGR As Decimal
    Private ATISAT As String
    Private ATVASK As String
    Private ATDABR As Decimal
    Private ATADSE As String
    Private ATSILO As String
    Private ATL112 As String
    Private ATNYSK As Decimal
    Private ATNYRA As String
    Private ATKDAG As Decimal
    ''' <summary>
    ''' Read only once, to get ATSVFE from the record at the start of the file in key order.
    ''' </summary>
    Private AM0001P As DBFile
    ''' <summary>
    ''' Read in ATBTIL order from each street's seek key until the street part of ATBTIL stops
    ''' matching IGSTGR.
    ''' </summary>
    Private AM0106l As DBFile

    ' IG0001l
    Private IGGATA As String
    Private IGGATS As String
    ''' <summary>
    ''' IGNUMF and IGNUMT bound stgrhus, compared as strings, for IGFLOK modes "2", "3" and "4";
    ''' mode "1" ignores them.
    ''' </summary>
    Private IGNUMF As String
    Private IGNUMT As String
    ''' <summary>
    ''' Selects the filter for a street's records: "1" counts all of them, "2" only those whose
    ''' stgrhus lies in IGNUMF to IGNUMT, "3" those in range with an odd number, "4" those in range
    ''' with an even number. Any other value adds nothing to the ATKYN counters.
    ''' </summary>
    Private IGFLOK As String
    ''' <summary>
    ''' IGHVER is the lookup value for IH0000P; IGKOD1, IGLEIK, IGSKOL and IGKJOR serve the same
    ''' role for IQ0000P, IL0000P, IS0000P and IK0000P.
    ''' </summary>
    Private IGHVER As Decimal
    ''' <summary>
    ''' Four-character code that goes into the right half of lykstadgr1 and is compared with stgrsta
    ''' to end the inner loop.
    ''' </summary>
    Private IGSTGR As String
    Private IGLEIK As Decimal
    Private IGSKOL As Decimal
    Private IGKJOR As Decimal
    Private IGKOD1 As Decimal
    Private IGKOD2 As Decimal
    Private IGKOD3 As Decimal
    Private IGKOD4 As Decimal
    ''' <summary>
    ''' Driver file. One pass from its lowest IGSTGR gives one MemKynFile row per record.
    ''' </summary>
    Private IG0001l As DBFile

    ''' <summary>
    ''' Each lookup file below has a numeric key field and a 31-character text field. A successful
    ''' ChainKey copies the text into one m field; a miss leaves that m field blank.
    ''' </summary>
    Private IHHVER As Decimal
    Private IHHVEH As String
    Private IH0000P As DBFile

    Private IKKJOR As Decimal
    Private IKKJOH As String
    Private IK0000P As DBFile

    Private ILHVER As Decimal
    Private ILHVEH As String
    Private IL0000P As DBFile

    Private ISHVER As Decimal
    Private ISHVEH As String
    Private IS0000P As DBFile

    Private IQHVER As Decimal
    Private IQHVEH As String
    Private IQ0000P As DBFile

    ' MemKynFile
    Private mGATA As String
    ''' <summary>
    ''' Fields of the current MemKynFile row. The street loop sets them one by one; Write copies
    ''' them into the record through populateBuffer, and ChainRRN refills them through
    ''' populateFields.
    ''' </summary>
    Private mHverfi As String
    Private mGaggo As String
    Private mSkoli As String
    Private mLeik As String
    Private mKjor As String
    Private mKarlar As Decimal
    Private mKonur As Decimal
    Private mDrengir As Decimal
    Private mStulkur As Decimal
    Private mKyn7 As Decimal
    Private mKyn8 As Decimal
    Private mFjoldiHeim As Decimal
    Private mStadgr As String
    ''' <summary>
    ''' Also the running row count. After the build it equals the number of rows written, and
    ''' btnExcel_Click reads it once as the upper bound of its ChainRRN loop.
    ''' </summary>
    Private mRRN1 As Decimal
    ''' <summary>
    ''' In-memory file opened in the constructor. The first table of its DataSet is bound to the
    ''' grid when the build ends.
    ''' </summary>
    Private MemKynFile As MemoryFile

    ''' <summary>
    ''' Two cell styles that get their LightGray and White colours after InitializeComponent has
    ''' run.
    ''' </summary>
    Private BakColorGrar As DataGridViewCellStyle
    Private BakcolorHvitur As DataGridViewCellStyle

    ''' <summary>
    ''' Read flags: "0" while the last read or lookup found a record, "1" at end of file or on not
    ''' found. ekkitil drives the IG0001l loop and ekkitil2 drives the inner AM0106l loop, so each
    ''' loop tests its own status.
    ''' </summary>
    Private ekkitil As Char = "0"c
    Private ekkitil2 As Char = "0"c
    ''' <summary>
    ''' Timestamp taken when an export starts. Its date goes to row 2 of the sheet and its time to
    ''' row 3.
    ''' </summary>
    Public wklukkudagur As System.DateTime
    '******************************************
    Private Wklukka As String = "        "
    Private wDagur As Decimal
    ''' <summary>
    ''' btnExcel_Click sets this to "1", so FormClosing releases the Excel reference only when one
    ''' was created.
    ''' </summary>
    Private wVarGertExcel As Char = "0"c
    Private xlApp As Excel.Application
    Private xlBook As Excel.Workbook
    Private xlRange As Excel.Range
    Private xlSheet As Excel.Worksheet
    Private CrLf As String = System.Environment.NewLine
    Private Wtimi As String = "                              "
    ''' <summary>
    ''' Twelve-character seek key: lykstadgr1 (ATSVFE then IGSTGR, eight characters) followed by
    ''' "0000".
    ''' </summary>
    Private lykstadgr As String = "            "
    Private lykstadgr1 As String = "        "
    ''' <summary>
    ''' tala, afgangur and utkoma hold the three-digit house number, its remainder after division by
    ''' 2, and the quotient, used by IGFLOK modes "3" and "4".
    ''' </summary>
    Private tala As Decimal
    Private afgangur As Decimal
    Private utkoma As Decimal
    ''' <summary>
    ''' Running count of records that pass the ATAFDR/ATHEIT test over the whole build, shown in
    ''' LblTeljari.
    ''' </summary>
    Private teljari As Decimal
    '******************************************
    Private fjoldikyn1 As Decimal
    Private fjoldikyn2 As Decimal
    Private fjoldikyn3 As Decimal
    Private fjoldikyn4 As Decimal
    Private fjoldikyn7 As Decimal
    Private fjoldikyn8 As Decimal
    '******************************************
    Private Totfjoldikyn1 As Decimal
    Private Totfjoldikyn2 As Decimal
    Private Totfjoldikyn3 As Decimal
    Private Totfjoldikyn4 As Decimal
    Private Totfjoldikyn7 As Decimal
    Private Totfjoldikyn8 As Decimal
    '******************************************
    Private stgrslettodda As String = "   "
    ''' <summary>
    ''' Holds the first 12 characters of the current AM0106l record's ATBTIL. It is split into three
    ''' four-character parts that stgrsvf, stgrsta and stgrhus read.
    ''' </summary>
    Private stadgr As stadgr_DS

    ''' <summary>
    ''' Sets all indicators to "0", gives every field its fixed-width blank default (for example 31
    ''' spaces for ATNAFN), creates the file wrappers and opens the memory file, and only then
    ''' builds the form. The DB files stay closed until btnUtlistun_Click opens them.
    ''' </summary>
    Public Sub New()
        Indicators = New Char(99) {}
        For idx As Integer = 0 To 99
            Indicators(idx) = "0"c
        Next

        stadgr = New stadgr_DS()

        ' AM0001P and AM0106l share one set of AT fields, so the same blanks are assigned before
        ' each wrapper is created. A read from either file overwrites them.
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
        ' This wrapper is bound to amfil/am0101l; the name AM0001P appears only in its type and
        ' the base-class name.
        AM0001P = New AM0001P_f(Me, "amfil/am0101l", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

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
        AM0106l = New AM0106l_f(Me, "AMFIL/AM0106L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        IGGATA = "                               "
        IGGATS = "          "
        IGNUMF = "    "
        IGNUMT = "    "
        IGFLOK = " "
        IGSTGR = "    "
        IG0001l = New IG0001l_f(Me, "IBFIL/IG0001l", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        IHHVEH = "                               "
        IH0000P = New IH0000P_f(Me, "IBFIL/IH0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        IKKJOH = "                               "
        IK0000P = New IK0000P_f(Me, "IBFIL/IK0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        ILHVEH = "                               "
        IL0000P = New IL0000P_f(Me, "IBFIL/IL0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        ISHVEH = "                               "
        IS0000P = New IS0000P_f(Me, "IBFIL/IS0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        IQHVEH = "                               "
        IQ0000P = New IQ0000P_f(Me, "IBFIL/IQ0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        mGATA = "                               "
        mHverfi = "                               "
        mGaggo = "                               "
        mSkoli = "                               "
        mLeik = "                               "
        mKjor = "                               "
        mStadgr = "            "
        ' The memory-file wrapper takes no file name or open options. Opening it here means it is
        ' ready before any row is written.
        MemKynFile = New MemKynFile_f(Me)
        MemKynFile.Open()
        '---------------------------------------------------

        BakColorGrar = New DataGridViewCellStyle()
        BakcolorHvitur = New DataGridViewCellStyle()

        InitializeComponent()

        BakColorGrar.BackColor = System.Drawing.Color.LightGray
        BakcolorHvitur.BackColor = System.Drawing.Color.White
        Me.Font = System.Drawing.SystemFonts.IconTitleFont
        ' FormClosing removes this handler again. SystemEvents is static, so a handler left
        ' attached would keep the form reachable after it closes.
        AddHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
    End Sub

    ''' <summary>
    ''' Centres the form and starts the idle timer with the interval from Globals.xgblTimerTimi2.
    ''' Its Tick closes the form, and mouse movement restarts it through UpDateTimer.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CenterToScreen()
        Me.Cursor = Cursors.WaitCursor ' Birtir klukku sem vinnubendil (Sanduru)
        '---------------------------------
        Me.timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        Me.timer1.Start()
        MemKynFile.Open()

        Me.Cursor = Cursors.Default ' Birtir venjulegan bendil.
        '---------------------------------
    End Sub

    ''' <summary>
    ''' Reapplies the icon-title font only when the Window preference category changes, so the
    ''' form's font keeps following that system setting.
    ''' </summary>
    Private Sub SystemEvents_UserPreferenceChanged(sender As Object, e As Microsoft.Win32.UserPreferenceChangedEventArgs)
        If (e.Category = Microsoft.Win32.UserPreferenceCategory.Window) Then
            Me.Font = System.Drawing.SystemFonts.IconTitleFont
        End If
    End Sub

    ''' <summary>
    ''' Closes every DB file, drops the Excel reference if an export ran, and detaches the
    ''' SystemEvents handler. No Quit call is made on Excel here.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        AM0001P.Close()
        AM0106l.Close()
        IG0001l.Close()
        IH0000P.Close()
        IK0000P.Close()
        IL0000P.Close()
        IS0000P.Close()
        IQ0000P.Close()

        If wVarGertExcel = "1"c Then
            xlApp = Nothing
        End If

        RemoveHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
    End Sub

    ''' <summary>
    ''' Builds the MemKynFile rows. It reads ATSVFE from the first AM0001P record; then, for each
    ''' IG0001l record, it seeks AM0106l at that street's key, counts the street's records by ATKYN
    ''' under the IGFLOK filter, looks up five texts and writes one row. At the end it binds the
    ''' grid and shows btnExcel. If AM0001P yields no record, it shows an error and builds nothing.
    ''' </summary>
    Private Sub btnUtlistun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUtlistun.Click
        ' Counts how often the 12-character stadgr key changes between counted records of one
        ' street; it becomes mFjoldiHeim.
        Dim jator As Decimal
        Dim prvurStadgr As String = "            " ' latest staðgr
        Dim wsvfelag As String = "    "

        ' This method never re-enables the button, so the Open calls below run once per form.
        btnUtlistun.Enabled = False
        ' Opens all 8 files.
        AM0001P.Open(Globals.ValneroDB, CType(128, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        IG0001l.Open(Globals.ValneroDB, CType(128, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        AM0106l.Open(Globals.ValneroDB, CType(128, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        IH0000P.Open(Globals.ValneroDB, CType(204, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        IK0000P.Open(Globals.ValneroDB, CType(204, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        IL0000P.Open(Globals.ValneroDB, CType(204, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        IS0000P.Open(Globals.ValneroDB, CType(204, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        IQ0000P.Open(Globals.ValneroDB, CType(204, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))

        progressBar1.Visible = True
        progressBar1.Minimum = 0
        ' The maximum is fixed at 500. A ProgressBar's PerformStep never passes Maximum, so with
        ' more streets than that the bar stays full for the rest of the run.
        progressBar1.Maximum = 500

        progressBar1.Step = 1

        ' Index in the 'main', AM0001P
        With DirectCast(AM0001P, AM0001P_f).KeyAM0001P1
            ' Sets the most negative ten-digit value so the seek lands before the lowest ATKENN,
            ' and the next ReadSeq returns the first record in key order.
            .ATKENN = -9999999999D
            .KeyPartCount = 1
        End With
        AM0001P.Seek("*FILE", DirectCast(AM0001P, AM0001P_f).KeyAM0001P1, 47)

        ekkitil = "0"c
        AM0001P.ReadSeq("*FILE", True, False, Indicators(99)) ' Reads the first record
        ' The status comes from the runtime's "%eof" thread slot: ekkitil stays "0" only if the
        ' read returned a record. The same pattern follows every read below, and ChainKey calls
        ' check "%notfound" instead.
        ekkitil = If(ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), "0"c, "1"c)
        If ekkitil = "0"c Then
            ' Both strings are four characters long, so ATSVFE of that one record simply replaces
            ' wsvfelag.
            wsvfelag = MemUnit.MergeRight(ATSVFE, wsvfelag) ' Merge svfélag in variable
            Me.Cursor = Cursors.WaitCursor ' Birtir klukku sem vinnubendil (Sanduru)
            LblTeljari.Visible = True
            lblTeljatexti.Visible = True
            ' Row numbers restart at 0, so the first Write carries 1.
            mRRN1 = 0
            ' A key of four NUL characters sorts before any IGSTGR, so IG0001l starts at its first
            ' record.
            With DirectCast(IG0001l, IG0001l_f).KeyIG0000P1
                .IGSTGR = "".PadLeft(4, ChrW(0)) ' LoVal
                .KeyPartCount = 1
            End With
            IG0001l.Seek("*FILE", DirectCast(IG0001l, IG0001l_f).KeyIG0000P1, 47)
            ekkitil = "0"c
            IG0001l.ReadSeq("*FILE", True, False, Indicators(99))
            ekkitil = If(ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), "0"c, "1"c)

            prvurStadgr = "            "

            ' One pass per IG0001l record. Every path through the body ends with the next IG0001l
            ' read, so the loop stops at end of file.
            Do While ekkitil = "0"c
                jator = 0
                ' Worked key: wsvfelag "0001" and IGSTGR "0042" give lykstadgr1 "00010042" and
                ' lykstadgr "000100420000". That value, padded right to 31, becomes the ATBTIL key
                ' that positions AM0106l.
                lykstadgr1 = MemUnit.MergeLeft(wsvfelag, lykstadgr1)
                lykstadgr1 = MemUnit.MergeRight(IGSTGR, lykstadgr1)
                lykstadgr = MemUnit.MergeLeft(lykstadgr1, lykstadgr)
                lykstadgr = MemUnit.MergeRight("0000", lykstadgr)
                ' Index from start of street key.
                ' Read all within the corresponding street
                With DirectCast(AM0106l, AM0106l_f).KeyAM0001P1
                    .ATBTIL = FixedString.AdjustRightLength(lykstadgr, 31)
                    .KeyPartCount = 1
                End With
                AM0106l.Seek("*FILE", DirectCast(AM0106l, AM0106l_f).KeyAM0001P1, 47)

                ekkitil2 = "0"c
                AM0106l.ReadSeq("*FILE", True, False, Indicators(99))
                ekkitil2 = If(ekkitil2 = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), "0"c, "1"c)

                ' stadgr is reloaded from ATBTIL right after the read and before the loop test
                ' uses stgrsta. At end of file ATBTIL still holds the last record's value, so
                ' ekkitil2 is tested first through AndAlso.
                stadgr.LoadFromBuffer(MemUnit.MergeLeft(ATBTIL, stadgr.DumpToBuffer()))
                ' prvurStadgr starts equal to the first record's key, so that key is not counted
                ' as a change. For counted keys K1, K1, K2, K3, jator ends at 2.
                prvurStadgr = MemUnit.MergeLeft(ATBTIL, prvurStadgr)

                ' Runs while records remain and the middle four characters of ATBTIL equal IGSTGR;
                ' the left four characters are not compared.
                Do While ekkitil2 = "0"c AndAlso HelperFunctions.CompareStrings(stgrsta, IGSTGR) = 0
                    stgrslettodda = FixedString.AdjustRightLength(HelperFunctions.DoBuiltInSubSt(stgrhus, 1, 3), 3)
                    ' Only counted records move teljari, the ATKYN counters and jator. All
                    ' records, counted or not, advance the read at the bottom of the loop.
                    If HelperFunctions.CompareStrings(ATAFDR, "    ") = 0 AndAlso HelperFunctions.CompareStrings(ATHEIT, "UG") <> 0 Then
                        ' Add to 'teljari'
                        teljari = FixedDecimal.Truncate(teljari + 1D, 7, 0, False)
                        ' The label gets new text for each counted record. The loop does not yield
                        ' to the message queue, so the text is painted at the Refresh calls after
                        ' each row.
                        LblTeljari.Text = FixedDecimal.ConvertToString(teljari, 7, 0, False)

                        ' Mode "1": each counted record adds to the counter for its ATKYN code,
                        ' with no house-number test.
                        If HelperFunctions.CompareStrings(IGFLOK, "1") = 0 Then
                            If HelperFunctions.CompareStrings(ATKYN, "1") = 0 Then
                                fjoldikyn1 = FixedDecimal.Truncate(fjoldikyn1 + 1D, 7, 0, False)
                            ElseIf HelperFunctions.CompareStrings(ATKYN, "2") = 0 Then
                                fjoldikyn2 = FixedDecimal.Truncate(fjoldikyn2 + 1D, 7, 0, False)
                            ElseIf HelperFunctions.CompareStrings(ATKYN, "3") = 0 Then
                                fjoldikyn3 = FixedDecimal.Truncate(fjoldikyn3 + 1D, 7, 0, False)
                            ElseIf HelperFunctions.CompareStrings(ATKYN, "4") = 0 Then
                                fjoldikyn4 = FixedDecimal.Truncate(fjoldikyn4 + 1D, 7, 0, False)
                            ElseIf HelperFunctions.CompareStrings(ATKYN, "7") = 0 Then
                                fjoldikyn7 = FixedDecimal.Truncate(fjoldikyn7 + 1D, 7, 0, False)
                            ElseIf HelperFunctions.CompareStrings(ATKYN, "8") = 0 Then
                                fjoldikyn8 = FixedDecimal.Truncate(fjoldikyn8 + 1D, 7, 0, False)
                            End If
                            ' A counted record whose full stadgr key differs from the last one
                            ' seen adds one to jator and becomes the new reference.
                            If HelperFunctions.CompareStrings(prvurStadgr, stadgr.DumpToBuffer()) <> 0 Then
                                jator = FixedDecimal.Truncate(jator + 1D, 5, 0, False)
                                prvurStadgr = stadgr.DumpToBuffer()
                            End If
                        ElseIf HelperFunctions.CompareStrings(IGFLOK, "2") = 0 Then
                            ' Mode "2" compares stgrhus with IGNUMF and IGNUMT as strings. With
                            ' equal-width values, "0005" lies inside "0001" to "0010".
                            If HelperFunctions.CompareStrings(stgrhus, IGNUMF) >= 0 AndAlso HelperFunctions.CompareStrings(stgrhus, IGNUMT) <= 0 Then
                                If HelperFunctions.CompareStrings(ATKYN, "1") = 0 Then
                                    fjoldikyn1 = FixedDecimal.Truncate(fjoldikyn1 + 1D, 7, 0, False)
                                ElseIf HelperFunctions.CompareStrings(ATKYN, "2") = 0 Then
                                    fjoldikyn2 = FixedDecimal.Truncate(fjoldikyn2 + 1D, 7, 0, False)
                                ElseIf HelperFunctions.CompareStrings(ATKYN, "3") = 0 Then
                                    fjoldikyn3 = FixedDecimal.Truncate(fjoldikyn3 + 1D, 7, 0, False)
                                ElseIf HelperFunctions.CompareStrings(ATKYN, "4") = 0 Then
                                    fjoldikyn4 = FixedDecimal.Truncate(fjoldikyn4 + 1D, 7, 0, False)
                                ElseIf HelperFunctions.CompareStrings(ATKYN, "7") = 0 Then
                                    fjoldikyn7 = FixedDecimal.Truncate(fjoldikyn7 + 1D, 7, 0, False)
                                ElseIf HelperFunctions.CompareStrings(ATKYN, "8") = 0 Then
                                    fjoldikyn8 = FixedDecimal.Truncate(fjoldikyn8 + 1D, 7, 0, False)
                                End If
                                If HelperFunctions.CompareStrings(prvurStadgr, stadgr.DumpToBuffer()) <> 0 Then
                                    jator = FixedDecimal.Truncate(jator + 1D, 5, 0, False)
                                    prvurStadgr = stadgr.DumpToBuffer()
                                End If
                            End If
                        Else
                            ' Receives the remainder from FixedDecimal.Divide; afgangur keeps it
                            ' truncated.
                            Dim afg As Decimal
                            ' Mode "3" counts a record only inside the range and with a nonzero
                            ' remainder of tala divided by 2. For example, tala 13 gives quotient
                            ' 6 and remainder 1 and is counted, while 12 gives remainder 0 and is
                            ' skipped.
                            If HelperFunctions.CompareStrings(IGFLOK, "3") = 0 Then
                                If HelperFunctions.CompareStrings(stgrhus, IGNUMF) >= 0 AndAlso HelperFunctions.CompareStrings(stgrhus, IGNUMT) <= 0 Then
                                    ' Rebuilds tala by merging stgrslettodda's characters into the
                                    ' right end of tala's four-digit signed form and converting
                                    ' the result back to a decimal.
                                    tala = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(stgrslettodda), MemUnit.DecimalToMemUnitsSigned(tala, 4, 0)), 4, 0)
                                    utkoma = FixedDecimal.Truncate(FixedDecimal.Divide(tala, 2D, afg, 0, False, False), 3, 0, False)
                                    afgangur = FixedDecimal.Truncate(afg, 3, 2, False)
                                    If Not (afgangur = 0D) Then
                                        If HelperFunctions.CompareStrings(ATKYN, "1") = 0 Then
                                            fjoldikyn1 = FixedDecimal.Truncate(fjoldikyn1 + 1D, 7, 0, False)
                                        ElseIf HelperFunctions.CompareStrings(ATKYN, "2") = 0 Then
                                            fjoldikyn2 = FixedDecimal.Truncate(fjoldikyn2 + 1D, 7, 0, False)
                                        ElseIf HelperFunctions.CompareStrings(ATKYN, "3") = 0 Then
                                            fjoldikyn3 = FixedDecimal.Truncate(fjoldikyn3 + 1D, 7, 0, False)
                                        ElseIf HelperFunctions.CompareStrings(ATKYN, "4") = 0 Then
                                            fjoldikyn4 = FixedDecimal.Truncate(fjoldikyn4 + 1D, 7, 0, False)
                                        ElseIf HelperFunctions.CompareStrings(ATKYN, "7") = 0 Then
                                            fjoldikyn7 = FixedDecimal.Truncate(fjoldikyn7 + 1D, 7, 0, False)
                                        ElseIf HelperFunctions.CompareStrings(ATKYN, "8") = 0 Then
                                            fjoldikyn8 = FixedDecimal.Truncate(fjoldikyn8 + 1D, 7, 0, False)
                                        End If
                                        If HelperFunctions.CompareStrings(prvurStadgr, stadgr.DumpToBuffer()) <> 0 Then
                                            jator = FixedDecimal.Truncate(jator + 1D, 5, 0, False)
                                            prvurStadgr = stadgr.DumpToBuffer()
                                        End If
                                    End If
                                End If
                            ElseIf HelperFunctions.CompareStrings(IGFLOK, "4") = 0 Then
                                If HelperFunctions.CompareStrings(stgrhus, IGNUMF) >= 0 AndAlso HelperFunctions.CompareStrings(stgrhus, IGNUMT) <= 0 Then
                                    tala = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(stgrslettodda), MemUnit.DecimalToMemUnitsSigned(tala, 4, 0)), 4, 0)
                                    utkoma = FixedDecimal.Truncate(FixedDecimal.Divide(tala, 2D, afg, 0, False, False), 3, 0, False)
                                    afgangur = FixedDecimal.Truncate(afg, 3, 2, False)
                                    If afgangur = 0D Then
                                        If HelperFunctions.CompareStrings(ATKYN, "1") = 0 Then
                                            fjoldikyn1 = FixedDecimal.Truncate(fjoldikyn1 + 1D, 7, 0, False)
                                        ElseIf HelperFunctions.CompareStrings(ATKYN, "2") = 0 Then
                                            fjoldikyn2 = FixedDecimal.Truncate(fjoldikyn2 + 1D, 7, 0, False)
                                        ElseIf HelperFunctions.CompareStrings(ATKYN, "3") = 0 Then
                                            fjoldikyn3 = FixedDecimal.Truncate(fjoldikyn3 + 1D, 7, 0, False)
                                        ElseIf HelperFunctions.CompareStrings(ATKYN, "4") = 0 Then
                                            fjoldikyn4 = FixedDecimal.Truncate(fjoldikyn4 + 1D, 7, 0, False)
                                        ElseIf HelperFunctions.CompareStrings(ATKYN, "7") = 0 Then
                                            fjoldikyn7 = FixedDecimal.Truncate(fjoldikyn7 + 1D, 7, 0, False)
                                        ElseIf HelperFunctions.CompareStrings(ATKYN, "8") = 0 Then
                                            fjoldikyn8 = FixedDecimal.Truncate(fjoldikyn8 + 1D, 7, 0, False)
                                        End If
                                        If HelperFunctions.CompareStrings(prvurStadgr, stadgr.DumpToBuffer()) <> 0 Then
                                            jator = FixedDecimal.Truncate(jator + 1D, 5, 0, False)
                                            prvurStadgr = stadgr.DumpToBuffer()
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' END add to 'teljari'
                    ' Read rest of items
                    ekkitil2 = "0"c
                    ' Reads the next AM0106l record; stadgr is refreshed on the following line so
                    ' the loop test sees the new key.
                    AM0106l.ReadSeq("*FILE", True, False, Indicators(99))
                    ekkitil2 = If(ekkitil2 = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), "0"c, "1"c)
                    stadgr.LoadFromBuffer(MemUnit.MergeLeft(ATBTIL, stadgr.DumpToBuffer()))
                Loop

                ' Trimming both ends and refilling to 31 characters removes any leading blanks
                ' from the street text.
                mGATA = FixedString.AdjustRightLength(IGGATA.Trim(), 31) ' Götnaöfn
                ' The counters move to the row fields here. They are zeroed only after the Write
                ' below, which reads these fields.
                mKarlar = fjoldikyn1
                mKonur = fjoldikyn2
                mDrengir = fjoldikyn3
                mStulkur = fjoldikyn4
                mKyn7 = fjoldikyn7
                mKyn8 = fjoldikyn8
                If mKarlar + mKonur + mDrengir + mStulkur + mKyn7 + mKyn8 = 0D Then
                    mFjoldiHeim = 0
                End If
                ' mFjoldiHeim is jator, or jator minus one in mode "4"; in mode "4" a jator of 0
                ' stores -1.
                If HelperFunctions.CompareStrings(IGFLOK, "4") = 0 Then
                    mFjoldiHeim = FixedDecimal.Truncate(jator - 1D, 5, 0, False)
                Else
                    mFjoldiHeim = jator
                End If

                ' IGSTGR is widened to 12 characters for the row's key column.
                mStadgr = FixedString.AdjustRightLength(IGSTGR, 12)
                ' Get hverfi
                ekkitil2 = "0"c
                With DirectCast(IH0000P, IH0000P_f).KeyIH0000P1
                    .IHHVER = IGHVER
                    .KeyPartCount = 1
                End With
                ' On a miss ChainKey sets "%notfound", and mHverfi is then blanked instead of
                ' keeping the previous street's text.
                IH0000P.ChainKey("*FILE", DirectCast(IH0000P, IH0000P_f).KeyIH0000P1, True) ' Locates the item in the IH0000P.
                ekkitil2 = If(ekkitil2 = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "0"c, "1"c)
                If ekkitil2 = "0"c Then ' Takes the name if a match is found. Otherwise it will be empty.
                    mHverfi = IHHVEH
                Else
                    mHverfi = "                               "
                End If
                ' Get gaggó
                ekkitil2 = "0"c
                With DirectCast(IQ0000P, IQ0000P_f).KeyIQ0000P1
                    ' IQ0000P is looked up by IGKOD1 and supplies mGaggo.
                    .IQHVER = IGKOD1
                    .KeyPartCount = 1
                End With
                IQ0000P.ChainKey("*FILE", DirectCast(IQ0000P, IQ0000P_f).KeyIQ0000P1, True) ' Locates the item in the IQ0000P.
                ekkitil2 = If(ekkitil2 = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "0"c, "1"c)
                If ekkitil2 = "0"c Then
                    mGaggo = IQHVEH
                Else
                    mGaggo = "                               "
                End If
                ' Get Leikskolann
                ekkitil2 = "0"c
                With DirectCast(IL0000P, IL0000P_f).KeyIL0000P1
                    ' IL0000P is looked up by IGLEIK and supplies mLeik; IS0000P below uses IGSKOL
                    ' for mSkoli.
                    .ILHVER = IGLEIK
                    .KeyPartCount = 1
                End With
                IL0000P.ChainKey("*FILE", DirectCast(IL0000P, IL0000P_f).KeyIL0000P1, True) ' Locates the item in the IL0000P.
                ekkitil2 = If(ekkitil2 = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "0"c, "1"c)
                If ekkitil2 = "0"c Then
                    mLeik = ILHVEH
                Else
                    mLeik = "                               "
                End If
                ' Get Skólan
                ekkitil2 = "0"c
                With DirectCast(IS0000P, IS0000P_f).KeyIS0000P1
                    .ISHVER = IGSKOL
                    .KeyPartCount = 1
                End With
                IS0000P.ChainKey("*FILE", DirectCast(IS0000P, IS0000P_f).KeyIS0000P1, True) ' Locates the item in the IS0000P.
                ekkitil2 = If(ekkitil2 = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "0"c, "1"c)
                If ekkitil2 = "0"c Then
                    mSkoli = ISHVEH
                Else
                    mSkoli = "                               "
                End If

                ' Get Kjördeild
                ekkitil = "0"c
                With DirectCast(IK0000P, IK0000P_f).KeyIK0000P1
                    .IKKJOR = IGKJOR
                    .KeyPartCount = 1
                End With
                IK0000P.ChainKey("*FILE", DirectCast(IK0000P, IK0000P_f).KeyIK0000P1, True) ' Locates the item in the IK0000P.
                ekkitil = If(ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "0"c, "1"c)
                If ekkitil = "0"c Then
                    mKjor = IKKJOH
                Else
                    mKjor = "                               "
                End If
                ' Must come before Write, because populateBuffer copies mRRN1 into the row. The
                ' first row therefore carries 1, matching the record numbers ChainRRN uses in the
                ' export.
                mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False) 'Increment the relative record number each time we write.
                'Write to memory file
                MemKynFile.Write("MemFileFmt", Indicators)
                'Increment the progress bar value by one step.
                progressBar1.PerformStep()

                ' Make sure that the ProgressBar and the background are
                ' painted as each step is taken.
                progressBar1.Refresh()

                ' Zeroing here keeps one street's counts out of the next street. jator is reset
                ' separately at the top of the loop, and teljari keeps growing over the whole
                ' build.
                fjoldikyn1 = 0
                fjoldikyn2 = 0
                fjoldikyn3 = 0
                fjoldikyn4 = 0
                fjoldikyn7 = 0
                fjoldikyn8 = 0
                ' Repaints the form so LblTeljari and the progress bar show the state after each
                ' row.
                Refresh()

                ekkitil = "0"c
                IG0001l.ReadSeq("*FILE", True, False, Indicators(99)) ' Start reading the next item in IG0001l
                ekkitil = If(ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), "0"c, "1"c)
            Loop
            ' Bind the memory file's data set to the Form's DataGridView.
            dataGridView.DataSource = MemKynFile.DataSet.Tables(0)

            ' The counter labels are hidden and btnExcel is shown only after the full pass, so an
            ' export can start only once all rows exist.
            LblTeljari.Visible = False
            lblTeljatexti.Visible = False

            btnExcel.Visible = True
            btnExcel.Focus()

            Msg.Text = "Nú er hægt að smella á Excel hnapp til að færa gögn þangað"

            progressBar1.Visible = False
            Me.Cursor = Cursors.Default ' Birtir venjulegan bendil.
            '---------------------------------
        Else
            ' Reached when AM0001P returns no record. No files are closed on this path, and the
            ' button stays disabled.
            MessageBox.Show(Me,
                            "Ekki tókst að finna númer sveitarfélags !",
                            "Hafið samband við tölvudeild !",
                            MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub dataGridView_CellFormatting_1(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles dataGridView.CellFormatting
    End Sub

    ''' <summary>
    ''' Starts Excel and fills one sheet: a title, the creation date and time, a two-row header, one
    ''' row per MemKynFile record from row 7, and a totals row. It then formats the number ranges
    ''' and auto-fits the columns. Rows are fetched by record number 1 to mRRN1, so it depends on
    ''' btnUtlistun_Click having filled MemKynFile.
    ''' </summary>
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Dim wDags As String = "                                   "
        wVarGertExcel = "1"c
        Msg.Text = "Er að skrifa út í Excel..."
        progressBar1.Visible = True
        progressBar1.Minimum = 0
        ' One row is written per IG0001l record, so the file's record count equals the number of
        ' steps below.
        progressBar1.Maximum = CInt(IG0001l.RecCount)
        progressBar1.Step = 1
        Dim wrecno As Decimal
        Dim Rrecno As Decimal
        Dim minustadgr As Decimal

        ' Saves the current culture and switches the thread to en-US for every Excel call. The
        ' saved culture is put back after the formatting, before the closing message box.
        Dim currentCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Dim enUSculture As CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")

        ' Assign the desired culture object to the current thread.
        Thread.CurrentThread.CurrentCulture = enUSculture
        Refresh()
        Me.Cursor = Cursors.WaitCursor ' Birtir klukku sem vinnubendil (Sanduru)
        ' starta Excel og gera eitt blað.
        xlApp = New Excel.ApplicationClass()
        ' Reflection.Missing.Value fills the optional template argument, so Excel creates a new
        ' default workbook.
        xlBook = xlApp.Workbooks.Add(Reflection.Missing.Value)
        xlApp.Visible = True
        xlApp.WindowState = Excel.XlWindowState.xlNormal
        xlSheet = TryCast(xlBook.Sheets(1), Excel.Worksheet)
        xlSheet.Name = "Kynjaskipting"
        wDagur = 0
        wklukkudagur = System.DateTime.Now
        ' Day, month and year are joined with dots and no zero padding, then padded to 35
        ' characters; the Trim when writing row 2 removes that padding.
        wDags = FixedString.AdjustRightLength(wklukkudagur.Day.ToString() + "." + wklukkudagur.Month.ToString() + "." + wklukkudagur.Year.ToString(), 35)
        ' Minutes are padded: 9 hours 5 minutes gives "9:05".
        Wklukka = FixedString.AdjustRightLength(wklukkudagur.Hour.ToString() + ":" + wklukkudagur.Minute.ToString("00"), 8)
        Wtimi = FixedString.AdjustRightLength("Kl. " + Wklukka, 30) ' Prentar tímann
        xlSheet.Cells(1, 1) = "Íbúasýn - Kynjaskipting í götum"

        ' Haus frá A1 upp að M1
        xlRange = xlSheet.Range("A1", "M1")
        xlRange.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
        xlRange.Merge(Reflection.Missing.Value)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Excel.Constants.xlSolid
            .Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Excel.XlBorderWeight.xlThin
        End With
        ' Límir inn upplýsingar undir Haus
        xlApp.Cells(2, 1) = "Gert: " + wDags.Trim()
        xlApp.Cells(3, 1) = Wtimi.Trim()
        ' Tæmir cellur frá fyrri keyrslum
        xlApp.Cells(5, 1) = " "
        xlApp.Cells(5, 2) = " "
        ' Setur haus
        xlApp.Cells(5, 3) = "Gagnfr.-"
        xlApp.Cells(5, 4) = "Barna-"
        xlApp.Cells(5, 5) = "Leik-"
        xlApp.Cells(5, 6) = " "
        xlApp.Cells(5, 7) = "Karlar "
        xlApp.Cells(5, 8) = "Konur "
        xlApp.Cells(5, 9) = "Drengir "
        xlApp.Cells(5, 10) = "Stúlkur "
        xlApp.Cells(5, 11) = "Kynsegin"
        xlApp.Cells(5, 12) = "Kynsegin"

        ' Row 6 completes the two-row header; column 13 has a caption only in this row.
        xlApp.Cells(6, 1) = "Gata"
        xlApp.Cells(6, 2) = "Hverfi"
        xlApp.Cells(6, 3) = "skóli"
        xlApp.Cells(6, 4) = "skóli"
        xlApp.Cells(6, 5) = "skóli"
        xlApp.Cells(6, 6) = "Kjördeild"
        xlApp.Cells(6, 7) = "18 og eldri"
        xlApp.Cells(6, 8) = "18 og eldri"
        xlApp.Cells(6, 9) = "yngri en 18"
        xlApp.Cells(6, 10) = "yngri en 18"
        xlApp.Cells(6, 11) = "18 og eldri"
        xlApp.Cells(6, 12) = "yngri en 18"
        xlApp.Cells(6, 13) = "Staðgreinir"
        ' Style fyrstu tvær línurnar (Haus)
        xlRange = xlSheet.Range("A5", "M6")
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Excel.Constants.xlSolid
            .Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Excel.XlBorderWeight.xlHairline
        End With

        ' Data starts in row 7, right under the header. minustadgr always holds the next row to
        ' write.
        minustadgr = 7 ' Setja línu tölu
        ' Read once before the loop, because each ChainRRN overwrites mRRN1 with the fetched row's
        ' own number.
        Rrecno = mRRN1 'Total number of records from [mRRN1] field value
        Totfjoldikyn1 = 0
        Totfjoldikyn2 = 0
        Totfjoldikyn3 = 0
        Totfjoldikyn4 = 0
        Totfjoldikyn7 = 0
        Totfjoldikyn8 = 0
        For wrecno = 1 To Rrecno
            ekkitil = "0"c
            ' Fetches row wrecno into the m fields through populateFields. Indicator 98 or
            ' "%notfound" ends the loop early.
            MemKynFile.ChainRRN("*FILE", AVRConvert.ToInt32(wrecno), False, Indicators(98))
            ekkitil = If(ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "0"c, "1"c)
            If In98 <> "0"c OrElse ekkitil = "1"c Then Exit For ' No more records to iterate

            'Increment the progress bar value by one step.
            progressBar1.PerformStep()

            ' Make sure that the ProgressBar and the background are
            ' painted as each step is taken.
            progressBar1.Refresh()
            ' Only mGATA is trimmed. The other text fields come back padded to 31 characters by
            ' populateFields and are written that way.
            xlApp.Cells(minustadgr, 1) = mGATA.Trim()
            xlApp.Cells(minustadgr, 2) = mHverfi
            xlApp.Cells(minustadgr, 3) = mGaggo
            xlApp.Cells(minustadgr, 4) = mSkoli
            xlApp.Cells(minustadgr, 5) = mLeik
            xlApp.Cells(minustadgr, 6) = mKjor
            xlApp.Cells(minustadgr, 7) = mKarlar
            xlApp.Cells(minustadgr, 8) = mKonur
            xlApp.Cells(minustadgr, 9) = mDrengir
            xlApp.Cells(minustadgr, 10) = mStulkur
            xlApp.Cells(minustadgr, 11) = mKyn7
            xlApp.Cells(minustadgr, 12) = mKyn8
            xlApp.Cells(minustadgr, 13) = mStadgr
            ' Each total is truncated to 7 digits.
            Totfjoldikyn1 = FixedDecimal.Truncate(Totfjoldikyn1 + mKarlar, 7, 0, False)
            Totfjoldikyn2 = FixedDecimal.Truncate(Totfjoldikyn2 + mKonur, 7, 0, False)
            Totfjoldikyn3 = FixedDecimal.Truncate(Totfjoldikyn3 + mDrengir, 7, 0, False)
            Totfjoldikyn4 = FixedDecimal.Truncate(Totfjoldikyn4 + mStulkur, 7, 0, False)
            Totfjoldikyn7 = FixedDecimal.Truncate(Totfjoldikyn7 + mKyn7, 7, 0, False)
            Totfjoldikyn8 = FixedDecimal.Truncate(Totfjoldikyn8 + mKyn8, 7, 0, False)
            ' With three rows written, minustadgr goes from 7 to 10, so the totals land in row 10.
            minustadgr = FixedDecimal.Truncate(minustadgr + 1, 4, 0, False)
        Next

        ' Límir inn samtölu í Excel
        xlApp.Cells(minustadgr, 6) = "Samtals:"
        xlApp.Cells(minustadgr, 7) = Totfjoldikyn1 ' karlar
        xlApp.Cells(minustadgr, 8) = Totfjoldikyn2 ' konur
        xlApp.Cells(minustadgr, 9) = Totfjoldikyn3 ' drengir
        xlApp.Cells(minustadgr, 10) = Totfjoldikyn4 ' stúlkur
        xlApp.Cells(minustadgr, 11) = Totfjoldikyn7 ' kynsegin 18 og eldri
        xlApp.Cells(minustadgr, 12) = Totfjoldikyn8 ' kynsegin barn

        ' Style samtalan
        Dim minustadgr1 As String
        Dim minustadgr2 As String
        ' A1-style addresses for the totals row, columns F through L.
        minustadgr1 = "F" + FixedDecimal.ConvertToString(minustadgr, 4, 0, False)
        minustadgr2 = "L" + FixedDecimal.ConvertToString(minustadgr, 4, 0, False)
        ' The F to L cells of the totals row are boxed, bolded and set to size 10. With totals in
        ' row 10 the range spans F10 to L10.
        xlRange = xlSheet.Range(minustadgr1, minustadgr2)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Bold = 1
            .Font.Size = 10
            .NumberFormat = "@"
            .Borders.LineStyle = Excel.XlLineStyle.xlContinuous ' Box around Samtala
        End With

        ' This range runs from row 7 through the totals row, so the totals row's size 10 becomes 9
        ' here while its bold and borders stay.
        minustadgr1 = "F" + FixedDecimal.ConvertToString(7D, 1, 0, False)
        minustadgr2 = "L" + FixedDecimal.ConvertToString(minustadgr, 4, 0, False)

        xlRange = xlSheet.Range(minustadgr1, minustadgr2)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "@"
        End With

        ' Staðgreinir, column M, keeps its leading zeros.
        minustadgr1 = "M" + FixedDecimal.ConvertToString(7D, 1, 0, False)
        minustadgr2 = "M" + FixedDecimal.ConvertToString(minustadgr, 4, 0, False)

        xlRange = xlSheet.Range(minustadgr1, minustadgr2)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "0000"
        End With

        ' Auto-fits every column once all values and formats are in place.
        xlRange = xlSheet.Columns
        xlRange.AutoFit()

        progressBar1.Visible = False
        Me.Cursor = Cursors.Default ' Set standard mouse pointer when done
        Msg.Text = "Búið að skrifa, er að birta Excel..."

        ' Change back to the original culture for current thread.
        Thread.CurrentThread.CurrentCulture = currentCulture

        MessageBox.Show(Me,
                        "Yfirfærslu í Excel lauk eðlilega",
                        "Íbúasýn - Excel yfirfærslu lokið",
                        MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        btnExit.Focus()
    End Sub

    ''' <summary>
    ''' Switching the timer off and on restarts its countdown, and the interval is read again from
    ''' Globals.xgblTimerTimi2 each time.
    ''' </summary>
    Private Sub UpDateTimer()
        ' Stillir uppá nýtt Timer
        Me.timer1.Enabled = False
        Me.timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        Me.timer1.Enabled = True
    End Sub

    ' Loka forriti eftir hvíld
    Private Sub timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer1.Tick
        ' Close raises FormClosing, which closes the DB files and detaches the system-event
        ' handler.
        Me.Close()
    End Sub

    ' Hreyfingar láta timer klukkuna byrja frá nýju
    Private Sub Kynjaskipting_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove
        ' Only movement over the form's own surface restarts the timer; child controls raise their
        ' own MouseMove events.
        UpDateTimer()
    End Sub

    ''' <summary>
    ''' Wraps indicator slot 99, the one passed to every ReadSeq.
    ''' </summary>
    Private Property In99 As Char
        Get
            Return Indicators(99)
        End Get
        Set(value As Char)
            Indicators(99) = value
        End Set
    End Property

    ''' <summary>
    ''' Wraps slot 98, which ChainRRN fills in the export loop and which is tested after each fetch.
    ''' </summary>
    Private Property In98 As Char
        Get
            Return Indicators(98)
        End Get
        Set(value As Char)
            Indicators(98) = value
        End Set
    End Property

    ''' <summary>
    ''' First four characters of stadgr; the setter pads or cuts the value to four characters.
    ''' </summary>
    Private Property stgrsvf As String
        Get
            Return stadgr.stgrsvf
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrsvf = value
        End Set
    End Property

    ''' <summary>
    ''' Middle four characters of stadgr, compared with IGSTGR to decide when a street's records
    ''' end.
    ''' </summary>
    Private Property stgrsta As String
        Get
            Return stadgr.stgrsta
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrsta = value
        End Set
    End Property

    ''' <summary>
    ''' Last four characters of stadgr. Its first three feed the odd/even test, and the whole value
    ''' is used in the IGNUMF to IGNUMT range test.
    ''' </summary>
    Private Property stgrhus As String
        Get
            Return stadgr.stgrhus
        End Get
        Set(value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrhus = value
        End Set
    End Property

    ' Data structure for the whole stadgr key (sveitarfélag, staður, hús).
    Public NotInheritable Class stadgr_DS
        Implements IDS2

        ''' <summary>
        ''' Layout: stgrsvf at offset 0, stgrsta at 4 and stgrhus at 8, four characters each, 12 in
        ''' all.
        ''' </summary>
        Public stgrsvf As String
        Public stgrsta As String
        Public stgrhus As String

        Public Sub New()
            initFields()
        End Sub

        Public Sub initFields() Implements IDS2.initFields
            stgrsvf = "    "
            stgrsta = "    "
            stgrhus = "    "
        End Sub

        ''' <summary>
        ''' Builds the 12-character image by copying each field into its slot. Dump and DumpToBuffer
        ''' give the same result.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim buf(11) As Char
            FixedString.GetChars(stgrsvf, buf, 0, 4)
            FixedString.GetChars(stgrsta, buf, 4, 4)
            FixedString.GetChars(stgrhus, buf, 8, 4)
            Return New String(buf)
        End Function

        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function

        ''' <summary>
        ''' btnUtlistun_Click compares this image with prvurStadgr to count key changes and stores
        ''' it as the new reference.
        ''' </summary>
        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim buf(11) As Char
            FixedString.GetChars(stgrsvf, buf, 0, 4)
            FixedString.GetChars(stgrsta, buf, 4, 4)
            FixedString.GetChars(stgrhus, buf, 8, 4)
            Return New String(buf)
        End Function

        ''' <summary>
        ''' Throws InvalidSourceLengthException for sources under 12 characters and ignores anything
        ''' past the twelfth.
        ''' </summary>
        Public Sub Load(source As String) Implements IDS2.Load
            If source.Length < 12 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim buf(11) As Char
            source.CopyTo(0, buf, 0, 12)
            stgrsvf = FixedString.SetChars(stgrsvf, buf, 0, 4)
            stgrsta = FixedString.SetChars(stgrsta, buf, 4, 4)
            stgrhus = FixedString.SetChars(stgrhus, buf, 8, 4)
        End Sub

        ''' <summary>
        ''' Splits the first 12 characters of the source back into the three fields; the build calls
        ''' it after every AM0106l read.
        ''' </summary>
        Public Sub LoadFromBuffer(source As String) Implements IDS2.LoadFromBuffer
            If source.Length < 12 Then
                Throw New InvalidSourceLengthException()
            End If
            Dim buf(11) As Char
            source.CopyTo(0, buf, 0, 12)
            stgrsvf = FixedString.SetChars(stgrsvf, buf, 0, 4)
            stgrsta = FixedString.SetChars(stgrsta, buf, 4, 4)
            stgrhus = FixedString.SetChars(stgrhus, buf, 8, 4)
        End Sub

        Public Sub Clear() Implements IDS2.Clear
            stgrsvf = "    "
            stgrsta = "    "
            stgrhus = "    "
        End Sub

        ''' <summary>
        ''' Both lengths are 12, matching the three four-character slots that Dump and Load use.
        ''' </summary>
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
        ''' Passes each field to an As400Program parameter under the names "stadgr.stgrsvf",
        ''' "stadgr.stgrsta" and "stadgr.stgrhus"; ParmToObject reads them back under the same
        ''' names.
        ''' </summary>
        Public Sub ObjectToParm(program As ASNA.DataGate.Client.As400Program, indexes As Integer(), level As Integer) Implements IDS2.ObjectToParm
            program.ObjectToParm(stgrsvf, "stadgr.stgrsvf", indexes)
            program.ObjectToParm(stgrsta, "stadgr.stgrsta", indexes)
            program.ObjectToParm(stgrhus, "stadgr.stgrhus", indexes)
        End Sub

        Public Sub ParmToObject(program As ASNA.DataGate.Client.As400Program, indexes As Integer(), level As Integer) Implements IDS2.ParmToObject
            stgrsvf = Convert.ToString(program.ParmToObject(GetType(String), "stadgr.stgrsvf", indexes))
            stgrsta = Convert.ToString(program.ParmToObject(GetType(String), "stadgr.stgrsta", indexes))
            stgrhus = Convert.ToString(program.ParmToObject(GetType(String), "stadgr.stgrhus", indexes))
        End Sub
    End Class

    ''' <summary>
    ''' Binds AM0001P to the form. allocateBuffer creates the record set and keys, populateBuffer
    ''' and populateBufferWithFields copy form fields into the record, and populateFields copies a
    ''' read record back into the AT fields.
    ''' </summary>
    Private Class AM0001P_f
        Inherits DBFile

        Private buffer As a.AM0101L
        Private parent As Kynjaskipting
        Public KeyAM0001P1 As a.AM0101L.AM0001P1.Key
        Public KezAM0001P1 As a.AM0101L.AM0001P1.Key

        ''' <summary>
        ''' Passes the open options through unchanged and keeps the owning form, so the copy methods
        ''' can reach its fields.
        ''' </summary>
        Public Sub New(owner As Kynjaskipting, fileName As String, memberName As String, blockingFactor As Integer, formatName As String, impOpen As Boolean, waitTime As Integer, share As String, commitLock As String, fieldNaming As String, netBlock As Boolean, autoOpen As Boolean, onOpen As System.Action)
            MyBase.New("AM0001P", fileName, memberName, blockingFactor, formatName, impOpen, waitTime, share, commitLock, fieldNaming, netBlock, autoOpen, onOpen)
            parent = owner
        End Sub

        ''' <summary>
        ''' Creates the record set together with both key objects; btnUtlistun_Click fills
        ''' KeyAM0001P1 before its Seek.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New a.AM0101L()
            KeyAM0001P1 = New a.AM0101L.AM0001P1.Key()
            KezAM0001P1 = New a.AM0101L.AM0001P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(formatName As String)
            Dim rec As a.AM0101L.AM0001P1 = buffer.RecordAM0001P1
            Dim owner As Kynjaskipting = parent
            rec.ATEINK = owner.ATEINK
            rec.ATKENN = owner.ATKENN
            rec.ATNAFN = owner.ATNAFN
            rec.ATRANA = owner.ATRANA
            rec.ATHEIM = owner.ATHEIM
            rec.ATHEIT = owner.ATHEIT
            rec.ATPONR = owner.ATPONR
            rec.ATFDAG = owner.ATFDAG
            rec.ATFMAN = owner.ATFMAN
            rec.ATFART = owner.ATFART
            rec.ATKYN = owner.ATKYN
            rec.ATFJSK = owner.ATFJSK
            rec.ATHJU = owner.ATHJU
            rec.ATMAKI = owner.ATMAKI
            rec.ATUMBM = owner.ATUMBM
            rec.ATSOKN = owner.ATSOKN
            rec.ATBANN = owner.ATBANN
            rec.ATKEVI = owner.ATKEVI
            rec.ATBTIL = owner.ATBTIL
            rec.ATAFDR = owner.ATAFDR
            rec.ATDAGS = owner.ATDAGS
            rec.ATSVFE = owner.ATSVFE
            rec.ATREKF = owner.ATREKF
            rec.ATREK2 = owner.ATREK2
            rec.ATSEMI = owner.ATSEMI
            rec.ATPOHO = owner.ATPOHO
            rec.ATPOPO = owner.ATPOPO
            rec.ATSVF2 = owner.ATSVF2
            rec.ATSVF3 = owner.ATSVF3
            rec.ATAVGR = owner.ATAVGR
            rec.ATISAT = owner.ATISAT
            rec.ATVASK = owner.ATVASK
            rec.ATDABR = owner.ATDABR
            rec.ATADSE = owner.ATADSE
            rec.ATSILO = owner.ATSILO
            rec.ATL112 = owner.ATL112
            rec.ATNYSK = owner.ATNYSK
            rec.ATNYRA = owner.ATNYRA
            rec.ATKDAG = owner.ATKDAG
        End Sub

        ''' <summary>
        ''' Upper-cases the caller's field names in place and then copies only the named fields, so
        ''' names match regardless of case. The body runs before the length test, so an empty array
        ''' fails at index 0.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
            Dim rec As a.AM0101L.AM0001P1 = buffer.RecordAM0001P1
            Dim owner As Kynjaskipting = parent
            Dim idx As Integer = 0
            Do
                fieldNames(idx) = fieldNames(idx).ToUpper()
                idx += 1
            Loop While idx < fieldNames.Length
            If Array.IndexOf(fieldNames, "ATEINK") >= 0 Then rec.ATEINK = owner.ATEINK
            If Array.IndexOf(fieldNames, "ATKENN") >= 0 Then rec.ATKENN = owner.ATKENN
            If Array.IndexOf(fieldNames, "ATNAFN") >= 0 Then rec.ATNAFN = owner.ATNAFN
            If Array.IndexOf(fieldNames, "ATRANA") >= 0 Then rec.ATRANA = owner.ATRANA
            If Array.IndexOf(fieldNames, "ATHEIM") >= 0 Then rec.ATHEIM = owner.ATHEIM
            If Array.IndexOf(fieldNames, "ATHEIT") >= 0 Then rec.ATHEIT = owner.ATHEIT
            If Array.IndexOf(fieldNames, "ATPONR") >= 0 Then rec.ATPONR = owner.ATPONR
            If Array.IndexOf(fieldNames, "ATFDAG") >= 0 Then rec.ATFDAG = owner.ATFDAG
            If Array.IndexOf(fieldNames, "ATFMAN") >= 0 Then rec.ATFMAN = owner.ATFMAN
            If Array.IndexOf(fieldNames, "ATFART") >= 0 Then rec.ATFART = owner.ATFART
            If Array.IndexOf(fieldNames, "ATKYN") >= 0 Then rec.ATKYN = owner.ATKYN
            If Array.IndexOf(fieldNames, "ATFJSK") >= 0 Then rec.ATFJSK = owner.ATFJSK
            If Array.IndexOf(fieldNames, "ATHJU") >= 0 Then rec.ATHJU = owner.ATHJU
            If Array.IndexOf(fieldNames, "ATMAKI") >= 0 Then rec.ATMAKI = owner.ATMAKI
            If Array.IndexOf(fieldNames, "ATUMBM") >= 0 Then rec.ATUMBM = owner.ATUMBM
            If Array.IndexOf(fieldNames, "ATSOKN") >= 0 Then rec.ATSOKN = owner.ATSOKN
            If Array.IndexOf(fieldNames, "ATBANN") >= 0 Then rec.ATBANN = owner.ATBANN
            If Array.IndexOf(fieldNames, "ATKEVI") >= 0 Then rec.ATKEVI = owner.ATKEVI
            If Array.IndexOf(fieldNames, "ATBTIL") >= 0 Then rec.ATBTIL = owner.ATBTIL
            If Array.IndexOf(fieldNames, "ATAFDR") >= 0 Then rec.ATAFDR = owner.ATAFDR
            If Array.IndexOf(fieldNames, "ATDAGS") >= 0 Then rec.ATDAGS = owner.ATDAGS
            If Array.IndexOf(fieldNames, "ATSVFE") >= 0 Then rec.ATSVFE = owner.ATSVFE
            If Array.IndexOf(fieldNames, "ATREKF") >= 0 Then rec.ATREKF = owner.ATREKF
            If Array.IndexOf(fieldNames, "ATREK2") >= 0 Then rec.ATREK2 = owner.ATREK2
            If Array.IndexOf(fieldNames, "ATSEMI") >= 0 Then rec.ATSEMI = owner.ATSEMI
            If Array.IndexOf(fieldNames, "ATPOHO") >= 0 Then rec.ATPOHO = owner.ATPOHO
            If Array.IndexOf(fieldNames, "ATPOPO") >= 0 Then rec.ATPOPO = owner.ATPOPO
            If Array.IndexOf(fieldNames, "ATSVF2") >= 0 Then rec.ATSVF2 = owner.ATSVF2
            If Array.IndexOf(fieldNames, "ATSVF3") >= 0 Then rec.ATSVF3 = owner.ATSVF3
            If Array.IndexOf(fieldNames, "ATAVGR") >= 0 Then rec.ATAVGR = owner.ATAVGR
            If Array.IndexOf(fieldNames, "ATISAT") >= 0 Then rec.ATISAT = owner.ATISAT
            If Array.IndexOf(fieldNames, "ATVASK") >= 0 Then rec.ATVASK = owner.ATVASK
            If Array.IndexOf(fieldNames, "ATDABR") >= 0 Then rec.ATDABR = owner.ATDABR
            If Array.IndexOf(fieldNames, "ATADSE") >= 0 Then rec.ATADSE = owner.ATADSE
            If Array.IndexOf(fieldNames, "ATSILO") >= 0 Then rec.ATSILO = owner.ATSILO
            If Array.IndexOf(fieldNames, "ATL112") >= 0 Then rec.ATL112 = owner.ATL112
            If Array.IndexOf(fieldNames, "ATNYSK") >= 0 Then rec.ATNYSK = owner.ATNYSK
            If Array.IndexOf(fieldNames, "ATNYRA") >= 0 Then rec.ATNYRA = owner.ATNYRA
            If Array.IndexOf(fieldNames, "ATKDAG") >= 0 Then rec.ATKDAG = owner.ATKDAG
        End Sub

        ''' <summary>
        ''' btnUtlistun_Click reads ATSVFE straight after ReadSeq, so it relies on this copy from
        ''' the record into the form's fields.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim rec As a.AM0101L.AM0001P1 = buffer.RecordAM0001P1
            Dim owner As Kynjaskipting = parent
            owner.ATEINK = rec.ATEINK
            owner.ATKENN = rec.ATKENN
            owner.ATNAFN = rec.ATNAFN
            owner.ATRANA = rec.ATRANA
            owner.ATHEIM = rec.ATHEIM
            owner.ATHEIT = rec.ATHEIT
            owner.ATPONR = rec.ATPONR
            owner.ATFDAG = rec.ATFDAG
            owner.ATFMAN = rec.ATFMAN
            owner.ATFART = rec.ATFART
            owner.ATKYN = rec.ATKYN
            owner.ATFJSK = rec.ATFJSK
            owner.ATHJU = rec.ATHJU
            owner.ATMAKI = rec.ATMAKI
            owner.ATUMBM = rec.ATUMBM
            owner.ATSOKN = rec.ATSOKN
            owner.ATBANN = rec.ATBANN
            owner.ATKEVI = rec.ATKEVI
            owner.ATBTIL = rec.ATBTIL
            owner.ATAFDR = rec.ATAFDR
            owner.ATDAGS = rec.ATDAGS
            owner.ATSVFE = rec.ATSVFE
            owner.ATREKF = rec.ATREKF
            owner.ATREK2 = rec.ATREK2
            owner.ATSEMI = rec.ATSEMI
            owner.ATPOHO = rec.ATPOHO
            owner.ATPOPO = rec.ATPOPO
            owner.ATSVF2 = rec.ATSVF2
            owner.ATSVF3 = rec.ATSVF3
            owner.ATAVGR = rec.ATAVGR
            owner.ATISAT = rec.ATISAT
            owner.ATVASK = rec.ATVASK
            owner.ATDABR = rec.ATDABR
            owner.ATADSE = rec.ATADSE
            owner.ATSILO = rec.ATSILO
            owner.ATL112 = rec.ATL112
            owner.ATNYSK = rec.ATNYSK
            owner.ATNYRA = rec.ATNYRA
            owner.ATKDAG = rec.ATKDAG
        End Sub

        ''' <summary>
        ''' Blanks or zeroes every AT field; keepKeys True keeps ATKENN, this file's key.
        ''' </summary>
        Friend Sub ClearAM0001P1(keepKeys As Boolean, clearAll As Boolean)
            Dim owner As Kynjaskipting = parent
            If Not keepKeys Then
                owner.ATKENN = 0D
            End If
            owner.ATEINK = " "
            owner.ATNAFN = "                               "
            owner.ATRANA = "                               "
            owner.ATHEIM = "                     "
            owner.ATHEIT = "                     "
            owner.ATPONR = 0D
            owner.ATFDAG = 0D
            owner.ATFMAN = 0D
            owner.ATFART = 0D
            owner.ATKYN = " "
            owner.ATFJSK = 0D
            owner.ATHJU = " "
            owner.ATMAKI = 0D
            owner.ATUMBM = 0D
            owner.ATSOKN = "   "
            owner.ATBANN = " "
            owner.ATKEVI = 0D
            owner.ATBTIL = "                               "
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

    ''' <summary>
    ''' Same binding for AM0106l. It shares the form's AT fields with AM0001P, so a read from either
    ''' file overwrites the values from the other.
    ''' </summary>
    Private Class AM0106l_f
        Inherits DBFile

        Private buffer As a.AM0106L
        Private parent As Kynjaskipting
        ''' <summary>
        ''' Its ATBTIL part is set to the 31-character street key before each seek.
        ''' </summary>
        Public KeyAM0001P1 As a.AM0106L.AM0001P1.Key
        Public KezAM0001P1 As a.AM0106L.AM0001P1.Key

        Public Sub New(owner As Kynjaskipting, fileName As String, memberName As String, blockingFactor As Integer, formatName As String, impOpen As Boolean, waitTime As Integer, share As String, commitLock As String, fieldNaming As String, netBlock As Boolean, autoOpen As Boolean, onOpen As System.Action)
            MyBase.New("AM0106l", fileName, memberName, blockingFactor, formatName, impOpen, waitTime, share, commitLock, fieldNaming, netBlock, autoOpen, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New a.AM0106L()
            KeyAM0001P1 = New a.AM0106L.AM0001P1.Key()
            KezAM0001P1 = New a.AM0106L.AM0001P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(formatName As String)
            Dim rec As a.AM0106L.AM0001P1 = buffer.RecordAM0001P1
            Dim owner As Kynjaskipting = parent
            rec.ATEINK = owner.ATEINK
            rec.ATKENN = owner.ATKENN
            rec.ATNAFN = owner.ATNAFN
            rec.ATRANA = owner.ATRANA
            rec.ATHEIM = owner.ATHEIM
            rec.ATHEIT = owner.ATHEIT
            rec.ATPONR = owner.ATPONR
            rec.ATFDAG = owner.ATFDAG
            rec.ATFMAN = owner.ATFMAN
            rec.ATFART = owner.ATFART
            rec.ATKYN = owner.ATKYN
            rec.ATFJSK = owner.ATFJSK
            rec.ATHJU = owner.ATHJU
            rec.ATMAKI = owner.ATMAKI
            rec.ATUMBM = owner.ATUMBM
            rec.ATSOKN = owner.ATSOKN
            rec.ATBANN = owner.ATBANN
            rec.ATKEVI = owner.ATKEVI
            rec.ATBTIL = owner.ATBTIL
            rec.ATAFDR = owner.ATAFDR
            rec.ATDAGS = owner.ATDAGS
            rec.ATSVFE = owner.ATSVFE
            rec.ATREKF = owner.ATREKF
            rec.ATREK2 = owner.ATREK2
            rec.ATSEMI = owner.ATSEMI
            rec.ATPOHO = owner.ATPOHO
            rec.ATPOPO = owner.ATPOPO
            rec.ATSVF2 = owner.ATSVF2
            rec.ATSVF3 = owner.ATSVF3
            rec.ATAVGR = owner.ATAVGR
            rec.ATISAT = owner.ATISAT
            rec.ATVASK = owner.ATVASK
            rec.ATDABR = owner.ATDABR
            rec.ATADSE = owner.ATADSE
            rec.ATSILO = owner.ATSILO
            rec.ATL112 = owner.ATL112
            rec.ATNYSK = owner.ATNYSK
            rec.ATNYRA = owner.ATNYRA
            rec.ATKDAG = owner.ATKDAG
        End Sub

        ''' <summary>
        ''' Same case folding and selective copy as in AM0001P_f.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
            Dim rec As a.AM0106L.AM0001P1 = buffer.RecordAM0001P1
            Dim owner As Kynjaskipting = parent
            Dim idx As Integer = 0
            Do
                fieldNames(idx) = fieldNames(idx).ToUpper()
                idx += 1
            Loop While idx < fieldNames.Length
            If Array.IndexOf(fieldNames, "ATEINK") >= 0 Then rec.ATEINK = owner.ATEINK
            If Array.IndexOf(fieldNames, "ATKENN") >= 0 Then rec.ATKENN = owner.ATKENN
            If Array.IndexOf(fieldNames, "ATNAFN") >= 0 Then rec.ATNAFN = owner.ATNAFN
            If Array.IndexOf(fieldNames, "ATRANA") >= 0 Then rec.ATRANA = owner.ATRANA
            If Array.IndexOf(fieldNames, "ATHEIM") >= 0 Then rec.ATHEIM = owner.ATHEIM
            If Array.IndexOf(fieldNames, "ATHEIT") >= 0 Then rec.ATHEIT = owner.ATHEIT
            If Array.IndexOf(fieldNames, "ATPONR") >= 0 Then rec.ATPONR = owner.ATPONR
            If Array.IndexOf(fieldNames, "ATFDAG") >= 0 Then rec.ATFDAG = owner.ATFDAG
            If Array.IndexOf(fieldNames, "ATFMAN") >= 0 Then rec.ATFMAN = owner.ATFMAN
            If Array.IndexOf(fieldNames, "ATFART") >= 0 Then rec.ATFART = owner.ATFART
            If Array.IndexOf(fieldNames, "ATKYN") >= 0 Then rec.ATKYN = owner.ATKYN
            If Array.IndexOf(fieldNames, "ATFJSK") >= 0 Then rec.ATFJSK = owner.ATFJSK
            If Array.IndexOf(fieldNames, "ATHJU") >= 0 Then rec.ATHJU = owner.ATHJU
            If Array.IndexOf(fieldNames, "ATMAKI") >= 0 Then rec.ATMAKI = owner.ATMAKI
            If Array.IndexOf(fieldNames, "ATUMBM") >= 0 Then rec.ATUMBM = owner.ATUMBM
            If Array.IndexOf(fieldNames, "ATSOKN") >= 0 Then rec.ATSOKN = owner.ATSOKN
            If Array.IndexOf(fieldNames, "ATBANN") >= 0 Then rec.ATBANN = owner.ATBANN
            If Array.IndexOf(fieldNames, "ATKEVI") >= 0 Then rec.ATKEVI = owner.ATKEVI
            If Array.IndexOf(fieldNames, "ATBTIL") >= 0 Then rec.ATBTIL = owner.ATBTIL
            If Array.IndexOf(fieldNames, "ATAFDR") >= 0 Then rec.ATAFDR = owner.ATAFDR
            If Array.IndexOf(fieldNames, "ATDAGS") >= 0 Then rec.ATDAGS = owner.ATDAGS
            If Array.IndexOf(fieldNames, "ATSVFE") >= 0 Then rec.ATSVFE = owner.ATSVFE
            If Array.IndexOf(fieldNames, "ATREKF") >= 0 Then rec.ATREKF = owner.ATREKF
            If Array.IndexOf(fieldNames, "ATREK2") >= 0 Then rec.ATREK2 = owner.ATREK2
            If Array.IndexOf(fieldNames, "ATSEMI") >= 0 Then rec.ATSEMI = owner.ATSEMI
            If Array.IndexOf(fieldNames, "ATPOHO") >= 0 Then rec.ATPOHO = owner.ATPOHO
            If Array.IndexOf(fieldNames, "ATPOPO") >= 0 Then rec.ATPOPO = owner.ATPOPO
            If Array.IndexOf(fieldNames, "ATSVF2") >= 0 Then rec.ATSVF2 = owner.ATSVF2
            If Array.IndexOf(fieldNames, "ATSVF3") >= 0 Then rec.ATSVF3 = owner.ATSVF3
            If Array.IndexOf(fieldNames, "ATAVGR") >= 0 Then rec.ATAVGR = owner.ATAVGR
            If Array.IndexOf(fieldNames, "ATISAT") >= 0 Then rec.ATISAT = owner.ATISAT
            If Array.IndexOf(fieldNames, "ATVASK") >= 0 Then rec.ATVASK = owner.ATVASK
            If Array.IndexOf(fieldNames, "ATDABR") >= 0 Then rec.ATDABR = owner.ATDABR
            If Array.IndexOf(fieldNames, "ATADSE") >= 0 Then rec.ATADSE = owner.ATADSE
            If Array.IndexOf(fieldNames, "ATSILO") >= 0 Then rec.ATSILO = owner.ATSILO
            If Array.IndexOf(fieldNames, "ATL112") >= 0 Then rec.ATL112 = owner.ATL112
            If Array.IndexOf(fieldNames, "ATNYSK") >= 0 Then rec.ATNYSK = owner.ATNYSK
            If Array.IndexOf(fieldNames, "ATNYRA") >= 0 Then rec.ATNYRA = owner.ATNYRA
            If Array.IndexOf(fieldNames, "ATKDAG") >= 0 Then rec.ATKDAG = owner.ATKDAG
        End Sub

        ''' <summary>
        ''' After each ReadSeq this loads ATBTIL, ATKYN, ATAFDR and ATHEIT, the fields the counting
        ''' loop tests.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim rec As a.AM0106L.AM0001P1 = buffer.RecordAM0001P1
            Dim owner As Kynjaskipting = parent
            owner.ATEINK = rec.ATEINK
            owner.ATKENN = rec.ATKENN
            owner.ATNAFN = rec.ATNAFN
            owner.ATRANA = rec.ATRANA
            owner.ATHEIM = rec.ATHEIM
            owner.ATHEIT = rec.ATHEIT
            owner.ATPONR = rec.ATPONR
            owner.ATFDAG = rec.ATFDAG
            owner.ATFMAN = rec.ATFMAN
            owner.ATFART = rec.ATFART
            owner.ATKYN = rec.ATKYN
            owner.ATFJSK = rec.ATFJSK
            owner.ATHJU = rec.ATHJU
            owner.ATMAKI = rec.ATMAKI
            owner.ATUMBM = rec.ATUMBM
            owner.ATSOKN = rec.ATSOKN
            owner.ATBANN = rec.ATBANN
            owner.ATKEVI = rec.ATKEVI
            owner.ATBTIL = rec.ATBTIL
            owner.ATAFDR = rec.ATAFDR
            owner.ATDAGS = rec.ATDAGS
            owner.ATSVFE = rec.ATSVFE
            owner.ATREKF = rec.ATREKF
            owner.ATREK2 = rec.ATREK2
            owner.ATSEMI = rec.ATSEMI
            owner.ATPOHO = rec.ATPOHO
            owner.ATPOPO = rec.ATPOPO
            owner.ATSVF2 = rec.ATSVF2
            owner.ATSVF3 = rec.ATSVF3
            owner.ATAVGR = rec.ATAVGR
            owner.ATISAT = rec.ATISAT
            owner.ATVASK = rec.ATVASK
            owner.ATDABR = rec.ATDABR
            owner.ATADSE = rec.ATADSE
            owner.ATSILO = rec.ATSILO
            owner.ATL112 = rec.ATL112
            owner.ATNYSK = rec.ATNYSK
            owner.ATNYRA = rec.ATNYRA
            owner.ATKDAG = rec.ATKDAG
        End Sub

        ''' <summary>
        ''' Here keepKeys keeps ATBTIL, ATFJSK and ATFART, while ATKENN is cleared in both cases.
        ''' </summary>
        Friend Sub ClearAM0001P1(keepKeys As Boolean, clearAll As Boolean)
            Dim owner As Kynjaskipting = parent
            If Not keepKeys Then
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

    ''' <summary>
    ''' Binds IG0001l. Its key field IGSTGR is set to low values in the key object before the first
    ''' read.
    ''' </summary>
    Private Class IG0001l_f
        Inherits DBFile

        Private buffer As DiskFileData.Kynjaskipting_IG0001l
        Private parent As Kynjaskipting
        Public KeyIG0000P1 As DiskFileData.Kynjaskipting_IG0001l.IG0000P1.Key
        Public KezIG0000P1 As DiskFileData.Kynjaskipting_IG0001l.IG0000P1.Key

        Public Sub New(owner As Kynjaskipting, fileName As String, memberName As String, blockingFactor As Integer, formatName As String, impOpen As Boolean, waitTime As Integer, share As String, commitLock As String, fieldNaming As String, netBlock As Boolean, autoOpen As Boolean, onOpen As System.Action)
            MyBase.New("IG0001l", fileName, memberName, blockingFactor, formatName, impOpen, waitTime, share, commitLock, fieldNaming, netBlock, autoOpen, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New DiskFileData.Kynjaskipting_IG0001l()
            KeyIG0000P1 = New DiskFileData.Kynjaskipting_IG0001l.IG0000P1.Key()
            KezIG0000P1 = New DiskFileData.Kynjaskipting_IG0001l.IG0000P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(formatName As String)
            Dim rec As DiskFileData.Kynjaskipting_IG0001l.IG0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            rec.IGGATA = owner.IGGATA
            rec.IGGATS = owner.IGGATS
            rec.IGNUMF = owner.IGNUMF
            rec.IGNUMT = owner.IGNUMT
            rec.IGFLOK = owner.IGFLOK
            rec.IGHVER = owner.IGHVER
            rec.IGSTGR = owner.IGSTGR
            rec.IGLEIK = owner.IGLEIK
            rec.IGSKOL = owner.IGSKOL
            rec.IGKJOR = owner.IGKJOR
            rec.IGKOD1 = owner.IGKOD1
            rec.IGKOD2 = owner.IGKOD2
            rec.IGKOD3 = owner.IGKOD3
            rec.IGKOD4 = owner.IGKOD4
        End Sub

        Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
            Dim rec As DiskFileData.Kynjaskipting_IG0001l.IG0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            Dim idx As Integer = 0
            Do
                fieldNames(idx) = fieldNames(idx).ToUpper()
                idx += 1
            Loop While idx < fieldNames.Length
            If Array.IndexOf(fieldNames, "IGGATA") >= 0 Then rec.IGGATA = owner.IGGATA
            If Array.IndexOf(fieldNames, "IGGATS") >= 0 Then rec.IGGATS = owner.IGGATS
            If Array.IndexOf(fieldNames, "IGNUMF") >= 0 Then rec.IGNUMF = owner.IGNUMF
            If Array.IndexOf(fieldNames, "IGNUMT") >= 0 Then rec.IGNUMT = owner.IGNUMT
            If Array.IndexOf(fieldNames, "IGFLOK") >= 0 Then rec.IGFLOK = owner.IGFLOK
            If Array.IndexOf(fieldNames, "IGHVER") >= 0 Then rec.IGHVER = owner.IGHVER
            If Array.IndexOf(fieldNames, "IGSTGR") >= 0 Then rec.IGSTGR = owner.IGSTGR
            If Array.IndexOf(fieldNames, "IGLEIK") >= 0 Then rec.IGLEIK = owner.IGLEIK
            If Array.IndexOf(fieldNames, "IGSKOL") >= 0 Then rec.IGSKOL = owner.IGSKOL
            If Array.IndexOf(fieldNames, "IGKJOR") >= 0 Then rec.IGKJOR = owner.IGKJOR
            If Array.IndexOf(fieldNames, "IGKOD1") >= 0 Then rec.IGKOD1 = owner.IGKOD1
            If Array.IndexOf(fieldNames, "IGKOD2") >= 0 Then rec.IGKOD2 = owner.IGKOD2
            If Array.IndexOf(fieldNames, "IGKOD3") >= 0 Then rec.IGKOD3 = owner.IGKOD3
            If Array.IndexOf(fieldNames, "IGKOD4") >= 0 Then rec.IGKOD4 = owner.IGKOD4
        End Sub

        ''' <summary>
        ''' After each read this loads the street's text, filter mode, range bounds and the five
        ''' lookup values into the IG fields.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim rec As DiskFileData.Kynjaskipting_IG0001l.IG0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            owner.IGGATA = rec.IGGATA
            owner.IGGATS = rec.IGGATS
            owner.IGNUMF = rec.IGNUMF
            owner.IGNUMT = rec.IGNUMT
            owner.IGFLOK = rec.IGFLOK
            owner.IGHVER = rec.IGHVER
            owner.IGSTGR = rec.IGSTGR
            owner.IGLEIK = rec.IGLEIK
            owner.IGSKOL = rec.IGSKOL
            owner.IGKJOR = rec.IGKJOR
            owner.IGKOD1 = rec.IGKOD1
            owner.IGKOD2 = rec.IGKOD2
            owner.IGKOD3 = rec.IGKOD3
            owner.IGKOD4 = rec.IGKOD4
        End Sub

        ''' <summary>
        ''' keepKeys keeps IGSTGR; all other IG fields are blanked or zeroed.
        ''' </summary>
        Friend Sub ClearIG0000P1(keepKeys As Boolean, clearAll As Boolean)
            Dim owner As Kynjaskipting = parent
            If Not keepKeys Then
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

    ''' <summary>
    ''' Binds IH0000P, read by ChainKey with IHHVER set from IGHVER. A found record's IHHVEH becomes
    ''' mHverfi.
    ''' </summary>
    Private Class IH0000P_f
        Inherits DBFile

        Private buffer As DiskFileData.Kynjaskipting_IH0000P
        Private parent As Kynjaskipting
        Public KeyIH0000P1 As DiskFileData.Kynjaskipting_IH0000P.IH0000P1.Key
        Public KezIH0000P1 As DiskFileData.Kynjaskipting_IH0000P.IH0000P1.Key

        Public Sub New(owner As Kynjaskipting, fileName As String, memberName As String, blockingFactor As Integer, formatName As String, impOpen As Boolean, waitTime As Integer, share As String, commitLock As String, fieldNaming As String, netBlock As Boolean, autoOpen As Boolean, onOpen As System.Action)
            MyBase.New("IH0000P", fileName, memberName, blockingFactor, formatName, impOpen, waitTime, share, commitLock, fieldNaming, netBlock, autoOpen, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New DiskFileData.Kynjaskipting_IH0000P()
            KeyIH0000P1 = New DiskFileData.Kynjaskipting_IH0000P.IH0000P1.Key()
            KezIH0000P1 = New DiskFileData.Kynjaskipting_IH0000P.IH0000P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(formatName As String)
            Dim rec As DiskFileData.Kynjaskipting_IH0000P.IH0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            rec.IHHVER = owner.IHHVER
            rec.IHHVEH = owner.IHHVEH
        End Sub

        Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
            Dim rec As DiskFileData.Kynjaskipting_IH0000P.IH0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            Dim idx As Integer = 0
            Do
                fieldNames(idx) = fieldNames(idx).ToUpper()
                idx += 1
            Loop While idx < fieldNames.Length
            If Array.IndexOf(fieldNames, "IHHVER") >= 0 Then rec.IHHVER = owner.IHHVER
            If Array.IndexOf(fieldNames, "IHHVEH") >= 0 Then rec.IHHVEH = owner.IHHVEH
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec As DiskFileData.Kynjaskipting_IH0000P.IH0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            owner.IHHVER = rec.IHHVER
            owner.IHHVEH = rec.IHHVEH
        End Sub

        ''' <summary>
        ''' keepKeys keeps IHHVER, the key field.
        ''' </summary>
        Friend Sub ClearIH0000P1(keepKeys As Boolean, clearAll As Boolean)
            Dim owner As Kynjaskipting = parent
            If Not keepKeys Then
                owner.IHHVER = 0D
            End If
            owner.IHHVEH = "                               "
        End Sub
    End Class

    ''' <summary>
    ''' Binds IK0000P, read with IKKJOR set from IGKJOR. A found record's IKKJOH becomes mKjor.
    ''' </summary>
    Private Class IK0000P_f
        Inherits DBFile

        Private buffer As DiskFileData.Kynjaskipting_IK0000P
        Private parent As Kynjaskipting
        Public KeyIK0000P1 As DiskFileData.Kynjaskipting_IK0000P.IK0000P1.Key
        Public KezIK0000P1 As DiskFileData.Kynjaskipting_IK0000P.IK0000P1.Key

        Public Sub New(owner As Kynjaskipting, fileName As String, memberName As String, blockingFactor As Integer, formatName As String, impOpen As Boolean, waitTime As Integer, share As String, commitLock As String, fieldNaming As String, netBlock As Boolean, autoOpen As Boolean, onOpen As System.Action)
            MyBase.New("IK0000P", fileName, memberName, blockingFactor, formatName, impOpen, waitTime, share, commitLock, fieldNaming, netBlock, autoOpen, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New DiskFileData.Kynjaskipting_IK0000P()
            KeyIK0000P1 = New DiskFileData.Kynjaskipting_IK0000P.IK0000P1.Key()
            KezIK0000P1 = New DiskFileData.Kynjaskipting_IK0000P.IK0000P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(formatName As String)
            Dim rec As DiskFileData.Kynjaskipting_IK0000P.IK0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            rec.IKKJOR = owner.IKKJOR
            rec.IKKJOH = owner.IKKJOH
        End Sub

        Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
            Dim rec As DiskFileData.Kynjaskipting_IK0000P.IK0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            Dim idx As Integer = 0
            Do
                fieldNames(idx) = fieldNames(idx).ToUpper()
                idx += 1
            Loop While idx < fieldNames.Length
            If Array.IndexOf(fieldNames, "IKKJOR") >= 0 Then rec.IKKJOR = owner.IKKJOR
            If Array.IndexOf(fieldNames, "IKKJOH") >= 0 Then rec.IKKJOH = owner.IKKJOH
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec As DiskFileData.Kynjaskipting_IK0000P.IK0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            owner.IKKJOR = rec.IKKJOR
            owner.IKKJOH = rec.IKKJOH
        End Sub

        Friend Sub ClearIK0000P1(keepKeys As Boolean, clearAll As Boolean)
            Dim owner As Kynjaskipting = parent
            If Not keepKeys Then
                owner.IKKJOR = 0D
            End If
            owner.IKKJOH = "                               "
        End Sub
    End Class

    ''' <summary>
    ''' Binds IL0000P, read with ILHVER set from IGLEIK. A found record's ILHVEH becomes mLeik.
    ''' </summary>
    Private Class IL0000P_f
        Inherits DBFile

        Private buffer As DiskFileData.Kynjaskipting_IL0000P
        Private parent As Kynjaskipting
        Public KeyIL0000P1 As DiskFileData.Kynjaskipting_IL0000P.IL0000P1.Key
        Public KezIL0000P1 As DiskFileData.Kynjaskipting_IL0000P.IL0000P1.Key

        Public Sub New(owner As Kynjaskipting, fileName As String, memberName As String, blockingFactor As Integer, formatName As String, impOpen As Boolean, waitTime As Integer, share As String, commitLock As String, fieldNaming As String, netBlock As Boolean, autoOpen As Boolean, onOpen As System.Action)
            MyBase.New("IL0000P", fileName, memberName, blockingFactor, formatName, impOpen, waitTime, share, commitLock, fieldNaming, netBlock, autoOpen, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New DiskFileData.Kynjaskipting_IL0000P()
            KeyIL0000P1 = New DiskFileData.Kynjaskipting_IL0000P.IL0000P1.Key()
            KezIL0000P1 = New DiskFileData.Kynjaskipting_IL0000P.IL0000P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(formatName As String)
            Dim rec As DiskFileData.Kynjaskipting_IL0000P.IL0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            rec.ILHVER = owner.ILHVER
            rec.ILHVEH = owner.ILHVEH
        End Sub

        Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
            Dim rec As DiskFileData.Kynjaskipting_IL0000P.IL0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            Dim idx As Integer = 0
            Do
                fieldNames(idx) = fieldNames(idx).ToUpper()
                idx += 1
            Loop While idx < fieldNames.Length
            If Array.IndexOf(fieldNames, "ILHVER") >= 0 Then rec.ILHVER = owner.ILHVER
            If Array.IndexOf(fieldNames, "ILHVEH") >= 0 Then rec.ILHVEH = owner.ILHVEH
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec As DiskFileData.Kynjaskipting_IL0000P.IL0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            owner.ILHVER = rec.ILHVER
            owner.ILHVEH = rec.ILHVEH
        End Sub

        Friend Sub ClearIL0000P1(keepKeys As Boolean, clearAll As Boolean)
            Dim owner As Kynjaskipting = parent
            If Not keepKeys Then
                owner.ILHVER = 0D
            End If
            owner.ILHVEH = "                               "
        End Sub
    End Class

    ''' <summary>
    ''' Binds IS0000P, read with ISHVER set from IGSKOL. A found record's ISHVEH becomes mSkoli.
    ''' </summary>
    Private Class IS0000P_f
        Inherits DBFile

        Private buffer As DiskFileData.Kynjaskipting_IS0000P
        Private parent As Kynjaskipting
        Public KeyIS0000P1 As DiskFileData.Kynjaskipting_IS0000P.IS0000P1.Key
        Public KezIS0000P1 As DiskFileData.Kynjaskipting_IS0000P.IS0000P1.Key

        Public Sub New(owner As Kynjaskipting, fileName As String, memberName As String, blockingFactor As Integer, formatName As String, impOpen As Boolean, waitTime As Integer, share As String, commitLock As String, fieldNaming As String, netBlock As Boolean, autoOpen As Boolean, onOpen As System.Action)
            MyBase.New("IS0000P", fileName, memberName, blockingFactor, formatName, impOpen, waitTime, share, commitLock, fieldNaming, netBlock, autoOpen, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New DiskFileData.Kynjaskipting_IS0000P()
            KeyIS0000P1 = New DiskFileData.Kynjaskipting_IS0000P.IS0000P1.Key()
            KezIS0000P1 = New DiskFileData.Kynjaskipting_IS0000P.IS0000P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(formatName As String)
            Dim rec As DiskFileData.Kynjaskipting_IS0000P.IS0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            rec.ISHVER = owner.ISHVER
            rec.ISHVEH = owner.ISHVEH
        End Sub

        Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
            Dim rec As DiskFileData.Kynjaskipting_IS0000P.IS0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            Dim idx As Integer = 0
            Do
                fieldNames(idx) = fieldNames(idx).ToUpper()
                idx += 1
            Loop While idx < fieldNames.Length
            If Array.IndexOf(fieldNames, "ISHVER") >= 0 Then rec.ISHVER = owner.ISHVER
            If Array.IndexOf(fieldNames, "ISHVEH") >= 0 Then rec.ISHVEH = owner.ISHVEH
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec As DiskFileData.Kynjaskipting_IS0000P.IS0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            owner.ISHVER = rec.ISHVER
            owner.ISHVEH = rec.ISHVEH
        End Sub

        Friend Sub ClearIS0000P1(keepKeys As Boolean, clearAll As Boolean)
            Dim owner As Kynjaskipting = parent
            If Not keepKeys Then
                owner.ISHVER = 0D
            End If
            owner.ISHVEH = "                               "
        End Sub
    End Class

    ''' <summary>
    ''' Binds IQ0000P, read with IQHVER set from IGKOD1. A found record's IQHVEH becomes mGaggo.
    ''' </summary>
    Private Class IQ0000P_f
        Inherits DBFile

        Private buffer As DiskFileData.Kynjaskipting_IQ0000P
        Private parent As Kynjaskipting
        Public KeyIQ0000P1 As DiskFileData.Kynjaskipting_IQ0000P.IQ0000P1.Key
        Public KezIQ0000P1 As DiskFileData.Kynjaskipting_IQ0000P.IQ0000P1.Key

        Public Sub New(owner As Kynjaskipting, fileName As String, memberName As String, blockingFactor As Integer, formatName As String, impOpen As Boolean, waitTime As Integer, share As String, commitLock As String, fieldNaming As String, netBlock As Boolean, autoOpen As Boolean, onOpen As System.Action)
            MyBase.New("IQ0000P", fileName, memberName, blockingFactor, formatName, impOpen, waitTime, share, commitLock, fieldNaming, netBlock, autoOpen, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New DiskFileData.Kynjaskipting_IQ0000P()
            KeyIQ0000P1 = New DiskFileData.Kynjaskipting_IQ0000P.IQ0000P1.Key()
            KezIQ0000P1 = New DiskFileData.Kynjaskipting_IQ0000P.IQ0000P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(formatName As String)
            Dim rec As DiskFileData.Kynjaskipting_IQ0000P.IQ0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            rec.IQHVER = owner.IQHVER
            rec.IQHVEH = owner.IQHVEH
        End Sub

        Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
            Dim rec As DiskFileData.Kynjaskipting_IQ0000P.IQ0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            Dim idx As Integer = 0
            Do
                fieldNames(idx) = fieldNames(idx).ToUpper()
                idx += 1
            Loop While idx < fieldNames.Length
            If Array.IndexOf(fieldNames, "IQHVER") >= 0 Then rec.IQHVER = owner.IQHVER
            If Array.IndexOf(fieldNames, "IQHVEH") >= 0 Then rec.IQHVEH = owner.IQHVEH
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec As DiskFileData.Kynjaskipting_IQ0000P.IQ0000P1 = buffer.Record
            Dim owner As Kynjaskipting = parent
            owner.IQHVER = rec.IQHVER
            owner.IQHVEH = rec.IQHVEH
        End Sub

        Friend Sub ClearIQ0000P1(keepKeys As Boolean, clearAll As Boolean)
            Dim owner As Kynjaskipting = parent
            If Not keepKeys Then
                owner.IQHVER = 0D
            End If
            owner.IQHVEH = "                               "
        End Sub
    End Class

    ''' <summary>
    ''' Binds the in-memory file to the m fields: Write stores them through populateBuffer, and
    ''' ChainRRN returns them through populateFields.
    ''' </summary>
    Private Class MemKynFile_f
        Inherits MemoryFile

        Private buffer As MemoryFileData.Kynjaskipting_MemKynFile
        Private parent As Kynjaskipting

        Public Sub New(owner As Kynjaskipting)
            MyBase.New("MemKynFile")
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New MemoryFileData.Kynjaskipting_MemKynFile()
            Return buffer
        End Function

        ''' <summary>
        ''' Text is stored with trailing blanks removed, so a 31-blank mHverfi appears in the grid
        ''' as an empty string.
        ''' </summary>
        Protected Overrides Sub populateBuffer(formatName As String)
            Dim rec As MemoryFileData.Kynjaskipting_MemKynFile.MemFileFmt = buffer.Record
            Dim owner As Kynjaskipting = parent
            rec.mGATA = owner.mGATA.TrimEnd()
            rec.mHverfi = owner.mHverfi.TrimEnd()
            rec.mGaggo = owner.mGaggo.TrimEnd()
            rec.mSkoli = owner.mSkoli.TrimEnd()
            rec.mLeik = owner.mLeik.TrimEnd()
            rec.mKjor = owner.mKjor.TrimEnd()
            rec.mKarlar = owner.mKarlar
            rec.mKonur = owner.mKonur
            rec.mDrengir = owner.mDrengir
            rec.mStulkur = owner.mStulkur
            rec.mKyn7 = owner.mKyn7
            rec.mKyn8 = owner.mKyn8
            rec.mFjoldiHeim = owner.mFjoldiHeim
            rec.mStadgr = owner.mStadgr.TrimEnd()
            rec.mRRN1 = owner.mRRN1
        End Sub

        Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
            Dim rec As MemoryFileData.Kynjaskipting_MemKynFile.MemFileFmt = buffer.Record
            Dim owner As Kynjaskipting = parent
            Dim idx As Integer = 0
            Do
                fieldNames(idx) = fieldNames(idx).ToUpper()
                idx += 1
            Loop While idx < fieldNames.Length
            If Array.IndexOf(fieldNames, "MGATA") >= 0 Then rec.mGATA = owner.mGATA.TrimEnd()
            If Array.IndexOf(fieldNames, "MHVERFI") >= 0 Then rec.mHverfi = owner.mHverfi.TrimEnd()
            If Array.IndexOf(fieldNames, "MGAGGO") >= 0 Then rec.mGaggo = owner.mGaggo.TrimEnd()
            If Array.IndexOf(fieldNames, "MSKOLI") >= 0 Then rec.mSkoli = owner.mSkoli.TrimEnd()
            If Array.IndexOf(fieldNames, "MLEIK") >= 0 Then rec.mLeik = owner.mLeik.TrimEnd()
            If Array.IndexOf(fieldNames, "MKJOR") >= 0 Then rec.mKjor = owner.mKjor.TrimEnd()
            If Array.IndexOf(fieldNames, "MKARLAR") >= 0 Then rec.mKarlar = owner.mKarlar
            If Array.IndexOf(fieldNames, "MKONUR") >= 0 Then rec.mKonur = owner.mKonur
            If Array.IndexOf(fieldNames, "MDRENGIR") >= 0 Then rec.mDrengir = owner.mDrengir
            If Array.IndexOf(fieldNames, "MSTULKUR") >= 0 Then rec.mStulkur = owner.mStulkur
            If Array.IndexOf(fieldNames, "MKYN7") >= 0 Then rec.mKyn7 = owner.mKyn7
            If Array.IndexOf(fieldNames, "MKYN8") >= 0 Then rec.mKyn8 = owner.mKyn8
            If Array.IndexOf(fieldNames, "MFJOLDIHEIM") >= 0 Then rec.mFjoldiHeim = owner.mFjoldiHeim
            If Array.IndexOf(fieldNames, "MSTADGR") >= 0 Then rec.mStadgr = owner.mStadgr.TrimEnd()
            If Array.IndexOf(fieldNames, "MRRN1") >= 0 Then rec.mRRN1 = owner.mRRN1
        End Sub

        ''' <summary>
        ''' Restores the fixed widths on read, 31 characters for the text fields and 12 for mStadgr,
        ''' so the export sees the same padded values the build used.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim rec As MemoryFileData.Kynjaskipting_MemKynFile.MemFileFmt = buffer.Record
            Dim owner As Kynjaskipting = parent
            owner.mGATA = FixedString.AdjustRightLength(rec.mGATA, 31)
            owner.mHverfi = FixedString.AdjustRightLength(rec.mHverfi, 31)
            owner.mGaggo = FixedString.AdjustRightLength(rec.mGaggo, 31)
            owner.mSkoli = FixedString.AdjustRightLength(rec.mSkoli, 31)
            owner.mLeik = FixedString.AdjustRightLength(rec.mLeik, 31)
            owner.mKjor = FixedString.AdjustRightLength(rec.mKjor, 31)
            owner.mKarlar = rec.mKarlar
            owner.mKonur = rec.mKonur
            owner.mDrengir = rec.mDrengir
            owner.mStulkur = rec.mStulkur
            owner.mKyn7 = rec.mKyn7
            owner.mKyn8 = rec.mKyn8
            owner.mFjoldiHeim = rec.mFjoldiHeim
            owner.mStadgr = FixedString.AdjustRightLength(rec.mStadgr, 12)
            owner.mRRN1 = rec.mRRN1
        End Sub

        ''' <summary>
        ''' Does nothing unless clearAll is True; keepKeys is not consulted.
        ''' </summary>
        Friend Sub ClearMemFileFmt(keepKeys As Boolean, clearAll As Boolean)
            Dim owner As Kynjaskipting = parent
            If clearAll Then
                owner.mGATA = "                               "
                owner.mHverfi = "                               "
                owner.mGaggo = "                               "
                owner.mSkoli = "                               "
                owner.mLeik = "                               "
                owner.mKjor = "                               "
                owner.mKarlar = 0D
                owner.mKonur = 0D
                owner.mDrengir = 0D
                owner.mStulkur = 0D
                owner.mKyn7 = 0D
                owner.mKyn8 = 0D
                owner.mFjoldiHeim = 0D
                owner.mStadgr = "            "
                owner.mRRN1 = 0D
            End If
        End Sub
    End Class

  End Class
End Namespace
