' Lists the people in a municipality's data file whose record has ATAFDR equal to "LÉST" and whose
' date falls in a chosen year, shows them in a grid, and can export them to a new Excel workbook.
' A search reads every record for the municipality code in Globals.xglbsvnr through the keyed file
' am0022l, whose nested class copies each record into the form's AT* fields. Each match is
' reshaped into fixed-width text in the m* fields and written to the in-memory file MemFileHorf,
' which the grid is bound to. The Excel export reads those memory-file records back by relative
' record number, so it depends on a search having filled MemFileHorf and set mRRN1 first. Two
' nested data-structure classes split an 8-digit date and a 10-digit number into text parts
' through fixed character buffers, and a timer closes the form after an idle interval.
Imports System.Globalization
Imports Microsoft.Win32
Imports Excel = Microsoft.Office.Interop.Excel

Namespace PelsaTix
Partial Public Class Horfnir

#Region "--------- Standard skipanir Windows Forms -------------"

    ''' <summary>
    ''' Sets all 100 indicators in ic to "0", so the reads that later pass ic(99) and ic(98) start
    ''' from "0", and opens the memory file that searches write to.
    ''' </summary>
    Public Sub New()
        '
        MyBase.New()

        For icIdx As Integer = 0 To 99
            ic(icIdx) = "0"c
        Next
        MemFileHorf.Open()

        '&&----------------------------------------------------------------------
        '&& Initialisera forminnihaldið sem er hannað af notanda
        '&&----------------------------------------------------------------------
        InitializeComponent()
        '
        '&&----------------------------------------------------------------------
        '&& Initialisera breytur notanda sem eru hannaðar af notanda
        '&&----------------------------------------------------------------------
        '
        BakColorGrar.BackColor = Color.LightGray
        BakcolorHvitur.BackColor = Color.White
        '
        '&& Skilgreina taxta fyrir formið; Fæst frá SystemFonts
        Me.Font = System.Drawing.SystemFonts.IconTitleFont
        ' A static SystemEvents subscription keeps a reference to this form, so
        ' MainForm_FormClosing must remove this handler again.
        AddHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, _
            AddressOf SystemEvents_UserPreferenceChanged
    End Sub

