' Builds a list of people from AM0002L whose ATSVFE and the first four characters of ATADSE relate
' to Globals.xglbsvnr in one of two ways, chosen by Globals.xglbAdSeturAdgerd being "U" or "I",
' shows the list in a grid and can copy it to a new Excel workbook. MainForm_Load positions
' AM0002L. The list button then reads AM0002L in sequence, looks up AM0005P and AM0030P for each
' match (AM0030P through FinnaUrHusaskra and shared Globals fields), and writes one row per match
' to the in-memory file MemFileAdsetur. The Excel button reads that memory file back by record
' number, from 1 to MemRecFjoldi, and writes one sheet row per record. The nested _f classes copy
' values between the form's AT, AP, AH and m fields and each file's record buffer, so every read
' or write goes through those form fields, while a timer closes the form unless mouse movement
' keeps restarting it.
Imports ASNA.VisualRPG.Runtime
Imports FileDefinitions
Imports MemoryFileDefinitions
Imports Excel = Microsoft.Office.Interop.Excel

Namespace PelsaTix
Partial Class Adsetur
    Inherits System.Windows.Forms.Form

#Region " DEFINITION SECTION"

    ''' <summary>
    ''' Indicator array of 100 flags, all set to "0" in the constructor. Element 99 receives the
    ''' AM0002L read indicator and element 98 the memory-file read indicator, and In99 and In98 read
    ''' them back.
    ''' </summary>
    <DimArrayType(New Integer() {100})> _
    <IndicatorType> _
    Protected c As Char() = New Char(99) {}
    <IndicatorType> _
    Protected d As Char = "0"c
    <IndicatorType> _
    Protected f As Char = "0"c

    ''' <summary>
    ''' AT fields hold the current AM0002L record. populateFields fills all of them after each read
    ''' and populateBuffer copies all of them back, so each record operation on AM0002L replaces the
    ''' whole set. Packed decimals keep the digit counts in their attributes, e.g. ATKENN holds up
    ''' to 10 digits.
    ''' </summary>
    <CharType(1)> _
    Private ATEINK As String
    <FixedDecimalType2(10, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private ATKENN As Decimal
    <CharType(31)> _
    Private ATNAFN As String
    <CharType(31)> _
    Private ATRANA As String
    <CharType(21)> _
    Private ATHEIM As String
    <CharType(21)> _
    Private ATHEIT As String
    <FixedDecimalType2(3, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private ATPONR As Decimal
    <FixedDecimalType2(2, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private ATFDAG As Decimal
    <FixedDecimalType2(2, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private ATFMAN As Decimal
    <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private ATFART As Decimal
    <CharType(1)> _
    Private ATKYN As String
    <FixedDecimalType2(10, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private ATFJSK As Decimal
    <CharType(1)> _
    Private ATHJU As String
    <FixedDecimalType2(10, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private ATMAKI As Decimal
    <FixedDecimalType2(10, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private ATUMBM As Decimal
    <CharType(3)> _
    Private ATSOKN As String
    <CharType(1)> _
    Private ATBANN As String
    <FixedDecimalType2(10, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private ATKEVI As Decimal
    <CharType(31)> _
    Private ATBTIL As String
    <CharType(4)> _
    Private ATAFDR As String
    <FixedDecimalType2(6, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private ATDAGS As Decimal
    <CharType(4)> _
    Private ATSVFE As String
    <CharType(1)> _
    Private ATREKF As String
    <CharType(2)> _
    Private ATREK2 As String
    <CharType(16)> _
    Private ATSEMI As String
    <FixedDecimalType2(5, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private ATPOHO As Decimal
    <FixedDecimalType2(3, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private ATPOPO As Decimal
    <CharType(4)> _
    Private ATSVF2 As String
    <CharType(4)> _
    Private ATSVF3 As String
    <FixedDecimalType2(3, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private ATAVGR As Decimal
    <CharType(5)> _
    Private ATISAT As String
    <CharType(10)> _
    Private ATVASK As String
    <FixedDecimalType2(6, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private ATDABR As Decimal
    <CharType(12)> _
    Private ATADSE As String
    <CharType(12)> _
    Private ATSILO As String
    <CharType(12)> _
    Private ATL112 As String
    <FixedDecimalType2(6, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private ATNYSK As Decimal
    <CharType(1)> _
    Private ATNYRA As String
    <FixedDecimalType2(6, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private ATKDAG As Decimal
    ''' <summary>
    ''' Keyed file over record format AM0001P1, positioned in MainForm_Load and read in sequence in
    ''' btnUtlistun_Click.
    ''' </summary>
    Private AM0002L As DBFile

    ''' <summary>
    ''' AP fields receive the AM0005P record. Both the list loop and FinnaUrHusaskra chain to this
    ''' file, so each chain overwrites the APPOST left by the one before.
    ''' </summary>
    <FixedDecimalType2(3, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> _
    Private APPONR As Decimal
    <CharType(21)> _
    Private APPOST As String
    <FixedDecimalType2(3, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> _
    Private APUMBO As Decimal
    ''' <summary>
    ''' Opened on the first run of the list button, not at load.
    ''' </summary>
    Private AM0005P As DBFile

    ''' <summary>
    ''' AH fields receive the AM0030P record chained by AHLOGK in FinnaUrHusaskra; AHHEIM and AHPONR
    ''' feed the Globals fields that become the residence columns.
    ''' </summary>
    <CharType(12)> _
    Private AHLOGK As String
    <CharType(21)> _
    Private AHHEIM As String
    <CharType(4)> _
    Private AHSVFE As String
    <FixedDecimalType2(3, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> _
    Private AHPONR As Decimal
    ''' <summary>
    ''' Like AM0005P, opened when the list button is first pressed.
    ''' </summary>
    Private AM0030P As DBFile

    ''' <summary>
    ''' m fields make up one MemFileAdsetur row: btnUtlistun_Click fills them before each Write, and
    ''' ChainRRN in btnExcel_Click refills them from a stored row. Widths match the formatted
    ''' values, e.g. mKtal is 11 for six digits, a dash and four digits.
    ''' </summary>
    <CharType(11)> _
    Private mKtal As String
    <CharType(31)> _
    Private mNafn As String
    <CharType(21)> _
    Private mHeim As String
    <CharType(3)> _
    Private mPonr As String
    <CharType(21)> _
    Private mPostfang As String
    <CharType(14)> _
    Private mAdseturskodi As String
    <CharType(21)> _
    Private mAdsetur As String
    <CharType(3)> _
    Private mPonrAdseturs As String
    <CharType(21)> _
    Private mPostAdseturs As String
    ''' <summary>
    ''' Running count of matched rows. It is stored in each memory row as that row's number and, at
    ''' the end, gives the number of rows to read back; its five digits cap it at 99999.
    ''' </summary>
    <FixedDecimalType2(5, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> _
    Private mRRN1 As Decimal
    ''' <summary>
    ''' In-memory file whose DataSet backs the grid and whose rows the Excel export reads back by
    ''' record number.
    ''' </summary>
    Private MemFileAdsetur As MemoryFile

    ''' <summary>
    ''' Cell styles created in InitStructures and given gray and white backgrounds in the
    ''' constructor.
    ''' </summary>
    Private BakColorGrar As System.Windows.Forms.DataGridViewCellStyle
    Private BakcolorHvitur As System.Windows.Forms.DataGridViewCellStyle

    ''' <summary>
    ''' Shared not-found flag. It is set from the %eof or %notfound thread slot after a read, and it
    ''' is passed as the indicator to the AM0005P chain in the list loop, so several steps write it
    ''' in turn.
    ''' </summary>
    <IndicatorType> _
    Private ekkitil As Char

    ''' <summary>
    ''' Time stamp taken when the Excel export starts; Wklukka and Wtimi hold its time text.
    ''' </summary>
    <DateTimeTypeAttribute2(2, 0, 0)> _
    Public wklukkudagur As System.DateTime
    <CharType(8)> _
    Private Wklukka As String
    <FixedDecimalType2(8, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> _
    Private wDagur As Decimal

    'Excel
    <IndicatorType> _
    Private wVarGertExcel As Char

#End Region

    ''' <summary>
    ''' Excel automation objects created in btnExcel_Click; xlRange is reassigned for each block
    ''' that gets formatted.
    ''' </summary>
    Private xlApp As Excel.Application
    Private xlBook As Excel.Workbook
    Private xlRange As Excel.Range
    Private xlSheet As Excel.Worksheet
    Private ai As String

    <CharType(30)> _
    Private Wtimi As String

    ''' <summary>
    ''' Row count copied from mRRN1 after the list run. btnExcel_Click uses it as the progress
    ''' maximum and as the last record number to read.
    ''' </summary>
    <FixedDecimalType2(5, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> _
    Private MemRecFjoldi As Decimal
    ''' <summary>
    ''' Twelve-character structure reached through the stgrsvf, stgrsta and stgrhus properties.
    ''' </summary>
    Private stadgr As stadgr_DS

    ''' <summary>
    ''' The indicator array is filled before InitStructures runs. InitStructures creates the file
    ''' objects and the two cell styles that the lines below set, and InitializeComponent then
    ''' creates the controls.
    ''' </summary>
    Public Sub New()
        For index As Integer = 0 To 99
            c(index) = "0"c
        Next
        InitStructures()
        InitializeComponent()

        '***Mála með hvítu eða gráu til skiptis í gridview
        BakColorGrar.BackColor = Color.LightGray
        BakcolorHvitur.BackColor = Color.White
        Me.Font = SystemFonts.IconTitleFont
        ' MainForm_FormClosing removes this handler again; until then the static SystemEvents
        ' event holds a reference to the form.
        AddHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf Me.SystemEvents_UserPreferenceChanged

    End Sub

    ''' <summary>
    ''' Starts the idle timer, opens the memory file and AM0002L, sets the captions for the mode,
    ''' and positions AM0002L so that the first ReadSeq in btnUtlistun_Click starts at the key
    ''' chosen here.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Start()

        CenterToScreen()
        Cursor = Cursors.WaitCursor
        MemFileAdsetur.Open()
        AM0002L.Open(Globals.ValneroDB, CType(128, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        ' Mode "U" sets the key to Globals.xglbsvnr, so reading starts at that ATSVFE value; the
        ' list loop stops as soon as ATSVFE changes.
        If HelperFunctions.CompareStrings(Globals.xglbAdSeturAdgerd, "U") = 0 Then
            Me.Text = "Íbúasýn - Aðilar með lögheimili í sveitarfélaginu en aðsetur utan þess"
            lblFyrirsogn.Text = "Aðilar með aðsetur utan sveitarfélags"
            lblTexti.Text = "Hér er hægt að lista upp aðila sem hafa aðsetur annars staðar en í sveitarfélaginu"
            '**** Setja upp að velja bara þá sem hafa lögheimili hérna
            '***        Lesa með breytu þar sem sveitarfélag = Xglbsvnr   
            With DirectCast(AM0002L, AM0002L_f).KeyAM0001P1
                .ATSVFE = Globals.xglbsvnr
                .KeyPartCount = 1
            End With
            AM0002L.Seek("*FILE", DirectCast(AM0002L, AM0002L_f).KeyAM0001P1, 47)
        Else
            Me.Text = "Íbúasýn - Aðilar með aðsetur í sveitarfélaginu en lögheimilil utan þess"
            lblFyrirsogn.Text = " Aðilar með aðsetur í sveitarfélaginu"
            lblTexti.Text = "Hér er hægt að lista upp aðila sem hafa aðsetur hér í sveitarfélaginu"
            ' Any other mode value uses a key of four null characters. This places reading at the
            ' low end of the key, so the list loop scans the file from its start and tests each
            ' record.
            With DirectCast(AM0002L, AM0002L_f).KeyAM0001P1
                .ATSVFE = "".PadLeft(4, ChrW(0))
                .KeyPartCount = 1
            End With
            AM0002L.Seek("*FILE", DirectCast(AM0002L, AM0002L_f).KeyAM0001P1, 47)
        End If

        btnUtlistun.Focus()

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reapplies the icon title font when window-related user preferences change, keeping the font
    ''' set in the constructor in step with system settings.
    ''' </summary>
    Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As Object, ByVal e As Microsoft.Win32.UserPreferenceChangedEventArgs)
        If e.Category = Microsoft.Win32.UserPreferenceCategory.Window Then
            Font = SystemFonts.IconTitleFont
        End If
    End Sub

    ''' <summary>
    ''' Closes all three data files and unhooks the preference handler. Setting xlApp to Nothing
    ''' only drops this form's reference; no Quit is called, so an exported workbook stays open in
    ''' Excel.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '*** Loka gögnunum               
        AM0002L.Close()
        AM0005P.Close()
        AM0030P.Close()

        If wVarGertExcel = "1"c Then
            xlApp = Nothing
        End If
        RemoveHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf Me.SystemEvents_UserPreferenceChanged
    End Sub

    ''' <summary>
    ''' Builds the list. Each run clears MemFileAdsetur, restarts numbering at 1, reads AM0002L from
    ''' where MainForm_Load positioned it, and writes one memory row per record that passes the
    ''' mode's test. The button is disabled here, and this method does not enable it again.
    ''' </summary>
    Private Sub btnUtlistun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUtlistun.Click
        Dim wKennitala As String = "          "
        '***
        Cursor = Cursors.WaitCursor
        btnUtlistun.Enabled = False
        lblTeljatexti.Visible = True
        LblTeljari.Visible = True

        progressBar1.Visible = True
        progressBar1.Minimum = 0
        ' The maximum is fixed at 200, but the bar steps once per record read;
        ' ProgressBar.PerformStep stops at Maximum, so with more records the bar simply stays
        ' full.
        progressBar1.Maximum = 200
        progressBar1.Step = 1

        ' The lookup files are opened on the first run and left open for later runs; FormClosing
        ' closes them.
        If AM0030P.IsOpen = False Then
            AM0030P.Open(Globals.ValneroDB, CType(128, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        End If
        If AM0005P.IsOpen = False Then
            AM0005P.Open(Globals.ValneroDB, CType(128, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        End If

        LblTeljari.Text = " "
        LblTeljari.Visible = True
        lblTeljatexti.Visible = True

        ' Clearing the memory file first keeps rows from an earlier run out of the grid and the
        ' export.
        MemFileAdsetur.ClearFileData()

        mRRN1 = 0

        ekkitil = "0"c
        ' Priming read: ReadSeq fills the AT fields, and the runtime records end of file in the
        ' %eof thread data slot. The next line turns that into ekkitil, which is "1" at end of
        ' file, so an empty or exhausted file skips the loop.
        AM0002L.ReadSeq("*FILE", True, False, c(99))
        ekkitil = If(ekkitil = "0"c AndAlso Not Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), "0"c, "1"c)
        Do While ekkitil = "0"c
            ' ******* Passa að sækja réttu aðila
            If (HelperFunctions.CompareStrings(Globals.xglbAdSeturAdgerd, "U") = 0 AndAlso HelperFunctions.CompareStrings(ATSVFE, Globals.xglbsvnr) = 0 AndAlso HelperFunctions.CompareStrings(ATAFDR, "    ") = 0 AndAlso HelperFunctions.CompareStrings(HelperFunctions.DoBuiltInSubSt(ATADSE, 1, 4), Globals.xglbsvnr) <> 0) _
                OrElse (HelperFunctions.CompareStrings(Globals.xglbAdSeturAdgerd, "I") = 0 AndAlso HelperFunctions.CompareStrings(ATSVFE, Globals.xglbsvnr) <> 0 AndAlso HelperFunctions.CompareStrings(ATAFDR, "    ") = 0 AndAlso HelperFunctions.CompareStrings(HelperFunctions.DoBuiltInSubSt(ATADSE, 1, 4), Globals.xglbsvnr) = 0) Then
                ' Reached only for a match. Mode "U" needs ATSVFE equal to xglbsvnr and the first
                ' four characters of ATADSE different from it; mode "I" needs the reverse, and
                ' both need ATAFDR to be four blanks. Example: with xglbsvnr "1000", a mode "U"
                ' record with ATSVFE "1000" and ATADSE starting "2000" is kept. The 10-digit
                ' ATKENN then replaces all ten characters of wKennitala.
                wKennitala = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ATKENN, 10, 0), wKennitala)
                ' Splits the ten characters into 6 and 4 with a dash, e.g. 1234567890 gives
                ' "123456-7890", the full 11 characters of mKtal.
                mKtal = FixedString.AdjustRightLength(HelperFunctions.DoBuiltInSubSt(wKennitala, 1, 6) & "-" & HelperFunctions.DoBuiltInSubSt(wKennitala, 7, 4), 11)
                mNafn = FixedString.AdjustRightLength(ATNAFN.Trim(), 31)
                mHeim = ATHEIM
                ' ATPONR as three digit characters for the memory row.
                mPonr = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ATPONR, 3, 0), mPonr)

                '****       Sækja Póstnúmer og póstfang
                With DirectCast(AM0005P, AM0005P_f).KeyAM0005P1
                    .APPONR = ATPONR
                    .KeyPartCount = 1
                End With
                ' Chains AM0005P by ATPONR with ekkitil as the indicator, so ekkitil is "1" when
                ' no record exists for that number. The postal name is copied straight away
                ' because FinnaUrHusaskra chains this file again and overwrites APPOST.
                AM0005P.ChainKey("*FILE", DirectCast(AM0005P, AM0005P_f).KeyAM0005P1, False, ekkitil)
                If ekkitil = "0"c Then
                    mPostfang = APPOST
                Else
                    ' No AM0005P record for ATPONR, so the fixed not-found text takes the place of
                    ' APPOST.
                    mPostfang = "Ekki til             "
                End If
                ' ATADSE's twelve characters in three groups of four joined by dashes, e.g.
                ' "AAAABBBBCCCC" becomes "AAAA-BBBB-CCCC", which fills the 14 characters of
                ' mAdseturskodi.
                mAdseturskodi = FixedString.AdjustRightLength(HelperFunctions.DoBuiltInSubSt(ATADSE, 1, 4) & "-" & HelperFunctions.DoBuiltInSubSt(ATADSE, 5, 4) & "-" & HelperFunctions.DoBuiltInSubSt(ATADSE, 9, 4), 14)

                ' FinnaUrHusaskra works only through these Globals fields: the code to look up
                ' goes into xglbAdseturskodi, and the three result fields are reset to blanks
                ' before the call. Every branch of FinnaUrHusaskra then sets all three.
                Globals.xglbAdseturskodi = ATADSE
                Globals.xglbAdseturheim = "            "
                Globals.xglbAdSeturpost = "                     "
                Globals.xglbAdSeturponr = "   "
                FinnaUrHusaskra()

                ' The results are copied back into the fixed-width m fields; mPostAdseturs takes
                ' xglbAdSeturpost as it stands.
                mAdsetur = FixedString.AdjustRightLength(Globals.xglbAdseturheim, 21)
                mPonrAdseturs = FixedString.AdjustRightLength(Globals.xglbAdSeturponr.ToString(), 3)
                mPostAdseturs = Globals.xglbAdSeturpost

                ' The count rises only for matches, so it equals the number of memory rows
                ' written. It serves both as this row's mRRN1 and as the counter shown on screen.
                mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)
                LblTeljari.Text = FixedDecimal.ConvertToString(mRRN1, 5, 0, False)
                ' Write goes through MemFileAdsetur_f.populateBuffer, which stores the m fields,
                ' right-trimmed, under format MemFileFmt.
                MemFileAdsetur.Write("MemFileFmt", c)
            End If
            ' The bar steps for every record read, whether it matched or not.
            progressBar1.PerformStep()
            ' ekkitil is reset before each read because the AM0005P chain or FinnaUrHusaskra may
            ' have left it "1". A stale "1" would make the next line report end of file and end
            ' the loop.
            ekkitil = "0"c
            AM0002L.ReadSeq("*FILE", True, False, c(99))
            ekkitil = If(ekkitil = "0"c AndAlso Not Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), "0"c, "1"c)
            ' In mode "U" the file was positioned at xglbsvnr and is read in key order, so the
            ' first record with another ATSVFE ends the scan. Mode "I" reads to end of file.
            If HelperFunctions.CompareStrings(Globals.xglbAdSeturAdgerd, "U") = 0 AndAlso HelperFunctions.CompareStrings(ATSVFE, Globals.xglbsvnr) <> 0 Then
                Exit Do
            End If
        Loop

        ' Saved for btnExcel_Click, which reads records 1 to this count.
        MemRecFjoldi = mRRN1

        progressBar1.Visible = False
        ' With no matches, a red message names the mode and the Excel button is disabled;
        ' otherwise the grid is bound and the Excel button becomes available.
        If mRRN1 = 0 Then
            If HelperFunctions.CompareStrings(Globals.xglbAdSeturAdgerd, "U") = 0 Then
                Msg.ForeColor = Color.Red
                Msg.Text = "Engar færslur aðila með aðsetur utan sveitarfélags fundust"
            Else
                Msg.ForeColor = Color.Red
                Msg.Text = "Engar færslur aðila með aðsetur í sveitarfélaginu fundust"
            End If
            btnExcel.Enabled = False
        Else
            btnExcel.Visible = True
            btnExcel.Enabled = True
            ' Binds the grid to the first table of the memory file's DataSet, so it shows the
            ' right-trimmed values stored by populateBuffer.
            dataGridView.DataSource = CType(MemFileAdsetur.DataSet, DataSet).Tables(0)

            btnExcel.Focus()
            Msg.ForeColor = Color.Black
            Msg.Text = "Nú er hægt að smella á Excel hnapp til að færa gögn þangað"
            Msg.BackColor = lblGeymalit.BackColor
        End If
        progressBar1.Visible = False
        Cursor = Cursors.[Default]
    End Sub

    ''' <summary>
    ''' Looks up the code in Globals.xglbAdseturskodi in AM0030P and returns the result through
    ''' Globals.xglbAdseturheim, xglbAdSeturponr and xglbAdSeturpost, setting all three on every
    ''' path. It also changes the AH fields and ekkitil, and when AHPONR is non-zero it changes the
    ''' AP fields as well, which callers must allow for.
    ''' </summary>
    Private Sub FinnaUrHusaskra()
        ' Reset so that a "1" left by the caller's AM0005P chain does not read as not found. The
        ' result then depends only on the %notfound slot set by this chain.
        ekkitil = "0"c
        With DirectCast(AM0030P, AM0030P_f).KeyAM0030P1
            .AHLOGK = Globals.xglbAdseturskodi
            .KeyPartCount = 1
        End With
        AM0030P.ChainKey("*FILE", DirectCast(AM0030P, AM0030P_f).KeyAM0030P1, True)
        ' ekkitil becomes "1" when the runtime marks this chain as not found in the %notfound
        ' thread slot.
        ekkitil = If(ekkitil = "0"c AndAlso Not Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%notfound"))), "0"c, "1"c)
        If ekkitil = "0"c Then
            ' Found: AHHEIM fitted to the 21 characters that mAdsetur later takes.
            Globals.xglbAdseturheim = FixedString.AdjustRightLength(AHHEIM, 21)

            ' A non-zero AHPONR gets a postal name lookup; a zero one gets placeholders instead.
            If Not AHPONR = 0 Then
                ' AHPONR as three digit characters, replacing the blanks set by the caller.
                Globals.xglbAdSeturponr = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(AHPONR, 3, 0), Globals.xglbAdSeturponr)
                '***** Finna Póstfang fyrir ponr
                System.Threading.Thread.SetData(System.Threading.Thread.GetNamedDataSlot("%error"), False)
                With DirectCast(AM0005P, AM0005P_f).KeyAM0005P1
                    .APPONR = AHPONR
                    .KeyPartCount = 1
                End With
                Dim villa As Char = "0"c
                AM0005P.ChainKey("*FILE", DirectCast(AM0005P, AM0005P_f).KeyAM0005P1, False, villa)
                ' %error becomes true if it already was, or if the chain set villa to anything but
                ' "0". Because the slot was cleared just before this chain, it now reflects this
                ' lookup only.
                System.Threading.Thread.SetData(System.Threading.Thread.GetNamedDataSlot("%error"), If(Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%error"))), True, (villa <> "0"c)))
                ' Success is judged by AM0005P.IsFound, not by villa or the %error slot.
                If AM0005P.IsFound Then
                    Globals.xglbAdSeturpost = APPOST
                Else
                    Globals.xglbAdSeturpost = "Ekki til             "
                End If
            Else
                ' Zero postal number: no lookup is made, and the number shows as " ? " with the
                ' fixed not-found text as the name.
                Globals.xglbAdSeturpost = "Ekki til             "
                Globals.xglbAdSeturponr = " ? "
            End If
        Else
            ' No AM0030P record for the code: all three outputs get placeholder texts, so the row
            ' still shows that the lookup failed.
            Globals.xglbAdseturheim = "Finnst ekki "
            Globals.xglbAdSeturponr = " ? "
            Globals.xglbAdSeturpost = "Ekki til             "
        End If
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, where the files and the preference handler are released.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' The body is empty, so cells keep the grid's default formatting.
    ''' </summary>
    Private Sub dataGridView_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dataGridView.CellFormatting
    End Sub

    ''' <summary>
    ''' Starts a visible Excel instance with a new workbook. It writes a title in row 1, the date
    ''' and time in rows 2 and 3, headers in row 5 and one data row per memory record from row 6 on,
    ''' then formats columns D and H and autofits all columns. The data comes only from
    ''' MemFileAdsetur, and btnUtlistun_Click enables this button only when it found matches.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Dim wstof As String = "                                   "
        '***
        wVarGertExcel = "1"c
        Msg.Text = "Er að skrifa út í Excel..."
        progressBar1.Visible = True
        progressBar1.Minimum = 0
        ' One step per memory record, so the bar reaches its end when every row has been written.
        progressBar1.Maximum = AVRConvert.ToInt32(MemRecFjoldi)
        progressBar1.Step = 1
        ' Repaints the form so the status text and bar show before the slow Excel calls begin.
        MyBase.Refresh()

        Cursor = System.Windows.Forms.Cursors.WaitCursor
        xlApp = New Excel.Application
        xlBook = xlApp.Workbooks.Add
        xlApp.Visible = True
        xlApp.WindowState = Excel.XlWindowState.xlNormal
        ' The first sheet of the new workbook receives all the output.
        xlSheet = TryCast(xlBook.Sheets(1), Excel.Worksheet)
        xlSheet.Name = "Adsetur"
        wDagur = 0
        wklukkudagur = System.DateTime.Now()
        ' Date parts and the hour are not zero-padded; for example, hour 9 and minute 5 give "9:05".
        wstof = FixedString.AdjustRightLength(wklukkudagur.Day.ToString & "." & wklukkudagur.Month.ToString & "." & wklukkudagur.Year.ToString, 35)
        Wklukka = FixedString.AdjustRightLength(wklukkudagur.Hour.ToString & ":" & wklukkudagur.Minute.ToString("00"), 8)
        Wtimi = FixedString.AdjustRightLength("Kl. " & Wklukka, 30)
        xlSheet.Cells(1, 1) = "Íbúasýn - " & lblFyrirsogn.Text
        ' The row 1 title spans columns A to I, the nine data columns, as one merged, centered,
        ' bold, shaded cell.
        xlRange = xlSheet.Range("A1", "I1")
        xlRange.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter  'Miðja
        xlRange.Merge()
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter  'Miðja
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Excel.XlPattern.xlPatternSolid
            .Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Excel.XlBorderWeight.xlThin
        End With

        ' Rows 2 and 3 hold the trimmed date and time texts; row 4 stays empty.
        xlApp.Cells(2, 1) = "Gert: " & wstof.Trim
        xlApp.Cells(3, 1) = Wtimi.Trim
        ' Header row 5; its nine captions follow the same order as the m fields written for each
        ' data row below.
        xlApp.Cells(5, 1) = "Kennitala"

        xlApp.Cells(5, 2) = "Nafn"
        xlApp.Cells(5, 3) = "Heimili"
        xlApp.Cells(5, 4) = "Póstnúmer"
        xlApp.Cells(5, 5) = "Póstfang"
        xlApp.Cells(5, 6) = "Aðseturskódi"
        xlApp.Cells(5, 7) = "Aðsetur"
        xlApp.Cells(5, 8) = "Aðseturspóstnr."
        xlApp.Cells(5, 9) = "Aðseturspóstfang."
        xlRange = xlSheet.Range("A5", "I5")
        With xlRange
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Excel.XlPattern.xlPatternSolid
            .Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Excel.XlBorderWeight.xlHairline
        End With
        ' wi is the sheet row, starting at 6, and wj is the memory record number, starting at 1.
        Dim wi As Decimal
        Dim wj As Decimal
        Dim wFjoldi As Decimal
        wi = 6
        wFjoldi = MemRecFjoldi
        wj = 1
        ' Reads the memory file by record number. ChainRRN fills the m fields through
        ' populateFields, which fits the stored trimmed values back to their fixed widths. If
        ' indicator 98 is set or the record is not found, the export stops early.
        Do While wj <= wFjoldi
            ekkitil = "0"c
            MemFileAdsetur.ChainRRN("*FILE", AVRConvert.ToInt32(wj), False, c(98))
            ekkitil = If(ekkitil = "0"c AndAlso Not Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%notfound"))), "0"c, "1"c)
            If In98 <> "0"c OrElse ekkitil = "1"c Then
                Exit Do
            End If
            progressBar1.PerformStep()
            progressBar1.Refresh()
            ' Most columns get the fixed-width strings as they are; only mNafn and mAdseturskodi
            ' are trimmed.
            xlApp.Cells((wi), 1) = mKtal
            xlApp.Cells((wi), 2) = mNafn.Trim
            xlApp.Cells((wi), 3) = mHeim
            xlApp.Cells((wi), 4) = mPonr
            xlApp.Cells((wi), 5) = mPostfang
            xlApp.Cells((wi), 6) = mAdseturskodi.Trim
            xlApp.Cells((wi), 7) = mAdsetur
            xlApp.Cells((wi), 8) = mPonrAdseturs
            xlApp.Cells((wi), 9) = mPostAdseturs
            ' wi holds seven digits, so the sheet row number stays within 9999999.
            wi = FixedDecimal.Truncate(wi + 1, 7, 0, False)
            wj = FixedDecimal.Truncate(wj + 1, 5, 0, False)
        Loop
        ' After the loop, wi is one past the last data row, so these ranges run from row 6 to that
        ' row. For example, three records fill rows 6 to 8, and the range ends at row 9.
        Dim wnr As String = "D" & FixedDecimal.ConvertToString(6, 1, 0, False)
        Dim wnstod As String = "D" & FixedDecimal.ConvertToString(wi, 7, 0, False)
        xlRange = xlSheet.Range(wnr, wnstod)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter  'Miðja
            .Font.Name = "Arial"
            .Font.Size = 9
            ' Column D, which holds mPonr, gets the text number format.
            .NumberFormat = "@"
        End With
        wnr = "H" & FixedDecimal.ConvertToString(6, 1, 0, False)
        wnstod = "H" & FixedDecimal.ConvertToString(wi, 7, 0, False)
        xlRange = xlSheet.Range(wnr, wnstod)
        With xlRange
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter  'Miðja
            .Font.Name = "Arial"
            .Font.Size = 9
            ' Column H holds mPonrAdseturs; the format 0000 shows numeric cells with four digits,
            ' e.g. 101 as 0101.
            .NumberFormat = "0000"
        End With
        ' Autofit over every column sizes each one to the content written above.
        xlRange = xlSheet.Columns
        xlRange.AutoFit()
        progressBar1.Visible = False
        Cursor = System.Windows.Forms.Cursors.[Default]
        Msg.Text = "Búið að skrifa, er að birta Excel..."
        ' The modal message waits for OK before focus moves to the exit button.
        MessageBox.Show(Me, "Yfirfærslu í Excel lauk eðlilega", "Íbúasýn - Excel yfirfærslu lokið", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        btnExit.Focus()
    End Sub

    ''' <summary>
    ''' Restarts the idle countdown. Disabling and re-enabling the timer begins a fresh interval,
    ''' read again from Globals.xgblTimerTimi2.
    ''' </summary>
    Private Sub UpDateTimer()
        timer1.Enabled = False
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Fires only when no restart came within the interval, and closes the form.
    ''' </summary>
    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick
        'Hætta keyrslu
        Close()
    End Sub

    ''' <summary>
    ''' Each mouse movement reported by the form's own MouseMove event restarts the countdown.
    ''' </summary>
    Private Sub Adsetur_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        UpDateTimer()
    End Sub

    ''' <summary>
    ''' Named view of indicator 99, the one passed to AM0002L.ReadSeq.
    ''' </summary>
    <IndicatorType> _
    Private Property In99() As Char
        <IndicatorType> _
        Get
            Dim result As Char = "0"c
            result = c(99)
            Return result
        End Get
        Set(ByVal value As Char)
            c(99) = value
        End Set
    End Property

    ''' <summary>
    ''' Named view of indicator 98, set by MemFileAdsetur.ChainRRN and tested in the export loop.
    ''' </summary>
    <IndicatorType> _
    Private Property In98() As Char
        <IndicatorType> _
        Get
            Dim result As Char = "0"c
            result = c(98)
            Return result
        End Get
        Set(ByVal value As Char)
            c(98) = value
        End Set
    End Property

    ''' <summary>
    ''' The setter fits the value to four characters before storing it in stadgr; the getter returns
    ''' the stored field.
    ''' </summary>
    <CharType(4)> _
    Private Property stgrsvf() As String
        <CharType(4)> _
        Get
            Dim result As String = "    "
            result = stadgr.stgrsvf
            Return result
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrsvf = value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern for the middle four characters of stadgr.
    ''' </summary>
    <CharType(4)> _
    Private Property stgrsta() As String
        <CharType(4)> _
        Get
            Dim result As String = "    "
            result = stadgr.stgrsta
            Return result
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrsta = value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern for the last four characters of stadgr.
    ''' </summary>
    <CharType(4)> _
    Private Property stgrhus() As String
        <CharType(4)> _
        Get
            Dim result As String = "    "
            result = stadgr.stgrhus
            Return result
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrhus = value
        End Set
    End Property

    ''' <summary>
    ''' Creates stadgr, the three file objects and the memory file, and sets each character field to
    ''' blanks of its declared width, so fixed-width steps such as substring calls always meet
    ''' full-length strings. It must run before the constructor sets the cell styles, which are
    ''' created here.
    ''' </summary>
    Private Sub InitStructures()
        stadgr = New stadgr_DS()
        ATEINK = "".PadLeft(1)
        ATNAFN = "".PadLeft(31)
        ATRANA = "".PadLeft(31)
        ATHEIM = "".PadLeft(21)
        ATHEIT = "".PadLeft(21)
        ATKYN = "".PadLeft(1)
        ATHJU = "".PadLeft(1)
        ATSOKN = "".PadLeft(3)
        ATBANN = "".PadLeft(1)
        ATBTIL = "".PadLeft(31)
        ATAFDR = "".PadLeft(4)
        ATSVFE = "".PadLeft(4)
        ATREKF = "".PadLeft(1)
        ATREK2 = "".PadLeft(2)
        ATSEMI = "".PadLeft(16)
        ATSVF2 = "".PadLeft(4)
        ATSVF3 = "".PadLeft(4)
        ATISAT = "".PadLeft(5)
        ATVASK = "".PadLeft(10)
        ATADSE = "".PadLeft(12)
        ATSILO = "".PadLeft(12)
        ATL112 = "".PadLeft(12)
        ATNYRA = "".PadLeft(1)
        ' Each file object gets the form as its parent for field copying, a file path, and option
        ' values passed unchanged to DBFile.
        AM0002L = New AM0002L_f(Me, "amfil/am0002L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        APPOST = "".PadLeft(21)
        AM0005P = New AM0005P_f(Me, "AMFIL/AM0005P", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        AHLOGK = "".PadLeft(12)
        AHHEIM = "".PadLeft(21)
        AHSVFE = "".PadLeft(4)
        AM0030P = New AM0030P_f(Me, "AMFil/AM0030P", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        mKtal = "".PadLeft(11)
        mNafn = "".PadLeft(31)
        mHeim = "".PadLeft(21)
        mPonr = "".PadLeft(3)
        mPostfang = "".PadLeft(21)
        mAdseturskodi = "".PadLeft(14)
        mAdsetur = "".PadLeft(21)
        mPonrAdseturs = "".PadLeft(3)
        mPostAdseturs = "".PadLeft(21)
        MemFileAdsetur = New MemFileAdsetur_f(Me)
        MemFileAdsetur.Open()
        BakColorGrar = New System.Windows.Forms.DataGridViewCellStyle()
        BakcolorHvitur = New System.Windows.Forms.DataGridViewCellStyle()
        ekkitil = "0"c
        Wklukka = "".PadLeft(8)
        wVarGertExcel = "0"c
        ai = Environment.NewLine
        Wtimi = "".PadLeft(30)
    End Sub

    ''' <summary>
    ''' Twelve-character layout of three four-character fields at offsets 0, 4 and 8; the Dump and
    ''' Load methods move them to and from one string in that order.
    ''' </summary>
    <DSLength(12)> _
    <DSBufferLength(12)> _
    Public NotInheritable Class stadgr_DS
        Implements ASNA.VisualRPG.Runtime.IDS2

        <CharType(4)> _
        Public stgrsvf As String
        <CharType(4)> _
        Public stgrsta As String
        <CharType(4)> _
        Public stgrhus As String

        Public Sub New()
            initFields()
        End Sub

        ''' <summary>
        ''' Sets each field to four blanks, the same state that Clear produces.
        ''' </summary>
        Public Sub initFields() Implements IDS.initFields
            stgrsvf = "    "
            stgrsta = "    "
            stgrhus = "    "
        End Sub

        ''' <summary>
        ''' Builds the 12-character string in field order, e.g. "A1  ", "B2  " and "C3  " give "A1
        ''' B2  C3  ".
        ''' </summary>
        Public Function Dump() As String Implements IDS.Dump
            Dim result As Char() = New Char(11) {}
            ASNA.VisualRPG.Runtime.FixedString.GetChars(stgrsvf, result, 0, 4)
            ASNA.VisualRPG.Runtime.FixedString.GetChars(stgrsta, result, 4, 4)
            ASNA.VisualRPG.Runtime.FixedString.GetChars(stgrhus, result, 8, 4)
            Return New String(result)
        End Function

        Public Overrides Function ToString() As String Implements IDS.ToString
            Return Dump()
        End Function

        ''' <summary>
        ''' Uses the same layout as Dump.
        ''' </summary>
        Public Function DumpToBuffer() As String Implements IDS.DumpToBuffer
            Dim result As Char() = New Char(11) {}
            ASNA.VisualRPG.Runtime.FixedString.GetChars(stgrsvf, result, 0, 4)
            ASNA.VisualRPG.Runtime.FixedString.GetChars(stgrsta, result, 4, 4)
            ASNA.VisualRPG.Runtime.FixedString.GetChars(stgrhus, result, 8, 4)
            Return New String(result)
        End Function

        ''' <summary>
        ''' Needs at least 12 characters, otherwise it throws InvalidSourceLengthException. Only the
        ''' first 12 are used, split 4, 4 and 4 into the fields.
        ''' </summary>
        Public Sub Load(ByVal fromString As String) Implements IDS.Load
            If fromString.Length < 12 Then
                Throw New ASNA.VisualRPG.Runtime.InvalidSourceLengthException()
            End If

            Dim source As Char() = New Char(11) {}
            fromString.CopyTo(0, source, 0, 12)
            stgrsvf = ASNA.VisualRPG.Runtime.FixedString.SetChars(stgrsvf, source, 0, 4)
            stgrsta = ASNA.VisualRPG.Runtime.FixedString.SetChars(stgrsta, source, 4, 4)
            stgrhus = ASNA.VisualRPG.Runtime.FixedString.SetChars(stgrhus, source, 8, 4)
        End Sub

        ''' <summary>
        ''' Same rule and split as Load.
        ''' </summary>
        Public Sub LoadFromBuffer(ByVal fromString As String) Implements IDS.LoadFromBuffer
            If fromString.Length < 12 Then
                Throw New ASNA.VisualRPG.Runtime.InvalidSourceLengthException()
            End If

            Dim source As Char() = New Char(11) {}
            fromString.CopyTo(0, source, 0, 12)
            stgrsvf = ASNA.VisualRPG.Runtime.FixedString.SetChars(stgrsvf, source, 0, 4)
            stgrsta = ASNA.VisualRPG.Runtime.FixedString.SetChars(stgrsta, source, 4, 4)
            stgrhus = ASNA.VisualRPG.Runtime.FixedString.SetChars(stgrhus, source, 8, 4)
        End Sub

        Public Sub Clear() Implements IDS.Clear
            stgrsvf = "    "
            stgrsta = "    "
            stgrhus = "    "
        End Sub

        ''' <summary>
        ''' Length and BufferLength both report 12, the total of the three field widths.
        ''' </summary>
        Public ReadOnly Property Length() As Integer Implements IDS.Length
            Get
                Return 12
            End Get
        End Property

        Public ReadOnly Property BufferLength() As Integer Implements IDS.BufferLength
            Get
                Return 12
            End Get
        End Property

        ''' <summary>
        ''' Passes the three fields to a host program call as separate parameters in field order;
        ''' ParmToObject reads them back under the same names.
        ''' </summary>
        Public Sub ObjectToParm(ByVal host As ASNA.DataGate.Client.As400Program, ByVal refArray As Integer(), ByVal funcResPos As Integer) Implements IDS.ObjectToParm
            host.ObjectToParm(stgrsvf, "stadgr.stgrsvf", refArray)
            host.ObjectToParm(stgrsta, "stadgr.stgrsta", refArray)
            host.ObjectToParm(stgrhus, "stadgr.stgrhus", refArray)
        End Sub

        Public Sub ParmToObject(ByVal host As ASNA.DataGate.Client.As400Program, ByVal refArray As Integer(), ByVal funcResPos As Integer) Implements IDS.ParmToObject
            stgrsvf = Convert.ToString(host.ParmToObject(GetType(System.String), "stadgr.stgrsvf", refArray))
            stgrsta = Convert.ToString(host.ParmToObject(GetType(System.String), "stadgr.stgrsta", refArray))
            stgrhus = Convert.ToString(host.ParmToObject(GetType(System.String), "stadgr.stgrhus", refArray))
        End Sub

    End Class

#Region " FILE DEFINITIONS"

    ''' <summary>
    ''' Binds AM0002L's record format AM0001P1 to the form's AT fields; the form fills KeyAM0001P1
    ''' before calling Seek.
    ''' </summary>
    Private Class AM0002L_f
        Inherits DBFile

        Private buffer As a.AM0002L
        Private parent As Adsetur

        Public KeyAM0001P1 As a.AM0002L.AM0001P1.Key
        Public KezAM0001P1 As a.AM0002L.AM0001P1.Key 'kez key structure for AM0001P1 record format

        ''' <summary>
        ''' Passes the file name and every setting to DBFile unchanged and keeps the form for field
        ''' copying.
        ''' </summary>
        Public Sub New(ByVal parentObj As Adsetur, ByVal filePath As String, ByVal position As String, ByVal recordLength As Integer, ByVal filter As String, ByVal open As Boolean, ByVal sortSequence As Integer, ByVal commitment As String, ByVal waitTime As String, ByVal lang As String, ByVal downLoadData As Boolean, ByVal disponse As Boolean, ByVal handler As System.Action)
            MyBase.New("AM0002L", filePath, position, recordLength, filter, open, sortSequence, commitment, waitTime, lang, downLoadData, disponse, handler)
            parent = parentObj
        End Sub

        ''' <summary>
        ''' Creates the record buffer and both key structures in one step.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New a.AM0002L()
            KeyAM0001P1 = New a.AM0002L.AM0001P1.Key()
            KezAM0001P1 = New a.AM0002L.AM0001P1.Key()
            Return buffer
        End Function

        ''' <summary>
        ''' Copies every AT field into the record buffer.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal recordFormat As String)
            With buffer.RecordAM0001P1
                .ATEINK = parent.ATEINK
                .ATKENN = parent.ATKENN
                .ATNAFN = parent.ATNAFN
                .ATRANA = parent.ATRANA
                .ATHEIM = parent.ATHEIM
                .ATHEIT = parent.ATHEIT
                .ATPONR = parent.ATPONR
                .ATFDAG = parent.ATFDAG
                .ATFMAN = parent.ATFMAN
                .ATFART = parent.ATFART
                .ATKYN = parent.ATKYN
                .ATFJSK = parent.ATFJSK
                .ATHJU = parent.ATHJU
                .ATMAKI = parent.ATMAKI
                .ATUMBM = parent.ATUMBM
                .ATSOKN = parent.ATSOKN
                .ATBANN = parent.ATBANN
                .ATKEVI = parent.ATKEVI
                .ATBTIL = parent.ATBTIL
                .ATAFDR = parent.ATAFDR
                .ATDAGS = parent.ATDAGS
                .ATSVFE = parent.ATSVFE
                .ATREKF = parent.ATREKF
                .ATREK2 = parent.ATREK2
                .ATSEMI = parent.ATSEMI
                .ATPOHO = parent.ATPOHO
                .ATPOPO = parent.ATPOPO
                .ATSVF2 = parent.ATSVF2
                .ATSVF3 = parent.ATSVF3
                .ATAVGR = parent.ATAVGR
                .ATISAT = parent.ATISAT
                .ATVASK = parent.ATVASK
                .ATDABR = parent.ATDABR
                .ATADSE = parent.ATADSE
                .ATSILO = parent.ATSILO
                .ATL112 = parent.ATL112
                .ATNYSK = parent.ATNYSK
                .ATNYRA = parent.ATNYRA
                .ATKDAG = parent.ATKDAG
            End With
        End Sub

        ''' <summary>
        ''' Uppercases the caller's field names in place, then copies only the listed fields; e.g.
        ''' "atnafn" selects ATNAFN. The loop tests after its body, so fields needs at least one
        ''' element, and an empty array throws IndexOutOfRangeException.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal recordFormat As String, ByVal fields As String())

            With buffer.RecordAM0001P1
                Dim index As Integer = 0
                Do
                    fields(index) = fields(index).ToUpper()
                    index += 1
                Loop While index < fields.Length
                If Array.IndexOf(fields, "ATEINK") >= 0 Then
                    .ATEINK = parent.ATEINK
                End If
                If Array.IndexOf(fields, "ATKENN") >= 0 Then
                    .ATKENN = parent.ATKENN
                End If
                If Array.IndexOf(fields, "ATNAFN") >= 0 Then
                    .ATNAFN = parent.ATNAFN
                End If
                If Array.IndexOf(fields, "ATRANA") >= 0 Then
                    .ATRANA = parent.ATRANA
                End If
                If Array.IndexOf(fields, "ATHEIM") >= 0 Then
                    .ATHEIM = parent.ATHEIM
                End If
                If Array.IndexOf(fields, "ATHEIT") >= 0 Then
                    .ATHEIT = parent.ATHEIT
                End If
                If Array.IndexOf(fields, "ATPONR") >= 0 Then
                    .ATPONR = parent.ATPONR
                End If
                If Array.IndexOf(fields, "ATFDAG") >= 0 Then
                    .ATFDAG = parent.ATFDAG
                End If
                If Array.IndexOf(fields, "ATFMAN") >= 0 Then
                    .ATFMAN = parent.ATFMAN
                End If
                If Array.IndexOf(fields, "ATFART") >= 0 Then
                    .ATFART = parent.ATFART
                End If
                If Array.IndexOf(fields, "ATKYN") >= 0 Then
                    .ATKYN = parent.ATKYN
                End If
                If Array.IndexOf(fields, "ATFJSK") >= 0 Then
                    .ATFJSK = parent.ATFJSK
                End If
                If Array.IndexOf(fields, "ATHJU") >= 0 Then
                    .ATHJU = parent.ATHJU
                End If
                If Array.IndexOf(fields, "ATMAKI") >= 0 Then
                    .ATMAKI = parent.ATMAKI
                End If
                If Array.IndexOf(fields, "ATUMBM") >= 0 Then
                    .ATUMBM = parent.ATUMBM
                End If
                If Array.IndexOf(fields, "ATSOKN") >= 0 Then
                    .ATSOKN = parent.ATSOKN
                End If
                If Array.IndexOf(fields, "ATBANN") >= 0 Then
                    .ATBANN = parent.ATBANN
                End If
                If Array.IndexOf(fields, "ATKEVI") >= 0 Then
                    .ATKEVI = parent.ATKEVI
                End If
                If Array.IndexOf(fields, "ATBTIL") >= 0 Then
                    .ATBTIL = parent.ATBTIL
                End If
                If Array.IndexOf(fields, "ATAFDR") >= 0 Then
                    .ATAFDR = parent.ATAFDR
                End If
                If Array.IndexOf(fields, "ATDAGS") >= 0 Then
                    .ATDAGS = parent.ATDAGS
                End If
                If Array.IndexOf(fields, "ATSVFE") >= 0 Then
                    .ATSVFE = parent.ATSVFE
                End If
                If Array.IndexOf(fields, "ATREKF") >= 0 Then
                    .ATREKF = parent.ATREKF
                End If
                If Array.IndexOf(fields, "ATREK2") >= 0 Then
                    .ATREK2 = parent.ATREK2
                End If
                If Array.IndexOf(fields, "ATSEMI") >= 0 Then
                    .ATSEMI = parent.ATSEMI
                End If
                If Array.IndexOf(fields, "ATPOHO") >= 0 Then
                    .ATPOHO = parent.ATPOHO
                End If
                If Array.IndexOf(fields, "ATPOPO") >= 0 Then
                    .ATPOPO = parent.ATPOPO
                End If
                If Array.IndexOf(fields, "ATSVF2") >= 0 Then
                    .ATSVF2 = parent.ATSVF2
                End If
                If Array.IndexOf(fields, "ATSVF3") >= 0 Then
                    .ATSVF3 = parent.ATSVF3
                End If
                If Array.IndexOf(fields, "ATAVGR") >= 0 Then
                    .ATAVGR = parent.ATAVGR
                End If
                If Array.IndexOf(fields, "ATISAT") >= 0 Then
                    .ATISAT = parent.ATISAT
                End If
                If Array.IndexOf(fields, "ATVASK") >= 0 Then
                    .ATVASK = parent.ATVASK
                End If
                If Array.IndexOf(fields, "ATDABR") >= 0 Then
                    .ATDABR = parent.ATDABR
                End If
                If Array.IndexOf(fields, "ATADSE") >= 0 Then
                    .ATADSE = parent.ATADSE
                End If
                If Array.IndexOf(fields, "ATSILO") >= 0 Then
                    .ATSILO = parent.ATSILO
                End If
                If Array.IndexOf(fields, "ATL112") >= 0 Then
                    .ATL112 = parent.ATL112
                End If
                If Array.IndexOf(fields, "ATNYSK") >= 0 Then
                    .ATNYSK = parent.ATNYSK
                End If
                If Array.IndexOf(fields, "ATNYRA") >= 0 Then
                    .ATNYRA = parent.ATNYRA
                End If
                If Array.IndexOf(fields, "ATKDAG") >= 0 Then
                    .ATKDAG = parent.ATKDAG
                End If
            End With
        End Sub

        ''' <summary>
        ''' Copies the whole record into the form's AT fields after a read; this is how ReadSeq
        ''' results reach btnUtlistun_Click.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim record As a.AM0002L.AM0001P1 = buffer.RecordAM0001P1
            With parent
                .ATEINK = record.ATEINK
                .ATKENN = record.ATKENN
                .ATNAFN = record.ATNAFN
                .ATRANA = record.ATRANA
                .ATHEIM = record.ATHEIM
                .ATHEIT = record.ATHEIT
                .ATPONR = record.ATPONR
                .ATFDAG = record.ATFDAG
                .ATFMAN = record.ATFMAN
                .ATFART = record.ATFART
                .ATKYN = record.ATKYN
                .ATFJSK = record.ATFJSK
                .ATHJU = record.ATHJU
                .ATMAKI = record.ATMAKI
                .ATUMBM = record.ATUMBM
                .ATSOKN = record.ATSOKN
                .ATBANN = record.ATBANN
                .ATKEVI = record.ATKEVI
                .ATBTIL = record.ATBTIL
                .ATAFDR = record.ATAFDR
                .ATDAGS = record.ATDAGS
                .ATSVFE = record.ATSVFE
                .ATREKF = record.ATREKF
                .ATREK2 = record.ATREK2
                .ATSEMI = record.ATSEMI
                .ATPOHO = record.ATPOHO
                .ATPOPO = record.ATPOPO
                .ATSVF2 = record.ATSVF2
                .ATSVF3 = record.ATSVF3
                .ATAVGR = record.ATAVGR
                .ATISAT = record.ATISAT
                .ATVASK = record.ATVASK
                .ATDABR = record.ATDABR
                .ATADSE = record.ATADSE
                .ATSILO = record.ATSILO
                .ATL112 = record.ATL112
                .ATNYSK = record.ATNYSK
                .ATNYRA = record.ATNYRA
                .ATKDAG = record.ATKDAG
            End With
        End Sub

        ''' <summary>
        ''' Resets the AT fields to blanks and zeros. ATSVFE and ATADSE are reset only when
        ''' clearKeyFields is False, all other fields are reset on every call, and clearAllFields
        ''' changes nothing.
        ''' </summary>
        Friend Sub ClearAM0001P1(ByVal clearKeyFields As Boolean, ByVal clearAllFields As Boolean)
            With parent
                If Not clearKeyFields Then
                    If clearAllFields Then
                    End If
                    .ATSVFE = "".PadLeft(4)
                    .ATADSE = "".PadLeft(12)
                End If
                If clearAllFields Then
                End If
                .ATEINK = " "
                .ATKENN = 0
                .ATNAFN = "".PadLeft(31)
                .ATRANA = "".PadLeft(31)
                .ATHEIM = "".PadLeft(21)
                .ATHEIT = "".PadLeft(21)
                .ATPONR = 0
                .ATFDAG = 0
                .ATFMAN = 0
                .ATFART = 0
                .ATKYN = " "
                .ATFJSK = 0
                .ATHJU = " "
                .ATMAKI = 0
                .ATUMBM = 0
                .ATSOKN = "".PadLeft(3)
                .ATBANN = " "
                .ATKEVI = 0
                .ATBTIL = "".PadLeft(31)
                .ATAFDR = "".PadLeft(4)
                .ATDAGS = 0
                .ATREKF = " "
                .ATREK2 = "".PadLeft(2)
                .ATSEMI = "".PadLeft(16)
                .ATPOHO = 0
                .ATPOPO = 0
                .ATSVF2 = "".PadLeft(4)
                .ATSVF3 = "".PadLeft(4)
                .ATAVGR = 0
                .ATISAT = "".PadLeft(5)
                .ATVASK = "".PadLeft(10)
                .ATDABR = 0
                .ATSILO = "".PadLeft(12)
                .ATL112 = "".PadLeft(12)
                .ATNYSK = 0
                .ATNYRA = " "
                .ATKDAG = 0
            End With
        End Sub

    End Class

    ''' <summary>
    ''' Same pattern for AM0005P: the record is reached through buffer.RecordFormat and maps the
    ''' three AP fields, and KeyAM0005P1 carries APPONR for ChainKey.
    ''' </summary>
    Private Class AM0005P_f
        Inherits DBFile

        Private buffer As Adsetur_AM0005P
        Private parent As Adsetur

        Public KeyAM0005P1 As Adsetur_AM0005P.AM0005P1.Key
        Public KezAM0005P1 As Adsetur_AM0005P.AM0005P1.Key 'kez key structure for AM0005P1 record format

        Public Sub New(ByVal parentObj As Adsetur, ByVal filePath As String, ByVal position As String, ByVal recordLength As Integer, ByVal filter As String, ByVal open As Boolean, ByVal sortSequence As Integer, ByVal commitment As String, ByVal waitTime As String, ByVal lang As String, ByVal downLoadData As Boolean, ByVal disponse As Boolean, ByVal handler As System.Action)
            MyBase.New("AM0005P", filePath, position, recordLength, filter, open, sortSequence, commitment, waitTime, lang, downLoadData, disponse, handler)
            parent = parentObj
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New Adsetur_AM0005P()
            KeyAM0005P1 = New Adsetur_AM0005P.AM0005P1.Key()
            KezAM0005P1 = New Adsetur_AM0005P.AM0005P1.Key()
            Return buffer
        End Function

        ''' <summary>
        ''' Copies all three AP fields into the record buffer.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal recordFormat As String)
            With buffer.RecordFormat
                .APPONR = parent.APPONR
                .APPOST = parent.APPOST
                .APUMBO = parent.APUMBO
            End With
        End Sub

        ''' <summary>
        ''' Same in-place uppercasing and non-empty precondition as the AM0002L version, over the
        ''' three AP names.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal recordFormat As String, ByVal fields As String())

            With buffer.RecordFormat
                Dim index As Integer = 0
                Do
                    fields(index) = fields(index).ToUpper()
                    index += 1
                Loop While index < fields.Length
                If Array.IndexOf(fields, "APPONR") >= 0 Then
                    .APPONR = parent.APPONR
                End If
                If Array.IndexOf(fields, "APPOST") >= 0 Then
                    .APPOST = parent.APPOST
                End If
                If Array.IndexOf(fields, "APUMBO") >= 0 Then
                    .APUMBO = parent.APUMBO
                End If
            End With
        End Sub

        ''' <summary>
        ''' After each chain, copies the record into APPONR, APPOST and APUMBO; callers read the
        ''' postal name from APPOST.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim record As Adsetur_AM0005P.AM0005P1 = buffer.RecordFormat
            With parent
                .APPONR = record.APPONR
                .APPOST = record.APPOST
                .APUMBO = record.APUMBO
            End With
        End Sub

        ''' <summary>
        ''' APPONR is reset only when clearKeyFields is False; APPOST and APUMBO are reset on every
        ''' call.
        ''' </summary>
        Friend Sub ClearAM0005P1(ByVal clearKeyFields As Boolean, ByVal clearAllFields As Boolean)
            With parent
                If Not clearKeyFields Then
                    If clearAllFields Then
                    End If
                    .APPONR = 0
                End If
                If clearAllFields Then
                End If
                .APPOST = "".PadLeft(21)
                .APUMBO = 0
            End With
        End Sub

    End Class

    ''' <summary>
    ''' Same pattern for AM0030P: the record is reached through buffer.aq, and KeyAM0030P1 carries
    ''' AHLOGK for the chain in FinnaUrHusaskra.
    ''' </summary>
    Private Class AM0030P_f
        Inherits DBFile

        Private buffer As Adsetur_AM0030P
        Private parent As Adsetur

        Public KeyAM0030P1 As Adsetur_AM0030P.AM0030P1.Key
        Public KezAM0030P1 As Adsetur_AM0030P.AM0030P1.Key 'kez key structure for AM0030P1 record format

        Public Sub New(ByVal parentObj As Adsetur, ByVal filePath As String, ByVal position As String, ByVal recordLength As Integer, ByVal filter As String, ByVal open As Boolean, ByVal sortSequence As Integer, ByVal commitment As String, ByVal waitTime As String, ByVal lang As String, ByVal downLoadData As Boolean, ByVal disponse As Boolean, ByVal handler As System.Action)
            MyBase.New("AM0030P", filePath, position, recordLength, filter, open, sortSequence, commitment, waitTime, lang, downLoadData, disponse, handler)
            parent = parentObj
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New Adsetur_AM0030P()
            KeyAM0030P1 = New Adsetur_AM0030P.AM0030P1.Key()
            KezAM0030P1 = New Adsetur_AM0030P.AM0030P1.Key()
            Return buffer
        End Function

        ''' <summary>
        ''' Copies all four AH fields into the record buffer.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal recordFormat As String)
            With buffer.aq
                .AHLOGK = parent.AHLOGK
                .AHHEIM = parent.AHHEIM
                .AHSVFE = parent.AHSVFE
                .AHPONR = parent.AHPONR
            End With
        End Sub

        ''' <summary>
        ''' Same in-place uppercasing and non-empty precondition, over the four AH names.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal recordFormat As String, ByVal fields As String())

            With buffer.aq
                Dim index As Integer = 0
                Do
                    fields(index) = fields(index).ToUpper()
                    index += 1
                Loop While index < fields.Length
                If Array.IndexOf(fields, "AHLOGK") >= 0 Then
                    .AHLOGK = parent.AHLOGK
                End If
                If Array.IndexOf(fields, "AHHEIM") >= 0 Then
                    .AHHEIM = parent.AHHEIM
                End If
                If Array.IndexOf(fields, "AHSVFE") >= 0 Then
                    .AHSVFE = parent.AHSVFE
                End If
                If Array.IndexOf(fields, "AHPONR") >= 0 Then
                    .AHPONR = parent.AHPONR
                End If
            End With
        End Sub

        ''' <summary>
        ''' After each chain, copies the record into the AH fields that FinnaUrHusaskra reads.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim record As Adsetur_AM0030P.AM0030P1 = buffer.aq
            With parent
                .AHLOGK = record.AHLOGK
                .AHHEIM = record.AHHEIM
                .AHSVFE = record.AHSVFE
                .AHPONR = record.AHPONR
            End With
        End Sub

        ''' <summary>
        ''' AHLOGK is reset only when clearKeyFields is False; the other AH fields are reset on
        ''' every call.
        ''' </summary>
        Friend Sub ClearAM0030P1(ByVal clearKeyFields As Boolean, ByVal clearAllFields As Boolean)
            With parent
                If Not clearKeyFields Then
                    If clearAllFields Then
                    End If
                    .AHLOGK = "".PadLeft(12)
                End If
                If clearAllFields Then
                End If
                .AHHEIM = "".PadLeft(21)
                .AHSVFE = "".PadLeft(4)
                .AHPONR = 0
            End With
        End Sub

    End Class

    ''' <summary>
    ''' Binds the in-memory file to the m fields. Rows are stored right-trimmed and read back fitted
    ''' to their declared widths.
    ''' </summary>
    Private Class MemFileAdsetur_f
        Inherits MemoryFile

        Private buffer As Adsetur_MemFileAdsetur
        Private parent As Adsetur

        ''' <summary>
        ''' The memory file is named MemFileAdsetur and takes no path or options.
        ''' </summary>
        Public Sub New(ByVal parentObj As Adsetur)
            MyBase.New("MemFileAdsetur")
            parent = parentObj
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New Adsetur_MemFileAdsetur()
            Return buffer
        End Function

        ''' <summary>
        ''' Stores each m text field right-trimmed, e.g. an mNafn padded to 31 characters is stored
        ''' without its trailing blanks; mRRN1 is stored as it is.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal recordFormat As String)
            With buffer.ave
                .mKtal = parent.mKtal.TrimEnd()
                .mNafn = parent.mNafn.TrimEnd()
                .mHeim = parent.mHeim.TrimEnd()
                .mPonr = parent.mPonr.TrimEnd()
                .mPostfang = parent.mPostfang.TrimEnd()
                .mAdseturskodi = parent.mAdseturskodi.TrimEnd()
                .mAdsetur = parent.mAdsetur.TrimEnd()
                .mPonrAdseturs = parent.mPonrAdseturs.TrimEnd()
                .mPostAdseturs = parent.mPostAdseturs.TrimEnd()
                .mRRN1 = parent.mRRN1
            End With
        End Sub

        ''' <summary>
        ''' Uppercases the names in place, so "mktal" and "MKTAL" both select mKtal; fields must
        ''' hold at least one element.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal recordFormat As String, ByVal fields As String())

            With buffer.ave
                Dim index As Integer = 0
                Do
                    fields(index) = fields(index).ToUpper()
                    index += 1
                Loop While index < fields.Length
                If Array.IndexOf(fields, "MKTAL") >= 0 Then
                    .mKtal = parent.mKtal.TrimEnd()
                End If
                If Array.IndexOf(fields, "MNAFN") >= 0 Then
                    .mNafn = parent.mNafn.TrimEnd()
                End If
                If Array.IndexOf(fields, "MHEIM") >= 0 Then
                    .mHeim = parent.mHeim.TrimEnd()
                End If
                If Array.IndexOf(fields, "MPONR") >= 0 Then
                    .mPonr = parent.mPonr.TrimEnd()
                End If
                If Array.IndexOf(fields, "MPOSTFANG") >= 0 Then
                    .mPostfang = parent.mPostfang.TrimEnd()
                End If
                If Array.IndexOf(fields, "MADSETURSKODI") >= 0 Then
                    .mAdseturskodi = parent.mAdseturskodi.TrimEnd()
                End If
                If Array.IndexOf(fields, "MADSETUR") >= 0 Then
                    .mAdsetur = parent.mAdsetur.TrimEnd()
                End If
                If Array.IndexOf(fields, "MPONRADSETURS") >= 0 Then
                    .mPonrAdseturs = parent.mPonrAdseturs.TrimEnd()
                End If
                If Array.IndexOf(fields, "MPOSTADSETURS") >= 0 Then
                    .mPostAdseturs = parent.mPostAdseturs.TrimEnd()
                End If
                If Array.IndexOf(fields, "MRRN1") >= 0 Then
                    .mRRN1 = parent.mRRN1
                End If
            End With
        End Sub

        ''' <summary>
        ''' Fits each stored value back to its declared width: 11 for mKtal, 31 for mNafn, 21 for
        ''' the address and postal name fields, 14 for mAdseturskodi and 3 for both postal numbers.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim record As Adsetur_MemFileAdsetur.MemFileFmt = buffer.ave
            With parent
                .mKtal = FixedString.AdjustRightLength(record.mKtal, 11)
                .mNafn = FixedString.AdjustRightLength(record.mNafn, 31)
                .mHeim = FixedString.AdjustRightLength(record.mHeim, 21)
                .mPonr = FixedString.AdjustRightLength(record.mPonr, 3)
                .mPostfang = FixedString.AdjustRightLength(record.mPostfang, 21)
                .mAdseturskodi = FixedString.AdjustRightLength(record.mAdseturskodi, 14)
                .mAdsetur = FixedString.AdjustRightLength(record.mAdsetur, 21)
                .mPonrAdseturs = FixedString.AdjustRightLength(record.mPonrAdseturs, 3)
                .mPostAdseturs = FixedString.AdjustRightLength(record.mPostAdseturs, 21)
                .mRRN1 = record.mRRN1
            End With
        End Sub

        ''' <summary>
        ''' Resets the m fields only when clearAllFields is True; clearKeyFields has no effect.
        ''' </summary>
        Friend Sub ClearMemFileFmt(ByVal clearKeyFields As Boolean, ByVal clearAllFields As Boolean)
            With parent
                If clearAllFields Then
                    .mKtal = "".PadLeft(11)
                    .mNafn = "".PadLeft(31)
                    .mHeim = "".PadLeft(21)
                    .mPonr = "".PadLeft(3)
                    .mPostfang = "".PadLeft(21)
                    .mAdseturskodi = "".PadLeft(14)
                    .mAdsetur = "".PadLeft(21)
                    .mPonrAdseturs = "".PadLeft(3)
                    .mPostAdseturs = "".PadLeft(21)
                    .mRRN1 = 0
                End If
            End With
        End Sub

    End Class

#End Region

End Class
End Namespace
