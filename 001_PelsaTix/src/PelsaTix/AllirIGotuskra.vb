' Compares each am0108l record's ATBTIL code with the street ranges in IG0001L and lists the
' records that fit no range or more than one. The user can then copy rows from the list or write
' the whole list to a new Excel workbook. btnLeita_Click_1 reads am0108l in key order and splits
' the first twelve characters of ATBTIL through Stadgreinir_DS. It then reads every IG0001L row
' whose IGSTGR equals Gata and counts the rows whose IGFLOK rule admits stgrhus. Each mismatch
' goes into the in-memory MemFileAllir, which feeds the grid and which btnExcel1_Click_1 reads
' back by relative record number. The nested *_f classes copy values between record buffers and
' the form's fields, so every read refreshes the fields the loops test.
Imports ASNA.VisualRPG.Runtime
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common
Imports DecimalKind = ASNA.VisualRPG.Runtime.FixedDecimalType2Attribute.DecimalKind
Imports Excel = Microsoft.Office.Interop.Excel

Namespace PelsaTix
Partial Public Class AllirIGotuskra
    ''' <summary>
    ''' Indicator array in RPG style, one Char per indicator number, all set to "0" in the
    ''' constructor. ar(98) and ar(99) are handed to the read and chain calls as their indicators,
    ''' and the whole array goes with each MemFileAllir.Write.
    ''' </summary>
    <DimArrayType(New Integer() {100})>
    <IndicatorType>
    Protected ar As Char() = New Char(99) {}
    <IndicatorType>
    Protected at As Char = "0"c
    <IndicatorType>
    Protected au As Char = "0"c

    '* AM0108L
    <CharType(1)>
    Private ATEINK As String
    ''' <summary>
    ''' ATKENN is a ten-digit number. The search turns it into the mKennitala text with zeros on the
    ''' left, so 123456789 becomes "0123456789".
    ''' </summary>
    <FixedDecimalType2(10, 0, CType(1, DecimalKind))>
    Private ATKENN As Decimal
    <CharType(31)>
    Private ATNAFN As String
    <CharType(31)>
    Private ATRANA As String
    ''' <summary>
    ''' ATHEIM is 21 characters and is laid over the left end of the 25-character mGata.
    ''' </summary>
    <CharType(21)>
    Private ATHEIM As String
    <CharType(21)>
    Private ATHEIT As String
    <FixedDecimalType2(3, 0, CType(1, DecimalKind))>
    Private ATPONR As Decimal
    <FixedDecimalType2(2, 0, CType(1, DecimalKind))>
    Private ATFDAG As Decimal
    <FixedDecimalType2(2, 0, CType(1, DecimalKind))>
    Private ATFMAN As Decimal
    ''' <summary>
    ''' ATFART is the key field of AM0001P1. The search seeks on it with -9999, and ClearAM0001P1
    ''' leaves it alone when keepKeys is True.
    ''' </summary>
    <FixedDecimalType2(4, 0, CType(1, DecimalKind))>
    Private ATFART As Decimal
    <CharType(1)>
    Private ATKYN As String
    <FixedDecimalType2(10, 0, CType(1, DecimalKind))>
    Private ATFJSK As Decimal
    <CharType(1)>
    Private ATHJU As String
    <FixedDecimalType2(10, 0, CType(1, DecimalKind))>
    Private ATMAKI As Decimal
    <FixedDecimalType2(10, 0, CType(1, DecimalKind))>
    Private ATUMBM As Decimal
    <CharType(3)>
    Private ATSOKN As String
    <CharType(1)>
    Private ATBANN As String
    <FixedDecimalType2(10, 0, CType(1, DecimalKind))>
    Private ATKEVI As Decimal
    ''' <summary>
    ''' ATBTIL is 31 characters, but only its first 12 reach Stadgreinir_DS: four for Sveitarfel,
    ''' four for Gata and four for stgrhus.
    ''' </summary>
    <CharType(31)>
    Private ATBTIL As String
    <CharType(4)>
    Private ATAFDR As String
    <FixedDecimalType2(6, 0, CType(1, DecimalKind))>
    Private ATDAGS As Decimal
    <CharType(4)>
    Private ATSVFE As String
    <CharType(1)>
    Private ATREKF As String
    <CharType(2)>
    Private ATREK2 As String
    <CharType(16)>
    Private ATSEMI As String
    <FixedDecimalType2(5, 0, CType(1, DecimalKind))>
    Private ATPOHO As Decimal
    <FixedDecimalType2(3, 0, CType(1, DecimalKind))>
    Private ATPOPO As Decimal
    <CharType(4)>
    Private ATSVF2 As String
    <CharType(4)>
    Private ATSVF3 As String
    <FixedDecimalType2(3, 0, CType(1, DecimalKind))>
    Private ATAVGR As Decimal
    <CharType(5)>
    Private ATISAT As String
    <CharType(10)>
    Private ATVASK As String
    <FixedDecimalType2(6, 0, CType(1, DecimalKind))>
    Private ATDABR As Decimal
    <CharType(12)>
    Private ATADSE As String
    <CharType(12)>
    Private ATSILO As String
    <CharType(12)>
    Private ATL112 As String
    <FixedDecimalType2(6, 0, CType(1, DecimalKind))>
    Private ATNYSK As Decimal
    <CharType(1)>
    Private ATNYRA As String
    <FixedDecimalType2(6, 0, CType(1, DecimalKind))>
    Private ATKDAG As Decimal
    ''' <summary>
    ''' Declared as DBFile but created as am0108l_f in InitializeFields; the search reaches its key
    ''' object through TryCast to that class.
    ''' </summary>
    Private am0108l As DBFile

    '*  IG0001L
    <CharType(31)>
    Private IGGATA As String
    <CharType(10)>
    Private IGGATS As String
    ''' <summary>
    ''' IGNUMF and IGNUMT bound a house-number range and are compared with stgrhus as text,
    ''' character by character. So "015B" lies between "0010" and "0200", because '1' is above '0'
    ''' in the first bound and below '2' in the second.
    ''' </summary>
    <CharType(4)>
    Private IGNUMF As String
    <CharType(4)>
    Private IGNUMT As String
    ''' <summary>
    ''' IGFLOK chooses how an IG0001L row counts for the current record. "1" counts always, "2"
    ''' counts when stgrhus is inside IGNUMF..IGNUMT, "3" counts when it is inside and odd, and "4"
    ''' counts when it is inside and even. Any other value never counts.
    ''' </summary>
    <CharType(1)>
    Private IGFLOK As String
    <FixedDecimalType2(4, 0, CType(2, DecimalKind))>
    Private IGHVER As Decimal
    ''' <summary>
    ''' IGSTGR is the IG0001L key compared with Gata; a change in it ends the group being counted.
    ''' </summary>
    <CharType(4)>
    Private IGSTGR As String
    <FixedDecimalType2(4, 0, CType(2, DecimalKind))>
    Private IGLEIK As Decimal
    <FixedDecimalType2(4, 0, CType(2, DecimalKind))>
    Private IGSKOL As Decimal
    <FixedDecimalType2(4, 0, CType(2, DecimalKind))>
    Private IGKJOR As Decimal
    <FixedDecimalType2(4, 0, CType(2, DecimalKind))>
    Private IGKOD1 As Decimal
    <FixedDecimalType2(4, 0, CType(2, DecimalKind))>
    Private IGKOD2 As Decimal
    <FixedDecimalType2(4, 0, CType(2, DecimalKind))>
    Private IGKOD3 As Decimal
    <FixedDecimalType2(4, 0, CType(2, DecimalKind))>
    Private IGKOD4 As Decimal
    ''' <summary>
    ''' Declared as DBFile but created as IG0001L_f, whose KeyIG0000P1 the search fills before each
    ''' Seek.
    ''' </summary>
    Private IG0001L As DBFile

    ''' <summary>
    ''' mKennitala, mStadgr, mGata, mSkyring and mRRN1 make up one MemFileAllir row. They are set
    ''' just before each Write, and ChainRRN refills them during the export.
    ''' </summary>
    <CharType(10)>
    Private mKennitala As String
    <CharType(4)>
    Private mStadgr As String
    <CharType(25)>
    Private mGata As String
    <CharType(10)>
    Private mSkyring As String
    <FixedDecimalType2(5, 0, CType(2, DecimalKind))>
    Private mRRN1 As Decimal
    ''' <summary>
    ''' In-memory file that collects the mismatch rows; its DataSet is what the grid shows.
    ''' </summary>
    Private MemFileAllir As MemoryFile

    ''' <summary>
    ''' Number of real mismatch rows. It stays 0 when only the placeholder row is written, and it
    ''' sets the export progress bar's maximum.
    ''' </summary>
    <FixedDecimalType2(5, 0, CType(2, DecimalKind))>
    Private memRecFjoldi As Decimal
    Private BakColorGrar As System.Windows.Forms.DataGridViewCellStyle
    Private BakcolorHvitur As System.Windows.Forms.DataGridViewCellStyle
    ''' <summary>
    ''' ekkitil and ekkitil2 are stop flags where "1" means stop: ekkitil2 for the am0108l scan,
    ''' ekkitil for the IG0001L group and for a failed chain in the export.
    ''' </summary>
    <IndicatorType>
    Dim ekkitil As Char
    <IndicatorType>
    Dim ekkitil2 As Char
    <DateTimeTypeAttribute2(2, 0, 0)>
    Public wklukkudagur As Date
    <CharType(8)>
    Dim Wklukka As String
    <FixedDecimalType2(8, 0, CType(2, DecimalKind))>
    Dim wDagur As Decimal
    ''' <summary>
    ''' Set to "1" once an export starts, so FormClosing knows xlApp was created.
    ''' </summary>
    <IndicatorType>
    Dim wVarGertExcel As System.Char
    ''' <summary>
    ''' The Excel objects live in fields so the export can reuse them across its formatting steps
    ''' and FormClosing can drop xlApp.
    ''' </summary>
    Private xlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlRange As Microsoft.Office.Interop.Excel.Range
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet

    Dim nlSnid As String
    <CharType(30)>
    Dim Wtimi As String
    ''' <summary>
    ''' Remainder of the house number divided by 2, kept with two decimals; 0 means even.
    ''' </summary>
    <FixedDecimalType2(5, 2, CType(2, DecimalKind))>
    Private afgangur As Decimal
    ''' <summary>
    ''' Number of IG0001L rows that admitted the current record's stgrhus; reset for each am0108l
    ''' record.
    ''' </summary>
    <FixedDecimalType2(5, 0, CType(2, DecimalKind))>
    Private teljari As Decimal
    ''' <summary>
    ''' Numeric value of the first three characters of stgrhus, used for the odd/even test.
    ''' </summary>
    <FixedDecimalType2(4, 0, CType(2, DecimalKind))>
    Private tala As Decimal
    <IndicatorType>
    Private Fannekki1 As Char
    <CharType(4)>
    Private xglbsvnr As String
    ''' <summary>
    ''' First three characters of stgrhus, e.g. "015" from "015B".
    ''' </summary>
    <CharType(3)>
    Private stgrslettodda As String
    <FixedDecimalType2(3, 0, CType(2, DecimalKind))>
    Private utkoma As Decimal
    Private dagsDMY As AllirIGotuskra.dagsDMY_DS
    ''' <summary>
    ''' Twelve-character overlay of the start of ATBTIL, giving the Sveitarfel, Gata and stgrhus
    ''' parts.
    ''' </summary>
    Private Stadgreinir As AllirIGotuskra.Stadgreinir_DS

    ''' <summary>
    ''' Sets every indicator to "0", then runs InitializeFields before InitializeComponent. The two
    ''' cell styles are created in InitializeFields, so they must exist before the colour lines
    ''' below touch them.
    ''' </summary>
    Public Sub New()
        For index As Integer = 0 To 99
            ar(index) = "0"c
        Next
        InitializeFields()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        BakColorGrar.BackColor = Color.LightGray
        BakcolorHvitur.BackColor = Color.White

        ' Takes the system icon-title font. The UserPreferenceChanged handler repeats this when
        ' Windows window settings change, so the form follows the user's font.
        Me.Font = SystemFonts.IconTitleFont

        ' must handle a change in the user Windows Font     
        AddHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged

    End Sub

    ''' <summary>
    ''' Centres the form and starts the idle timer. It opens MemFileAllir, which InitializeFields
    ''' has already opened once. The database files stay closed until the first search.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
        Me.Cursor = Cursors.WaitCursor
        '* Ræsa klukku    
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        ' timer1.Interval comes from Globals.xgblTimerTimi2 in milliseconds. When the interval
        ' elapses, timer1_Tick closes the form unless UpDateTimer has restarted it first.
        timer1.Start()
        '*
        MemFileAllir.Open()
        xglbsvnr = "6250"
        Me.Cursor = Cursors.Default
        btnLeita.Focus()
    End Sub

    ''' <summary>
    ''' Only the Window category triggers a new font; other preference changes are ignored.
    ''' </summary>
    Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As Object, ByVal e As Microsoft.Win32.UserPreferenceChangedEventArgs)
        If e.Category = Microsoft.Win32.UserPreferenceCategory.Window Then
            Me.Font = SystemFonts.IconTitleFont

        End If
    End Sub

    ''' <summary>
    ''' Closes both database files. Setting xlApp to Nothing only drops this form's reference and
    ''' does not quit Excel, so an exported workbook stays open for the user. The handler must be
    ''' removed because SystemEvents is static and would otherwise keep a reference to this form.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        am0108l.Close()
        IG0001L.Close()
        If wVarGertExcel = "1"c Then
            xlApp = Nothing
        End If
        ' must remove the UserPreferenceChanged event we added in the constructor.
        RemoveHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
    End Sub

    '& Aukaformöllun f= Afstemming við Þjóðskrá
    '& Leita í RPG
    Private Sub btnLeita_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeita.Click
        ' Disabled before the scan starts; nothing in this handler enables it again.
        btnLeita.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Open App Files
        '* Skráarkerfi
        If Not am0108l.IsOpen Then
            ' Both files are opened read-only on the first search; the IsOpen tests keep a later
            ' search from reopening them.
            am0108l.Open(Globals.ValneroDB, AccessMode.Read, False, False, ServerCursors.Default)
        End If
        If Not IG0001L.IsOpen Then
            IG0001L.Open(Globals.ValneroDB, AccessMode.Read, False, False, ServerCursors.Default)
        End If
        '* Gögn
        progressBar1.Visible = True
        progressBar1.Minimum = 0
        ' One step per am0108l record against the count in Globals.xglbFjoldiIbua. PerformStep
        ' stops at Maximum if more records are read than that count.
        progressBar1.Maximum = AVRConvert.ToInt32(Globals.xglbFjoldiIbua)
        progressBar1.Step = 1
        LblTeljari1.Visible = True
        label6.Visible = True
        LblTeljaFann.Visible = True
        label7.Visible = True
        Fannekki1 = "0"c
        ' Empties the memory file so rows from an earlier search do not remain in the grid or the
        ' export.
        MemFileAllir.ClearFileData()
        Msg.Text = "Er að lesa saman götuskrá og einstaklinga sveitarfélags úr þjóðskrá"
        LblTeljari1.Text = FixedDecimal.ConvertToString(0D, 1, 0, False)
        LblTeljaFann.Text = FixedDecimal.ConvertToString(0D, 1, 0, False)
        ' mRRN1 counts the rows written, and each row stores the count as its own number.
        mRRN1 = 0D
        ' Positions am0108l on the first key part ATFART set to -9999. KeyPartCount 1 makes only
        ' that part take part in the seek.
        With TryCast(am0108l, am0108l_f).KeyAM0001P1
            .ATFART = -9999D
            .KeyPartCount = 1
        End With
        am0108l.Seek("*FILE", TryCast(am0108l, am0108l_f).KeyAM0001P1, 47)
        ekkitil2 = "0"c
        ' Priming read. The loop tests ekkitil2 before each record, and every pass ends by reading
        ' the next one.
        am0108l.ReadSeq("*FILE", True, False, ar(98))
        ' The runtime reports end of file in the thread's "%eof" data slot. Because ekkitil2 was
        ' set to "0" just above, the nested If gives "1" at end of file and "0" otherwise.
        ekkitil2 = If(If(ekkitil2 = "0"c, System.Convert.ToBoolean(Threading.Thread.GetData(Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
        ' Local count of am0108l records read, shown in LblTeljari1 and held to seven digits.
        Dim fjoldiLesid As Decimal
        Do While ekkitil2 = "0"c
            ' Dumps Stadgreinir to its 12-character buffer, overlays ATBTIL from the left and
            ' loads the result back. The first 12 characters of ATBTIL then replace all three
            ' parts. For example, ATBTIL starting "ABCD1234015B" gives Sveitarfel "ABCD", Gata
            ' "1234" and stgrhus "015B".
            Stadgreinir.LoadFromBuffer(MemUnit.MergeLeft(ATBTIL, Stadgreinir.DumpToBuffer()))
            ' Each record starts with no matching ranges.
            teljari = 0D
            fjoldiLesid = FixedDecimal.Truncate(fjoldiLesid + 1D, 7, 0, False)
            LblTeljari1.Text = FixedDecimal.ConvertToString(fjoldiLesid, 7, 0, False)
            progressBar1.PerformStep()
            ' Repaints the labels and the bar, because this loop runs on the UI thread and would
            ' otherwise show nothing until it ends.
            Me.Refresh()
            ' Looks up the IG0001L rows for this street by setting the single key part IGSTGR to
            ' Gata.
            With TryCast(IG0001L, IG0001L_f).KeyIG0000P1
                .IGSTGR = Gata
                .KeyPartCount = 1
            End With
            IG0001L.Seek("*FILE", TryCast(IG0001L, IG0001L_f).KeyIG0000P1, 47)
            ekkitil = "0"c
            ' Priming read for the group. If the first row already has another IGSTGR, or the file
            ' has ended, the inner loop is skipped and teljari stays 0.
            IG0001L.ReadSeq("*FILE", True, False, ar(99))
            ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(Threading.Thread.GetData(Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
            ' Keeps reading while IGSTGR still equals Gata and the file has not ended. The first
            ' row of another street ends the group, so only rows from the Seek position onward
            ' that share the key are counted.
            Do While HelperFunctions.CompareStrings(Gata, IGSTGR) = 0 AndAlso ekkitil = "0"c
                ' Takes characters 1 to 3 of stgrhus and pads them to three, e.g. "015B" gives
                ' "015".
                stgrslettodda = FixedString.AdjustRightLength(HelperFunctions.DoBuiltInSubSt(stgrhus, 1, 3), 3)
                ' Type "1" counts for any house number on the street.
                If HelperFunctions.CompareStrings(IGFLOK, "1") = 0 Then
                    teljari = FixedDecimal.Truncate(teljari + 1D, 5, 0, False)
                ElseIf HelperFunctions.CompareStrings(IGFLOK, "2") = 0 Then
                    ' Inclusive text range: stgrhus must be neither below IGNUMF nor above IGNUMT.
                    If Not (HelperFunctions.CompareStrings(stgrhus, IGNUMF) < 0) AndAlso Not (HelperFunctions.CompareStrings(stgrhus, IGNUMT) > 0) Then
                        teljari = FixedDecimal.Truncate(teljari + 1D, 5, 0, False)
                    End If
                ElseIf HelperFunctions.CompareStrings(IGFLOK, "3") = 0 Then
                    If Not (HelperFunctions.CompareStrings(stgrhus, IGNUMF) < 0) AndAlso Not (HelperFunctions.CompareStrings(stgrhus, IGNUMT) > 0) Then
                        '     CHECK IF NUMBER IS ODD OR EVEN 1/2=ODD 2/2=EVEN
                        Dim leif As Decimal
                        ' Moves the three digit characters into the right three digits of tala's
                        ' four-digit image, and the leading digit keeps tala's earlier value.
                        ' "015" gives 15.
                        tala = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(stgrslettodda), MemUnit.DecimalToMemUnitsSigned(tala, 4, 0)), 4, 0)
                        ' Divides by 2 and captures the remainder in leif. For example, 15 gives
                        ' quotient 7 and remainder 1, and 12 gives quotient 6 and remainder 0.
                        utkoma = FixedDecimal.Truncate(FixedDecimal.Divide(tala, 2D, leif, 0, False, False), 3, 0, False)
                        afgangur = FixedDecimal.Truncate(leif, 3, 2, False)
                        ' A nonzero remainder means odd, so type "3" counts 15 but not 12.
                        If afgangur <> 0D Then
                            teljari = FixedDecimal.Truncate(teljari + 1D, 5, 0, False)
                        End If
                    End If
                ElseIf HelperFunctions.CompareStrings(IGFLOK, "4") = 0 Then
                    If Not (HelperFunctions.CompareStrings(stgrhus, IGNUMF) < 0) AndAlso Not (HelperFunctions.CompareStrings(stgrhus, IGNUMT) > 0) Then
                        '     CHECK IF NUMBER IS ODD OR EVEN 1/2=ODD 2/2=EVEN
                        Dim leif As Decimal
                        ' Same conversion as for type "3": the three digit characters become tala.
                        tala = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(stgrslettodda), MemUnit.DecimalToMemUnitsSigned(tala, 4, 0)), 4, 0)
                        utkoma = FixedDecimal.Truncate(FixedDecimal.Divide(tala, 2D, leif, 0, False, False), 3, 0, False)
                        afgangur = FixedDecimal.Truncate(leif, 3, 2, False)
                        ' A zero remainder means even, so type "4" counts 12 but not 15.
                        If afgangur = 0D Then
                            teljari = FixedDecimal.Truncate(teljari + 1D, 5, 0, False)
                        End If
                    End If
                End If
                ' Next IG0001L row of the group; the loop condition then rechecks IGSTGR and end
                ' of file.
                ekkitil = "0"c
                IG0001L.ReadSeq("*FILE", True, False, ar(99))
                ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(Threading.Thread.GetData(Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
            Loop
            ' No range admitted the record, so a row marked "Ekki til  " is written. Exactly one
            ' match writes nothing.
            If teljari = 0D Then
                mStadgr = MemUnit.MergeLeft(Gata, mStadgr)
                ' ATKENN as ten digits with leading zeros, laid over mKennitala.
                mKennitala = MemUnit.MergeLeft(MemUnit.DecimalToMemUnits(ATKENN, 10, 0), mKennitala)
                ' ATHEIM fills the first 21 of mGata's 25 characters; the last four keep what they
                ' held before, blanks from InitializeFields.
                mGata = MemUnit.MergeLeft(ATHEIM, mGata)
                mSkyring = "Ekki til  "
                ' mRRN1 is raised before Write, so the rows carry 1, 2, 3… in order. The export
                ' chains by exactly these numbers.
                mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)
                LblTeljaFann.Text = FixedDecimal.ConvertToString(mRRN1, 5, 0, False)
                MemFileAllir.Write("MemFileFmt1", ar)
            End If
            ' More than one range admitted the record, so a row marked "Tvítalinn " is written.
            If teljari > 1D Then
                mStadgr = MemUnit.MergeLeft(Gata, mStadgr)
                mKennitala = MemUnit.MergeLeft(MemUnit.DecimalToMemUnits(ATKENN, 10, 0), mKennitala)
                mGata = MemUnit.MergeLeft(ATHEIM, mGata)
                mSkyring = "Tvítalinn "
                mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)
                LblTeljaFann.Text = FixedDecimal.ConvertToString(mRRN1, 5, 0, False)
                MemFileAllir.Write("MemFileFmt1", ar)
            End If
            ekkitil2 = "0"c
            ' Next am0108l record; the end-of-file test below decides whether the outer loop runs
            ' again.
            am0108l.ReadSeq("*FILE", True, False, ar(98))
            ekkitil2 = If(If(ekkitil2 = "0"c, System.Convert.ToBoolean(Threading.Thread.GetData(Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
        Loop
        ' Saved before the placeholder branch can set mRRN1 to 1, so memRecFjoldi keeps the real
        ' row count, 0 when nothing was found.
        memRecFjoldi = mRRN1
        ' With no mismatches, a single placeholder row is written so the grid is not empty. Excel
        ' and clipboard buttons stay hidden because there is nothing to export.
        If mRRN1 = 0D Then
            mRRN1 = 1D
            mGata = "Engar færslur fundust!   "
            mKennitala = "          "
            mStadgr = "    "
            mSkyring = "          "
            MemFileAllir.Write("MemFileFmt1", ar)
            LblTeljari1.Text = "0"
            btnExcel1.Visible = False
            btnClip.Visible = False
            btnExit.Focus()
        Else
            btnExcel1.Visible = True
            btnClip.Visible = True
            btnExcel1.Focus()
        End If
        ' The grid binds to the first table of the memory file's DataSet, which holds the rows
        ' written above.
        dataGridView.DataSource = CType(MemFileAllir.DataSet, DataSet).Tables(0)
        progressBar1.Visible = False
        LblTeljari1.Visible = False
        label6.Visible = False
        LblTeljaFann.Visible = False
        label7.Visible = False
        Msg.Text = "Nú er hægt að velja línur og afrita eða skrifa allt í Excel"
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dataGridView_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dataGridView.CellFormatting
    End Sub

    ''' <summary>
    ''' Builds a new visible workbook and writes a title, a date line, a time line and a header row.
    ''' It then chains every MemFileAllir row from 1 to mRRN1 into rows 6 onward and finishes by
    ''' setting number formats and column widths.
    ''' </summary>
    Private Sub btnExcel1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel1.Click
        '* Skrá allt í Excel
        Dim gData As Decimal
        Dim gLine As Decimal
        Dim wEndir As String
        Dim wEndir2 As String
        Dim wValurAfHeadLine As String = "                                   "
        wVarGertExcel = "1"c
        Msg.Text = "Er að skrifa út í Excel..."
        '*
        progressBar1.Visible = True
        progressBar1.Minimum = 0
        ' One step per mismatch row; memRecFjoldi is the row count saved at the end of the search.
        progressBar1.Maximum = AVRConvert.ToInt32(memRecFjoldi)
        progressBar1.Step = 1
        ' The current culture is switched to en-US for the whole Excel session and restored from
        ' locale near the end of this handler.
        Dim locale As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")
        '*
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ' New Excel instance with one new workbook, made visible before writing so the user sees
        ' it fill.
        xlApp = New Microsoft.Office.Interop.Excel.Application
        xlBook = xlApp.Workbooks.Add
        xlApp.Visible = True                 '/Show the Excel Application
        xlApp.WindowState = Excel.XlWindowState.xlNormal
        ' The first sheet of the new workbook is the one written to and renamed.
        xlSheet = TryCast(xlBook.Sheets(1), Excel.Worksheet)           '* Heiti Blaðs
        xlSheet.Name = "Gotuskra"
        wDagur = 0
        wklukkudagur = System.DateTime.Now
        ' Day, month and year joined with dots and no zero padding, padded to 35 characters. The
        ' padding is trimmed when written to the cell.
        wValurAfHeadLine = FixedString.AdjustRightLength((wklukkudagur.Day.ToString + "." + wklukkudagur.Month.ToString + "." + wklukkudagur.Year.ToString), 35)
        ' Hour without padding and minute with two digits, so hour 9 and minute 5 give "9:05".
        Wklukka = FixedString.AdjustRightLength(wklukkudagur.Hour.ToString + ":" + wklukkudagur.Minute.ToString("00"), 8)
        Wtimi = FixedString.AdjustRightLength("Kl. " & Wklukka, 30)
        xlSheet.Cells(1, 1) = "Íbúasýn - Afstemming við þjóðskrá"

        ' Merges A1:D1 so the title is centred across the four data columns.
        xlRange = xlSheet.Range("A1", "D1")
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Merge()
        End With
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
        ' xlApp.Cells addresses the active sheet, which here is the new workbook's first sheet,
        ' the same as xlSheet.
        xlApp.Cells(2, 1) = "Gert: " + wValurAfHeadLine.Trim
        xlApp.Cells(3, 1) = Wtimi.Trim
        xlRange = xlSheet.Range("A2", "A3")
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
        End With
        ' Header row 5; data starts one row lower.
        xlApp.Cells(5, 1) = "Kennitala"
        xlApp.Cells(5, 2) = "Staðgreinir"
        xlApp.Cells(5, 3) = "Gata"
        xlApp.Cells(5, 4) = "Skýring"
        xlRange = xlSheet.Range("A5", "D5")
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
        ' Left-aligns B5:B6. The A6:B range formatted after the loop centres B6 again, so only the
        ' B5 header ends up left-aligned.
        wEndir = "B5"
        wEndir2 = "B6"
        xlRange = xlSheet.Range(wEndir, wEndir2)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
        End With
        gLine = 6      '* Fyrsta lína sem gögn koma í
        '*
        For gData = 1 To mRRN1
            ' ChainRRN reads the row with this relative record number. populateFields then copies
            ' it into mKennitala, mStadgr, mGata and mSkyring, padded back to their widths.
            ekkitil = "0"c
            MemFileAllir.ChainRRN("*FILE", AVRConvert.ToInt32(gData), False, ar(98))
            ' "Not found" is reported in the thread's "%notfound" data slot. The line sets ekkitil
            ' to "1" when the row is missing.
            ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(Threading.Thread.GetData(Threading.Thread.GetNamedDataSlot("%notfound"))), True), "1"c, "0"c)
            ' Stops at the first row that is not found or that sets indicator 98.
            If If(In98 = "0"c, ekkitil = "1"c, True) Then Exit For
            '*
            progressBar1.PerformStep()
            progressBar1.Refresh()

            xlApp.Cells(gLine, 1) = mKennitala
            xlApp.Cells(gLine, 2) = mStadgr
            xlApp.Cells(gLine, 3) = mGata
            xlApp.Cells(gLine, 4) = mSkyring
            ' gLine is held to seven digits.
            gLine = FixedDecimal.Truncate(gLine + 1D, 7, 0, False)
        Next
        '*
        wEndir = "A" + FixedDecimal.ConvertToString(6D, 1, 0, False)
        ' gLine is one past the last data row at this point. Three rows fill rows 6 to 8 and leave
        ' gLine at 9, so the range is A6:B9.
        wEndir2 = "B" + FixedDecimal.ConvertToString(gLine, 7, 0, False)
        xlRange = xlSheet.Range(wEndir, wEndir2)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "0000"  '* "0000" keeps the leading zeros of the four-digit staðgreinir in column B.
        End With
        ' The kennitala column A is ten digits wide, so a leading zero is kept too.
        xlSheet.Range(wEndir, "A" + FixedDecimal.ConvertToString(gLine, 7, 0, False)).NumberFormat = "0000000000"
        ' Fits the width of every column on the sheet to its contents.
        xlRange = xlSheet.Columns
        xlRange.AutoFit()
        '*
        progressBar1.Visible = False
        Me.Cursor = Cursors.Default
        Msg.Text = "Búið að skrifa, er að birta Excel..."
        ' The user's culture is restored before the message box, so only the Excel calls ran under
        ' en-US.
        System.Threading.Thread.CurrentThread.CurrentCulture = locale
        MessageBox.Show(
            Me,
            "Yfirfærslu í Excel lauk eðlilega",
            "Íbúasýn - Excel yfirfærslu lokið",
            MessageBoxButtons.OK,
            MessageBoxIcon.Information,
            MessageBoxDefaultButton.Button1
        )
        Msg.Text = "Nú er hægt að afrita eða skrifa í Excel"
        '*
        btnExit.Focus()
    End Sub

    Private Sub btnExit_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies only the selected grid cells, in the grid's clipboard format; without a selection the
    ''' clipboard is left unchanged.
    ''' </summary>
    Private Sub btnClip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClip.Click
        If dataGridView.SelectedCells.Count > 0 Then System.Windows.Forms.Clipboard.SetDataObject(dataGridView.GetClipboardContent())
    End Sub