#End Region

    ''' <summary>
    ''' Centres the form, starts the idle timer and fills the year combo from last year back to
    ''' 1950, with last year preselected.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, _
                   ByVal e As System.EventArgs) Handles MyBase.Load
        CenterToScreen()
        Me.Cursor = Cursors.WaitCursor

        ' The interval comes from the global setting in milliseconds; UpDateTimer reapplies the
        ' same value on every mouse move, and timer1_Tick closes the form when it elapses.
        timer1.Interval = ASNA.VisualRPG.Runtime.AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Start()


        MemFileHorf.Open()


        ' Starts one year before the current year: for a current year Y the combo gets Y-1, Y-2
        ' and so on down to 1950 inclusive, newest first, and the loop stops once the value drops
        ' below 1950.
        WW_artal = ASNA.VisualRPG.Runtime.FixedDecimal.Truncate(ASNA.VisualRPG.Runtime.DateTime.GetCommonYearAsDecimal4() - 1D, 4, 0, False)
        Do Until WW_artal < 1950
            Me.cboArtal.Items.Add(WW_artal.ToString)
            WW_artal = ASNA.VisualRPG.Runtime.FixedDecimal.Truncate(WW_artal - 1D, 4, 0, False)
        Loop

        ' Recomputed because the loop left WW_artal at 1949; this previous year is the one shown
        ' and searched by default.
        WW_artal = ASNA.VisualRPG.Runtime.FixedDecimal.Truncate(ASNA.VisualRPG.Runtime.DateTime.GetCommonYearAsDecimal4() - 1D, 4, 0, False)

        cboArtal.Text = WW_artal.ToString
        cboArtal.Focus()
        '

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reapplies the system icon-title font when window-related preferences change, so the form's
    ''' font follows the desktop setting; other preference categories are ignored.
    ''' </summary>
    Private Sub SystemEvents_UserPreferenceChanged _
        (ByVal sender As Object, _
        ByVal e As Microsoft.Win32.UserPreferenceChangedEventArgs)
        If e.Category = UserPreferenceCategory.Window Then
            '&& Tilgreina taxta fyrir formið; Fæst frá SystemFonts
            Me.Font = System.Drawing.SystemFonts.IconTitleFont
        End If
    End Sub

    '&& Höndla forminntak meðan form er að lokast
    Private Sub MainForm_FormClosing(ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                    Handles MyBase.FormClosing
        ' Closes the keyed file that btnLeita_Click opens on first use. The Excel reference is
        ' dropped only when wVarGertExcel shows an export ran; setting it to Nothing does not
        ' close the Excel window the user was given.
        am0022l.Close()
        If wVarGertExcel = "1"c Then
            xlApp = Nothing
        End If
        ' Must mirror the AddHandler in the constructor; otherwise the static event keeps
        ' referencing and calling this closed form.
        RemoveHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, _
            AddressOf SystemEvents_UserPreferenceChanged
    End Sub

    ''' <summary>
    ''' Runs a search for the year in cboArtal. It empties the memory file, then reads every am0022l
    ''' record whose first key part equals the municipality code; each record dated in that year
    ''' with ATAFDR equal to "LÉST" becomes one formatted row in MemFileHorf. mRRN1 counts the
    ''' written rows and becomes each row's number, and Teljari counts every record read; both
    ''' counters are shown live. Afterwards the grid is bound to the memory file, and the export
    ''' buttons are shown only when at least one row was found.
    ''' </summary>
    Private Sub btnLeita_Click(sender As Object, e As EventArgs) Handles btnLeita.Click

        ' Set to "1" only when the "ALLT" code is swapped for "1300" below, so that the swap can
        ' be undone after the search.
        Dim BreytaSveit As Char = "0"c               'Svo hægt sé að muna hvort sveitarfélaginu hafi þurft að breyta
        ' Ten characters: the 2+2+4 day, month and year parts of afdrifdags plus two dots.
        Dim wDanardagur As String = "          "

        '

        Cursor = Cursors.WaitCursor

        ' Removes the rows of any earlier search so the grid and a later export show only this
        ' search's results; mRRN1 is reset as well because it numbers the rows written from 1
        ' upward.
        MemFileHorf.ClearFileData()
        dataGridView.ClearSelection()
        LblTeljari1.Text = ASNA.VisualRPG.Runtime.FixedDecimal.ConvertToString(0D, 1, 0, False)
        LblTeljaFann.Text = ASNA.VisualRPG.Runtime.FixedDecimal.ConvertToString(0D, 1, 0, False)
        mRRN1 = 0

        ' Counts every record read for the municipality, whether it matches or not.
        Teljari = 0

        ' The file is opened on the first search only and stays open for later searches until the
        ' form closes.
        If Not am0022l.IsOpen Then
            am0022l.Open(Globals.ValneroDB, CType(128, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        End If

        '
        progressBar1.Visible = True
        '
        '&& Ef tölvan er merkt með "ALLT" þá setjum við sveitarfélagið á 1300 til að ná í gögn
        '&& og getum þá búið til Horfinnaskrá fyrir það sveitarfélag.

        If ASNA.VisualRPG.Runtime.HelperFunctions.CompareStrings(Globals.xglbsvnr, "ALLT") = 0 Then

            ' The global stays at 1300 for the whole search, so the key set-ups before each read
            ' all use it; BreytaSveit records the swap so the original code is put back after the
            ' loop.
            Globals.xglbsvnr = "1300"
            MessageBox.Show(Me, "Sveitarfélagi breytt í 1300 fyrir test v/ALLT", _
                            "", MessageBoxButtons.OK, MessageBoxIcon.Information, _
                            MessageBoxDefaultButton.Button1)

            Teljari = ASNA.VisualRPG.Runtime.FixedDecimal.Truncate(Teljari + 1D, 7, 0, False)
            BreytaSveit = "1"c

        End If

        Msg.Text = "Er að leita... "

        ' Only the first key part is filled, and KeyPartCount 1 makes the seek and the reads match
        ' on that part alone, so every record of the municipality qualifies.
        With TryCast(am0022l, am0022l_f).KeyAM0020P1
            .ATSVFE = Globals.xglbsvnr
            .KeyPartCount = 1
        End With

        ' Positions the file by this key before the equal-key reads below start.
        am0022l.Seek("*FILE", TryCast(am0022l, am0022l_f).KeyAM0020P1, 47)

        ' The maximum is a fixed 200, not the record count, so on long files the bar reaches the
        ' end and PerformStep keeps it full from then on.
        progressBar1.Maximum = 200
        progressBar1.Value = 1

        label6.Visible = True
        LblTeljari1.Visible = True
        label7.Visible = True
        LblTeljaFann.Visible = True
        ' ekkitil is the loop's end flag: it becomes "1" once a read finds no further record with
        ' the key.
        ekkitil = "0"c

        ' The key is set again before the first read, and the same set-up is repeated before every
        ' read inside the loop.
        With TryCast(am0022l, am0022l_f).KeyAM0020P1
            .ATSVFE = Globals.xglbsvnr
            .KeyPartCount = 1
        End With

        ' Reads the next record whose key equals the code; its fields reach the form's AT* fields
        ' through am0022l_f.populateFields, and end of file is reported through the thread's
        ' "%eof" data slot.
        am0022l.ReadEqualKey("*FILE", TryCast(am0022l, am0022l_f).KeyAM0020P1, True, False, ic(99))
        ' The inner If consults the "%eof" slot only while ekkitil is still "0"; ekkitil becomes
        ' "1" when the slot holds True and stays "0" otherwise.
        ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

        ' The chosen year is truncated to a 4-digit whole number so it can be compared with
        ' wDanarartal, which has the same size.
        Leitarar = ASNA.VisualRPG.Runtime.FixedDecimal.Truncate(ASNA.VisualRPG.Runtime.AVRConvert.ToDecimal(cboArtal.Text), 4, 0, False)
        Leitarar_char = ASNA.VisualRPG.Runtime.MemUnit.MergeRight((ASNA.VisualRPG.Runtime.MemUnit.DecimalToMemUnits _
                                            (Leitarar, 4, 0)), Leitarar_char)

        ' When the very first read finds nothing, the municipality has no records at all and gets
        ' its own message; the placeholder row further down is still written because mRRN1 stays
        ' 0.
        If ekkitil = "1"c Then

            MessageBox.Show(Me, "ATH: Horfinnaskráin er tóm hjá ykkur, talið við Valnero ehf varðandi dreifingu gagna !", _
                        "Hringja í Valnero í síma 555-0100.", MessageBoxButtons.OK, MessageBoxIcon.None, _
                        MessageBoxDefaultButton.Button1)
        Else
            ' Runs once per record; the read at the end of the body fetches the next record, and
            ' the loop ends when that read sets ekkitil.
            Do Until ekkitil <> "0"c
                '
                afdrifdags.LoadFromBuffer(ASNA.VisualRPG.Runtime.MemUnit.MergeRight(ASNA.VisualRPG.Runtime.MemUnit.DecimalToMemUnits(ATDAGSA, 8, 0), afdrifdags.DumpToBuffer))
                ' The line above laid the 8-digit ATDAGSA right-aligned into the 8-character
                ' afdrifdags buffer, which splits it into day, month and year text: ATDAGSA
                ' 12345678 gives afdrifdag "12", afdrifman "34" and afdrifar "5678". This line
                ' turns the 4 year characters back into a 4-digit number, so wDanarartal is 5678
                ' in that example.
                wDanarartal = ASNA.VisualRPG.Runtime.MemUnit.MemUnitsToDecimal(ASNA.VisualRPG.Runtime.MemUnit.MergeRight(ASNA.VisualRPG.Runtime.MemUnit.CharToMemUnitsSigned(afdrifar), ASNA.VisualRPG.Runtime.MemUnit.DecimalToMemUnitsSigned(wDanarartal, 4, 0)), 4, 0)

                ' Only records dated in the chosen year with ATAFDR equal to "LÉST" become rows;
                ' all other records are only counted.
                If Leitarar = wDanarartal Then
                    If ASNA.VisualRPG.Runtime.HelperFunctions.CompareStrings(ATAFDR, "LÉST") = 0 Then
                        ' ATKENN is split the same way through the 10-character athktal buffer:
                        ' 1234567890 gives athktal6 "123456" and athktalrest "7890", which the
                        ' next line joins as "123456-7890", exactly 11 characters.
                        athktal.LoadFromBuffer(ASNA.VisualRPG.Runtime.MemUnit.MergeRight(ASNA.VisualRPG.Runtime.MemUnit.DecimalToMemUnits(ATKENN, 10, 0), athktal.DumpToBuffer))
                        mKtal = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(athktal6 + "-" + athktalrest, 11)
                        mNafn = ATNAFN
                        ' Sized to the 25 characters that mHeimili has everywhere else, including
                        ' MemFileHorf_f.populateFields.
                        mHeimili = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(ATHEIM, 25)

                        ' With the example date above this gives "12.34.5678", which fills all 10
                        ' characters.
                        wDanardagur = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(afdrifdag.ToString + "." + afdrifman + "." + afdrifar, 10)

                        mDanard = wDanardagur

                        ' A zero ATMAKI leaves the spouse column as 11 blanks, the width of a
                        ' formatted number; any other value is formatted exactly like ATKENN.
                        If ATMAKI = 0 Then
                            mMaki = "           "
                        Else

                            ' Clears the buffer first, so the merge of ATMAKI builds on blanks
                            ' instead of on the person's own number loaded above.
                            athktal.Clear()
                            athktal.LoadFromBuffer(ASNA.VisualRPG.Runtime.MemUnit.MergeRight(ASNA.VisualRPG.Runtime.MemUnit.DecimalToMemUnits(ATMAKI, 10, 0), athktal.DumpToBuffer))

                            mMaki = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(athktal6 + "-" + athktalrest, 11)
                        End If

                        ' mRRN1 is both the count of matches and the row number stored in the
                        ' record being written, kept to 5 digits; the first match is row 1.
                        mRRN1 = ASNA.VisualRPG.Runtime.FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)

                        LblTeljaFann.Text = ASNA.VisualRPG.Runtime.FixedDecimal.ConvertToString(mRRN1, 5, 0, False)

                        ' Writes one memory-file row; MemFileHorf_f.populateBuffer copies the m*
                        ' fields into it with their trailing blanks trimmed.
                        MemFileHorf.Write("MemFileFmt1", ic)
                        ' Repaints the form so the counters update while the loop keeps the UI
                        ' thread busy.
                        Refresh()
                    End If  'OF ATAFDR = "LÉST"
                End If

                '
                Teljari = ASNA.VisualRPG.Runtime.FixedDecimal.Truncate(Teljari + 1D, 7, 0, False)

                LblTeljari1.Text = ASNA.VisualRPG.Runtime.FixedDecimal.ConvertToString(Teljari, 7, 0, False)

                progressBar1.PerformStep()
                '
                ekkitil = "0"c

                With TryCast(am0022l, am0022l_f).KeyAM0020P1
                    .ATSVFE = Globals.xglbsvnr
                    .KeyPartCount = 1
                End With

                ' Fetches the next record with the same key; this is the only step that can end
                ' the loop.
                am0022l.ReadEqualKey("*FILE", TryCast(am0022l, am0022l_f).KeyAM0020P1, True, False, ic(99))
                ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

            Loop

            '
            progressBar1.Visible = False
            '
        End If

        ' Puts back the "ALLT" replaced before the search, so the global is not left at 1300
        ' afterwards, also when the file had no records.
        If BreytaSveit <> "0"c Then           'Ath hvort við eigum að breyta sveitarfélaginu til baka í upphaflegt horf ("ALLT")
            Globals.xglbsvnr = "ALLT"
        End If

        '&& Ef engar færslur voru fundnar í MemFile þá tökum við það sérstaklega fram
        If mRRN1 = 0 Then
            ' A search without matches still writes one row, numbered 1, whose name column carries
            ' the no-records text, so the grid shows a message instead of an empty table. The
            ' shown count is set to "0", and both export buttons are hidden so the placeholder row
            ' cannot be exported or copied.
            mRRN1 = 1
            mNafn = "Engar færslur fundust!         "
            mKtal = "           "
            mHeimili = "                         "

            MemFileHorf.Write("MemFileFmt1", ic)
            LblTeljaFann.Text = "0"
            btnExcel1.Visible = False
            btnClip.Visible = False
        Else
            btnClip.Visible = True
            btnExcel1.Visible = True
            btnExcel1.Focus()
        End If
        ' Keeps the row count for the export's progress bar; in the no-match case it is 1.
        memRecFjoldi = mRRN1
        ' Nú setjum við gögnin upp í "dataGridView" í vinnsluglugganum
        ' Bind DataGridView to the memory file
        dataGridView.DataSource = MemFileHorf.DataSet.Tables(0)
        dataGridView.AutoResizeColumns()
        '
        progressBar1.Visible = False
        Msg.Text = "Nú er hægt að velja nýtt ártal eða flytja í Excel, ef afrita á allar línur, þá velja eina og svo Ctrl-A"
        '

        Cursor = Cursors.Default
        '
    End Sub
    '
    Private Sub dataGridView_CellFormatting_1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dataGridView.CellFormatting
    End Sub

    ''' <summary>
    ''' Creates a new visible Excel workbook whose sheet is named "Horfinna". It gets a merged title
    ''' row with the year, the run date and time in rows 2 and 3, column headings in row 5 and one
    ''' row per memory-file record from row 6 on. Records are read back by relative record number
    ''' from 1 to mRRN1, so the export reflects the last search, and each read refills the m*
    ''' fields. The thread culture is en-US for the duration and is restored before the completion
    ''' message.
    ''' </summary>
    Private Sub btnExcel1_Click(sender As Object, e As EventArgs) Handles btnExcel1.Click
        '
        Dim Counter, Texti As String
        ' The sheet row currently being written; starts at 6 and ends one past the last data row.
        Dim xmRRN1 As Decimal
        Dim wLeitadDags As String = "                                   "


        ' Recorded so that FormClosing releases the Excel reference; it is never reset to "0".
        wVarGertExcel = "1"c


        Msg.Text = "Er að skrifa út í Excel..."

        progressBar1.Visible = True
        progressBar1.Minimum = 0

        ' One step per record; memRecFjoldi is the row count set by the last search.
        progressBar1.Maximum = memRecFjoldi

        progressBar1.Step = 1

        Msg.Text = "Er að opna Excel og set gögnin þangað..."

        ' The previous culture is kept so it can be put back after all Excel calls are done.
        Dim FyrriMenning As CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")


        Refresh()
        '
        Cursor = Cursors.WaitCursor

        ' Every export starts a new Excel instance and workbook; making it visible hands the
        ' workbook straight to the user, and the instance stays open after this method ends.
        xlApp = New Excel.ApplicationClass
        xlBook = xlApp.Workbooks.Add
        xlApp.Visible = True
        xlApp.WindowState = Excel.XlWindowState.xlNormal

        ' All formatting goes through this first sheet of the new workbook, renamed on the next
        ' line.
        xlSheet = TryCast(xlBook.Sheets(1), Excel.Worksheet)
        xlSheet.Name = "Horfinna"

        wDagur = 0
        wklukkudagur = Date.Now

        '
        wLeitadDags = (wklukkudagur.Day.ToString + ".").ToString + (wklukkudagur.Month.ToString + ".") + (wklukkudagur.Year.ToString)

        ' Day, month and year are joined with dots and no zero padding, so day 5 and month 3 give
        ' "5.3." followed by the year; the padding to 35 characters is trimmed again when the text
        ' is written.
        wLeitadDags = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(wLeitadDags, 35)

        ' The hour is not zero-padded and the minute is: 9 and 5 give "9:05".
        Wklukka = (wklukkudagur.Hour.ToString + ":") + wklukkudagur.Minute.ToString("00")

        ' Padded to 8 and then, with the "Kl. " prefix, to 30 characters; both paddings are
        ' trimmed off when the time goes into row 3.
        Wklukka = Wklukka.PadRight(8, " "c)
        Wtimi = "Kl. " + Wklukka
        Wtimi = Wtimi.PadRight(30, " "c)

        '======================================================================================

        xlSheet.Cells(1, 1) = "Íbúasýn - Horfnir/Látnir aðilar árið " + cboArtal.Text.Trim
        ' The title is merged across columns A to E, the same five columns the data uses.
        xlRange = xlSheet.Range("A1", "E1")
        xlRange.HorizontalAlignment = Excel.Constants.xlCenter
        xlRange.Merge()

        With xlRange
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Excel.Constants.xlSolid
            .Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Excel.XlBorderWeight.xlThin
        End With

        ' Rows 2 and 3 are written through xlApp.Cells, which addresses the active sheet rather
        ' than xlSheet directly.
        xlApp.Cells(2, 1) = ("Gert: " + wLeitadDags.Trim)
        xlApp.Cells(3, 1) = Wtimi.Trim

        xlRange = xlSheet.Range("A2", "A3")
        With xlRange
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
        End With
        ' 
        '======
        xlApp.Cells(5, 1) = "Kennitala"
        ' The five headings follow the order in which the loop writes mKtal, mNafn, mHeimili,
        ' mDanard and mMaki.
        xlApp.Cells(5, 2) = "Nafn"
        xlApp.Cells(5, 3) = "Heimili"
        xlApp.Cells(5, 4) = "Dánardagur"
        xlApp.Cells(5, 5) = "Ktala maka"
        '

        xlRange = xlSheet.Range("A5", "E5")
        With xlRange
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Excel.Constants.xlSolid
            .Borders.LineStyle = Excel.XlLineStyle.xlContinuous
            .Borders.Weight = Excel.XlBorderWeight.xlHairline
        End With

        ' The range B5:B6 is left-aligned, which covers only the name heading and the first data
        ' row.
        Texti = "B5"
        Counter = "B6"

        xlRange = xlSheet.Range(Texti, Counter)

        With xlRange
            .HorizontalAlignment = Excel.Constants.xlLeft
        End With

        ' The end value is taken once, before the loop, from mRRN1, the match count of the last
        ' search.
        Dim EndaTala As Decimal = mRRN1
        ' Data starts on row 6, directly below the headings in row 5.
        xmRRN1 = 6
        For wsKuti2 As Decimal = 1 To EndaTala
            '

            ekkitil = "0"c

            ' Reads record number wsKuti2 back into the m* fields; MemFileHorf_f.populateFields
            ' pads them again to their fixed widths.
            MemFileHorf.ChainRRN("*FILE", ASNA.VisualRPG.Runtime.AVRConvert.ToInt32(wsKuti2), False, ic(98))
            ' As in the search, the not-found result arrives through the "%notfound" thread data
            ' slot and is folded into ekkitil.
            ekkitil = If(If(ekkitil = "0"c, System.Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%notfound"))), True), "1"c, "0"c)

            ' Stops at the first missing record, or when ic(98), read through aws, is not "0";
            ' rows already written stay in the sheet.
            If aws <> "0"c OrElse ekkitil = "1"c Then
                Exit For
            End If

            progressBar1.PerformStep()
            progressBar1.Refresh()

            xlApp.Cells(xmRRN1, 1) = mKtal
            xlApp.Cells(xmRRN1, 2) = mNafn
            xlApp.Cells(xmRRN1, 3) = mHeimili
            xlApp.Cells(xmRRN1, 4) = mDanard
            xlApp.Cells(xmRRN1, 5) = mMaki
            ' After the loop this is one past the last written row: 3 records fill rows 6 to 8 and
            ' leave xmRRN1 at 9.
            xmRRN1 = xmRRN1 + 1

        Next wsKuti2

        ' Range ends are built as text; the padding leaves "6" unchanged, so with 3 records the
        ' range is A6:A9.
        Texti = "A" + ("6").PadLeft(1, " "c)
        Counter = "A" + ASNA.VisualRPG.Runtime.FixedDecimal.ConvertToString(xmRRN1, 4, 0, False)

        xlRange = xlSheet.Range(Texti, Counter)

        With xlRange
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "0000"
        End With

        Texti = "D" + ("6").PadLeft(1, " "c)
        ' Column D gets the same formatting over the same rows as column A.
        Counter = "D" + ASNA.VisualRPG.Runtime.FixedDecimal.ConvertToString(xmRRN1, 4, 0, False)

        xlRange = xlSheet.Range(Texti, Counter)

        With xlRange
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "0000"
        End With

        ' AutoFit runs after every value is written, so each column's width follows its longest
        ' text.
        xlRange = xlSheet.Columns
        xlRange.AutoFit()

        progressBar1.Visible = False
        Cursor = Cursors.Default
        Msg.Text = "Búið að skrifa, er að birta Excel..."

        ' Restored before the message box, so the dialog and any later form code run under the
        ' previous culture again.
        System.Threading.Thread.CurrentThread.CurrentCulture = FyrriMenning

        MessageBox.Show(Me, "Yfirfærslu í Excel lauk eðlilega", "Íbúasýn - Excel yfirfærslu lokið", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Msg.Text = "Veljið það ártal sem leita á eftir og smellið á hnappinn"
        btnExit.Focus()
        '
    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, which closes the data file and removes the system-event handler.
    ''' </summary>
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub


    ''' <summary>
    ''' Copies only the selected cells, in the form the grid produces for the clipboard, and does
    ''' nothing when no cell is selected; the status text after a search tells the user to select a
    ''' row and press Ctrl-A to copy all rows.
    ''' </summary>
    Private Sub btnClip_Click(sender As Object, e As EventArgs) Handles btnClip.Click

        ' Copy to clipboard     
        If dataGridView.SelectedCells.Count > 0 Then Clipboard.SetDataObject(dataGridView.GetClipboardContent())
        '
    End Sub
    ''' <summary>
    ''' Restarts the idle countdown: turning the timer off and on starts a new full interval, and
    ''' rereading the global setting applies any change to it.
    ''' </summary>
    Private Sub UpDateTimer()
        '
        timer1.Enabled = False
        timer1.Interval = ASNA.VisualRPG.Runtime.AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Enabled = True
        '
    End Sub

    ''' <summary>
    ''' Fires when no mouse movement over the form has restarted the timer for a whole interval, and
    ''' closes the form through the normal closing path.
    ''' </summary>
    Private Sub timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timer1.Tick
        '
        Me.Close()

    End Sub


    ''' <summary>
    ''' Raised only for movement over the form's own surface, not over child controls such as the
    ''' grid, so only that movement keeps the form open.
    ''' </summary>
    Private Sub Horfnir_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        '
        UpDateTimer()
        '
    End Sub

    ''' <summary>
    ''' awr and aws read and write ic(99) and ic(98), the indicators passed to ReadEqualKey and
    ''' ChainRRN.
    ''' </summary>
    Private Property awr() As Char
        Set(ByVal Value As Char)
            ic(99) = Value
        End Set
        Get
            Dim WEK As Char = "0"c
            WEK = ic(99)
            Return WEK
        End Get
    End Property
    Private Property aws() As Char
        Set(ByVal Value As Char)
            ic(98) = Value
        End Set
        Get
            Dim WEK As Char = "0"c
            WEK = ic(98)
            Return WEK
        End Get
    End Property

    ''' <summary>
    ''' The afdrif* properties wrap the fields of afdrifdags and size every assigned value to the
    ''' field's width of 2, 2 or 4 characters, keeping the structure's 8-character layout.
    ''' </summary>
    Private Property afdrifdag() As System.String
        Set(value As System.String)
            value = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(value, 2)
            Me.afdrifdags.afdrifdag = value
        End Set
        Get
            Dim ret As System.String = "  "
            ret = Me.afdrifdags.afdrifdag
            Return ret
        End Get
    End Property
    Private Property afdrifman() As System.String
        Set(value As System.String)
            value = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(value, 2)
            Me.afdrifdags.afdrifman = value
        End Set
        Get
            Dim ret As System.String = "  "
            ret = Me.afdrifdags.afdrifman
            Return ret
        End Get
    End Property
    Private Property afdrifar() As System.String
        Set(value As System.String)
            value = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(value, 4)
            Me.afdrifdags.afdrifar = value
        End Set
        Get
            Dim ret As System.String = "    "
            ret = Me.afdrifdags.afdrifar
            Return ret
        End Get
    End Property

    ''' <summary>
    ''' athktal6 and athktalrest do the same for athktal, at widths 6 and 4, matching its
    ''' 10-character layout.
    ''' </summary>
    Private Property athktal6() As System.String
        Set(value As System.String)
            value = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(value, 6)
            Me.athktal.athktal6 = value
        End Set
        Get
            Dim ret As System.String = "      "
            ret = Me.athktal.athktal6
            Return ret
        End Get
    End Property
    Private Property athktalrest() As System.String
        Set(value As System.String)
            value = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(value, 4)
            Me.athktal.athktalrest = value
        End Set
        Get
            Dim ret As System.String = "    "
            ret = Me.athktal.athktalrest
            Return ret
        End Get
    End Property

#Region "Vísar"

    ''' <summary>
    ''' ic holds 100 one-character indicators, indexes 0 to 99, all set to "0" by the constructor;
    ''' the file operations in this class use ic(98) and ic(99).
    ''' </summary>
    Protected ic(99) As Char
    Protected id As Char = "0"c
    Protected ie As Char = "0"c

#End Region

#Region "Gagnaskipan"

    ''' <summary>
    ''' Both structures are reused for every record read; the search loads each one afresh before
    ''' using its parts.
    ''' </summary>
    Private athktal As athktal_DS = New athktal_DS
    Private afdrifdags As afdrifdags_DS = New afdrifdags_DS

#End Region

#Region "Svæði skrár am0022l"

    ''' <summary>
    ''' Mirror the am0022l record format; am0022l_f copies them to and from its record buffer, so
    ''' after a read they hold that record.
    ''' </summary>
    Private ATKENN As System.Decimal
    Private ATNAFN As System.String = "                               "
    Private ATRANA As System.String = "                               "
    Private ATHEIM As System.String = "                     "
    Private ATSVFE As System.String = "    "
    Private ATKYN As System.String = " "
    Private ATFJSK As System.Decimal
    Private ATHJU As System.String = " "
    Private ATMAKI As System.Decimal
    Private ATAFDR As System.String = "    "
    Private ATDAGSA As System.Decimal
    Private ATNYNA As System.String = "                               "
    Private ATNYKT As System.Decimal
    Private ATDABR As System.Decimal

    ''' <summary>
    ''' Created together with the form but opened only by the first search.
    ''' </summary>
    Private am0022l As ASNA.VisualRPG.Runtime.DBFile = New am0022l_f(Me, "amfil/am0022l", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

#End Region

#Region "Global Variables"
    '
    Private mKtal As System.String = "           "
    ''' <summary>
    ''' The m* fields hold one result row at fixed widths of 11, 31, 25, 10 and 11 characters; the
    ''' search fills them before each write and each export read refills them.
    ''' </summary>
    Private mNafn As System.String = "                               "
    Private mHeimili As System.String = "                         "
    Private mDanard As System.String = "          "
    Private mMaki As System.String = "           "
    ''' <summary>
    ''' Number of rows written by the last search and the number of the row currently held.
    ''' </summary>
    Private mRRN1 As System.Decimal

    Private MemFileHorf As ASNA.VisualRPG.Runtime.MemoryFile = New MemFileHorf_f(Me)

    ''' <summary>
    ''' Row count of the last search, used as the export progress bar's maximum.
    ''' </summary>
    Private memRecFjoldi As System.Decimal

#End Region

#Region "Báls atriða"

    Private BakColorGrar As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Private BakcolorHvitur As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle

    Private ekkitil As Char = "0"c

#End Region

#Region "RPG Variables"

    ' wklukkudagur er Date.Now
    Public wklukkudagur As Date
    Private Wklukka As String = "        "
    Private wDagur As Decimal
    ''' <summary>
    ''' Changes from "0" to "1" on the first export and stays there, so FormClosing clears xlApp
    ''' whenever any export ran.
    ''' </summary>
    Private wVarGertExcel As Char = "0"c
    ''' <summary>
    ''' Read counter kept to 7 digits and shown in LblTeljari1.
    ''' </summary>
    Private Teljari As Decimal

#End Region

#Region "Excel Variables"

    ''' <summary>
    ''' Excel objects of the latest export; each export replaces them with a new instance and
    ''' workbook.
    ''' </summary>
    Private xlApp As Excel.Application
    Private xlBook As Excel.Workbook
    Private xlRange As Excel.Range
    Private xlSheet As Excel.Worksheet

#End Region

#Region "Print Variables"

    Private jg As String = Environment.NewLine
    Private Wtimi As String = "                              "

#End Region

#Region "Other Variables"

    Private WW_artal As Decimal
    ''' <summary>
    ''' The chosen year; a record can match only when its year in wDanarartal equals this value.
    ''' </summary>
    Private Leitarar As Decimal
    Private Leitarar_char As String = "    "
    Private wDanarartal As Decimal

#End Region

#Region "DataStructure afdrifdags_DS"
    ''' <summary>
    ''' Eight-character view of a date number: positions 0-1 hold afdrifdag, 2-3 afdrifman and 4-7
    ''' afdrifar. Dump and DumpToBuffer produce the same text and Load and LoadFromBuffer read it
    ''' back the same way, so a dump followed by a load gives back the same field values.
    ''' </summary>
    Public NotInheritable Class afdrifdags_DS
        Implements ASNA.VisualRPG.Runtime.IDS2

        Public afdrifdag As System.String

        Public afdrifman As System.String

        Public afdrifar As System.String

        Public Sub New()
            '
            initFields()
            '
        End Sub

        Public Sub initFields() Implements ASNA.VisualRPG.Runtime.IDS2.initFields
            '
            afdrifdag = "  "
            afdrifman = "  "
            afdrifar = "    "
            '
        End Sub

        ''' <summary>
        ''' The fields are copied into fixed slots of an 8-character array, so the layout does not
        ''' depend on the fields' own string lengths.
        ''' </summary>
        Public Function Dump() As System.String Implements ASNA.VisualRPG.Runtime.IDS2.Dump
            '
            Dim c As Char() = (New Char(7) {})
            ASNA.VisualRPG.Runtime.FixedString.GetChars(Me.afdrifdag, c, 0, 2)
            ASNA.VisualRPG.Runtime.FixedString.GetChars(Me.afdrifman, c, 2, 2)
            ASNA.VisualRPG.Runtime.FixedString.GetChars(Me.afdrifar, c, 4, 4)
            Return New System.String(c)
        End Function

        Public Overrides Function ToString() As System.String Implements ASNA.VisualRPG.Runtime.IDS2.ToString
            Return Me.Dump()
        End Function

        Public Function DumpToBuffer() As System.String Implements ASNA.VisualRPG.Runtime.IDS2.DumpToBuffer
            '
            Dim c As Char() = (New Char(7) {})
            ASNA.VisualRPG.Runtime.FixedString.GetChars(Me.afdrifdag, c, 0, 2)
            ASNA.VisualRPG.Runtime.FixedString.GetChars(Me.afdrifman, c, 2, 2)
            ASNA.VisualRPG.Runtime.FixedString.GetChars(Me.afdrifar, c, 4, 4)
            Return New System.String(c)
        End Function

        Public Sub Load(ByVal s As System.String) Implements ASNA.VisualRPG.Runtime.IDS2.Load
            '
            If (s.Length < 8) Then
                ' Input shorter than 8 characters is rejected; from longer input only the first 8
                ' characters are used.
                Throw New ASNA.VisualRPG.Runtime.InvalidSourceLengthException
            End If
            Dim c As Char() = (New Char(7) {})
            s.CopyTo(0, c, 0, 8)
            afdrifdag = ASNA.VisualRPG.Runtime.FixedString.SetChars(Me.afdrifdag, c, 0, 2)
            afdrifman = ASNA.VisualRPG.Runtime.FixedString.SetChars(Me.afdrifman, c, 2, 2)
            afdrifar = ASNA.VisualRPG.Runtime.FixedString.SetChars(Me.afdrifar, c, 4, 4)
            '
        End Sub

        Public Sub LoadFromBuffer(ByVal s As System.String) Implements ASNA.VisualRPG.Runtime.IDS2.LoadFromBuffer
            '
            If (s.Length < 8) Then
                Throw New ASNA.VisualRPG.Runtime.InvalidSourceLengthException
            End If
            Dim c As Char() = (New Char(7) {})
            s.CopyTo(0, c, 0, 8)
            afdrifdag = ASNA.VisualRPG.Runtime.FixedString.SetChars(Me.afdrifdag, c, 0, 2)
            afdrifman = ASNA.VisualRPG.Runtime.FixedString.SetChars(Me.afdrifman, c, 2, 2)
            afdrifar = ASNA.VisualRPG.Runtime.FixedString.SetChars(Me.afdrifar, c, 4, 4)
            '
        End Sub

        Public Sub Clear() Implements ASNA.VisualRPG.Runtime.IDS2.Clear
            '
            afdrifdag = "  "
            afdrifman = "  "
            afdrifar = "    "
            '
        End Sub

        ''' <summary>
        ''' Length and BufferLength are both 8, the size of the character array used by the dump and
        ''' load methods.
        ''' </summary>
        Public ReadOnly Property Length() As System.Int32 Implements ASNA.VisualRPG.Runtime.IDS2.Length
            Get
                Return 8
            End Get
        End Property

        Public ReadOnly Property BufferLength() As System.Int32 Implements ASNA.VisualRPG.Runtime.IDS2.BufferLength
            Get
                Return 8
            End Get
        End Property

        ''' <summary>
        ''' Passes each field under its qualified name to a program call; ParmToObject reads them
        ''' back under the same names, so both methods must use identical names.
        ''' </summary>
        Public Sub ObjectToParm(ByVal pgm As ASNA.DataGate.Client.As400Program, ByVal offs As System.Int32(), ByVal ptrs As System.Int32) Implements ASNA.VisualRPG.Runtime.IDS2.ObjectToParm
            '
            pgm.ObjectToParm(Me.afdrifdag, "afdrifdags.afdrifdag", offs)
            pgm.ObjectToParm(Me.afdrifman, "afdrifdags.afdrifman", offs)
            pgm.ObjectToParm(Me.afdrifar, "afdrifdags.afdrifar", offs)
            '
        End Sub

        Public Sub ParmToObject(ByVal pgm As ASNA.DataGate.Client.As400Program, ByVal offs As System.Int32(), ByVal ptrs As System.Int32) Implements ASNA.VisualRPG.Runtime.IDS2.ParmToObject
            '
            afdrifdag = System.Convert.ToString(pgm.ParmToObject(GetType(System.String), "afdrifdags.afdrifdag", offs))
            afdrifman = System.Convert.ToString(pgm.ParmToObject(GetType(System.String), "afdrifdags.afdrifman", offs))
            afdrifar = System.Convert.ToString(pgm.ParmToObject(GetType(System.String), "afdrifdags.afdrifar", offs))
            '
        End Sub

    End Class
#End Region

#Region "DataStructure athktal_DS"
    ''' <summary>
    ''' Ten-character view of a 10-digit number: the first 6 characters go to athktal6 and the last
    ''' 4 to athktalrest. The search loads ATKENN or ATMAKI into it and joins the two parts with a
    ''' hyphen.
    ''' </summary>
    Public NotInheritable Class athktal_DS
        Implements ASNA.VisualRPG.Runtime.IDS2

        Public athktal6 As System.String

        Public athktalrest As System.String


        Public Sub New()
            '
            initFields()
            '
        End Sub

        Public Sub initFields() Implements ASNA.VisualRPG.Runtime.IDS2.initFields
            '
            athktal6 = "      "
            athktalrest = "    "
            '
        End Sub

        Public Function Dump() As System.String Implements ASNA.VisualRPG.Runtime.IDS2.Dump
            '
            Dim c As Char() = (New Char(9) {})
            ASNA.VisualRPG.Runtime.FixedString.GetChars(Me.athktal6, c, 0, 6)
            ASNA.VisualRPG.Runtime.FixedString.GetChars(Me.athktalrest, c, 6, 4)
            Return New System.String(c)
        End Function

        Public Overrides Function ToString() As System.String Implements ASNA.VisualRPG.Runtime.IDS2.ToString
            Return Me.Dump()
        End Function

        Public Function DumpToBuffer() As System.String Implements ASNA.VisualRPG.Runtime.IDS2.DumpToBuffer
            '
            Dim c As Char() = (New Char(9) {})
            ASNA.VisualRPG.Runtime.FixedString.GetChars(Me.athktal6, c, 0, 6)
            ASNA.VisualRPG.Runtime.FixedString.GetChars(Me.athktalrest, c, 6, 4)
            Return New System.String(c)
        End Function

        Public Sub Load(ByVal s As System.String) Implements ASNA.VisualRPG.Runtime.IDS2.Load
            '
            If (s.Length < 10) Then
                ' Rejects input shorter than 10 characters; from longer input only the first 10
                ' characters are used.
                Throw New ASNA.VisualRPG.Runtime.InvalidSourceLengthException
            End If
            Dim c As Char() = (New Char(9) {})
            s.CopyTo(0, c, 0, 10)
            athktal6 = ASNA.VisualRPG.Runtime.FixedString.SetChars(Me.athktal6, c, 0, 6)
            athktalrest = ASNA.VisualRPG.Runtime.FixedString.SetChars(Me.athktalrest, c, 6, 4)
            '
        End Sub

        Public Sub LoadFromBuffer(ByVal s As System.String) Implements ASNA.VisualRPG.Runtime.IDS2.LoadFromBuffer
            '
            If (s.Length < 10) Then
                Throw New ASNA.VisualRPG.Runtime.InvalidSourceLengthException
            End If
            Dim c As Char() = (New Char(9) {})
            s.CopyTo(0, c, 0, 10)
            athktal6 = ASNA.VisualRPG.Runtime.FixedString.SetChars(Me.athktal6, c, 0, 6)
            athktalrest = ASNA.VisualRPG.Runtime.FixedString.SetChars(Me.athktalrest, c, 6, 4)
            '
        End Sub

        Public Sub Clear() Implements ASNA.VisualRPG.Runtime.IDS2.Clear
            '
            athktal6 = "      "
            athktalrest = "    "
            '
        End Sub

        Public ReadOnly Property Length() As System.Int32 Implements ASNA.VisualRPG.Runtime.IDS2.Length
            Get
                Return 10
            End Get
        End Property

        Public ReadOnly Property BufferLength() As System.Int32 Implements ASNA.VisualRPG.Runtime.IDS2.BufferLength
            Get
                Return 10
            End Get
        End Property

        Public Sub ObjectToParm(ByVal pgm As ASNA.DataGate.Client.As400Program, ByVal offs As System.Int32(), ByVal ptrs As System.Int32) Implements ASNA.VisualRPG.Runtime.IDS2.ObjectToParm
            '
            pgm.ObjectToParm(Me.athktal6, "athktal.athktal6", offs)
            pgm.ObjectToParm(Me.athktalrest, "athktal.athktalrest", offs)
            '
        End Sub

        Public Sub ParmToObject(ByVal pgm As ASNA.DataGate.Client.As400Program, ByVal offs As System.Int32(), ByVal ptrs As System.Int32) Implements ASNA.VisualRPG.Runtime.IDS2.ParmToObject
            '
            athktal6 = System.Convert.ToString(pgm.ParmToObject(GetType(System.String), "athktal.athktal6", offs))
            athktalrest = System.Convert.ToString(pgm.ParmToObject(GetType(System.String), "athktal.athktalrest", offs))
            '
        End Sub

    End Class
#End Region

#Region "File Variables"

    ''' <summary>
    ''' Binds the keyed file am0022l to this form. It allocates the record buffer and key objects,
    ''' copies the form's AT* fields into the record buffer for output and copies a read record back
    ''' into them, so all record data lives in the parent form's fields.
    ''' </summary>
    Private Class am0022l_f
        Inherits ASNA.VisualRPG.Runtime.DBFile

        Public Sub New( _
            ByVal pgm As Horfnir, _
            ByVal fileId As String, _
            ByVal position As String, _
            ByVal dimension As Int32, _
            ByVal filterId As String, _
            ByVal convertDates As Boolean, _
            ByVal accessMode As Int32, _
            ByVal lockMode As String, _
            ByVal emptybuf As String, _
            ByVal sortDirection As String, _
            ByVal legacyTable As Boolean, _
            ByVal _caseInvariant As Boolean, _
            ByVal keepEof As System.Action)
            MyBase.New( _
                "am0022l", _
                fileId, _
                position, _
                dimension, _
                filterId, _
                convertDates, _
                accessMode, _
                lockMode, _
                emptybuf, _
                sortDirection, _
                legacyTable, _
                _caseInvariant, _
                keepEof)
            ' Kept so that the populate and clear methods can reach the form's AT* fields.
            parent = pgm
        End Sub

        ''' <summary>
        ''' Creates both key objects along with the buffer; KeyAM0020P1 is the one the search fills
        ''' before each seek and read.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New a.AM0022L()
            KeyAM0020P1 = New a.AM0022L.AM0020P1.Key()
            KezAM0020P1 = New a.AM0022L.AM0020P1.Key()
            Return buffer
        End Function

        ''' <summary>
        ''' fmtName is not consulted; all 14 fields always go into AM0020P1Record.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal fmtName As String)
            With buffer.AM0020P1Record
                .ATKENN = parent.ATKENN
                .ATNAFN = parent.ATNAFN
                .ATRANA = parent.ATRANA
                .ATHEIM = parent.ATHEIM
                .ATSVFE = parent.ATSVFE
                .ATKYN = parent.ATKYN
                .ATFJSK = parent.ATFJSK
                .ATHJU = parent.ATHJU
                .ATMAKI = parent.ATMAKI
                .ATAFDR = parent.ATAFDR
                .ATDAGSA = parent.ATDAGSA
                .ATNYNA = parent.ATNYNA
                .ATNYKT = parent.ATNYKT
                .ATDABR = parent.ATDABR
                '
            End With
            '
        End Sub

        ''' <summary>
        ''' Copies only the fields named in _fields; the names are upper-cased in place first, so
        ''' matching ignores case and the caller's array is changed.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal fmtName As String, ByVal _fields() As String)
            With buffer.AM0020P1Record
                Dim Kotinn = parent
                Dim idx As Integer = 0
                Do
                    _fields(idx) = _fields(idx).ToUpper()
                    idx += 1
                Loop While idx < _fields.Length
                If Array.IndexOf(_fields, "ATKENN") >= 0 Then
                    .ATKENN = Kotinn.ATKENN
                End If
                If Array.IndexOf(_fields, "ATNAFN") >= 0 Then
                    .ATNAFN = Kotinn.ATNAFN
                End If
                If Array.IndexOf(_fields, "ATRANA") >= 0 Then
                    .ATRANA = Kotinn.ATRANA
                End If
                If Array.IndexOf(_fields, "ATHEIM") >= 0 Then
                    .ATHEIM = Kotinn.ATHEIM
                End If
                If Array.IndexOf(_fields, "ATSVFE") >= 0 Then
                    .ATSVFE = Kotinn.ATSVFE
                End If
                If Array.IndexOf(_fields, "ATKYN") >= 0 Then
                    .ATKYN = Kotinn.ATKYN
                End If
                If Array.IndexOf(_fields, "ATFJSK") >= 0 Then
                    .ATFJSK = Kotinn.ATFJSK
                End If
                If Array.IndexOf(_fields, "ATHJU") >= 0 Then
                    .ATHJU = Kotinn.ATHJU
                End If
                If Array.IndexOf(_fields, "ATMAKI") >= 0 Then
                    .ATMAKI = Kotinn.ATMAKI
                End If
                If Array.IndexOf(_fields, "ATAFDR") >= 0 Then
                    .ATAFDR = Kotinn.ATAFDR
                End If
                If Array.IndexOf(_fields, "ATDAGSA") >= 0 Then
                    .ATDAGSA = Kotinn.ATDAGSA
                End If
                If Array.IndexOf(_fields, "ATNYNA") >= 0 Then
                    .ATNYNA = Kotinn.ATNYNA
                End If
                If Array.IndexOf(_fields, "ATNYKT") >= 0 Then
                    .ATNYKT = Kotinn.ATNYKT
                End If
                If Array.IndexOf(_fields, "ATDABR") >= 0 Then
                    .ATDABR = Kotinn.ATDABR
                End If
                '
            End With
            '
        End Sub

        ''' <summary>
        ''' Works the opposite way to populateBuffer, overwriting every AT* field of the form with
        ''' the record just read.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.AM0020P1Record 'start
                parent.ATKENN = .ATKENN
                parent.ATNAFN = .ATNAFN
                parent.ATRANA = .ATRANA
                parent.ATHEIM = .ATHEIM
                parent.ATSVFE = .ATSVFE
                parent.ATKYN = .ATKYN
                parent.ATFJSK = .ATFJSK
                parent.ATHJU = .ATHJU
                parent.ATMAKI = .ATMAKI
                parent.ATAFDR = .ATAFDR
                parent.ATDAGSA = .ATDAGSA
                parent.ATNYNA = .ATNYNA
                parent.ATNYKT = .ATNYKT
                parent.ATDABR = .ATDABR
                '
            End With
        End Sub

        ''' <summary>
        ''' Resets the AT* fields to zero or blanks; ATSVFE and ATNAFN are reset only when Kpa is
        ''' False, every other field each time.
        ''' </summary>
        Friend Sub ClearAM0020P1(ByVal Kpa As Boolean, ByVal Kpp As Boolean) 'Start
            With parent
                If Not Kpa Then
                    .ATSVFE = "    "
                    .ATNAFN = "                               "
                End If
                .ATKENN = 0
                .ATRANA = "                               "
                .ATHEIM = "                     "
                .ATKYN = " "
                .ATFJSK = 0
                .ATHJU = " "
                .ATMAKI = 0
                .ATAFDR = "    "
                .ATDAGSA = 0
                .ATNYNA = "                               "
                .ATNYKT = 0
                .ATDABR = 0
                '
            End With
            '
        End Sub

        ''' <summary>
        ''' Public so the form can set ATSVFE and KeyPartCount before seeking and reading.
        ''' </summary>
        Public KeyAM0020P1 As a.AM0022L.AM0020P1.Key

        Public KezAM0020P1 As a.AM0022L.AM0020P1.Key

        Private buffer As a.AM0022L

        Private parent As Horfnir

    End Class

    '###########################################################################

    Private Class MemFileHorf_f 'Skrá
        Inherits ASNA.VisualRPG.Runtime.MemoryFile

        ''' <summary>
        ''' Kept so that the populate and clear methods can reach the form's m* fields.
        ''' </summary>
        Public Sub New(ByVal pgm As Horfnir)
            MyBase.New("MemFileHorf")
            parent = pgm
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New Horfnir_MemFileHorf()
            Return buffer
        End Function

        ''' <summary>
        ''' Trailing blanks are trimmed before storing, so the grid and the clipboard get the text
        ''' without the fixed-width padding the form's fields carry.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal fmtName As String)
            With buffer.MemFileFmt1Record
                Dim h = parent
                'Minnisleifar
                .mKtal = h.mKtal.TrimEnd()
                .mNafn = h.mNafn.TrimEnd()
                .mHeimili = h.mHeimili.TrimEnd()
                .mDanard = h.mDanard.TrimEnd()
                .mMaki = h.mMaki.TrimEnd()
                .mRRN1 = h.mRRN1
                '
            End With
        End Sub

        ''' <summary>
        ''' Upper-cases the caller's field names in place and copies only the named fields, trimmed
        ''' the same way as in populateBuffer.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal fmtName As String, ByVal _fields() As String)
            With buffer.MemFileFmt1Record
                Dim h = parent
                Dim idx As Integer = 0
                Do
                    _fields(idx) = _fields(idx).ToUpper()
                    idx += 1
                Loop While idx < _fields.Length
                If Array.IndexOf(_fields, "MKTAL") >= 0 Then
                    .mKtal = h.mKtal.TrimEnd()
                End If
                If Array.IndexOf(_fields, "MNAFN") >= 0 Then
                    .mNafn = h.mNafn.TrimEnd()
                End If
                If Array.IndexOf(_fields, "MHEIMILI") >= 0 Then
                    .mHeimili = h.mHeimili.TrimEnd()
                End If
                If Array.IndexOf(_fields, "MDANARD") >= 0 Then
                    .mDanard = h.mDanard.TrimEnd()
                End If
                If Array.IndexOf(_fields, "MMAKI") >= 0 Then
                    .mMaki = h.mMaki.TrimEnd()
                End If
                If Array.IndexOf(_fields, "MRRN1") >= 0 Then
                    .mRRN1 = h.mRRN1
                End If
                '
            End With
            '
        End Sub

        ''' <summary>
        ''' Sizes the stored values back to the form's fixed widths of 11, 31, 25, 10 and 11
        ''' characters, reversing the trimming in populateBuffer; a stored 5-character name comes
        ''' back 31 characters long.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.MemFileFmt1Record 'start
                Dim h = parent
                h.mKtal = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mKtal, 11)
                h.mNafn = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mNafn, 31)
                h.mHeimili = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mHeimili, 25)
                h.mDanard = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mDanard, 10)
                h.mMaki = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(.mMaki, 11)
                h.mRRN1 = .mRRN1
                '
            End With
        End Sub

        ''' <summary>
        ''' Resets the m* fields and mRRN1 to blanks and zero only when pi is True.
        ''' </summary>
        Friend Sub ClearMemFileFmt1(ByVal uli As Boolean, ByVal pi As Boolean) 'Start
            'pi = primaries initialized
            With parent
                If pi Then
                    .mKtal = "           "
                    .mNafn = "                               "
                    .mHeimili = "                         "
                    .mDanard = "          "
                    .mMaki = "           "
                    .mRRN1 = 0
                End If
                '
            End With
        End Sub

        Private buffer As Horfnir_MemFileHorf

        Private parent As Horfnir

    End Class

#End Region

End Class

End Namespace
