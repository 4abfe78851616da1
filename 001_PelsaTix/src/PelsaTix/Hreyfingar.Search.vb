' Lists population movements between two chosen dates and fills two grids with them, one per key
' order. The constructor prepares the form and follows system font changes, and Load sets the
' titles and today's dates. The search button then scans ip0001L (keyed by the
' IPSTAA/IPSTMM/IPSTDD date) into MemFileHreyf and ip0002L (keyed by the IPBRAA/IPBRMM/IPBRDD
' date) into MemfileHreyf2. Each record is looked up in TalnefenStofn for name and family fields.
' Globals.xglbTegHreyf picks the title and the filter rule, and FormClosing closes the files
' opened by the search.
Imports System.Threading
Imports Microsoft.Win32
Imports ASNA.VisualRPG.Runtime

Namespace PelsaTix
Partial Public Class Hreyfingar
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Disposes the designer components container only on an explicit dispose, then lets the base
    ''' form release its handle.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

  ''' <summary>
  ''' AddVarsTo_Hreyfingar runs before InitializeComponent, so whatever it sets up exists before the
  ''' designer code creates the controls.
  ''' </summary>
  Public Sub New()
    MyBase.New()

    AddVarsTo_Hreyfingar()
    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call

    BakColorGrar.BackColor = Color.LightGray
    BakcolorHvitur.BackColor = Color.White
    ' Uses the system icon title font instead of the designer font, so the form follows the user's
    ' desktop settings.
    Me.Font = SystemFonts.IconTitleFont

    ' SystemEvents is static and keeps a reference to this form until the handler is removed in
    ' FormClosing.
    AddHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged

  End Sub
  ''' <summary>
  ''' Runs once when the form is shown, before any search, and shows the wait cursor while it
  ''' prepares the form.
  ''' </summary>
  Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    CenterToScreen()
    Cursor = Cursors.WaitCursor
    ' The timer interval comes from a global setting converted to whole milliseconds.
    timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
    timer1.Start()
    MemFileHreyf.Open()
    ' Both pickers start on the current date, so a search without changes covers a single day.
    dateTimePickerFra.Value = System.DateTime.Now
    dateTimePickerTil.Value = System.DateTime.Now
    ' "H", "B" and "N" each get their own caption and heading. Any other value keeps the designer
    ' text, and the search loops then exit at their first record.
    If HelperFunctions.CompareStrings(Globals.xglbTegHreyf, "H") = 0 Then
      Text = "Íbúasýn - Allar hreyfingar á ákveðnu tímabili"
      lblFyrirsogn.Text = "Allar hreyfingar"

    ElseIf HelperFunctions.CompareStrings(Globals.xglbTegHreyf, "B") = 0 Then
      Text = "Íbúasýn - Brottfluttir íbúar á ákveðnu tímabili"
      lblFyrirsogn.Text = "Brottfluttir"
    ElseIf HelperFunctions.CompareStrings(Globals.xglbTegHreyf, "N") = 0 Then
      Text = "Íbúasýn - Nýir íbúar sem flytja í sveitarfélagið"
      lblFyrirsogn.Text = "Nýir íbúar"
    End If
    Cursor = Cursors.Default
  End Sub

  ''' <summary>
  ''' Only Window category changes reset the font. Other preference changes are ignored.
  ''' </summary>
  Private Sub SystemEvents_UserPreferenceChanged(sender As Object, e As Microsoft.Win32.UserPreferenceChangedEventArgs)

    If e.Category = UserPreferenceCategory.Window Then
      Font = SystemFonts.IconTitleFont
    End If
  End Sub

  ''' <summary>
  ''' Closes the three database files the search may have opened.
  ''' </summary>
  Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
    TalnefenStofn.Close()
    ip0001L.Close()
    ip0002L.Close()

    ' Drops the Excel application reference only when the flag wVarGertExcel has been set to "1".
    If wVarGertExcel = "1"c Then
      xlApp = Nothing
    End If

    ' Unsubscribing here stops the static SystemEvents from keeping the closed form alive and from
    ' calling into it afterwards.
    RemoveHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged

  End Sub
  ''' <summary>
  ''' Runs both scans in turn on the UI thread, so the form stays unresponsive until the second grid
  ''' is bound.
  ''' </summary>
  Private Sub btnLeita_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLeita.Click
    Dim wwsvnr As String
    ' wwsvnr starts as four blanks so MergeRight can right-align the global number into it, for
    ' example "12" becomes "  12". The filters compare IPSVFE and IPSVFV against this padded
    ' value.
    wwsvnr = "    "
    ' The files are opened read-only on the first search and stay open for later clicks until the
    ' form closes.
    If TalnefenStofn.IsOpen = False Then
      TalnefenStofn.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.Read, False, False, ASNA.DataGate.Common.ServerCursors.Default)
    End If
    If ip0001L.IsOpen = False Then
      ip0001L.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.Read, False, False, ASNA.DataGate.Common.ServerCursors.Default)
    End If
    If ip0002L.IsOpen = False Then
      ip0002L.Open(Globals.ValneroDB, ASNA.DataGate.Common.AccessMode.Read, False, False, ASNA.DataGate.Common.ServerCursors.Default)
    End If

    'progressbar
    progressBar1.Visible = True
    progressBar1.Minimum = 0
    ' The first bar counts every record read from ip0001L, matching or not, so it may stop short
    ' of full when the loop exits early.
    progressBar1.Maximum = ip0001L.RecCount
    progressBar1.Step = 1
    LblTeljari1.Visible = True
    lblTeljari2.Visible = True
    Cursor = Cursors.WaitCursor

    ' Only the date part of each picker is used. The time of day is dropped before conversion.
    Tfra = ASNA.VisualRPG.Runtime.DateTime.ConvertStampToDate(dateTimePickerFra.Value.Date)
    Ttil = ASNA.VisualRPG.Runtime.DateTime.ConvertStampToDate(dateTimePickerTil.Value.Date)
    wwsvnr = MemUnit.MergeRight(Globals.xglbsvnr, wwsvnr)
    ' Writes the start date as "dd.MM.yyyy" in invariant culture into the right end of the dagsDMY
    ' buffer.
    dagsDMY.LoadFromBuffer(MemUnit.MergeRight(Tfra.ToString("dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture), dagsDMY.DumpToBuffer()))
    WArFra = FixedDecimal.Truncate(AVRConvert.ToDecimal(dateTimePickerFra.Value.Year), 4, 0, False)
    WManFra = FixedDecimal.Truncate(AVRConvert.ToDecimal(dateTimePickerFra.Value.Month), 2, 0, False)
    WdagFra = FixedDecimal.Truncate(AVRConvert.ToDecimal(dateTimePickerFra.Value.Day), 2, 0, False)
    ' The WW fields receive the same year, month and day as the W fields just above.
    WWArFra = FixedDecimal.Truncate(AVRConvert.ToDecimal(dateTimePickerFra.Value.Year), 4, 0, False)
    WWManFra = FixedDecimal.Truncate(AVRConvert.ToDecimal(dateTimePickerFra.Value.Month), 2, 0, False)
    WWdagFra = FixedDecimal.Truncate(AVRConvert.ToDecimal(dateTimePickerFra.Value.Day), 2, 0, False)
    ' Skja_FraDagur is rebuilt as an 8-digit number from the character buffer of St2.
    ' Skja_TilDagur below is built the same way from St and is the only bound the loops compare
    ' against.
    Skja_FraDagur = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(St2.DumpToBuffer()), MemUnit.DecimalToMemUnitsSigned(Skja_FraDagur, 8, 0)), 8, 0)

    dagsDMY.LoadFromBuffer(MemUnit.MergeRight(Ttil.ToString("dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture), dagsDMY.DumpToBuffer()))
    WArTil = FixedDecimal.Truncate(AVRConvert.ToDecimal(dateTimePickerTil.Value.Year), 4, 0, False)
    WManTil = FixedDecimal.Truncate(AVRConvert.ToDecimal(dateTimePickerTil.Value.Month), 2, 0, False)
    WdagTil = FixedDecimal.Truncate(AVRConvert.ToDecimal(dateTimePickerTil.Value.Day), 2, 0, False)
    Skja_TilDagur = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(St.DumpToBuffer()), MemUnit.DecimalToMemUnitsSigned(Skja_TilDagur, 8, 0)), 8, 0)

    ' Clearing both in-memory files and counters keeps repeated searches from adding to the
    ' previous results.
    MemFileHreyf.ClearFileData()
    MemfileHreyf2.ClearFileData()
    mRRN1 = 0
    mRRN2 = 0
    LblTeljari1.Text = FixedDecimal.ConvertToString(0D, 1, 0, False)
    lblTeljari2.Text = FixedDecimal.ConvertToString(0D, 1, 0, False)

    ' Setja lykla
    With ip0001L
      ' The three key parts position ip0001L at the first record whose year, month and day are at
      ' or after the start date. The lower bound comes from this seek, not from a comparison in
      ' the loop.
      With .KeyIP0000P1
        .IPSTAA = WArFra
        .IPSTMM = WManFra
        .IPSTDD = WdagFra
        .KeyPartCount = 3
      End With
      .Seek("*FILE", ip0001L.KeyIP0000P1, 47)
    End With
    EofFlag = "0"c
    ip0001L.ReadSeq("*FILE", True, False, Indicators(66))
    ' ReadSeq reports end of file through the "%eof" named thread data slot. This turns that into
    ' EofFlag "1", which ends the Do While.
    Me.EofFlag = If(If(EofFlag = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
    Do While EofFlag = "0"c

      WArTil2 = IPSTAA
      WManTil2 = IPSTMM
      WdagTil2 = IPSTDD

      ' Skra_Dagur is rebuilt from the Sk buffer after the record's date parts are copied into
      ' WArTil2, WManTil2 and WdagTil2. It is compared with Skja_TilDagur as an 8-digit number.
      Skra_Dagur = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(Sk.DumpToBuffer()), MemUnit.DecimalToMemUnitsSigned(Skra_Dagur, 8, 0)), 8, 0)
      progressBar1.PerformStep()
      progressBar1.Refresh()
      ' "H" keeps every record up to the end date. "B" keeps records whose IPSVFV equals wwsvnr
      ' while IPSVFE differs. "N" keeps records where IPSVFE equals wwsvnr and IPSVFV differs.
      If (Skra_Dagur <= Skja_TilDagur AndAlso HelperFunctions.CompareStrings(Globals.xglbTegHreyf, "H") = 0) OrElse (Skra_Dagur <= Skja_TilDagur AndAlso Not HelperFunctions.CompareStrings(IPSVFE, wwsvnr) = 0 AndAlso HelperFunctions.CompareStrings(IPSVFV, wwsvnr) = 0 AndAlso HelperFunctions.CompareStrings(Globals.xglbTegHreyf, "B") = 0) OrElse (Skra_Dagur <= Skja_TilDagur AndAlso HelperFunctions.CompareStrings(IPSVFE, wwsvnr) = 0 AndAlso Not HelperFunctions.CompareStrings(IPSVFV, wwsvnr) = 0 AndAlso HelperFunctions.CompareStrings(Globals.xglbTegHreyf, "N") = 0) Then
        ' The match counter is held to five digits and shown live in LblTeljari1.
        mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)
        LblTeljari1.Text = FixedDecimal.ConvertToString(mRRN1, 5, 0, False)
        'Kennitala
        Ktala10 = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPKTAL, 10, 0), Ktala10)
        ' Formats the 10-digit IPKTAL as six digits, a hyphen and four digits, for example
        ' 1234567890 gives "123456-7890".
        mKtal = FixedString.AdjustRightLength(((HelperFunctions.DoBuiltInSubSt(Ktala10, 1, 6) + "-") + HelperFunctions.DoBuiltInSubSt(Ktala10, 7, 4)), 11)
        ekkitil = "0"c
        With TalnefenStofn
          With .KeyAM0001P1
            .ATKENN = IPKTAL
            .KeyPartCount = 1
          End With
          ' Looks up the person by IPKTAL in TalnefenStofn, and the "%notfound" slot below records
          ' whether the chain failed.
          .ChainKey("*FILE", TalnefenStofn.KeyAM0001P1, True)
        End With
        ' ekkitil becomes "1" when no TalnefenStofn record matched, which selects the placeholder
        ' values.
        ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), True), "1"c, "0"c)
        If ekkitil = "0"c Then
          mNafn = ATNAFN
          mKyn = ATKYN
          ' ATISAT is trimmed and then right-adjusted to two characters.
          mRfang = FixedString.AdjustRightLength(ATISAT.Trim(), 2)
          'Fjölskyldunúmer (kennitala)
          wwktal = "          "
          wwktal = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ATFJSK, 10, 0), wwktal)
          ' The family number is formatted like the IPKTAL value: six digits, a hyphen and four
          ' digits in 11 characters.
          mFjolsk = FixedString.AdjustRightLength(((HelperFunctions.DoBuiltInSubSt(wwktal, 1, 6) + "-") + HelperFunctions.DoBuiltInSubSt(wwktal, 7, 4)), 11)
        Else
          ' The placeholder values keep the row writable and show "?" in the family, gender and
          ' ATISAT columns.
          mNafn = "Finnst ekki                    "
          mFjolsk = "?          "
          mKyn = "?"
          mRfang = "? "
        End If
        mHeim = IPHEIM
        ' IPPONR is written as a 3-digit string.
        mPonr = FixedString.AdjustRightLength(FixedDecimal.ConvertToString(IPPONR, 3, 0, False), 3)
        mSvfe = IPSVFE
        mSvfv = IPSVFV
        ' IPSTGR is split after its fourth character, so "12345678" becomes "1234-5678".
        mStadgr = FixedString.AdjustRightLength(((HelperFunctions.DoBuiltInSubSt(IPSTGR, 1, 4) + "-") + HelperFunctions.DoBuiltInSubSt(IPSTGR, 5, 4)), 9)
        hreyfar = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPBRAA, 4, 0), hreyfar)
        hreyfman = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPBRMM, 2, 0), hreyfman)
        hreyfdag = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPBRDD, 2, 0), hreyfdag)
        ' The IPBR date parts are zero-padded and joined as DD.MM.YYYY in 10 characters. The same
        ' scratch fields are then reused for the IPST date in mKdag.
        mBrdags = FixedString.AdjustRightLength(((((hreyfdag + ".") + hreyfman) + ".") + hreyfar), 10)

        mTegund = IPTEGU
        hreyfar = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPSTAA, 4, 0), hreyfar)
        hreyfman = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPSTMM, 2, 0), hreyfman)
        hreyfdag = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPSTDD, 2, 0), hreyfdag)
        mKdag = FixedString.AdjustRightLength(((((hreyfdag + ".") + hreyfman) + ".") + hreyfar), 10)

        ' Writes the current m-field values as one row of MemFileFmt1, then reads the next record.
        MemFileHreyf.Write("MemFileFmt1", Indicators)
        EofFlag = "0"c
        ip0001L.ReadSeq("*FILE", True, False, Indicators(66))
        Me.EofFlag = If(If(EofFlag = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
      ElseIf HelperFunctions.CompareStrings(Globals.xglbTegHreyf, "H") = 0 Then
        Exit Do
      ElseIf HelperFunctions.CompareStrings(Globals.xglbTegHreyf, "B") = 0 OrElse HelperFunctions.CompareStrings(Globals.xglbTegHreyf, "N") = 0 Then
        If Skra_Dagur > Skja_TilDagur Then
          Exit Do
        End If
        EofFlag = "0"c
        ip0001L.ReadSeq("*FILE", True, False, Indicators(66))
        Me.EofFlag = If(If(EofFlag = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
      Else
        Exit Do
      End If

    Loop

    ' With no matches, one "Engar færslur fundust!" row with blank fields is written so the grid
    ' shows a message. The counter label is then forced back to "0" and the Excel button is
    ' hidden.
    If mRRN1 = 0 Then
      mRRN1 = 1
      mNafn = "Engar færslur fundust!         "
      mKtal = "           "
      mHeim = "                     "
      mIbud = "      "
      mPonr = "   "
      mSvfe = "    "
      mSvfv = "    "
      mStadgr = "         "
      mRfang = "  "
      mBrdags = "          "
      mTegund = " "
      mKdag = "          "
      mFjolsk = "           "
      MemFileHreyf.Write("MemFileFmt1", Indicators)
      LblTeljari1.Text = "0"
      btnExcel1.Visible = False
    Else
      btnExcel1.Visible = True
    End If

    ' The grid binds to the in-memory file's first table only after the scan, so rows appear
    ' together rather than during the loop.
    dataGridView.DataSource = MemFileHreyf.DataSet.Tables(0)
    dataGridView.AutoResizeColumns()

    ' The second scan seeks ip0002L by the IPBR date fields from the same start date, so the same
    ' period is listed in that date's order.
    With ip0002L
      With .KeyIP0000P1
        .IPBRAA = WArFra
        .IPBRMM = WManFra
        .IPBRDD = WdagFra
        .KeyPartCount = 3
      End With
      .Seek("*FILE", ip0002L.KeyIP0000P1, 47)
    End With

    'progressbar
    progressBar2.Visible = True
    progressBar2.Minimum = 0
    progressBar2.Maximum = ip0001L.RecCount
    progressBar2.Step = 1

    mRRN2 = 0
    EofFlag = "0"c
    ip0002L.ReadSeq("*FILE", True, False, Indicators(66))
    Me.EofFlag = If(If(EofFlag = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
    ' The loop mirrors the first one, with the same filter and stop rules. It fills the 2-suffixed
    ' fields, writes them to MemFileFmt2 and counts with mRRN2.
    Do While EofFlag = "0"c

      WArTil2 = IPBRAA
      WManTil2 = IPBRMM
      WdagTil2 = IPBRDD

      Skra_Dagur = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(Sk.DumpToBuffer()), MemUnit.DecimalToMemUnitsSigned(Skra_Dagur, 8, 0)), 8, 0)

      If (Skra_Dagur <= Skja_TilDagur AndAlso HelperFunctions.CompareStrings(Globals.xglbTegHreyf, "H") = 0) OrElse (Skra_Dagur <= Skja_TilDagur AndAlso Not HelperFunctions.CompareStrings(IPSVFE, wwsvnr) = 0 AndAlso HelperFunctions.CompareStrings(IPSVFV, wwsvnr) = 0 AndAlso HelperFunctions.CompareStrings(Globals.xglbTegHreyf, "B") = 0) OrElse (Skra_Dagur <= Skja_TilDagur AndAlso HelperFunctions.CompareStrings(IPSVFE, wwsvnr) = 0 AndAlso Not HelperFunctions.CompareStrings(IPSVFV, wwsvnr) = 0 AndAlso HelperFunctions.CompareStrings(Globals.xglbTegHreyf, "N") = 0) Then
        mRRN2 = FixedDecimal.Truncate(mRRN2 + 1D, 5, 0, False)
        lblTeljari2.Text = FixedDecimal.ConvertToString(mRRN2, 5, 0, False)
        ' The second bar steps only on matching records, unlike the first, which steps on every
        ' record read.
        progressBar2.PerformStep()
        progressBar2.Refresh()
        'Kennitala
        Ktala10 = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPKTAL, 10, 0), Ktala10)
        mKtal2 = FixedString.AdjustRightLength(((HelperFunctions.DoBuiltInSubSt(Ktala10, 1, 6) + "-") + HelperFunctions.DoBuiltInSubSt(Ktala10, 7, 4)), 11)
        ekkitil = "0"c
        With TalnefenStofn
          With .KeyAM0001P1
            .ATKENN = IPKTAL
            .KeyPartCount = 1
          End With
          .ChainKey("*FILE", TalnefenStofn.KeyAM0001P1, True)
        End With
        ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), True), "1"c, "0"c)
        If ekkitil = "0"c Then
          mNafn2 = ATNAFN
          mKyn2 = ATKYN
          'Fjölskyldunúmer (kennitala)
          wwktal = "          "
          wwktal = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ATFJSK, 10, 0), wwktal)
          mFjolsk2 = FixedString.AdjustRightLength(((HelperFunctions.DoBuiltInSubSt(wwktal, 1, 6) + "-") + HelperFunctions.DoBuiltInSubSt(wwktal, 7, 4)), 11)
          mRfang2 = FixedString.AdjustRightLength(ATISAT.Trim(), 2)
        Else
          mNafn2 = "Finnst ekki                    "
          mFjolsk2 = "?          "
          mKyn2 = "?"
          mRfang2 = "  "
        End If
        mHeim2 = IPHEIM
        mPonr2 = FixedString.AdjustRightLength(FixedDecimal.ConvertToString(IPPONR, 3, 0, False), 3)
        mSvfe2 = IPSVFE
        mSvfv2 = IPSVFV
        mStadgr2 = FixedString.AdjustRightLength(((HelperFunctions.DoBuiltInSubSt(IPSTGR, 1, 4) + "-") + HelperFunctions.DoBuiltInSubSt(IPSTGR, 5, 4)), 9)
        hreyfar = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPBRAA, 4, 0), hreyfar)
        hreyfman = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPBRMM, 2, 0), hreyfman)
        hreyfdag = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPBRDD, 2, 0), hreyfdag)
        mBrdags2 = FixedString.AdjustRightLength(((((hreyfdag + ".") + hreyfman) + ".") + hreyfar), 10)

        mTegund2 = IPTEGU
        hreyfar = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPSTAA, 4, 0), hreyfar)
        hreyfman = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPSTMM, 2, 0), hreyfman)
        hreyfdag = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IPSTDD, 2, 0), hreyfdag)
        mKdag2 = FixedString.AdjustRightLength(((((hreyfdag + ".") + hreyfman) + ".") + hreyfar), 10)
        ' Each matching record becomes one MemFileFmt2 row in MemfileHreyf2, which dataGridView2
        ' shows after the loop.
        MemfileHreyf2.Write("MemFileFmt2", Indicators)
        EofFlag = "0"c
        ip0002L.ReadSeq("*FILE", True, False, Indicators(66))
        Me.EofFlag = If(If(EofFlag = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

      ElseIf HelperFunctions.CompareStrings(Globals.xglbTegHreyf, "H") = 0 Then
        Exit Do
      ElseIf HelperFunctions.CompareStrings(Globals.xglbTegHreyf, "B") = 0 OrElse HelperFunctions.CompareStrings(Globals.xglbTegHreyf, "N") = 0 Then
        If Skra_Dagur > Skja_TilDagur Then
          Exit Do
        End If
        EofFlag = "0"c
        ip0002L.ReadSeq("*FILE", True, False, Indicators(66))
        Me.EofFlag = If(If(EofFlag = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)
      Else
        Exit Do
      End If
    Loop

    ' Uses the same empty-result rule as the first grid, this time for MemfileHreyf2 and
    ' btnExcel2.
    If mRRN2 = 0 Then
      mRRN2 = 1
      mNafn2 = "Engar færslur fundust!         "
      mKtal2 = "           "
      mHeim2 = "                     "
      mIbud2 = "      "
      mPonr2 = "   "
      mSvfe2 = "    "
      mSvfv2 = "    "
      mStadgr2 = "         "
      mBrdags2 = "          "
      mRfang2 = "  "
      mTegund2 = " "
      mKdag2 = "          "
      mFjolsk2 = "           "
      MemfileHreyf2.Write("MemFileFmt2", Indicators)
      lblTeljari2.Text = "0"
      btnExcel2.Visible = False
    Else
      btnExcel2.Visible = True
    End If

    Msg.Text = "Ef gögn fundust, þá er hægt að færa þau í Excel..."
    progressBar1.Visible = False
    progressBar2.Visible = False
    Cursor = Cursors.Default

    ' dataGridView2 is bound last, after both progress bars are hidden. The final message then
    ' invites transfer to Excel.
    dataGridView2.DataSource = MemfileHreyf2.DataSet.Tables(0)
    dataGridView2.AutoResizeColumns()

    Msg.Text = "Nú er hægt að smella á Excel hnapp til að færa gögn þangað"
    Cursor = Cursors.Default

  End Sub 'btnLeita_Click

  Private Sub dataGridView_CellFormatting_1(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles dataGridView.CellFormatting

  End Sub


  Private Sub dataGridView2_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles dataGridView2.CellFormatting

  End Sub

End Class
End Namespace
