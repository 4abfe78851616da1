' Lists the records of the keyed database file am0045L whose ATSVSK equals the code in
' Globals.xglbsvnr, shows them in a grid, and lets the user copy the grid to the clipboard or
' write it into a new Excel workbook. A search seeks to the first matching record and reads on in
' key order while ATSVSK still matches. Each record's AT* host fields, filled by
' am0045L_f.populateFields, are formatted into the m* fields and written as one row to the memory
' file MemFileUtangIbuar, which the grid is bound to. The Excel export reads those rows back by
' row number into the same m* fields, so search must come first. A timer closes the form after a
' period with no mouse movement over it.
Imports ASNA.VisualRPG.Runtime
Imports DecimalKind = ASNA.VisualRPG.Runtime.FixedDecimalType2Attribute.DecimalKind

Namespace PelsaTix
Partial Public Class UtangardsIbuar

#Region "Form Variables"
   ''' <summary>
   ''' Holds 100 indicator flags, each "0" or "1". The constructor sets all of them to "0". Slots 98
   ''' and 99 are read and written through Ind98 and Ind99 as the result flags of the memory-file
   ''' chain and the database read.
   ''' </summary>
   <IndicatorType, DimArrayType(New Integer() {100})> _
   Protected IndicatorArray(99) As Char
   <IndicatorType> _
   Protected IndicatorLR As Char = "0"c
   <IndicatorType> _
   Protected IndicatorRT As Char = "0"c
#End Region

#Region "Host Variables"
   ''' <summary>
   ''' Host fields for one AM0040P1 record. am0045L_f.populateFields fills them after every read,
   ''' and populateBuffer copies them back into the record buffer. The search loop uses ATSVSK,
   ''' ATKENN, ATNAFN, ATUMBM and ATPONR from them.
   ''' </summary>
   <CharType(2)> _
   Private ATEIN2 As String
   <FixedDecimalType2(8, 0, CType(1, DecimalKind))> _
   Private ATNANR As Decimal
   <FixedDecimalType2(10, 0, CType(1, DecimalKind))> _
   Private ATKENN As Decimal
   <CharType(4)> _
   Private ATSVSK As String
   <CharType(4)> _
   Private ATSVPO As String
   <FixedDecimalType2(3, 0, CType(1, DecimalKind))> _
   Private ATPONR As Decimal
   <CharType(21)> _
   Private ATPOST As String
   <CharType(31)> _
   Private ATNAFN As String
   <CharType(1)> _
   Private ATEINK As String
   <CharType(31)> _
   Private ATRANA As String
   <FixedDecimalType2(10, 0, CType(1, DecimalKind))> _
   Private ATUMBM As Decimal
   <CharType(8)> _
   Private ATBREY As String
   <CharType(8)> _
   Private ATDANY As String
   <CharType(2)> _
   Private ATRFAN As String
   <CharType(1)> _
   Private ATKYN As String
   <CharType(21)> _
   Private ATATH1 As String
   <CharType(16)> _
   Private ATATH2 As String
#End Region

#Region "DBFile Variables"
   ''' <summary>
   ''' The keyed database file. It is opened on the first search if it is still closed, and closed
   ''' again in FormClosing.
   ''' </summary>
   Private am0045L As DBFile
#End Region

#Region "Memory File Variables"

   ''' <summary>
   ''' Fields of the current memory-file row. The search sets them and writes them out through
   ''' populateBuffer, which trims trailing blanks. The Excel export refills them row by row through
   ''' populateFields, which pads them again to these declared widths.
   ''' </summary>
   <CharType(11)> _
   Private mKtal As String
   <CharType(31)> _
   Private mNafn As String
   <CharType(3)> _
   Private mponr As String
   <CharType(4)> _
   Private mSvsk As String
   <CharType(11)> _
   Private mUmbm As String
   ''' <summary>
   ''' Running row number, 1 for the first row written. It is stored in each row so the export can
   ''' chain rows back by number, and it is kept to 5 digits by FixedDecimal.Truncate.
   ''' </summary>
   <FixedDecimalType2(5, 0, CType(2, DecimalKind))> _
   Private mRRN1 As Decimal
   Private MemFileUtangIbuar As MemoryFile
#End Region

#Region "Automatic Variables"
   ''' <summary>
   ''' Number of rows in the memory file after the search, counting the placeholder row written when
   ''' nothing matched. The Excel export uses it both as the progress-bar maximum and as the loop
   ''' bound.
   ''' </summary>
   <FixedDecimalType2(5, 0, CType(2, DecimalKind))> _
   Private memRecFjoldi As Decimal
   ''' <summary>
   ''' Created in Initialize_Structures and given light gray and white backgrounds in the
   ''' constructor.
   ''' </summary>
   Private BakColorGrar As DataGridViewCellStyle
   Private BakcolorHvitur As DataGridViewCellStyle
   ''' <summary>
   ''' Reset to "0" before each read or chain, then set to "1" when the runtime's %eof or %notfound
   ''' thread slot reports the end. The search and export loops stop on "1".
   ''' </summary>
   <IndicatorType> _
   Private ekkitil As Char
#End Region

#Region "Program Variables"
   ''' <summary>
   ''' Set to the current time when the export starts, and split into the date text for cell A2 and
   ''' the time text for cell A3.
   ''' </summary>
   <DateTimeTypeAttribute2(2, 0, 0)> _
   Public wklukkudagur As Date
   <CharType(8)> _
   Private Wklukka As String
   <FixedDecimalType2(8, 0, CType(2, DecimalKind))> _
   Private wDagur As Decimal
   ''' <summary>
   ''' Set to "1" once the Excel export has started. FormClosing tests it to drop the reference to
   ''' the Excel application.
   ''' </summary>
   <IndicatorType> _
   Private wVarGertExcel As Char
   <FixedDecimalType2(7, 0, CType(2, DecimalKind))> _
   Private Teljari As Decimal
   Private xlApp As Microsoft.Office.Interop.Excel.Application
   Private xlBook As Microsoft.Office.Interop.Excel.Workbook
   Private xlRange As Microsoft.Office.Interop.Excel.Range
   Private xlSheet As Microsoft.Office.Interop.Excel.Worksheet
   Private Byt As String
   <CharType(30)> _
   Private Wtimi As String
   ''' <summary>
   ''' Instances of the nested data structures. They are created in Initialize_Structures and
   ''' reached through the subfield properties further down.
   ''' </summary>
   Private afdrifdags As UtangardsIbuar.afdrifdags_DS
   Private athktal As UtangardsIbuar.athktal_DS