#Region "Idle timer functions"

    ''' <summary>
    ''' Disabling and re-enabling restarts the countdown from zero with the current
    ''' Globals.xgblTimerTimi2 value.
    ''' </summary>
    Private Sub UpDateTimer()
        timer1.Enabled = False
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' The idle time ran out, so the form closes and FormClosing runs its cleanup.
    ''' </summary>
    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick
        Close()
    End Sub

    ''' <summary>
    ''' Mouse movement over the form's own surface restarts the idle timer. Movement over child
    ''' controls raises their events, not this one.
    ''' </summary>
    Private Sub AlliriGotuskra_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        UpDateTimer()
    End Sub

#End Region

    ''' <summary>
    ''' In98 and In99 read and write ar(98) and ar(99), so the indicator can be tested by name or
    ''' through the array.
    ''' </summary>
    <IndicatorType>
    Private Property In98 As Char
        <IndicatorType>
        Get
            Return ar(98)
        End Get
        Set(ByVal value As Char)
            ar(98) = value
        End Set
    End Property

    <IndicatorType>
    Private Property In99 As Char
        <IndicatorType>
        Get
            Return ar(99)
        End Get
        Set(ByVal value As Char)
            ar(99) = value
        End Set
    End Property

    ''' <summary>
    ''' The date-part properties fix each value to its field width before storing it in dagsDMY.
    ''' </summary>
    <CharType(2)>
    Private Property Dagdmy As String
        <CharType(2)>
        Get
            Return dagsDMY.Dagdmy
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 2)
            dagsDMY.Dagdmy = value
        End Set
    End Property

    <CharType(1)>
    Private Property Strik1dmy As String
        <CharType(1)>
        Get
            Return dagsDMY.Strik1dmy
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 1)
            dagsDMY.Strik1dmy = value
        End Set
    End Property

    <CharType(2)>
    Private Property Mandmy As String
        <CharType(2)>
        Get
            Return dagsDMY.Mandmy
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 2)
            dagsDMY.Mandmy = value
        End Set
    End Property

    <CharType(1)>
    Private Property Strik2dmy As String
        <CharType(1)>
        Get
            Return dagsDMY.Strik2dmy
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 1)
            dagsDMY.Strik2dmy = value
        End Set
    End Property

    <CharType(4)>
    Private Property Ardmy As String
        <CharType(4)>
        Get
            Return dagsDMY.Ardmy
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 4)
            dagsDMY.Ardmy = value
        End Set
    End Property

    ''' <summary>
    ''' Sveitarfel, Gata and stgrhus read and write the parts of Stadgreinir, each fixed to four
    ''' characters on assignment.
    ''' </summary>
    <CharType(4)>
    Private Property Sveitarfel As String
        <CharType(4)>
        Get
            Return Stadgreinir.Sveitarfel
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 4)
            Stadgreinir.Sveitarfel = value
        End Set
    End Property

    ''' <summary>
    ''' Gata serves both as the IG0001L key and as the value written to mStadgr.
    ''' </summary>
    <CharType(4)>
    Private Property Gata As String
        <CharType(4)>
        Get
            Return Stadgreinir.Gata
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 4)
            Stadgreinir.Gata = value
        End Set
    End Property

    ''' <summary>
    ''' stgrhus is the house-number part compared with IGNUMF and IGNUMT and cut to three characters
    ''' for the odd/even test.
    ''' </summary>
    <CharType(4)>
    Private Property stgrhus As String
        <CharType(4)>
        Get
            Return Stadgreinir.stgrhus
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 4)
            Stadgreinir.stgrhus = value
        End Set
    End Property

    ''' <summary>
    ''' Creates the two data structures, blanks every character field to its declared width and
    ''' creates the two database files without opening them. It also creates and opens the memory
    ''' file and creates the two cell styles the constructor colours afterwards.
    ''' </summary>
    Private Sub InitializeFields()
        Stadgreinir = New Stadgreinir_DS
        dagsDMY = New dagsDMY_DS
        '* AM0108L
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
        ' File name, member and format settings are passed to the DBFile base; opening waits for
        ' the search.
        am0108l = New am0108l_f(Me, "amfil/am0108l", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        '*  IG0001L
        IGGATA = "                               "
        IGGATS = "          "
        IGNUMF = "    "
        IGNUMT = "    "
        IGFLOK = " "
        IGSTGR = "    "
        IG0001L = New IG0001L_f(Me, "IBFIL/IG0001L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        '*
        mKennitala = "          "
        mStadgr = "    "
        mGata = "                         "
        mSkyring = "          "
        ' MemFileAllir is created and opened here; MainForm_Load opens it again.
        MemFileAllir = New MemFileAllir_f(Me)
        MemFileAllir.Open()
        BakColorGrar = New System.Windows.Forms.DataGridViewCellStyle
        BakcolorHvitur = New System.Windows.Forms.DataGridViewCellStyle
        ekkitil = "0"c
        ekkitil2 = "0"c
        Wklukka = "        "
        wVarGertExcel = "0"c
        nlSnid = Environment.NewLine
        Wtimi = "                              "
        wVarGertExcel = "0"c
        Fannekki1 = "0"c
        xglbsvnr = "    "
        stgrslettodda = "   "
    End Sub

    ''' <summary>
    ''' Ten-character layout: Dagdmy at 0–1, Strik1dmy at 2, Mandmy at 3–4, Strik2dmy at 5 and Ardmy
    ''' at 6–9.
    ''' </summary>
    <DSBufferLength(10)>
    <DSLength(10)>
    Public NotInheritable Class dagsDMY_DS : Implements IDS2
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

        Sub New()
            Me.initFields()
        End Sub

        Public Sub initFields() Implements IDS2.initFields
            Dagdmy = "  "
            Strik1dmy = " "
            Mandmy = "  "
            Strik2dmy = " "
            Ardmy = "    "
        End Sub
        ''' <summary>
        ''' Copies each subfield into its fixed slot of a 10-character array, so the string always
        ''' has the full layout.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim _values(9) As Char
            FixedString.GetChars(Dagdmy, _values, 0, 2)
            FixedString.GetChars(Strik1dmy, _values, 2, 1)
            FixedString.GetChars(Mandmy, _values, 3, 2)
            FixedString.GetChars(Strik2dmy, _values, 5, 1)
            FixedString.GetChars(Ardmy, _values, 6, 4)
            Return New String(_values)
        End Function
        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function
        ''' <summary>
        ''' Builds the same 10-character string as Dump.
        ''' </summary>
        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim _values(9) As Char
            FixedString.GetChars(Dagdmy, _values, 0, 2)
            FixedString.GetChars(Strik1dmy, _values, 2, 1)
            FixedString.GetChars(Mandmy, _values, 3, 2)
            FixedString.GetChars(Strik2dmy, _values, 5, 1)
            FixedString.GetChars(Ardmy, _values, 6, 4)
            Return New String(_values)
        End Function
        ''' <summary>Load values from string. The string must be at least 10 characters long
        ''' </summary>
        Public Sub Load(ByVal str As String) Implements IDS2.Load
            ' Input shorter than 10 characters throws InvalidSourceLengthException; characters
            ' after the tenth are ignored.
            If str.Length < 10 Then
                Throw New InvalidSourceLengthException
            End If
            Dim _values(9) As Char
            str.CopyTo(0, _values, 0, 10)
            Dagdmy = FixedString.SetChars(Dagdmy, _values, 0, 2)
            Strik1dmy = FixedString.SetChars(Strik1dmy, _values, 2, 1)
            Mandmy = FixedString.SetChars(Mandmy, _values, 3, 2)
            Strik2dmy = FixedString.SetChars(Strik2dmy, _values, 5, 1)
            Ardmy = FixedString.SetChars(Ardmy, _values, 6, 4)
        End Sub
        '   *     Load values from string.  The string must be at least 10 characters long
        Public Sub LoadFromBuffer(ByVal str As String) Implements IDS2.LoadFromBuffer
            ' Same check and layout as Load: 10 characters needed, only the first 10 used.
            If str.Length < 10 Then
                Throw New InvalidSourceLengthException
            End If
            Dim _values(9) As Char
            str.CopyTo(0, _values, 0, 10)
            Dagdmy = FixedString.SetChars(Dagdmy, _values, 0, 2)
            Strik1dmy = FixedString.SetChars(Strik1dmy, _values, 2, 1)
            Mandmy = FixedString.SetChars(Mandmy, _values, 3, 2)
            Strik2dmy = FixedString.SetChars(Strik2dmy, _values, 5, 1)
            Ardmy = FixedString.SetChars(Ardmy, _values, 6, 4)
        End Sub

        ''' <summary>
        ''' Blanks every subfield to its width, as initFields does.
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
        ''' Passes each subfield to the program call under its qualified name
        ''' "dagsDMY.&lt;field&gt;" together with Rrnarray.
        ''' </summary>
        Public Sub ObjectToParm(ByVal pgm As As400Program, ByVal Rrnarray() As Integer, ByVal x As Integer) Implements IDS2.ObjectToParm
            pgm.ObjectToParm(Dagdmy, "dagsDMY.Dagdmy", Rrnarray)
            pgm.ObjectToParm(Strik1dmy, "dagsDMY.Strik1dmy", Rrnarray)
            pgm.ObjectToParm(Mandmy, "dagsDMY.Mandmy", Rrnarray)
            pgm.ObjectToParm(Strik2dmy, "dagsDMY.Strik2dmy", Rrnarray)
            pgm.ObjectToParm(Ardmy, "dagsDMY.Ardmy", Rrnarray)
        End Sub

        ''' <summary>
        ''' Reads each subfield back from the program call by the same qualified names used in
        ''' ObjectToParm.
        ''' </summary>
        Public Sub ParmToObject(ByVal pgm As As400Program, ByVal Rrnarray() As Integer, ByVal x As Integer) Implements IDS2.ParmToObject
            Dagdmy = Convert.ToString(pgm.ParmToObject(GetType(String), "dagsDMY.Dagdmy", Rrnarray))
            Strik1dmy = Convert.ToString(pgm.ParmToObject(GetType(String), "dagsDMY.Strik1dmy", Rrnarray))
            Mandmy = Convert.ToString(pgm.ParmToObject(GetType(String), "dagsDMY.Mandmy", Rrnarray))
            Strik2dmy = Convert.ToString(pgm.ParmToObject(GetType(String), "dagsDMY.Strik2dmy", Rrnarray))
            Ardmy = Convert.ToString(pgm.ParmToObject(GetType(String), "dagsDMY.Ardmy", Rrnarray))
        End Sub
    End Class

    '** Stadgreinir
    <DSBufferLength(12)>
    <DSLength(12)>
    Public NotInheritable Class Stadgreinir_DS : Implements IDS2
        ''' <summary>
        ''' Twelve-character layout: Sveitarfel at 0–3, Gata at 4–7 and stgrhus at 8–11.
        ''' </summary>
        <CharType(4)>
        Public Sveitarfel As String

        <CharType(4)>
        Public Gata As String

        <CharType(4)>
        Public stgrhus As String

        Sub New()
            Me.initFields()
        End Sub

        Public Sub initFields() Implements IDS2.initFields
            Sveitarfel = "    "
            Gata = "    "
            stgrhus = "    "
        End Sub
        ''' <summary>
        ''' Copies the three parts into their fixed slots of a 12-character array.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim _values(11) As Char
            FixedString.GetChars(Sveitarfel, _values, 0, 4)
            FixedString.GetChars(Gata, _values, 4, 4)
            FixedString.GetChars(stgrhus, _values, 8, 4)
            Return New String(_values)
        End Function
        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function
        ''' <summary>
        ''' Same 12-character string as Dump; the search dumps this before overlaying ATBTIL.
        ''' </summary>
        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim _values(11) As Char
            FixedString.GetChars(Sveitarfel, _values, 0, 4)
            FixedString.GetChars(Gata, _values, 4, 4)
            FixedString.GetChars(stgrhus, _values, 8, 4)
            Return New String(_values)
        End Function
        ''' <summary>Load values from string. The string must be at least 12 characters long
        ''' </summary>
        Public Sub Load(ByVal str As String) Implements IDS2.Load
            ' Input shorter than 12 characters throws InvalidSourceLengthException; characters
            ' after the twelfth are ignored.
            If str.Length < 12 Then
                Throw New InvalidSourceLengthException
            End If
            Dim _values(11) As Char
            str.CopyTo(0, _values, 0, 12)
            Sveitarfel = FixedString.SetChars(Sveitarfel, _values, 0, 4)
            Gata = FixedString.SetChars(Gata, _values, 4, 4)
            stgrhus = FixedString.SetChars(stgrhus, _values, 8, 4)
        End Sub
        '   *     Load values from string.  The string must be at least 12 characters long
        Public Sub LoadFromBuffer(ByVal str As String) Implements IDS2.LoadFromBuffer
            ' Same check and layout as Load. The search calls it with ATBTIL laid over the dump,
            ' so the first 12 characters of ATBTIL fill the three parts.
            If str.Length < 12 Then
                Throw New InvalidSourceLengthException
            End If
            Dim _values(11) As Char
            str.CopyTo(0, _values, 0, 12)
            Sveitarfel = FixedString.SetChars(Sveitarfel, _values, 0, 4)
            Gata = FixedString.SetChars(Gata, _values, 4, 4)
            stgrhus = FixedString.SetChars(stgrhus, _values, 8, 4)
        End Sub

        Public Sub Clear() Implements IDS2.Clear
            Sveitarfel = "    "
            Gata = "    "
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
        ''' Passes Sveitarfel, Gata and stgrhus to the program call under
        ''' "Stadgreinir.&lt;field&gt;" names.
        ''' </summary>
        Public Sub ObjectToParm(ByVal pgm As As400Program, ByVal Rrnarray() As Integer, ByVal x As Integer) Implements IDS2.ObjectToParm
            pgm.ObjectToParm(Sveitarfel, "Stadgreinir.Sveitarfel", Rrnarray)
            pgm.ObjectToParm(Gata, "Stadgreinir.Gata", Rrnarray)
            pgm.ObjectToParm(stgrhus, "Stadgreinir.stgrhus", Rrnarray)
        End Sub

        ''' <summary>
        ''' Reads the three parts back by the same qualified names.
        ''' </summary>
        Public Sub ParmToObject(ByVal pgm As As400Program, ByVal Rrnarray() As Integer, ByVal x As Integer) Implements IDS2.ParmToObject
            Sveitarfel = Convert.ToString(pgm.ParmToObject(GetType(String), "Stadgreinir.Sveitarfel", Rrnarray))
            Gata = Convert.ToString(pgm.ParmToObject(GetType(String), "Stadgreinir.Gata", Rrnarray))
            stgrhus = Convert.ToString(pgm.ParmToObject(GetType(String), "Stadgreinir.stgrhus", Rrnarray))
        End Sub
    End Class

    ''' <summary>
    ''' Binds am0108l to the form: the overrides copy record format AM0001P1 between the DataGate
    ''' buffer and the form's AT fields.
    ''' </summary>
    Private Class am0108l_f
        Inherits DBFile

        Private buffer As a.AM0108L
        Private parent As AllirIGotuskra
        Public KeyAM0001P1 As a.AM0108L.AM0001P1.Key
        Public KezAM0001P1 As a.AM0108L.AM0001P1.Key

        Public Sub New(ByVal parentForm As AllirIGotuskra, ByVal fileName As String, ByVal memberName As String, ByVal waitRecord As Integer, ByVal formatName As String, ByVal netFormat As Boolean, ByVal blockFactor As Integer, ByVal commitLevel As String, ByVal accessPath As String, ByVal nameType As String, ByVal addRecords As Boolean, ByVal reuse As Boolean, ByVal onOpen As System.Action)
            MyBase.New("am0108l", fileName, memberName, waitRecord, formatName, netFormat, blockFactor, commitLevel, accessPath, nameType, addRecords, reuse, onOpen)
            parent = parentForm
        End Sub

        ''' <summary>
        ''' Creates the record buffer and both key objects here, not in the constructor; the search
        ''' fills KeyAM0001P1 before its Seek.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New a.AM0108L()
            KeyAM0001P1 = New a.AM0108L.AM0001P1.Key()
            KezAM0001P1 = New a.AM0108L.AM0001P1.Key()
            Return buffer
        End Function

        ''' <summary>
        ''' Copies every form field into the record buffer, in the direction used for output.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal formatName As String)
            Dim record As a.AM0108L.AM0001P1 = buffer.RecordAM0001P1
            Dim owner As AllirIGotuskra = parent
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
        ''' Upper-cases the caller's fieldNames in place, then copies only the named fields. The Do
        ''' loop runs before its test, so it expects at least one name.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal formatName As String, ByVal fieldNames As String())
            Dim record As a.AM0108L.AM0001P1 = buffer.RecordAM0001P1
            Dim owner As AllirIGotuskra = parent
            Dim index As Integer = 0
            Do
                fieldNames(index) = fieldNames(index).ToUpper()
                index += 1
            Loop While index < fieldNames.Length
            If Array.IndexOf(fieldNames, "ATEINK") >= 0 Then record.ATEINK = owner.ATEINK
            If Array.IndexOf(fieldNames, "ATKENN") >= 0 Then record.ATKENN = owner.ATKENN
            If Array.IndexOf(fieldNames, "ATNAFN") >= 0 Then record.ATNAFN = owner.ATNAFN
            If Array.IndexOf(fieldNames, "ATRANA") >= 0 Then record.ATRANA = owner.ATRANA
            If Array.IndexOf(fieldNames, "ATHEIM") >= 0 Then record.ATHEIM = owner.ATHEIM
            If Array.IndexOf(fieldNames, "ATHEIT") >= 0 Then record.ATHEIT = owner.ATHEIT
            If Array.IndexOf(fieldNames, "ATPONR") >= 0 Then record.ATPONR = owner.ATPONR
            If Array.IndexOf(fieldNames, "ATFDAG") >= 0 Then record.ATFDAG = owner.ATFDAG
            If Array.IndexOf(fieldNames, "ATFMAN") >= 0 Then record.ATFMAN = owner.ATFMAN
            If Array.IndexOf(fieldNames, "ATFART") >= 0 Then record.ATFART = owner.ATFART
            If Array.IndexOf(fieldNames, "ATKYN") >= 0 Then record.ATKYN = owner.ATKYN
            If Array.IndexOf(fieldNames, "ATFJSK") >= 0 Then record.ATFJSK = owner.ATFJSK
            If Array.IndexOf(fieldNames, "ATHJU") >= 0 Then record.ATHJU = owner.ATHJU
            If Array.IndexOf(fieldNames, "ATMAKI") >= 0 Then record.ATMAKI = owner.ATMAKI
            If Array.IndexOf(fieldNames, "ATUMBM") >= 0 Then record.ATUMBM = owner.ATUMBM
            If Array.IndexOf(fieldNames, "ATSOKN") >= 0 Then record.ATSOKN = owner.ATSOKN
            If Array.IndexOf(fieldNames, "ATBANN") >= 0 Then record.ATBANN = owner.ATBANN
            If Array.IndexOf(fieldNames, "ATKEVI") >= 0 Then record.ATKEVI = owner.ATKEVI
            If Array.IndexOf(fieldNames, "ATBTIL") >= 0 Then record.ATBTIL = owner.ATBTIL
            If Array.IndexOf(fieldNames, "ATAFDR") >= 0 Then record.ATAFDR = owner.ATAFDR
            If Array.IndexOf(fieldNames, "ATDAGS") >= 0 Then record.ATDAGS = owner.ATDAGS
            If Array.IndexOf(fieldNames, "ATSVFE") >= 0 Then record.ATSVFE = owner.ATSVFE
            If Array.IndexOf(fieldNames, "ATREKF") >= 0 Then record.ATREKF = owner.ATREKF
            If Array.IndexOf(fieldNames, "ATREK2") >= 0 Then record.ATREK2 = owner.ATREK2
            If Array.IndexOf(fieldNames, "ATSEMI") >= 0 Then record.ATSEMI = owner.ATSEMI
            If Array.IndexOf(fieldNames, "ATPOHO") >= 0 Then record.ATPOHO = owner.ATPOHO
            If Array.IndexOf(fieldNames, "ATPOPO") >= 0 Then record.ATPOPO = owner.ATPOPO
            If Array.IndexOf(fieldNames, "ATSVF2") >= 0 Then record.ATSVF2 = owner.ATSVF2
            If Array.IndexOf(fieldNames, "ATSVF3") >= 0 Then record.ATSVF3 = owner.ATSVF3
            If Array.IndexOf(fieldNames, "ATAVGR") >= 0 Then record.ATAVGR = owner.ATAVGR
            If Array.IndexOf(fieldNames, "ATISAT") >= 0 Then record.ATISAT = owner.ATISAT
            If Array.IndexOf(fieldNames, "ATVASK") >= 0 Then record.ATVASK = owner.ATVASK
            If Array.IndexOf(fieldNames, "ATDABR") >= 0 Then record.ATDABR = owner.ATDABR
            If Array.IndexOf(fieldNames, "ATADSE") >= 0 Then record.ATADSE = owner.ATADSE
            If Array.IndexOf(fieldNames, "ATSILO") >= 0 Then record.ATSILO = owner.ATSILO
            If Array.IndexOf(fieldNames, "ATL112") >= 0 Then record.ATL112 = owner.ATL112
            If Array.IndexOf(fieldNames, "ATNYSK") >= 0 Then record.ATNYSK = owner.ATNYSK
            If Array.IndexOf(fieldNames, "ATNYRA") >= 0 Then record.ATNYRA = owner.ATNYRA
            If Array.IndexOf(fieldNames, "ATKDAG") >= 0 Then record.ATKDAG = owner.ATKDAG
        End Sub

        ''' <summary>
        ''' After each read, copies the record into the form's AT fields; this is how ATBTIL, ATKENN
        ''' and ATHEIM reach the search loop.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim record As a.AM0108L.AM0001P1 = buffer.RecordAM0001P1
            Dim owner As AllirIGotuskra = parent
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
        ''' Resets every non-key field to blanks or zero; ATFART is reset only when keepKeys is
        ''' False.
        ''' </summary>
        Friend Sub ClearAM0001P1(ByVal keepKeys As Boolean, ByVal clearFields As Boolean)
            Dim owner As AllirIGotuskra = parent
            If Not keepKeys Then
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
    ''' Binds IG0001L to the form in the same way, for record format IG0000P1 and the form's IG
    ''' fields.
    ''' </summary>
    Private Class IG0001L_f
        Inherits DBFile

        Private buffer As FileDataSets.AllirIGotuskra_IG0001L
        Private parent As AllirIGotuskra
        Public KeyIG0000P1 As FileDataSets.AllirIGotuskra_IG0001L.IG0000P1.Key
        Public KezIG0000P1 As FileDataSets.AllirIGotuskra_IG0001L.IG0000P1.Key

        Public Sub New(ByVal parentForm As AllirIGotuskra, ByVal fileName As String, ByVal memberName As String, ByVal waitRecord As Integer, ByVal formatName As String, ByVal netFormat As Boolean, ByVal blockFactor As Integer, ByVal commitLevel As String, ByVal accessPath As String, ByVal nameType As String, ByVal addRecords As Boolean, ByVal reuse As Boolean, ByVal onOpen As System.Action)
            MyBase.New("IG0001L", fileName, memberName, waitRecord, formatName, netFormat, blockFactor, commitLevel, accessPath, nameType, addRecords, reuse, onOpen)
            parent = parentForm
        End Sub

        ''' <summary>
        ''' Creates the buffer and the key objects; the search sets KeyIG0000P1.IGSTGR before each
        ''' Seek.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New FileDataSets.AllirIGotuskra_IG0001L()
            KeyIG0000P1 = New FileDataSets.AllirIGotuskra_IG0001L.IG0000P1.Key()
            KezIG0000P1 = New FileDataSets.AllirIGotuskra_IG0001L.IG0000P1.Key()
            Return buffer
        End Function

        ''' <summary>
        ''' Copies every IG field from the form into the record buffer.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal formatName As String)
            Dim record As FileDataSets.AllirIGotuskra_IG0001L.IG0000P1 = buffer.RecordIG0000P1
            Dim owner As AllirIGotuskra = parent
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
        ''' Upper-cases fieldNames in place and copies only the named IG fields; at least one name
        ''' is expected.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal formatName As String, ByVal fieldNames As String())
            Dim record As FileDataSets.AllirIGotuskra_IG0001L.IG0000P1 = buffer.RecordIG0000P1
            Dim owner As AllirIGotuskra = parent
            Dim index As Integer = 0
            Do
                fieldNames(index) = fieldNames(index).ToUpper()
                index += 1
            Loop While index < fieldNames.Length
            If Array.IndexOf(fieldNames, "IGGATA") >= 0 Then record.IGGATA = owner.IGGATA
            If Array.IndexOf(fieldNames, "IGGATS") >= 0 Then record.IGGATS = owner.IGGATS
            If Array.IndexOf(fieldNames, "IGNUMF") >= 0 Then record.IGNUMF = owner.IGNUMF
            If Array.IndexOf(fieldNames, "IGNUMT") >= 0 Then record.IGNUMT = owner.IGNUMT
            If Array.IndexOf(fieldNames, "IGFLOK") >= 0 Then record.IGFLOK = owner.IGFLOK
            If Array.IndexOf(fieldNames, "IGHVER") >= 0 Then record.IGHVER = owner.IGHVER
            If Array.IndexOf(fieldNames, "IGSTGR") >= 0 Then record.IGSTGR = owner.IGSTGR
            If Array.IndexOf(fieldNames, "IGLEIK") >= 0 Then record.IGLEIK = owner.IGLEIK
            If Array.IndexOf(fieldNames, "IGSKOL") >= 0 Then record.IGSKOL = owner.IGSKOL
            If Array.IndexOf(fieldNames, "IGKJOR") >= 0 Then record.IGKJOR = owner.IGKJOR
            If Array.IndexOf(fieldNames, "IGKOD1") >= 0 Then record.IGKOD1 = owner.IGKOD1
            If Array.IndexOf(fieldNames, "IGKOD2") >= 0 Then record.IGKOD2 = owner.IGKOD2
            If Array.IndexOf(fieldNames, "IGKOD3") >= 0 Then record.IGKOD3 = owner.IGKOD3
            If Array.IndexOf(fieldNames, "IGKOD4") >= 0 Then record.IGKOD4 = owner.IGKOD4
        End Sub

        ''' <summary>
        ''' After each read, refreshes IGSTGR, IGFLOK, IGNUMF and IGNUMT, which the counting loop
        ''' tests, along with the other IG fields.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim record As FileDataSets.AllirIGotuskra_IG0001L.IG0000P1 = buffer.RecordIG0000P1
            Dim owner As AllirIGotuskra = parent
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
        ''' Resets the IG fields to blanks or zero; the key IGSTGR is reset only when keepKeys is
        ''' False.
        ''' </summary>
        Friend Sub ClearIG0000P1(ByVal keepKeys As Boolean, ByVal clearFields As Boolean)
            Dim owner As AllirIGotuskra = parent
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
    ''' Memory file of mismatch rows. Writes take the form's m fields, and chains by relative record
    ''' number give them back.
    ''' </summary>
    Private Class MemFileAllir_f
        Inherits MemoryFile

        Private buffer As MemoryDataSets.AllirIGotuskra_MemFileAllir
        Private parent As AllirIGotuskra

        Public Sub New(ByVal parentForm As AllirIGotuskra)
            MyBase.New("MemFileAllir")
            parent = parentForm
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New MemoryDataSets.AllirIGotuskra_MemFileAllir()
            Return buffer
        End Function

        ''' <summary>
        ''' Trims trailing blanks before storing, so "Ekki til  " is kept as "Ekki til" in the grid.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal formatName As String)
            Dim record As MemoryDataSets.AllirIGotuskra_MemFileAllir.MemFileFmt1 = buffer.RecordMemFileFmt1
            Dim owner As AllirIGotuskra = parent
            record.mKennitala = owner.mKennitala.TrimEnd()
            record.mStadgr = owner.mStadgr.TrimEnd()
            record.mGata = owner.mGata.TrimEnd()
            record.mSkyring = owner.mSkyring.TrimEnd()
            record.mRRN1 = owner.mRRN1
        End Sub

        ''' <summary>
        ''' Upper-cases fieldNames in place and copies only the named m fields, trimmed like
        ''' populateBuffer.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal formatName As String, ByVal fieldNames As String())
            Dim record As MemoryDataSets.AllirIGotuskra_MemFileAllir.MemFileFmt1 = buffer.RecordMemFileFmt1
            Dim owner As AllirIGotuskra = parent
            Dim index As Integer = 0
            Do
                fieldNames(index) = fieldNames(index).ToUpper()
                index += 1
            Loop While index < fieldNames.Length
            If Array.IndexOf(fieldNames, "MKENNITALA") >= 0 Then record.mKennitala = owner.mKennitala.TrimEnd()
            If Array.IndexOf(fieldNames, "MSTADGR") >= 0 Then record.mStadgr = owner.mStadgr.TrimEnd()
            If Array.IndexOf(fieldNames, "MGATA") >= 0 Then record.mGata = owner.mGata.TrimEnd()
            If Array.IndexOf(fieldNames, "MSKYRING") >= 0 Then record.mSkyring = owner.mSkyring.TrimEnd()
            If Array.IndexOf(fieldNames, "MRRN1") >= 0 Then record.mRRN1 = owner.mRRN1
        End Sub

        ''' <summary>
        ''' Pads each stored value back to its fixed width (10, 4, 25 and 10), undoing the trimming
        ''' done on write.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim record As MemoryDataSets.AllirIGotuskra_MemFileAllir.MemFileFmt1 = buffer.RecordMemFileFmt1
            Dim owner As AllirIGotuskra = parent
            owner.mKennitala = FixedString.AdjustRightLength(record.mKennitala, 10)
            owner.mStadgr = FixedString.AdjustRightLength(record.mStadgr, 4)
            owner.mGata = FixedString.AdjustRightLength(record.mGata, 25)
            owner.mSkyring = FixedString.AdjustRightLength(record.mSkyring, 10)
            owner.mRRN1 = record.mRRN1
        End Sub

        ''' <summary>
        ''' Blanks the m fields and zeroes mRRN1 only when clearFields is True.
        ''' </summary>
        Friend Sub ClearMemFileFmt1(ByVal keepKeys As Boolean, ByVal clearFields As Boolean)
            Dim owner As AllirIGotuskra = parent
            If clearFields Then
                owner.mKennitala = "          "
                owner.mStadgr = "    "
                owner.mGata = "                         "
                owner.mSkyring = "          "
                owner.mRRN1 = 0D
            End If
        End Sub
    End Class

End Class
End Namespace