#End Region

#Region "Main Form Code"
   ''' <summary>
   ''' Initialize_Structures must run before the BackColor assignments at the end of this
   ''' constructor, because it creates BakColorGrar and BakcolorHvitur. Without it those two lines
   ''' would dereference Nothing.
   ''' </summary>
   Public Sub New()
      Dim i As Integer
      ' The body runs before its test, so i takes the values 0 to 99 and every indicator starts as
      ' "0".
      Do
         IndicatorArray(i) = "0"c
         i += 1
      Loop While i < 100
      Call Initialize_Structures()
      ' This call is required by the Windows Form Designer.
      InitializeComponent()

      BakColorGrar.BackColor = Color.LightGray
      BakcolorHvitur.BackColor = Color.White
      'Initialize font
      Me.Font = System.Drawing.SystemFonts.IconTitleFont
      'Handle changes to user preferences during runtime (for font)
      AddHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf Me.SystemEvents_UserPreferenceChanged

   End Sub 'New
   Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles MyBase.Load

      CenterToScreen()
      Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
      ' The inactivity timeout comes from Globals.xgblTimerTimi2, in milliseconds as
      ' Timer.Interval expects. When it elapses, timer1_Tick closes the form, and UpDateTimer
      ' restarts the countdown on mouse movement.
      Me.timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
      timer1.Start()
      dataGridView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
      MemFileUtangIbuar.Open()
      btnLeita.Focus()
      Me.Cursor = System.Windows.Forms.Cursors.Default
   End Sub 'MainForm_Load
   Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As Object, ByVal e As Microsoft.Win32.UserPreferenceChangedEventArgs)
      ' Only the Window category reapplies the font; other preference changes leave it as it is.
      If e.Category = Microsoft.Win32.UserPreferenceCategory.Window Then
         Me.Font = System.Drawing.SystemFonts.IconTitleFont
      End If
   End Sub 'SystemEvents_UserPreferenceChanged
   Private Sub MainForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
      ' Closes the file opened lazily by the search.
      am0045L.Close()

      If wVarGertExcel = "1"c Then
         ' Setting the field to Nothing releases only this form's reference. It does not quit
         ' Excel, so the visible workbook from the export stays open for the user.
         xlApp = Nothing
      End If
      'UnHook event handler.
      RemoveHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf Me.SystemEvents_UserPreferenceChanged
   End Sub 'MainForm_Closing

   ''' <summary>
   ''' Builds the grid contents. It positions am0045L at the first record whose ATSVSK key equals
   ''' Globals.xglbsvnr, reads on while ATSVSK still matches, and writes one formatted memory-file
   ''' row per record.
   ''' </summary>
   Private Sub btnLeita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeita.Click
      Dim wSvskemi As String = "    "
      Dim w1300 As Char = "0"c
      ' Ten blanks that receive the 10-digit text of ATKENN, and later of ATUMBM, before the
      ' hyphen is inserted.
      Dim Ktal11 As String = "          "

      Me.Cursor = System.Windows.Forms.Cursors.WaitCursor


      ' Earlier rows are dropped and the counters are reset, so numbering always starts again at
      ' 1.
      MemFileUtangIbuar.ClearFileData()
      dataGridView.ClearSelection()

      LblTeljari1.Text = FixedDecimal.ConvertToString(0D, 1, 0, False)
      mRRN1 = 0D
      Teljari = 0D

      If am0045L.IsOpen = False Then
         ' The file is opened here rather than in Load; FormClosing closes it.
         am0045L.Open(Globals.ValneroDB, CType(128, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
      End If

      progressBar1.Visible = True

      ' The value "ALLT" is swapped for "1300" for the duration of the search so the keyed seek
      ' has a concrete code. w1300 records the swap so the global can be put back after the loop.
      If HelperFunctions.CompareStrings(Globals.xglbsvnr, "ALLT") = 0 Then
         Globals.xglbsvnr = "1300"
         System.Windows.Forms.MessageBox.Show(Me, "Sveitarfélagi breytt í 1300 fyrir test v/ALLT", "", _
             MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
         Teljari = FixedDecimal.Truncate(Teljari + 1D, 7, 0, False)
         w1300 = "1"c
      Else
         w1300 = "0"c
      End If

      Msg.Text = "Er að leita... "
      ' PerformStep never takes the bar past this maximum, so for large groups the bar stays full
      ' while the count label keeps rising.
      progressBar1.Maximum = 50
      progressBar1.Value = 1
      label6.Visible = True
      LblTeljari1.Visible = True
      With TryCast(am0045L, UtangardsIbuar.am0045L_f)
         .KeyAM0040P1.ATSVSK = Globals.xglbsvnr
         ' A KeyPartCount of 1 makes the seek use only the first key part, ATSVSK. The file is
         ' therefore positioned at the start of that code's records whatever their ATKENN values
         ' are.
         .KeyAM0040P1.KeyPartCount = 1
         .Seek("*FILE", CType(.KeyAM0040P1, ASNA.DataGate.Client.AdgKeyTable), 47)
         progressBar1.PerformStep()
         ekkitil = "0"c
         ' The read fills the host fields through populateFields. End of file is not returned; the
         ' next line takes it from the runtime's %eof thread data slot.
         .ReadSeq("*FILE", True, False, IndicatorArray(99))
         ekkitil = If(ekkitil = "0"c AndAlso Not Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), "0"c, "1"c)
         ' Moves the code into the four-character wSvskemi so it has the fixed width of ATSVSK in
         ' the loop comparison below.
         wSvskemi = MemUnit.MergeRight(Globals.xglbsvnr, wSvskemi)
         ' This message appears only when the very first read hits end of file. If records exist
         ' but none carry the code, the loop simply does not run and the placeholder row is
         ' written further down.
         If ekkitil = "1"c Then
            'Setja inn villumeldingu un það að ekkert fannst.
            System.Windows.Forms.MessageBox.Show(Me, "ATH: Utangarðsskráin er tóm hjá ykkur, talið við Valnero ehf varðandi" _
                + " dreifingu gagna !", "Hringja í Valnero í síma 555-0100.", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
         Else
            ' The loop stops at end of file or at the first record with another ATSVSK, which in
            ' key order means the group for the code is finished.
            Do While ekkitil = "0"c AndAlso HelperFunctions.CompareStrings(ATSVSK, wSvskemi) = 0

               ' Example: ATKENN 123456789 becomes the ten digits "0123456789", which are then
               ' shown as "012345-6789": the first six digits, a hyphen, then the last four.
               Ktal11 = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ATKENN, 10, 0), Ktal11)
               mKtal = FixedString.AdjustRightLength(HelperFunctions.DoBuiltInSubSt(Ktal11, 1, 6) + "-" + HelperFunctions.DoBuiltInSubSt(Ktal11, 7, 4), 11)
               mNafn = ATNAFN
               ' A zero ATUMBM shows as 11 blanks instead of "000000-0000".
               If ATUMBM = 0D Then
                  mUmbm = "           "
               Else
                  ' Ktal11 is reused here; mKtal has already been built from its previous
                  ' contents.
                  Ktal11 = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ATUMBM, 10, 0), Ktal11)
                  mUmbm = FixedString.AdjustRightLength(HelperFunctions.DoBuiltInSubSt(Ktal11, 1, 6) + "-" + HelperFunctions.DoBuiltInSubSt(Ktal11, 7, 4), 11)
               End If
               mSvsk = FixedString.AdjustRightLength(ATSVSK.ToString(), 4)
               ' ATPONR is turned into its plain digits, then padded or cut to three characters.
               mponr = FixedString.AdjustRightLength(ATPONR.ToString(), 3)
               mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)

               progressBar1.PerformStep()
               LblTeljari1.Text = FixedDecimal.ConvertToString(mRRN1, 5, 0, False)
               ' Write copies the current m* fields, trimmed, into a new row through
               ' populateBuffer. All of them, including mRRN1, must therefore be set before this
               ' call.
               MemFileUtangIbuar.Write("MemFileFmt1", IndicatorArray)
               Teljari = FixedDecimal.Truncate(Teljari + 1D, 7, 0, False)
               ekkitil = "0"c
               .ReadSeq("*FILE", True, False, IndicatorArray(99))
               ekkitil = If(ekkitil = "0"c AndAlso Not Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%eof"))), "0"c, "1"c)
            Loop

            progressBar1.Visible = False
         End If
      End With
      ' Restores the global value changed above, also when the file had no records.
      If w1300 <> "0"c Then
         Globals.xglbsvnr = "ALLT"
      End If

      ' When nothing matched, a single placeholder row numbered 1 is written so the grid is not
      ' empty, and the export and clipboard buttons are hidden.
      If mRRN1 = 0D Then
         mRRN1 = 1D
         mNafn = "Engar færslur fundust!         "
         mKtal = "           "
         mSvsk = "    "
         mponr = "   "
         MemFileUtangIbuar.Write("MemFileFmt1", IndicatorArray)
         btnExcel1.Visible = False
         btnClip.Visible = False
      Else
         btnClip.Visible = True
         btnExcel1.Visible = True
         btnExcel1.Focus()
      End If
      ' In the placeholder case this count is 1, but the Excel button is hidden then.
      memRecFjoldi = mRRN1
      ' The grid shows the memory file's table directly, so its columns are the memory file's
      ' fields.
      dataGridView.DataSource = MemFileUtangIbuar.DataSet.Tables(0)
      dataGridView.AutoResizeColumns()

      ' The search runs once per form: the button stays disabled from here on.
      btnLeita.Enabled = False
      progressBar1.Visible = False
      Msg.Text = "Nú er hægt að afrita gögn eða flytja í Excel"
      Me.Cursor = System.Windows.Forms.Cursors.Default
   End Sub  'Leita

   ''' <summary>
   ''' Runs for every cell painted and centres four columns chosen by their header text. Renaming
   ''' one of these headers in the designer therefore removes its centring.
   ''' </summary>
   Private Sub dataGridView_CellFormatting_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dataGridView.CellFormatting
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
   ''' Opens a new visible Excel workbook and writes a title in A1:E1, the date and time in A2 and
   ''' A3, headers in row 5 and data from row 6 on. Rows are read back from MemFileUtangIbuar by row
   ''' numbers 1 to memRecFjoldi, which match the mRRN1 numbering of the search.
   ''' </summary>
   Private Sub btnExcel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel1.Click
      Dim Ktal11 As String = "                                   "
      Dim lrn, lrnMax, wEndir As Decimal
      Dim D0, D2 As String
      Dim D9 As Integer


      wVarGertExcel = "1"c
      Msg.Text = "Er að skrifa út í Excel..."

      progressBar1.Visible = True

      progressBar1.Minimum = 0
      progressBar1.Value = 0
      ' One step per memory-file row, so the bar reaches its end on the last row.
      progressBar1.Maximum = AVRConvert.ToInt32(memRecFjoldi)
      progressBar1.Step = 1


      Msg.Text = "Er að opna Excel og set gögnin þangað..."

      ' The current thread culture is saved and replaced by en-US while Excel is driven, then
      ' restored from the saved value near the end of this method.
      Dim culture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
      System.Threading.Thread.CurrentThread.CurrentCulture = _
                         System.Globalization.CultureInfo.CreateSpecificCulture("en-US")
      Refresh()
      Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

      xlApp = New Microsoft.Office.Interop.Excel.Application
      xlBook = xlApp.Workbooks.Add(Type.Missing)
      xlApp.Visible = True

      xlApp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlNormal

      ' The first sheet of the new workbook is taken and renamed.
      xlSheet = TryCast(xlBook.Sheets(1D), Microsoft.Office.Interop.Excel.Worksheet)
      xlSheet.Name = "Utangards"


      wDagur = 0D
      wklukkudagur = System.DateTime.Now
      ' The date is built as day.month.year with no zero padding, padded to 35 characters, then
      ' trimmed again when it is written to A2.
      D9 = wklukkudagur.Day
      D0 = D9.ToString + "."
      D9 = wklukkudagur.Month
      D0 = D0 + D9.ToString + "."
      D9 = wklukkudagur.Year
      D0 = D0 + D9.ToString()
      Ktal11 = FixedString.AdjustRightLength(D0, 35)

      ' The hour is not zero-padded either, so 9 h 5 min is written as "9:05".
      Wklukka = FixedString.AdjustRightLength(wklukkudagur.Hour.ToString + ":" + wklukkudagur.Minute.ToString("00"), 8)
      Wtimi = FixedString.AdjustRightLength("Kl. " + Wklukka, 30)
      xlSheet.Cells(1D, 1D) = "Íbúasýn - Utangarðs í sveitarfélaginu"
      ' The title cell is merged across A1:E1, the width of the five data columns, and given a
      ' fill, a bold font and thin borders.
      xlRange = xlSheet.Range("A1", "E1")
      With xlRange
         .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
         .Merge(Type.Missing)
      End With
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

      ' These two cells are written through xlApp.Cells, which addresses the active sheet. For the
      ' new workbook that is the sheet renamed above.
      xlApp.Cells(2D, 1D) = String.Concat("Gert: ", Ktal11.Trim())
      xlApp.Cells(3D, 1D) = Wtimi.Trim
      xlRange = xlSheet.Range("A2", "A3")
      With xlRange
         .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
         .Font.Name = "Arial"
         .Font.Size = 9D
      End With

      progressBar1.PerformStep()

      ' The header order matches the data loop below, which writes mKtal, mNafn, mponr, mSvsk and
      ' mUmbm into columns A to E.
      xlApp.Cells(5D, 1D) = "Kennitala"
      xlApp.Cells(5D, 2D) = "Nafn"
      xlApp.Cells(5D, 3D) = "Pónr"
      xlApp.Cells(5D, 4D) = "Skattsv.fél"
      xlApp.Cells(5D, 5D) = "Umboðsmaður"
      xlRange = xlSheet.Range("A5", "E5")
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
      D0 = "B5"
      D2 = "B6"
      xlRange = xlSheet.Range(D0, D2)
      With xlRange
         .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignLeft
      End With
      ' wEndir is the next sheet row to write, starting under header row 5. lrn is the memory-file
      ' row number to chain.
      wEndir = 6D
      lrnMax = memRecFjoldi
      lrn = 1D
      Do While lrn <= lrnMax
         ekkitil = "0"c
         ' ChainRRN loads row lrn into the m* fields through populateFields. Indicator 98 or the
         ' %notfound slot signals a missing row and ends the export early.
         MemFileUtangIbuar.ChainRRN("*FILE", AVRConvert.ToInt32(lrn), False, IndicatorArray(98))
         ekkitil = If(ekkitil = "0"c AndAlso Not Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%notfound"))), "0"c, "1"c)
         If Ind98 <> "0"c OrElse ekkitil = "1"c Then
            Exit Do
         End If
         progressBar1.PerformStep()
         progressBar1.Refresh()
         xlApp.Cells(wEndir, 1D) = mKtal
         xlApp.Cells(wEndir, 2D) = mNafn
         xlApp.Cells(wEndir, 3D) = mponr
         xlApp.Cells(wEndir, 4D) = mSvsk
         xlApp.Cells(wEndir, 5D) = mUmbm
         ' Example: with 3 rows, sheet rows 6, 7 and 8 are written and wEndir ends at 9, so both
         ' formatted ranges below span rows 6 to 9.
         wEndir = FixedDecimal.Truncate(wEndir + 1D, 7, 0, False)
         lrn = FixedDecimal.Truncate(lrn + 1D, 5, 0, False)
      Loop
      D0 = "A" + FixedDecimal.ConvertToString(6D, 1, 0, False)
      D2 = "A" + FixedDecimal.ConvertToString(wEndir, 7, 0, False)
      xlRange = xlSheet.Range(D0, D2)
      With xlRange
         .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
         .Font.Name = "Arial"
         .Font.Size = 9D
         ' Column A gets a digit-pattern number format, while columns C to E below get "0".
         .NumberFormat = "0#########"
      End With

      D0 = "C" + FixedDecimal.ConvertToString(6D, 1, 0, False)
      D2 = "E" + FixedDecimal.ConvertToString(wEndir, 7, 0, False)
      xlRange = xlSheet.Range(D0, D2)
      With xlRange
         .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
         .Font.Name = "Arial"
         .Font.Size = 9D
         .NumberFormat = "0"
      End With

      ' AutoFit on all columns sizes them to the text written.
      xlRange = xlSheet.Columns
      xlRange.AutoFit()

      progressBar1.Visible = False
      Me.Cursor = System.Windows.Forms.Cursors.Default
      Msg.Text = "Búið að skrifa, er að birta Excel..."
      System.Threading.Thread.CurrentThread.CurrentCulture = culture

      System.Windows.Forms.MessageBox.Show(Me, "Yfirfærslu í Excel lauk eðlilega", "Íbúasýn - Excel yfirfærslu lokið", _
         MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
      Msg.Text = "Nú er hægt að afrita gögn eða flytja í Excel"
      btnExit.Focus()

   End Sub  'Excel1

   Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
      Me.Close()
   End Sub

   Private Sub btnClip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClip.Click
      ' Copies only the selected cells; Ctrl+A in the grid selects all, as the tooltip says. With
      ' nothing selected nothing is copied.
      If dataGridView.SelectedCells.Count > 0 Then Clipboard.SetDataObject(dataGridView.GetClipboardContent())
   End Sub

   ''' <summary>
   ''' Disabling and re-enabling the timer restarts the countdown from a full interval. The interval
   ''' is read again from the global, so a changed value takes effect on the next mouse move.
   ''' </summary>
   Private Sub UpDateTimer()
      Me.timer1.Enabled = False
      Me.timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
      Me.timer1.Enabled = True
   End Sub  'UpDateTimer

   Private Sub timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timer1.Tick
      Me.Close()
   End Sub
   ''' <summary>
   ''' Only mouse movement over the form's own surface raises this event. Movement over child
   ''' controls such as the grid does not restart the timer.
   ''' </summary>
   Private Sub UtangardsIbuar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
      Call UpDateTimer()
   End Sub
#End Region

#Region "am0045L DBFile Variables"
   ''' <summary>
   ''' Indicator 99 as a property over array slot 99. The search passes this slot to ReadSeq.
   ''' </summary>
   <IndicatorType> _
   Private Property Ind99() As Char
      Get
         Dim char1 As Char = "0"c
         char1 = IndicatorArray(99)
         Return char1
      End Get
      Set(value As Char)
         IndicatorArray(99) = value
      End Set
   End Property

   ''' <summary>
   ''' Indicator 98 over array slot 98. ChainRRN in the Excel export sets it, and the export tests
   ''' it to stop its loop.
   ''' </summary>
   <IndicatorType> _
   Private Property Ind98() As Char
      Get
         Dim char1 As Char = "0"c
         char1 = IndicatorArray(98)
         Return char1
      End Get
      Set(value As Char)
         IndicatorArray(98) = value
      End Set
   End Property

#End Region

#Region "Data Structure Subfields"
   ''' <summary>
   ''' Subfield properties of afdrifdags. The setters pad or cut the value to the subfield width (2,
   ''' 2 and 4) before storing, so the structure's 8-character layout holds.
   ''' </summary>
   <CharType(2)> _
   Private Property afdrifdag() As String
      Get
         Dim str1 As String = "  "
         str1 = afdrifdags.afdrifdag
         Return str1
      End Get
      Set(value As String)
         value = FixedString.AdjustRightLength(value, 2)
         afdrifdags.afdrifdag = value
      End Set
   End Property

   <CharType(2)> _
   Private Property afdrifman() As String
      Get
         Dim str1 As String = "  "
         str1 = afdrifdags.afdrifman
         Return str1
      End Get
      Set(value As String)
         value = FixedString.AdjustRightLength(value, 2)
         afdrifdags.afdrifman = value
      End Set
   End Property

   <CharType(4)> _
   Private Property afdrifar() As String
      Get
         Dim str1 As String = "    "
         str1 = afdrifdags.afdrifar
         Return str1
      End Get
      Set(value As String)
         value = FixedString.AdjustRightLength(value, 4)
         afdrifdags.afdrifar = value
      End Set
   End Property

   ''' <summary>
   ''' Numeric subfields of athktal. The setters truncate the value to 2 digits, or 4 for
   ''' athktalrest, with no decimals, matching the zoned layout of athktal_DS.
   ''' </summary>
   <FixedDecimalType2(2, 0, CType(2, DecimalKind))> _
   Private Property athktaldag() As Decimal
      Get
         Dim dec1 As Decimal = athktal.athktaldag
         Return dec1
      End Get
      Set(value As Decimal)
         value = FixedDecimal.Truncate(value, 2, 0, False)
         athktal.athktaldag = value
      End Set
   End Property

   <FixedDecimalType2(2, 0, CType(2, DecimalKind))> _
   Private Property athktalman() As Decimal
      Get
         Dim dec1 As Decimal = athktal.athktalman
         Return dec1
      End Get
      Set(value As Decimal)
         value = FixedDecimal.Truncate(value, 2, 0, False)
         athktal.athktalman = value
      End Set
   End Property

   <FixedDecimalType2(2, 0, CType(2, DecimalKind))> _
   Private Property athktalar() As Decimal
      Get
         Dim dec1 As Decimal = athktal.athktalar
         Return dec1
      End Get
      Set(value As Decimal)
         value = FixedDecimal.Truncate(value, 2, 0, False)
         athktal.athktalar = value
      End Set
   End Property

   <FixedDecimalType2(4, 0, CType(2, DecimalKind))> _
   Private Property athktalrest() As Decimal
      Get
         Dim dec1 As Decimal = athktal.athktalrest
         Return dec1
      End Get
      Set(value As Decimal)
         value = FixedDecimal.Truncate(value, 4, 0, False)
         athktal.athktalrest = value
      End Set
   End Property
#End Region

#Region "Initialize Structures"
   ''' <summary>
   ''' Gives every host and memory field its fixed-width blank value and creates both data
   ''' structures. It also creates the am0045L DBFile for "amfil/am0045L", the memory file (opened
   ''' here) and the two cell styles, all of which the constructor relies on.
   ''' </summary>
   Private Sub Initialize_Structures()
      athktal = New UtangardsIbuar.athktal_DS()
      afdrifdags = New UtangardsIbuar.afdrifdags_DS()
      ATEIN2 = "  "
      ATSVSK = "    "
      ATSVPO = "    "
      ATPOST = "                     "
      ATNAFN = "                               "
      ATEINK = " "
      ATRANA = "                               "
      ATBREY = "        "
      ATDANY = "        "
      ATRFAN = "  "
      ATKYN = " "
      ATATH1 = "                     "
      ATATH2 = "                "
      am0045L = New UtangardsIbuar.am0045L_f(Me, _
"amfil/am0045L", "*FIRST", -1, "*FILE", True, -2, "*NONE", _
      "*NONE", "*NAME", False, True, Nothing)
      mKtal = "           "
      mNafn = "                               "
      mponr = "   "
      mSvsk = "    "
      mUmbm = "           "
      MemFileUtangIbuar = New UtangardsIbuar.MemFileUtangIbuar_f(Me)
      MemFileUtangIbuar.Open()
      BakColorGrar = New DataGridViewCellStyle()
      BakcolorHvitur = New DataGridViewCellStyle()
      ekkitil = "0"c
      Wklukka = "        "
      wVarGertExcel = "0"c
      Byt = Environment.NewLine
      Wtimi = "                              "
      wVarGertExcel = "0"c
   End Sub
#End Region

#Region "afdrifdags_DS Data Structure Class"
   ''' <summary>
   ''' Fixed 8-character structure: afdrifdag at offsets 0-1, afdrifman at 2-3 and afdrifar at 4-7.
   ''' Dump and DumpToBuffer build the same text, and Load splits it back.
   ''' </summary>
   <DSLength(8),
    DSBufferLength(8)> _
   Public NotInheritable Class afdrifdags_DS
      Implements IDS2
      <CharType(2)> Public afdrifdag As String
      <CharType(2)> Public afdrifman As String
      <CharType(4)> Public afdrifar As String

      Public Sub New()
         initFields()
      End Sub

      Public Sub initFields() Implements IDS2.initFields
         Me.afdrifdag = "  "
         Me.afdrifman = "  "
         Me.afdrifar = "    "
      End Sub

      Public Function Dump() As String Implements IDS2.Dump
         Dim s As Char() = New Char(7) {}
         FixedString.GetChars(Me.afdrifdag, s, 0, 2)
         FixedString.GetChars(Me.afdrifman, s, 2, 2)
         FixedString.GetChars(Me.afdrifar, s, 4, 4)
         Return New String(s)
      End Function
      Public Overrides Function ToString() As String Implements IDS2.ToString
         Return Dump()
      End Function
      Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
         Dim s As Char() = New Char(7) {}
         FixedString.GetChars(Me.afdrifdag, s, 0, 2)
         FixedString.GetChars(Me.afdrifman, s, 2, 2)
         FixedString.GetChars(Me.afdrifar, s, 4, 4)
         Return New String(s)
      End Function
      ''' <summary>
      ''' Rejects text shorter than 8 characters and ignores anything past 8. Example: "AABBCCCC"
      ''' gives afdrifdag "AA", afdrifman "BB" and afdrifar "CCCC".
      ''' </summary>
      Public Sub Load(_str As String) Implements IDS2.Load
         If _str.Length < 8 Then
            Throw New InvalidSourceLengthException()
         End If
         Dim s As Char() = New Char(7) {}
         _str.CopyTo(0, s, 0, 8)
         Me.afdrifdag = FixedString.SetChars(Me.afdrifdag, s, 0, 2)
         Me.afdrifman = FixedString.SetChars(Me.afdrifman, s, 2, 2)
         Me.afdrifar = FixedString.SetChars(Me.afdrifar, s, 4, 4)
      End Sub
      Public Sub LoadFromBuffer(_buffer As String) Implements IDS2.LoadFromBuffer
         Load(_buffer)
      End Sub
      Public Sub Clear() Implements IDS2.Clear
         Me.afdrifdag = "  "
         Me.afdrifman = "  "
         Me.afdrifar = "    "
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
      ''' Passes each subfield separately under its qualified name for a program call. ParmToObject
      ''' reads them back in the same way.
      ''' </summary>
      Public Sub ObjectToParm(_pgm As ASNA.DataGate.Client.As400Program, _parmNo As Integer(), _progDSNo As Integer) Implements IDS2.ObjectToParm
         _pgm.ObjectToParm(afdrifdag, "afdrifdags.afdrifdag", _parmNo)
         _pgm.ObjectToParm(afdrifman, "afdrifdags.afdrifman", _parmNo)
         _pgm.ObjectToParm(afdrifar, "afdrifdags.afdrifar", _parmNo)
      End Sub
      Public Sub ParmToObject(_pgm As ASNA.DataGate.Client.As400Program, _parmNo As Integer(), _progDSNo As Integer) Implements IDS2.ParmToObject
         Me.afdrifdag = Convert.ToString(_pgm.ParmToObject(GetType(String), "afdrifdags.afdrifdag", _parmNo))
         Me.afdrifman = Convert.ToString(_pgm.ParmToObject(GetType(String), "afdrifdags.afdrifman", _parmNo))
         Me.afdrifar = Convert.ToString(_pgm.ParmToObject(GetType(String), "afdrifdags.afdrifar", _parmNo))
      End Sub

   End Class
#End Region

#Region "athktal_DS Data Structure Class"
   ''' <summary>
   ''' Fixed 10-character structure of zoned-decimal integers: 2, 2, 2 and 4 digits at offsets 0, 2,
   ''' 4 and 6, written by Dump and DumpToBuffer through GetZoned.
   ''' </summary>
   <DSBufferLength(10),
    DSLength(10)> _
   Public NotInheritable Class athktal_DS
      Implements IDS2
      <FixedDecimalType2(2, 0, CType(2, DecimalKind))> Public athktaldag As Decimal
      <FixedDecimalType2(2, 0, CType(2, DecimalKind))> Public athktalman As Decimal
      <FixedDecimalType2(2, 0, CType(2, DecimalKind))> Public athktalar As Decimal
      <FixedDecimalType2(4, 0, CType(2, DecimalKind))> Public athktalrest As Decimal
      Public Function Dump() As String Implements IDS2.Dump
         Dim s As Char() = New Char(9) {}
         HelperFunctions.GetZoned(Me.athktaldag, s, 0, 2, 0)
         HelperFunctions.GetZoned(Me.athktalman, s, 2, 2, 0)
         HelperFunctions.GetZoned(Me.athktalar, s, 4, 2, 0)
         HelperFunctions.GetZoned(Me.athktalrest, s, 6, 4, 0)
         Return New String(s)
      End Function
      Public Overrides Function ToString() As String Implements IDS2.ToString
         Return Dump()
      End Function
      Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
         Dim s As Char() = New Char(9) {}
         HelperFunctions.GetZoned(Me.athktaldag, s, 0, 2, 0)
         HelperFunctions.GetZoned(Me.athktalman, s, 2, 2, 0)
         HelperFunctions.GetZoned(Me.athktalar, s, 4, 2, 0)
         HelperFunctions.GetZoned(Me.athktalrest, s, 6, 4, 0)
         Return New String(s)
      End Function
      ''' <summary>
      ''' Parses the same four zoned slices back into decimals. Like the 8-character structure, it
      ''' requires at least 10 characters and ignores the rest.
      ''' </summary>
      Public Sub Load(_str As String) Implements IDS2.Load
         If _str.Length < 10 Then
            Throw New InvalidSourceLengthException()
         End If
         Dim s As Char() = New Char(9) {}
         _str.CopyTo(0, s, 0, 10)
         Me.athktaldag = HelperFunctions.GetDecimalFromZoned(s, 0, 2, 0)
         Me.athktalman = HelperFunctions.GetDecimalFromZoned(s, 2, 2, 0)
         Me.athktalar = HelperFunctions.GetDecimalFromZoned(s, 4, 2, 0)
         Me.athktalrest = HelperFunctions.GetDecimalFromZoned(s, 6, 4, 0)
      End Sub
      Public Sub LoadFromBuffer(_buffer As String) Implements IDS2.LoadFromBuffer
         Load(_buffer)
      End Sub
      ''' <summary>
      ''' One method serves as both Clear and initFields. There is no constructor, so a new instance
      ''' relies on the Decimal default of 0, which gives the same values.
      ''' </summary>
      Public Sub Clear() Implements IDS2.Clear, IDS2.initFields
         Me.athktaldag = 0
         Me.athktalman = 0
         Me.athktalar = 0
         Me.athktalrest = 0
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
      Public Sub ObjectToParm(_pgm As ASNA.DataGate.Client.As400Program, _parmNo As Integer(), _progDSNo As Integer) Implements IDS2.ObjectToParm
         _pgm.ObjectToParm(Me.athktaldag, "athktal.athktaldag", _parmNo)
         _pgm.ObjectToParm(Me.athktalman, "athktal.athktalman", _parmNo)
         _pgm.ObjectToParm(Me.athktalar, "athktal.athktalar", _parmNo)
         _pgm.ObjectToParm(Me.athktalrest, "athktal.athktalrest", _parmNo)
      End Sub
      Public Sub ParmToObject(_pgm As ASNA.DataGate.Client.As400Program, _parmNo As Integer(), _progDSNo As Integer) Implements IDS2.ParmToObject
         Me.athktaldag = Convert.ToDecimal(_pgm.ParmToObject(GetType(Decimal), "athktal.athktaldag", _parmNo))
         Me.athktalman = Convert.ToDecimal(_pgm.ParmToObject(GetType(Decimal), "athktal.athktalman", _parmNo))
         Me.athktalar = Convert.ToDecimal(_pgm.ParmToObject(GetType(Decimal), "athktal.athktalar", _parmNo))
         Me.athktalrest = Convert.ToDecimal(_pgm.ParmToObject(GetType(Decimal), "athktal.athktalrest", _parmNo))
      End Sub
   End Class
#End Region

#Region "am0045L_f DBFile Class"
   ''' <summary>
   ''' Binds the form's AT* host fields to the AM0040P1 record format of am0045L. populateFields
   ''' copies a read record into the host fields, and populateBuffer copies the host fields into the
   ''' record buffer.
   ''' </summary>
   Private Class am0045L_f
      Inherits DBFile

      Private buffer As DbBuffers.UtangardsIbuar_am0045L
      Private parent As UtangardsIbuar
      Public KeyAM0040P1 As DbBuffers.UtangardsIbuar_am0045L.AM0040P1.Key
      Public KezAM0040P1 As DbBuffers.UtangardsIbuar_am0045L.AM0040P1.Key

      Public Sub New(_parent As UtangardsIbuar, rpgLibrary As String, rpgFile As String,
          rcdLength As Integer, recordFormatName As String, open As Boolean,
          commitmentControl As Integer, access As String, refreshAccess As String,
          nameFormat As String, [async] As Boolean, lockOnRead As Boolean, post As System.Action)
         MyBase.New("am0045L", rpgLibrary, rpgFile, rcdLength, recordFormatName, open,
                        commitmentControl, access, refreshAccess, nameFormat, [async], lockOnRead, post)
         parent = _parent
      End Sub
      ''' <summary>
      ''' Creates the record buffer and both key objects. KeyAM0040P1 exists only after this has
      ''' run, and the search sets its ATSVSK before seeking.
      ''' </summary>
      Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
         buffer = New DbBuffers.UtangardsIbuar_am0045L()
         KeyAM0040P1 = New DbBuffers.UtangardsIbuar_am0045L.AM0040P1.Key()
         KezAM0040P1 = New DbBuffers.UtangardsIbuar_am0045L.AM0040P1.Key()
         Return buffer
      End Function
      Protected Overrides Sub populateBuffer(recordFormatName As String)
         With buffer.AM0040P1Record
            .ATEIN2 = parent.ATEIN2
            .ATNANR = parent.ATNANR
            .ATKENN = parent.ATKENN
            .ATSVSK = parent.ATSVSK
            .ATSVPO = parent.ATSVPO
            .ATPONR = parent.ATPONR
            .ATPOST = parent.ATPOST
            .ATNAFN = parent.ATNAFN
            .ATEINK = parent.ATEINK
            .ATRANA = parent.ATRANA
            .ATUMBM = parent.ATUMBM
            .ATBREY = parent.ATBREY
            .ATDANY = parent.ATDANY
            .ATRFAN = parent.ATRFAN
            .ATKYN = parent.ATKYN
            .ATATH1 = parent.ATATH1
            .ATATH2 = parent.ATATH2
         End With
      End Sub
      ''' <summary>
      ''' Copies only the fields named in the list. Names are matched after upper-casing them in
      ''' place, which changes the caller's array. The Do...Loop While body runs before its test, so
      ''' the list must hold at least one name.
      ''' </summary>
      Protected Overrides Sub populateBufferWithFields(recordFormatName As String, fieldsCopiedFromBufferByLastRead() As String)
         With buffer.AM0040P1Record
            Dim i As Integer
            Do
               fieldsCopiedFromBufferByLastRead(i) = fieldsCopiedFromBufferByLastRead(i).ToUpper()
               i += 1
            Loop While i < fieldsCopiedFromBufferByLastRead.Length
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "ATEIN2") >= 0 Then
               .ATEIN2 = parent.ATEIN2
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "ATNANR") >= 0 Then
               .ATNANR = parent.ATNANR
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "ATKENN") >= 0 Then
               .ATKENN = parent.ATKENN
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "ATSVSK") >= 0 Then
               .ATSVSK = parent.ATSVSK
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "ATSVPO") >= 0 Then
               .ATSVPO = parent.ATSVPO
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "ATPONR") >= 0 Then
               .ATPONR = parent.ATPONR
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "ATPOST") >= 0 Then
               .ATPOST = parent.ATPOST
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "ATNAFN") >= 0 Then
               .ATNAFN = parent.ATNAFN
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "ATEINK") >= 0 Then
               .ATEINK = parent.ATEINK
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "ATRANA") >= 0 Then
               .ATRANA = parent.ATRANA
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "ATUMBM") >= 0 Then
               .ATUMBM = parent.ATUMBM
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "ATBREY") >= 0 Then
               .ATBREY = parent.ATBREY
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "ATDANY") >= 0 Then
               .ATDANY = parent.ATDANY
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "ATRFAN") >= 0 Then
               .ATRFAN = parent.ATRFAN
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "ATKYN") >= 0 Then
               .ATKYN = parent.ATKYN
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "ATATH1") >= 0 Then
               .ATATH1 = parent.ATATH1
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "ATATH2") >= 0 Then
               .ATATH2 = parent.ATATH2
            End If
         End With
      End Sub
      ''' <summary>
      ''' Runs after a read and copies every AM0040P1 field into the parent form. This is how the
      ''' search loop sees the new ATSVSK and ATKENN after each ReadSeq.
      ''' </summary>
      Protected Overrides Sub populateFields()
         Dim rcd As DbBuffers.UtangardsIbuar_am0045L.AM0040P1 = buffer.AM0040P1Record
         With parent
            .ATEIN2 = rcd.ATEIN2
            .ATNANR = rcd.ATNANR
            .ATKENN = rcd.ATKENN
            .ATSVSK = rcd.ATSVSK
            .ATSVPO = rcd.ATSVPO
            .ATPONR = rcd.ATPONR
            .ATPOST = rcd.ATPOST
            .ATNAFN = rcd.ATNAFN
            .ATEINK = rcd.ATEINK
            .ATRANA = rcd.ATRANA
            .ATUMBM = rcd.ATUMBM
            .ATBREY = rcd.ATBREY
            .ATDANY = rcd.ATDANY
            .ATRFAN = rcd.ATRFAN
            .ATKYN = rcd.ATKYN
            .ATATH1 = rcd.ATATH1
            .ATATH2 = rcd.ATATH2
         End With
      End Sub

#Region "Clear AM0040P1 Method"
      ''' <summary>
      ''' Resets the host fields to blanks and zeros. ATSVSK and ATKENN are reset only when
      ''' clearKeyFieldsOnly is False, while all other fields are reset in both cases.
      ''' </summary>
      Friend Sub ClearAM0040P1(clearKeyFieldsOnly As Boolean, clearBuffer As Boolean)
         With parent
            If Not clearKeyFieldsOnly Then
               .ATSVSK = "    "
               .ATKENN = 0
            End If
            .ATEIN2 = "  "
            .ATNANR = 0
            .ATSVPO = "    "
            .ATPONR = 0
            .ATPOST = "                     "
            .ATNAFN = "                               "
            .ATEINK = " "
            .ATRANA = "                               "
            .ATUMBM = 0
            .ATBREY = "        "
            .ATDANY = "        "
            .ATRFAN = "  "
            .ATKYN = " "
            .ATATH1 = "                     "
            .ATATH2 = "                "
         End With
      End Sub
#End Region

   End Class

#End Region

#Region "MemFileUtangIbuar_f MemoryFile Class"
   ''' <summary>
   ''' In-memory table with the single format MemFileFmt1, whose table the grid displays. It moves
   ''' data between the form's m* fields and the row buffer.
   ''' </summary>
   Private Class MemFileUtangIbuar_f
      Inherits MemoryFile

      Private buffer As MemBuffers.UtangardsIbuar_MemFileUtangIbuar
      Private parent As UtangardsIbuar

      Public Sub New(_parent As UtangardsIbuar)
         MyBase.New("MemFileUtangIbuar")
         parent = _parent
      End Sub
      Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
         buffer = New MemBuffers.UtangardsIbuar_MemFileUtangIbuar()
         Return buffer
      End Function
      ''' <summary>
      ''' Trailing blanks are trimmed on the way into the row, so the grid and the clipboard copy
      ''' show no padding.
      ''' </summary>
      Protected Overrides Sub populateBuffer(recordFormatName As String)
         With buffer.MemFileFmt1Record
            .mKtal = parent.mKtal.TrimEnd()
            .mNafn = parent.mNafn.TrimEnd()
            .mponr = parent.mponr.TrimEnd()
            .mSvsk = parent.mSvsk.TrimEnd()
            .mUmbm = parent.mUmbm.TrimEnd()
            .mRRN1 = parent.mRRN1
         End With
      End Sub
      ''' <summary>
      ''' Works the same way as the am0045L_f version: names are upper-cased in place, at least one
      ''' is required, and only the listed fields are copied.
      ''' </summary>
      Protected Overrides Sub populateBufferWithFields(recordFormatName As String, fieldsCopiedFromBufferByLastRead() As String)
         With buffer.MemFileFmt1Record
            Dim i As Integer
            Do
               fieldsCopiedFromBufferByLastRead(i) = fieldsCopiedFromBufferByLastRead(i).ToUpper()
               i += 1
            Loop While i < fieldsCopiedFromBufferByLastRead.Length
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "MKTAL") >= 0 Then
               .mKtal = parent.mKtal.TrimEnd()
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "MNAFN") >= 0 Then
               .mNafn = parent.mNafn.TrimEnd()
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "MPONR") >= 0 Then
               .mponr = parent.mponr.TrimEnd()
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "MSVSK") >= 0 Then
               .mSvsk = parent.mSvsk.TrimEnd()
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "MUMBM") >= 0 Then
               .mUmbm = parent.mUmbm.TrimEnd()
            End If
            If System.Array.IndexOf(fieldsCopiedFromBufferByLastRead, "MRRN1") >= 0 Then
               .mRRN1 = parent.mRRN1
            End If
         End With
      End Sub
      ''' <summary>
      ''' Pads the row values back to 11, 31, 3, 4 and 11 characters, so the form's fields keep
      ''' their fixed widths after a chain.
      ''' </summary>
      Protected Overrides Sub populateFields()
         Dim rcd As MemBuffers.UtangardsIbuar_MemFileUtangIbuar.MemFileFmt1 = buffer.MemFileFmt1Record
         With parent
            .mKtal = FixedString.AdjustRightLength(rcd.mKtal, 11)
            .mNafn = FixedString.AdjustRightLength(rcd.mNafn, 31)
            .mponr = FixedString.AdjustRightLength(rcd.mponr, 3)
            .mSvsk = FixedString.AdjustRightLength(rcd.mSvsk, 4)
            .mUmbm = FixedString.AdjustRightLength(rcd.mUmbm, 11)
            .mRRN1 = rcd.mRRN1
         End With
      End Sub
      ''' <summary>
      ''' Acts only when clearBuffer is True. It then blanks the five text fields and sets mRRN1 to
      ''' zero.
      ''' </summary>
      Friend Sub ClearMemFileFmt1(clearKeyFieldsOnly As Boolean, clearBuffer As Boolean)
         With parent
            If clearBuffer Then
               .mKtal = "           "
               .mNafn = "                               "
               .mponr = "   "
               .mSvsk = "    "
               .mUmbm = "           "
               .mRRN1 = 0
            End If
         End With
      End Sub
   End Class
#End Region

End Class
End Namespace
