' Builds a read-only statistics listing in a Windows form and can copy it to Excel. At load it
' reads every record of one of two record files and turns each record into a grid row stored in an
' in-memory file. Globals.xglUtlistun picks the source file. A code in each record's IVADG field
' picks the window title, the grid columns shown, and which of five name files nafnhverfis
' searches, by IVHVER, for a district name. Nested DBFile and MemoryFile subclasses copy between
' their record buffers and the form's own fields, so reads fill the IV-prefixed fields and memory
' writes take the xu2-prefixed fields. Calls run in this order: the constructor (InitFiles opens
' the name files and memory file), then Load (Fylla opens the record files and fills the grid),
' then the optional export; a timer closes the form when it runs out.
Imports Microsoft.VisualBasic.Devices
Imports System.Data.OleDb
Imports Microsoft.Office
Imports excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Threading
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common
Imports ASNA.VisualRPG.Runtime
Imports System.Windows.Forms
Imports System.Drawing

Namespace PelsaTix
''' <summary>
''' Keeps one record of state at a time in plain fields. The nested file classes read and write
''' these fields directly through their parent reference, so field names and widths here must stay
''' in step with the record buffers those classes fill.
''' </summary>
Public Class UrvinnslurFRH

    ''' <summary>
    ''' Indicator array with slots 0 to 99, all set to '0' in the constructor. Slot 99 is passed to
    ''' every ReadSeq in Fylla and is also the slot the ekkifannst property reads and writes, so a
    ''' sequential read and a name lookup share the same flag.
    ''' </summary>
    <DimArrayType(New Integer() {100})> <IndicatorType()> Protected Indicators(99) As Char
    <IndicatorType()> Protected Indicator1 As Char = "0"c
    <IndicatorType()> Protected Indicator2 As Char = "0"c

    ''' <summary>
    ''' The fields from here to IVFJOLSK hold the current record of whichever of IV0000P or IV0001P
    ''' was read last. Both nested file classes copy into and out of this same set, so only one of
    ''' the two can supply values at a time. The CharType and FixedDecimalType2 attributes give each
    ''' field's fixed width or digit count, for example 31 characters for IVGATA and ten digits for
    ''' IVKTAL.
    ''' </summary>
    <CharType(3)> Dim IVADG As String = "   "
    <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Dim IVHVER As Decimal
    <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Dim IVFJOL As Decimal
    <CharType(4)> Dim IVSTGR As String = "    "
    <CharType(31)> Dim IVGATA As String = "                               "
    <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Dim IVFART As Decimal
    <FixedDecimalType2(10, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Dim IVKTAL As Decimal
    <CharType(31)> Dim IVNAFN As String = "                               "
    <CharType(21)> Dim IVHEIM As String = "                     "
    <CharType(7)> Dim IVIBUD As String = "       "
    <CharType(1)> Dim IVKYN As String = " "
    <FixedDecimalType2(10, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> Dim IVFJOLSK As Decimal
    ''' <summary>
    ''' Both record files are opened for reading in Fylla once their member name is set;
    ''' Globals.xglUtlistun decides which one is actually read.
    ''' </summary>
    Private IV0000P As DBFile
    Private IV0001P As DBFile

    ''' <summary>
    ''' Each number-and-name pair below holds the last record fetched from one name file by
    ''' nafnhverfis. Only the 31-character name half is used afterwards, copied into xu2hverfi.
    ''' </summary>
    <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Dim IHHVER As Decimal
    <CharType(31)> Dim IHHVEH As String = "                               "
    Private IH0000P As DBFile

    <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Dim ISHVER As Decimal
    <CharType(31)> Dim ISHVEH As String = "                               "
    Private IS0000P As DBFile

    <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Dim IQHVER As Decimal
    <CharType(31)> Dim IQHVEH As String = "                               "
    Private IQ0000P As DBFile

    <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Dim ILHVER As Decimal
    <CharType(31)> Dim ILHVEH As String = "                               "
    Private IL0000P As DBFile

    <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Dim IKKJOR As Decimal
    <CharType(31)> Dim IKKJOH As String = "                               "
    Private IK0000P As DBFile

    ''' <summary>
    ''' The fields from here to xRRN1 make up one output row. Fylla fills them from the current
    ''' record and from nafnhverfis, then MemFileUrvFrh.Write copies them, trimmed at the end, into
    ''' the in-memory table behind the grid. xu2ibud is ten characters while IVIBUD is seven, so
    ''' Fylla widens the value with FixedString.AdjustRightLength.
    ''' </summary>
    <CharType(3)> Dim xu2adg As String = "   "
    <CharType(31)> Dim xu2hverfi As String = "                               "
    <CharType(4)> Dim xu2stgr As String = "    "
    <CharType(31)> Dim xu2gata As String = "                               "
    <CharType(4)> Dim xu2fart As String = "    "
    <CharType(4)> Dim xu2fjol As String = "    "
    <CharType(10)> Dim xu2ktal As String = "          "
    <CharType(31)> Dim xu2nafn As String = "                               "
    <CharType(21)> Dim xu2heim As String = "                     "
    <CharType(10)> Dim xu2ibud As String = "          "
    <CharType(1)> Dim xu2kyn As String = " "
    <CharType(10)> Dim xu2fjolsk As String = "          "
    ''' <summary>
    ''' Running row number for the memory file. Fylla sets it to 0 and raises it by one before each
    ''' Write, so the first row gets 1. FixedDecimal.Truncate keeps it to seven digits with no
    ''' decimals.
    ''' </summary>
    <FixedDecimalType2(7, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Dim xRRN1 As Decimal
    Private MemFileUrvFrh As MemoryFile

    ''' <summary>
    ''' End-of-data flag for the read loop in Fylla: '0' while records remain, '1' once the %eof
    ''' thread slot reports the end.
    ''' </summary>
    <IndicatorType()> Dim ekkitil As Char = "0"c
    ''' <summary>
    ''' adgerd (two characters) and tegund (one character) are both taken from IVADG at the start of
    ''' each loop pass in Fylla. adgerd chooses the report layout and tegund the name file.
    ''' </summary>
    <CharType(2)> Dim adgerd As String = "  "
    <CharType(1)> Dim tegund As String = " "
    ''' <summary>
    ''' First-record flag for reports 4 to 7. Fylla sets it to '1', and the first record of those
    ''' reports sets it back to '0' after adjusting the columns, so the column layout is chosen from
    ''' that first record only.
    ''' </summary>
    <CharType(1)> Dim test As String = " "
    ''' <summary>
    ''' Set to '1' when the Excel export starts.
    ''' </summary>
    <IndicatorType()> Dim wVarGertExcel As Char = "0"c
    '************ Definitions
    ' Excel object
    Dim xlApp As Microsoft.Office.Interop.Excel.Application
    ''' <summary>
    ''' Excel objects created by btnExcel1_Click. xlApp.Cells and xlApp.Range act on the active
    ''' sheet, which is xlSheet, the first sheet of the workbook just added, so writes through
    ''' either path land on the same sheet.
    ''' </summary>
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlRange As Microsoft.Office.Interop.Excel.Range
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet
    ''' <summary>
    ''' Timestamp taken when an export starts. Wklukka, Wtimi and the local date string are all
    ''' formatted from it for rows 2 and 3 of the sheet.
    ''' </summary>
    <DateTimeTypeAttribute2(2, 0, 0)> Public wklukkudagur As System.DateTime
    <CharType(8)> Dim Wklukka As String = "        "
    <FixedDecimalType2(8, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Dim wDagur As Decimal
    ''' <summary>
    ''' During the export, NumRecs holds the grid row count and TelurL the zero-based grid row being
    ''' written.
    ''' </summary>
    Dim NumRecs As Integer
    <CharType(30)> Dim Wtimi As String = "                              "
    <FixedDecimalType2(7, 0, FixedDecimalType2Attribute.DecimalKind.Packed)> Dim TelurL As Decimal

    ''' <summary>
    ''' Order matters here. The indicators must read '0' before any file call can set them.
    ''' InitFiles must build the file objects before InitializeComponent runs and before Load calls
    ''' Fylla, which uses them. The form font follows the system icon-title font, and the
    ''' UserPreferenceChanged handler keeps it in step afterwards.
    ''' </summary>
    Public Sub New()
        For i As Integer = 0 To 99
            Indicators(i) = "0"c
        Next
        InitFiles()
        InitializeComponent()
        Me.Font = SystemFonts.IconTitleFont
        AddHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
    End Sub

    ''' <summary>
    ''' Starts the idle timer, sets a provisional title from Globals.xglburvinnslur, then fills the
    ''' grid. Fylla overwrites Me.Text for every record whose action code is 1 to 8, so the title
    ''' set here stays only if no such record is read. If none of the five codes matches, the title
    ''' set by InitializeComponent stays.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CenterToScreen()
        Me.Cursor = Cursors.WaitCursor
        ' The interval comes from Globals.xgblTimerTimi2 and is in milliseconds, as Timer.Interval
        ' expects. When it elapses without a reset, timer1_Tick closes the form.
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Start()
        dataGridView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        If HelperFunctions.CompareStrings(Globals.xglburvinnslur, "Hverfi ") = 0 Then
            Me.Text = "Íbúasýn - Úrvinnsla úr hverfaskrá"
        ElseIf HelperFunctions.CompareStrings(Globals.xglburvinnslur, "Gaggo ") = 0 Then
            Me.Text = "Íbúasýn - Úrvinnsla úr gagnfr.skólahverfaskrá"
        ElseIf HelperFunctions.CompareStrings(Globals.xglburvinnslur, "Skoli  ") = 0 Then
            Me.Text = "Íbúasýn - Úrvinnsla úr skólahverfaskrá"
        ElseIf HelperFunctions.CompareStrings(Globals.xglburvinnslur, "Leiksk ") = 0 Then
            Me.Text = "Íbúasýn - Úrvinnsla úr leikskólahverfaskrá"
        ElseIf HelperFunctions.CompareStrings(Globals.xglburvinnslur, "Kjord  ") = 0 Then
            Me.Text = "Íbúasýn - Úrvinnsla úr kjördeildaskrá"
        End If
        LblAdgerd.Text = Globals.xglbFyrirsogn
        ' Fylla may close the form itself when a record file cannot be opened. Close returns to
        ' this method, so the cursor reset below still runs either way.
        Fylla()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only the Window category refreshes the font; other preference changes are ignored.
    ''' </summary>
    Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As Object, ByVal e As UserPreferenceChangedEventArgs)
        If e.Category = UserPreferenceCategory.Window Then
            Me.Font = SystemFonts.IconTitleFont
        End If
    End Sub

    ''' <summary>
    ''' SystemEvents is static and holds a reference to this handler. Removing the handler on close
    ''' lets the form be collected. The seven DB files opened in InitFiles and Fylla are closed here,
    ''' however the form is closed.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        RemoveHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
        IV0000P.Close()
        IV0001P.Close()
        IH0000P.Close()
        IS0000P.Close()
        IQ0000P.Close()
        IL0000P.Close()
        IK0000P.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch. It empties the memory file, blanks the output fields and
    ''' opens both record files. It then reads the chosen file sequentially until %eof, writing one
    ''' memory row for each record whose action code is 1 to 8. After the loop the first table of
    ''' the memory file's DataSet becomes the grid's data source.
    ''' </summary>
    Private Sub Fylla()
        MemFileUrvFrh.ClearFileData()
        dataGridView.ClearSelection()
        ' Blanking every output field means a report that fills only some of them stays empty in
        ' the rest rather than showing values from an earlier run. For example, report 1 sets only
        ' xu2fjol and xu2fart.
        xRRN1 = 0D
        xu2adg = "   "
        xu2hverfi = "                               "
        xu2fjol = "    "
        xu2stgr = "    "
        xu2gata = "                               "
        xu2fart = "    "
        xu2ktal = "          "
        xu2nafn = "                               "
        xu2heim = "                     "
        xu2ibud = "          "
        xu2kyn = " "
        xu2fjolsk = "          "
        ' Arms the one-time column adjustment used by reports 4 to 7.
        test = "1"
        ' The member name comes from Globals.xglbMember with blanks trimmed. It must be set before
        ' Open so that member, not the '*FIRST' given in InitFiles, is the one opened.
        IV0000P.MemberName = Globals.xglbMember.Trim()
        ' The %error thread slot is cleared first. After Open it becomes True if it already was
        ' True or if openResult is anything but '0'. On failure the user is told which file and
        ' member could not be opened, and the form closes.
        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        Dim openResult As Char = "0"c
        ' openResult receives the open status character; the check below treats any value other
        ' than '0' as a failure.
        IV0000P.Open(Globals.ValneroDB, AccessMode.Read, False, False, ServerCursors.Default, openResult)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse openResult <> "0"c)
        If CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
            MessageBox.Show(Me, "Gat ekki opnað iv0000p - Member " & Globals.xglbMember.Trim() & "  - tala við tölvudeild", "Ekki hægt að opna skrá", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            ' Return is needed because Close does not end this method. Without it, the code would
            ' continue to the next open and to the read loop.
            Close()
            Return
        End If
        ' Same open-and-check sequence for IV0001P, with its own message. Both files are opened
        ' even though only one is read.
        IV0001P.MemberName = Globals.xglbMember.Trim()
        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        IV0001P.Open(Globals.ValneroDB, AccessMode.Read, False, False, ServerCursors.Default, openResult)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse openResult <> "0"c)
        If CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
            MessageBox.Show(Me, "Gat ekki opnað iv0001p - Member " & Globals.xglbMember.Trim() & "  - tala við tölvudeild", "Ekki hægt að opna skrá", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            Close()
            Return
        End If

        ' Globals.xglUtlistun picks the source. Values that CompareStrings ranks at or below '4',
        ' plus '6', read IV0000P; '5', '7' and '8' read IV0001P. The same test is repeated at the
        ' bottom of the loop, so the two blocks must be changed together.
        If HelperFunctions.CompareStrings(Globals.xglUtlistun, "4") <= 0 OrElse HelperFunctions.CompareStrings(Globals.xglUtlistun, "6") = 0 Then
            ' With KeyPartCount at 0 no key fields take part in the Seek. ekkitil is reset before
            ' the read, so only the %eof slot decides whether it turns '1'.
            TryCast(IV0000P, IV0000P_f).KeyIV0000P1.KeyPartCount = 0
            IV0000P.Seek("*FILE", TryCast(IV0000P, IV0000P_f).KeyIV0000P1, 5)
            ekkitil = "0"c
            IV0000P.ReadSeq("*FILE", True, False, Indicators(99))
            ekkitil = If(ekkitil <> "0"c OrElse CBool(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), "1"c, "0"c)
        ElseIf HelperFunctions.CompareStrings(Globals.xglUtlistun, "5") = 0 OrElse HelperFunctions.CompareStrings(Globals.xglUtlistun, "7") = 0 OrElse HelperFunctions.CompareStrings(Globals.xglUtlistun, "8") = 0 Then
            ' Same positioning and first read, on IV0001P and its own key object.
            TryCast(IV0001P, IV0001P_f).KeyIV0001P1.KeyPartCount = 0
            IV0001P.Seek("*FILE", TryCast(IV0001P, IV0001P_f).KeyIV0001P1, 5)
            ekkitil = "0"c
            IV0001P.ReadSeq("*FILE", True, False, Indicators(99))
            ekkitil = If(ekkitil <> "0"c OrElse CBool(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), "1"c, "0"c)
        End If

        ' Each pass handles the record already read, then reads the next one at the bottom. The
        ' loop ends once a read sets ekkitil to '1'. A record whose adgerd is not 1 to 8 writes no
        ' row but is still read past.
        Do While ekkitil = "0"c
            ' adgerd is merged from the right and tegund from the left, both from IVADG. The
            ' comparisons below expect adgerd to be a digit followed by a blank and tegund to be a
            ' single letter.
            adgerd = MemUnit.MergeRight(IVADG, adgerd)
            tegund = MemUnit.MergeLeft(IVADG, tegund)
            ' Report 1 hides every grid column except 4 and 5, so only xu2fart and xu2fjol show.
            ' nafnhverfis is not called, so xu2hverfi keeps the blanks Fylla set.
            If HelperFunctions.CompareStrings(adgerd, "1 ") = 0 Then
                Me.Text = "Íbúasýn - Úrvinnslur - Aldursskipting óháð hverfum"
                ' Grid column indexes follow the order the export uses: 0 xu2adg, 1 xu2hverfi, 2
                ' xu2stgr, 3 xu2gata, 4 xu2fart, 5 xu2fjol, 6 xu2ktal, 7 xu2nafn, 8 xu2heim, 9
                ' xu2ibud, 10 xu2kyn, 11 xu2fjolsk. Columns hidden here are never shown again
                ' during the same run, apart from 6 to 11 in reports 4 to 8.
                dataGridView.Columns(0).Visible = False
                dataGridView.Columns(1).Visible = False
                dataGridView.Columns(2).Visible = False
                dataGridView.Columns(3).Visible = False
                dataGridView.Columns(6).Visible = False
                dataGridView.Columns(7).Visible = False
                dataGridView.Columns(8).Visible = False
                dataGridView.Columns(9).Visible = False
                dataGridView.Columns(10).Visible = False
                dataGridView.Columns(11).Visible = False
                ' IVFJOL and IVFART are four-digit numbers turned into text and fitted to the
                ' four-character output fields.
                xu2fjol = FixedString.AdjustRightLength(IVFJOL.ToString(), 4)
                xu2fart = FixedString.AdjustRightLength(IVFART.ToString(), 4)
                ' After the third qualifying record xRRN1 is 3, so the value written with each row
                ' is its 1-based position in the memory file.
                xRRN1 = FixedDecimal.Truncate(xRRN1 + 1D, 7, 0, False)
                MemFileUrvFrh.Write("MemFileFmt1", Indicators)
            ElseIf HelperFunctions.CompareStrings(adgerd, "2 ") = 0 Then
                Me.Text = "Íbúasýn - Úrvinnslur - Samtala pr. hverfi án aldurs"
                dataGridView.Columns(0).Visible = False
                dataGridView.Columns(2).Visible = False
                dataGridView.Columns(3).Visible = False
                dataGridView.Columns(4).Visible = False
                dataGridView.Columns(6).Visible = False
                dataGridView.Columns(7).Visible = False
                dataGridView.Columns(8).Visible = False
                dataGridView.Columns(9).Visible = False
                dataGridView.Columns(10).Visible = False
                dataGridView.Columns(11).Visible = False
                xu2fjol = FixedString.AdjustRightLength(IVFJOL.ToString(), 4)
                nafnhverfis()
                xRRN1 = FixedDecimal.Truncate(xRRN1 + 1D, 7, 0, False)
                MemFileUrvFrh.Write("MemFileFmt1", Indicators)
            ElseIf HelperFunctions.CompareStrings(adgerd, "3 ") = 0 Then
                Me.Text = "Íbúasýn - Úrvinnslur - Aldursskipting pr. hverfi"
                dataGridView.Columns(0).Visible = False
                dataGridView.Columns(2).Visible = False
                dataGridView.Columns(3).Visible = False
                dataGridView.Columns(6).Visible = False
                dataGridView.Columns(7).Visible = False
                dataGridView.Columns(8).Visible = False
                dataGridView.Columns(9).Visible = False
                dataGridView.Columns(10).Visible = False
                dataGridView.Columns(11).Visible = False
                xu2fjol = FixedString.AdjustRightLength(IVFJOL.ToString(), 4)
                xu2fart = FixedString.AdjustRightLength(IVFART.ToString(), 4)
                nafnhverfis()
                xRRN1 = FixedDecimal.Truncate(xRRN1 + 1D, 7, 0, False)
                MemFileUrvFrh.Write("MemFileFmt1", Indicators)
            ElseIf HelperFunctions.CompareStrings(adgerd, "4 ") = 0 Then
                Me.Text = "Íbúasýn - Úrvinnslur - Allar götur í einu hverfi óháð aldri"
                dataGridView.Columns(0).Visible = False
                If IVKTAL <> 0D AndAlso HelperFunctions.CompareStrings(test, "1") = 0 Then
                    test = "0"
                    dataGridView.Columns(5).Visible = False
                    dataGridView.Columns(6).Visible = True
                    dataGridView.Columns(7).Visible = True
                    dataGridView.Columns(8).Visible = True
                    dataGridView.Columns(9).Visible = True
                    dataGridView.Columns(10).Visible = True
                    dataGridView.Columns(11).Visible = True
                ElseIf IVKTAL = 0D AndAlso HelperFunctions.CompareStrings(test, "1") = 0 Then
                    test = "0"
                    dataGridView.Columns(4).Visible = False
                    dataGridView.Columns(6).Visible = False
                    dataGridView.Columns(7).Visible = False
                    dataGridView.Columns(8).Visible = False
                    dataGridView.Columns(9).Visible = False
                    dataGridView.Columns(10).Visible = False
                    dataGridView.Columns(11).Visible = False
                End If
                ' IVKTAL is converted with ten digits and no decimals and merged from the right
                ' into the ten-character xu2ktal. The export later splits those ten characters as
                ' six, a dash and four.
                xu2ktal = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IVKTAL, 10, 0), xu2ktal)
                xu2nafn = IVNAFN
                xu2heim = IVHEIM
                ' The seven-character IVIBUD is widened to the ten-character xu2ibud.
                xu2ibud = FixedString.AdjustRightLength(IVIBUD, 10)
                xu2stgr = IVSTGR
                xu2gata = IVGATA
                xu2fjol = FixedString.AdjustRightLength(IVFJOL.ToString(), 4)
                xu2fart = FixedString.AdjustRightLength(IVFART.ToString(), 4)
                xu2kyn = IVKYN
                xu2fjolsk = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IVFJOLSK, 10, 0), xu2fjolsk)
                nafnhverfis()
                xRRN1 = FixedDecimal.Truncate(xRRN1 + 1D, 7, 0, False)
                MemFileUrvFrh.Write("MemFileFmt1", Indicators)
            ElseIf HelperFunctions.CompareStrings(adgerd, "5 ") = 0 Then
                Me.Text = "Íbúasýn - Úrvinnslur - Aldursskipting - Allar götur í einu hverfi"
                dataGridView.Columns(0).Visible = False
                If IVKTAL <> 0D AndAlso HelperFunctions.CompareStrings(test, "1") = 0 Then
                    test = "0"
                    dataGridView.Columns(5).Visible = False
                    dataGridView.Columns(6).Visible = True
                    dataGridView.Columns(7).Visible = True
                    dataGridView.Columns(8).Visible = True
                    dataGridView.Columns(9).Visible = True
                    dataGridView.Columns(10).Visible = True
                    dataGridView.Columns(11).Visible = True
                ElseIf IVKTAL = 0D AndAlso HelperFunctions.CompareStrings(test, "1") = 0 Then
                    test = "0"
                    dataGridView.Columns(6).Visible = False
                    dataGridView.Columns(7).Visible = False
                    dataGridView.Columns(8).Visible = False
                    dataGridView.Columns(9).Visible = False
                    dataGridView.Columns(10).Visible = False
                    dataGridView.Columns(11).Visible = False
                End If
                xu2fart = FixedString.AdjustRightLength(IVFART.ToString(), 4)
                xu2ktal = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IVKTAL, 10, 0), xu2ktal)
                xu2nafn = IVNAFN
                xu2heim = IVHEIM
                xu2ibud = FixedString.AdjustRightLength(IVIBUD, 10)
                xu2stgr = IVSTGR
                xu2gata = IVGATA
                xu2fjol = FixedString.AdjustRightLength(IVFJOL.ToString(), 4)
                xu2kyn = IVKYN
                xu2fjolsk = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IVFJOLSK, 10, 0), xu2fjolsk)
                nafnhverfis()
                xRRN1 = FixedDecimal.Truncate(xRRN1 + 1D, 7, 0, False)
                MemFileUrvFrh.Write("MemFileFmt1", Indicators)
            ElseIf HelperFunctions.CompareStrings(adgerd, "6 ") = 0 Then
                Me.Text = "Íbúasýn - Úrvinnslur - Ein gata í einu hverfi óháð aldri"
                dataGridView.Columns(0).Visible = False
                If IVKTAL <> 0D AndAlso HelperFunctions.CompareStrings(test, "1") = 0 Then
                    test = "0"
                    dataGridView.Columns(5).Visible = False
                    dataGridView.Columns(6).Visible = True
                    dataGridView.Columns(7).Visible = True
                    dataGridView.Columns(8).Visible = True
                    dataGridView.Columns(9).Visible = True
                    dataGridView.Columns(10).Visible = True
                    dataGridView.Columns(11).Visible = True
                ElseIf IVKTAL = 0D AndAlso HelperFunctions.CompareStrings(test, "1") = 0 Then
                    test = "0"
                    dataGridView.Columns(4).Visible = False
                    dataGridView.Columns(6).Visible = False
                    dataGridView.Columns(7).Visible = False
                    dataGridView.Columns(8).Visible = False
                    dataGridView.Columns(9).Visible = False
                    dataGridView.Columns(10).Visible = False
                    dataGridView.Columns(11).Visible = False
                End If
                xu2fart = FixedString.AdjustRightLength(IVFART.ToString(), 4)
                xu2ktal = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IVKTAL, 10, 0), xu2ktal)
                xu2nafn = IVNAFN
                xu2heim = IVHEIM
                xu2ibud = FixedString.AdjustRightLength(IVIBUD, 10)
                xu2stgr = IVSTGR
                xu2gata = IVGATA
                xu2fjol = FixedString.AdjustRightLength(IVFJOL.ToString(), 4)
                xu2kyn = IVKYN
                xu2fjolsk = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IVFJOLSK, 10, 0), xu2fjolsk)
                nafnhverfis()
                xRRN1 = FixedDecimal.Truncate(xRRN1 + 1D, 7, 0, False)
                MemFileUrvFrh.Write("MemFileFmt1", Indicators)
            ElseIf HelperFunctions.CompareStrings(adgerd, "7 ") = 0 Then
                Me.Text = "Íbúasýn - Úrvinnslur - Aldursskipting í einni götu í einu hverfi"
                dataGridView.Columns(0).Visible = False
                If IVKTAL <> 0D AndAlso HelperFunctions.CompareStrings(test, "1") = 0 Then
                    test = "0"
                    dataGridView.Columns(5).Visible = False
                    dataGridView.Columns(6).Visible = True
                    dataGridView.Columns(7).Visible = True
                    dataGridView.Columns(8).Visible = True
                    dataGridView.Columns(9).Visible = True
                    dataGridView.Columns(10).Visible = True
                    dataGridView.Columns(11).Visible = True
                ElseIf IVKTAL = 0D AndAlso HelperFunctions.CompareStrings(test, "1") = 0 Then
                    test = "0"
                    dataGridView.Columns(6).Visible = False
                    dataGridView.Columns(7).Visible = False
                    dataGridView.Columns(8).Visible = False
                    dataGridView.Columns(9).Visible = False
                    dataGridView.Columns(10).Visible = False
                    dataGridView.Columns(11).Visible = False
                End If
                xu2fart = FixedString.AdjustRightLength(IVFART.ToString(), 4)
                xu2ktal = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IVKTAL, 10, 0), xu2ktal)
                xu2nafn = IVNAFN
                xu2heim = IVHEIM
                xu2ibud = FixedString.AdjustRightLength(IVIBUD, 10)
                xu2stgr = IVSTGR
                xu2gata = IVGATA
                xu2fjol = FixedString.AdjustRightLength(IVFJOL.ToString(), 4)
                xu2kyn = IVKYN
                xu2fjolsk = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IVFJOLSK, 10, 0), xu2fjolsk)
                nafnhverfis()
                xRRN1 = FixedDecimal.Truncate(xRRN1 + 1D, 7, 0, False)
                MemFileUrvFrh.Write("MemFileFmt1", Indicators)
            ElseIf HelperFunctions.CompareStrings(adgerd, "8 ") = 0 Then
                ' Report 8 never hides columns on a zero IVKTAL, so columns 4, 5 and 6 to 11 keep
                ' whatever state they already had.
                Me.Text = "Íbúasýn - Úrvinnslur - Nafnalisti fyrir öll hverfi m.v. við ákveðinn aldur"
                dataGridView.Columns(0).Visible = False
                ' Unlike reports 4 to 7, this branch does not clear test. The check therefore
                ' repeats for every record, and any name record (IVKTAL not zero) hides Fjöldi and
                ' makes columns 6 to 11 visible.
                If IVKTAL <> 0D AndAlso HelperFunctions.CompareStrings(test, "1") = 0 Then
                    dataGridView.Columns(5).Visible = False
                    dataGridView.Columns(6).Visible = True
                    dataGridView.Columns(7).Visible = True
                    dataGridView.Columns(8).Visible = True
                    dataGridView.Columns(9).Visible = True
                    dataGridView.Columns(10).Visible = True
                    dataGridView.Columns(11).Visible = True
                End If
                xu2fart = FixedString.AdjustRightLength(IVFART.ToString(), 4)
                xu2ktal = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IVKTAL, 10, 0), xu2ktal)
                xu2nafn = IVNAFN
                xu2heim = IVHEIM
                xu2stgr = IVSTGR
                xu2gata = IVGATA
                xu2fjol = FixedString.AdjustRightLength(IVFJOL.ToString(), 4)
                xu2kyn = IVKYN
                xu2ibud = FixedString.AdjustRightLength(IVIBUD, 10)
                xu2fjolsk = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IVFJOLSK, 10, 0), xu2fjolsk)
                nafnhverfis()
                xRRN1 = FixedDecimal.Truncate(xRRN1 + 1D, 7, 0, False)
                MemFileUrvFrh.Write("MemFileFmt1", Indicators)
            End If

            ' Reads the next record from the same file as the first read, chosen by the same test
            ' used before the loop.
            If HelperFunctions.CompareStrings(Globals.xglUtlistun, "4") <= 0 OrElse HelperFunctions.CompareStrings(Globals.xglUtlistun, "6") = 0 Then
                ekkitil = "0"c
                IV0000P.ReadSeq("*FILE", True, False, Indicators(99))
                ekkitil = If(ekkitil <> "0"c OrElse CBool(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), "1"c, "0"c)
            ElseIf HelperFunctions.CompareStrings(Globals.xglUtlistun, "5") = 0 OrElse HelperFunctions.CompareStrings(Globals.xglUtlistun, "7") = 0 OrElse HelperFunctions.CompareStrings(Globals.xglUtlistun, "8") = 0 Then
                ekkitil = "0"c
                IV0001P.ReadSeq("*FILE", True, False, Indicators(99))
                ekkitil = If(ekkitil <> "0"c OrElse CBool(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), "1"c, "0"c)
            End If
        Loop
        ' Binding happens only after the whole file has been read, so the grid is filled in one
        ' step.
        dataGridView.DataSource = CType(MemFileUrvFrh.DataSet, DataSet).Tables(0)
        ' Columns are sized to their contents after binding, so widths follow the longest value in
        ' each visible column.
        dataGridView.AutoResizeColumns()
    End Sub

    ''' <summary>
    ''' Looks up a name for the current record's IVHVER in one of five files chosen by tegund: H
    ''' uses IH0000P, G uses IQ0000P, S uses IS0000P, L uses IL0000P and K uses IK0000P. A found
    ''' name is merged into xu2hverfi, and a miss sets it to 31 blanks. Any other tegund leaves
    ''' xu2hverfi unchanged, so it keeps the previous record's value or the blanks Fylla set.
    ''' </summary>
    Private Sub nafnhverfis()
        If HelperFunctions.CompareStrings(tegund, "H") = 0 Then
            ' ekkifannst is Indicators(99). It is reset, the keyed read uses one key part filled
            ' from IVHVER, and then only the %notfound slot decides whether it becomes '1'. The
            ' name is read from IHHVEH, which IH0000P_f.populateFields fills from the record
            ' buffer.
            ekkifannst = "0"c
            Dim keyH As DiskBuffers.UrvinnslurFRH_IH0000P.IH0000P1.Key = TryCast(IH0000P, IH0000P_f).KeyIH0000P1
            keyH.IHHVER = IVHVER
            keyH.KeyPartCount = 1
            IH0000P.ChainKey("*FILE", TryCast(IH0000P, IH0000P_f).KeyIH0000P1, True)
            ekkifannst = If(ekkifannst <> "0"c OrElse CBool(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "1"c, "0"c)
            If ekkifannst = "0"c Then
                xu2hverfi = MemUnit.MergeRight(IHHVEH, xu2hverfi)
            Else
                xu2hverfi = "                               "
            End If
        ElseIf HelperFunctions.CompareStrings(tegund, "G") = 0 Then
            ' Same pattern for tegund G, using IQ0000P and its name field IQHVEH.
            ekkifannst = "0"c
            Dim keyQ As DiskBuffers.UrvinnslurFRH_IQ0000P.IQ0000P1.Key = TryCast(IQ0000P, IQ0000P_f).KeyIQ0000P1
            keyQ.IQHVER = IVHVER
            keyQ.KeyPartCount = 1
            IQ0000P.ChainKey("*FILE", TryCast(IQ0000P, IQ0000P_f).KeyIQ0000P1, True)
            ekkifannst = If(ekkifannst <> "0"c OrElse CBool(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "1"c, "0"c)
            If ekkifannst = "0"c Then
                xu2hverfi = MemUnit.MergeRight(IQHVEH, xu2hverfi)
            Else
                xu2hverfi = "                               "
            End If
        ElseIf HelperFunctions.CompareStrings(tegund, "S") = 0 Then
            ' Same pattern for tegund S, using IS0000P and its name field ISHVEH.
            ekkifannst = "0"c
            Dim keyS As DiskBuffers.UrvinnslurFRH_IS0000P.IS0000P1.Key = TryCast(IS0000P, IS0000P_f).KeyIS0000P1
            keyS.ISHVER = IVHVER
            keyS.KeyPartCount = 1
            IS0000P.ChainKey("*FILE", TryCast(IS0000P, IS0000P_f).KeyIS0000P1, True)
            ekkifannst = If(ekkifannst <> "0"c OrElse CBool(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "1"c, "0"c)
            If ekkifannst = "0"c Then
                xu2hverfi = MemUnit.MergeRight(ISHVEH, xu2hverfi)
            Else
                xu2hverfi = "                               "
            End If
        ElseIf HelperFunctions.CompareStrings(tegund, "L") = 0 Then
            ' Same pattern for tegund L, using IL0000P and its name field ILHVEH.
            ekkifannst = "0"c
            Dim keyL As DiskBuffers.UrvinnslurFRH_IL0000P.IL0000P1.Key = TryCast(IL0000P, IL0000P_f).KeyIL0000P1
            keyL.ILHVER = IVHVER
            keyL.KeyPartCount = 1
            IL0000P.ChainKey("*FILE", TryCast(IL0000P, IL0000P_f).KeyIL0000P1, True)
            ekkifannst = If(ekkifannst <> "0"c OrElse CBool(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "1"c, "0"c)
            If ekkifannst = "0"c Then
                xu2hverfi = MemUnit.MergeRight(ILHVEH, xu2hverfi)
            Else
                xu2hverfi = "                               "
            End If
        ElseIf HelperFunctions.CompareStrings(tegund, "K") = 0 Then
            ' Same pattern for tegund K, using IK0000P and its name field IKKJOH.
            ekkifannst = "0"c
            Dim keyK As DiskBuffers.UrvinnslurFRH_IK0000P.IK0000P1.Key = TryCast(IK0000P, IK0000P_f).KeyIK0000P1
            ' The IK0000P key field is named IKKJOR, but like the other four lookups it is filled
            ' from IVHVER.
            keyK.IKKJOR = IVHVER
            keyK.KeyPartCount = 1
            IK0000P.ChainKey("*FILE", TryCast(IK0000P, IK0000P_f).KeyIK0000P1, True)
            ekkifannst = If(ekkifannst <> "0"c OrElse CBool(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), "1"c, "0"c)
            If ekkifannst = "0"c Then
                xu2hverfi = MemUnit.MergeRight(IKKJOH, xu2hverfi)
            Else
                xu2hverfi = "                               "
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the visible grid columns into a new, visible Excel workbook. The title is merged over
    ''' A1:F1, the date goes in A2, the time in A3, column headers in row 6, and one sheet row per
    ''' grid row starting at row 7. wExDalkur counts visible columns only, so hidden grid columns
    ''' leave no gap in the sheet. Excel is left open for the user.
    ''' </summary>
    Private Sub btnExcel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcel1.Click
        Dim wDags As String = "                                   "
        wVarGertExcel = "1"c
        Msg.Text = "Er að skrifa út í Excel..."
        ' The progress bar gets one step per grid row as its range and is hidden again when the
        ' export ends.
        progressBar1.Visible = True
        progressBar1.Minimum = 0
        progressBar1.Maximum = dataGridView.RowCount
        progressBar1.Step = 1
        ' Msg is set twice before Refresh repaints the form, so only this second text is seen
        ' while Excel starts.
        Msg.Text = "Er að opna Excel og set gögnin þangað..."
        MyBase.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ' Each click creates a new Excel instance and workbook. xlSheet is the workbook's first
        ' sheet, renamed Utlistun.
        xlApp = New excel.Application()
        xlBook = xlApp.Workbooks.Add()
        xlApp.Visible = True
        xlApp.WindowState = excel.XlWindowState.xlNormal
        xlSheet = TryCast(xlBook.Sheets(1), excel.Worksheet)
        xlSheet.Name = "Utlistun"
        wDagur = 0D
        wklukkudagur = System.DateTime.Now
        Dim wLina As Decimal
        Dim wFra As String = Nothing, wTil As String = Nothing
        Dim wDalkur, wExDalkur, wStgrDalkur As Decimal
        ' Day and month are not zero-padded, so the first day of the third month gives 1.3,
        ' followed by a dot and the year.
        wDags = FixedString.AdjustRightLength(wklukkudagur.Day.ToString() & "." & wklukkudagur.Month.ToString() & "." & wklukkudagur.Year.ToString(), 35)
        ' The hour is not zero-padded: 9 hours and 5 minutes gives "9:05".
        Wklukka = FixedString.AdjustRightLength(wklukkudagur.Hour.ToString() & ":" & wklukkudagur.Minute.ToString("00"), 8)
        ' Wtimi is 'Kl. ' followed by the time padded to eight characters. Trim removes the
        ' padding when it is written to A3.
        Wtimi = FixedString.AdjustRightLength("Kl. " & Wklukka, 30)
        ' The window title, as last set by Fylla, becomes the sheet heading.
        xlSheet.Cells(1, 1) = Me.Text
        xlRange = xlSheet.Range("A1", "F1")
        xlRange.HorizontalAlignment = excel.XlHAlign.xlHAlignCenter
        xlRange.Merge()
        With xlRange
            .HorizontalAlignment = excel.XlHAlign.xlHAlignCenter
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = excel.XlPattern.xlPatternSolid
            .Borders.LineStyle = excel.XlLineStyle.xlContinuous
            .Borders.Weight = excel.XlBorderWeight.xlThin
        End With
        ' xlApp.Cells writes to the active sheet, which here is xlSheet.
        xlApp.Cells(2, 1) = "Gert: " & wDags.Trim()
        xlApp.Cells(3, 1) = Wtimi.Trim()
        xlRange = xlSheet.Range("A2", "A3")
        With xlRange
            .HorizontalAlignment = excel.XlHAlign.xlHAlignCenter
            .Font.Name = "Arial"
            .Font.Size = 9
        End With

        ' wDalkur walks grid column indexes and wExDalkur numbers the Excel columns for the
        ' visible ones only. For example, in report 3 only grid columns 1, 4 and 5 are visible, so
        ' their headers land in A6, B6 and C6 and wExDalkur ends at 3.
        wExDalkur = 0D
        wDalkur = 0D
        wDalkur = 0D
        Do Until wDalkur > FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridView.ColumnCount - 1), 7, 0, False)
            ' Visible is turned into 1 or 0 and compared as text with '1', so only visible columns
            ' pass. With 12 grid columns the loop covers indexes 0 to 11.
            If HelperFunctions.CompareStrings(Convert.ToString(Convert.ToInt32(dataGridView.Columns(AVRConvert.ToInt32(wDalkur)).Visible)), Convert.ToString("1"c)) = 0 Then
                wExDalkur = FixedDecimal.Truncate(wExDalkur + 1D, 7, 0, False)
                xlApp.Cells(6, wExDalkur) = dataGridView.Columns(AVRConvert.ToInt32(wDalkur)).HeaderText.Trim()
            End If
            wDalkur = FixedDecimal.Truncate(wDalkur + 1D, 7, 0, False)
        Loop

        ' Header formatting covers A6 up to the letter of the last visible column. With 12 or more
        ' visible columns, or with none, the Else branch formats A6:L6.
        If wExDalkur = 1D Then
            xlRange = xlApp.Range("A6", "A6")
        ElseIf wExDalkur = 2D Then
            xlRange = xlApp.Range("A6", "B6")
        ElseIf wExDalkur = 3D Then
            xlRange = xlApp.Range("A6", "C6")
        ElseIf wExDalkur = 4D Then
            xlRange = xlApp.Range("A6", "D6")
        ElseIf wExDalkur = 5D Then
            xlRange = xlApp.Range("A6", "E6")
        ElseIf wExDalkur = 6D Then
            xlRange = xlApp.Range("A6", "F6")
        ElseIf wExDalkur = 7D Then
            xlRange = xlApp.Range("A6", "G6")
        ElseIf wExDalkur = 8D Then
            xlRange = xlApp.Range("A6", "H6")
        ElseIf wExDalkur = 9D Then
            xlRange = xlApp.Range("A6", "I6")
        ElseIf wExDalkur = 10D Then
            xlRange = xlApp.Range("A6", "J6")
        ElseIf wExDalkur = 11D Then
            xlRange = xlApp.Range("A6", "K6")
        Else
            xlRange = xlApp.Range("A6", "L6")
        End If
        With xlRange
            .HorizontalAlignment = excel.XlHAlign.xlHAlignLeft
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = excel.XlPattern.xlPatternSolid
            .Borders.LineStyle = excel.XlLineStyle.xlContinuous
            .Borders.Weight = excel.XlBorderWeight.xlHairline
        End With

        ' Data starts in row 7, one below the headers. wStgrDalkur will hold the Excel column that
        ' grid column 2 (xu2stgr) lands in, and stays 0 if that column is hidden or the grid has
        ' no rows.
        wLina = 7D
        wStgrDalkur = 0D
        NumRecs = dataGridView.RowCount
        TelurL = 0D
        ' The outer loop runs over grid rows 0 to NumRecs-1 and the inner loop over grid columns.
        ' Each visible column's value goes into the next Excel column of the current sheet row.
        Do Until TelurL > FixedDecimal.Truncate(AVRConvert.ToDecimal(NumRecs - 1), 7, 0, False)
            wExDalkur = 0D
            wDalkur = 0D
            Do Until wDalkur > FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridView.ColumnCount - 1), 7, 0, False)
                If HelperFunctions.CompareStrings(Convert.ToString(Convert.ToInt32(dataGridView.Columns(AVRConvert.ToInt32(wDalkur)).Visible)), Convert.ToString("1"c)) = 0 Then
                    wExDalkur = FixedDecimal.Truncate(wExDalkur + 1D, 7, 0, False)
                    ' wDalkur is the grid column index, so each branch reads the data column that
                    ' sits at that index. The order of the branches must match the grid's column
                    ' order.
                    If wDalkur = 0D Then
                        ' Cells are looked up by data column names such as yu2adg. Each of these
                        ' names must exist on the grid's columns for the lookup to succeed.
                        xlApp.Cells(wLina, wExDalkur) = dataGridView.Rows(AVRConvert.ToInt32(TelurL)).Cells("yu2adg").Value.ToString().Trim()
                    ElseIf wDalkur = 1D Then
                        xlApp.Cells(wLina, wExDalkur) = dataGridView.Rows(AVRConvert.ToInt32(TelurL)).Cells("yu2hverfi").Value.ToString().Trim()
                    ElseIf wDalkur = 2D Then
                        ' The xu2stgr text gets a leading blank, and its Excel column is
                        ' remembered for the number format applied after the loop.
                        xlApp.Cells(wLina, wExDalkur) = " " & dataGridView.Rows(AVRConvert.ToInt32(TelurL)).Cells("yu2stgr").Value.ToString().Trim()
                        wStgrDalkur = FixedDecimal.Truncate(wExDalkur, 3, 0, False)
                    ElseIf wDalkur = 3D Then
                        xlApp.Cells(wLina, wExDalkur) = dataGridView.Rows(AVRConvert.ToInt32(TelurL)).Cells("yu2gata").Value.ToString().Trim()
                    ElseIf wDalkur = 4D Then
                        xlApp.Cells(wLina, wExDalkur) = dataGridView.Rows(AVRConvert.ToInt32(TelurL)).Cells("yu2fart").Value.ToString().Trim()
                    ElseIf wDalkur = 5D Then
                        ' xu2fjol is the only value passed to Excel as the cell's own object,
                        ' without ToString and Trim.
                        xlApp.Cells(wLina, wExDalkur) = dataGridView.Rows(AVRConvert.ToInt32(TelurL)).Cells("yu2fjol").Value
                    ElseIf wDalkur = 6D Then
                        ' The ten characters of xu2ktal are split as six, a dash and four, so a
                        ' cell holding 1234567890 is written as 123456-7890. DoBuiltInSubSt takes
                        ' a 1-based start and a length.
                        xlApp.Cells(wLina, wExDalkur) = HelperFunctions.DoBuiltInSubSt(dataGridView.Rows(AVRConvert.ToInt32(TelurL)).Cells("yu2ktal").Value.ToString(), 1, 6) & "-" & HelperFunctions.DoBuiltInSubSt(dataGridView.Rows(AVRConvert.ToInt32(TelurL)).Cells("yu2ktal").Value.ToString(), 7, 4)
                    ElseIf wDalkur = 7D Then
                        xlApp.Cells(wLina, wExDalkur) = dataGridView.Rows(AVRConvert.ToInt32(TelurL)).Cells("yu2nafn").Value.ToString().Trim()
                    ElseIf wDalkur = 8D Then
                        xlApp.Cells(wLina, wExDalkur) = dataGridView.Rows(AVRConvert.ToInt32(TelurL)).Cells("yu2heim").Value.ToString().Trim()
                    ElseIf wDalkur = 9D Then
                        xlApp.Cells(wLina, wExDalkur) = dataGridView.Rows(AVRConvert.ToInt32(TelurL)).Cells("yu2ibud").Value.ToString().Trim()
                    ElseIf wDalkur = 10D Then
                        xlApp.Cells(wLina, wExDalkur) = dataGridView.Rows(AVRConvert.ToInt32(TelurL)).Cells("yu2kyn").Value.ToString().Trim()
                    ElseIf wDalkur = 11D Then
                        ' The same six-dash-four split, applied to xu2fjolsk.
                        xlApp.Cells(wLina, wExDalkur) = HelperFunctions.DoBuiltInSubSt(dataGridView.Rows(AVRConvert.ToInt32(TelurL)).Cells("yu2fjolsk").Value.ToString(), 1, 6) & "-" & HelperFunctions.DoBuiltInSubSt(dataGridView.Rows(AVRConvert.ToInt32(TelurL)).Cells("yu2fjolsk").Value.ToString(), 7, 4)
                    End If
                End If
                wDalkur = FixedDecimal.Truncate(wDalkur + 1D, 7, 0, False)
            Loop
            ' After the last grid row, wLina points one row past it. With 50 grid rows, data fills
            ' rows 7 to 56 and wLina ends at 57.
            wLina = FixedDecimal.Truncate(wLina + 1D, 7, 0, False)
            TelurL = FixedDecimal.Truncate(TelurL + 1D, 7, 0, False)
        Loop

        ' When the xu2stgr column was exported, that sheet column from header row 6 down to wLina
        ' is centred and given the 0000 format, so a numeric cell holding 12 shows as 0012. Excel
        ' column positions 1 to 8 map to the letters A to H.
        If wStgrDalkur <> 0D Then
            If wStgrDalkur = 1D Then
                ' ConvertToString(6D, 1, 0, False) yields 6 and the second call yields wLina's
                ' digits. With xu2stgr in column A and wLina 57, the range is A6:A57.
                wFra = "A" & FixedDecimal.ConvertToString(6D, 1, 0, False)
                wTil = "A" & FixedDecimal.ConvertToString(wLina, 7, 0, False)
            ElseIf wStgrDalkur = 2D Then
                wFra = "B" & FixedDecimal.ConvertToString(6D, 1, 0, False)
                wTil = "B" & FixedDecimal.ConvertToString(wLina, 7, 0, False)
            ElseIf wStgrDalkur = 3D Then
                wFra = "C" & FixedDecimal.ConvertToString(6D, 1, 0, False)
                wTil = "C" & FixedDecimal.ConvertToString(wLina, 7, 0, False)
            ElseIf wStgrDalkur = 4D Then
                wFra = "D" & FixedDecimal.ConvertToString(6D, 1, 0, False)
                wTil = "D" & FixedDecimal.ConvertToString(wLina, 7, 0, False)
            ElseIf wStgrDalkur = 5D Then
                wFra = "E" & FixedDecimal.ConvertToString(6D, 1, 0, False)
                wTil = "E" & FixedDecimal.ConvertToString(wLina, 7, 0, False)
            ElseIf wStgrDalkur = 6D Then
                wFra = "F" & FixedDecimal.ConvertToString(6D, 1, 0, False)
                wTil = "F" & FixedDecimal.ConvertToString(wLina, 7, 0, False)
            ElseIf wStgrDalkur = 7D Then
                wFra = "G" & FixedDecimal.ConvertToString(6D, 1, 0, False)
                wTil = "G" & FixedDecimal.ConvertToString(wLina, 7, 0, False)
            ElseIf wStgrDalkur = 8D Then
                wFra = "H" & FixedDecimal.ConvertToString(6D, 1, 0, False)
                wTil = "H" & FixedDecimal.ConvertToString(wLina, 7, 0, False)
            ElseIf wStgrDalkur = 9D Then
                wFra = "H" & FixedDecimal.ConvertToString(6D, 1, 0, False)
                wTil = "H" & FixedDecimal.ConvertToString(wLina, 7, 0, False)
            End If
            xlRange = xlSheet.Range(wFra, wTil)
            With xlRange
                .HorizontalAlignment = excel.XlHAlign.xlHAlignCenter
                .Font.Name = "Arial"
                .Font.Size = 9
                .NumberFormat = "0000"
            End With
        End If
        ' AutoFit runs over every column of the sheet, so widths follow the text just written.
        xlRange = xlSheet.Columns
        xlRange.AutoFit()
        progressBar1.Visible = False
        Me.Cursor = Cursors.Default
        Msg.Text = "Búið að skrifa í Excel..."
        ' The message box blocks until dismissed; after that the status text and focus are reset.
        MessageBox.Show(Me, "Yfirfærslu í Excel lauk eðlilega", "Íbúasýn - Excel yfirfærslu lokið", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        Msg.Text = "Sláið inn í leitarsvæði eða smellið á hnapp fyrir heildaruppfærslu"
        btnExit.Focus()
    End Sub

    ''' <summary>
    ''' Disabling and re-enabling the timer restarts its countdown. The interval is read again from
    ''' Globals.xgblTimerTimi2, so a changed global value takes effect at the next reset.
    ''' </summary>
    Private Sub UpDateTimer()
        timer1.Enabled = False
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' When the idle interval passes with no reset, the form closes, which runs FormClosing and
    ''' closes the files.
    ''' </summary>
    Private Sub timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timer1.Tick
        Close()
    End Sub

    ''' <summary>
    ''' MouseMove on the form fires only while the pointer is over the form's own surface, not over
    ''' its child controls, so only that movement restarts the countdown.
    ''' </summary>
    Private Sub UrvinnslurFRH_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove
        UpDateTimer()
    End Sub

    ''' <summary>
    ''' Alias for Indicators(99). ReadSeq in Fylla receives the same slot, so a name lookup and a
    ''' sequential read share this flag.
    ''' </summary>
    <IndicatorType()>
    Private Property ekkifannst As Char
        Get
            Return Indicators(99)
        End Get
        Set(ByVal value As Char)
            Indicators(99) = value
        End Set
    End Property

    ''' <summary>
    ''' Creates all file objects and opens the five district name files and the memory file, calling
    ''' Globals.ValneroDB.Open before each open. IV0000P and IV0001P are only created here; Fylla
    ''' opens them once their member name is set.
    ''' </summary>
    Private Sub InitFiles()
        ' Every file object is created with member '*FIRST'. For the two record files, Fylla
        ' replaces that with Globals.xglbMember before opening them.
        IV0000P = New IV0000P_f(Me, "ibfil/iv0000p", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        IV0001P = New IV0001P_f(Me, "ibfil/iv0001p", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        IH0000P = New IH0000P_f(Me, "ibfil/iH0000p", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        Globals.ValneroDB.Open()
        ' AccessMode.Read opens each name file for reading only; nafnhverfis only does keyed reads
        ' on them.
        IH0000P.Open(Globals.ValneroDB, AccessMode.Read, False, False, ServerCursors.Default)
        IS0000P = New IS0000P_f(Me, "ibfil/IS0000P", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        Globals.ValneroDB.Open()
        IS0000P.Open(Globals.ValneroDB, AccessMode.Read, False, False, ServerCursors.Default)
        IQ0000P = New IQ0000P_f(Me, "ibfil/IQ0000P", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        Globals.ValneroDB.Open()
        IQ0000P.Open(Globals.ValneroDB, AccessMode.Read, False, False, ServerCursors.Default)
        IL0000P = New IL0000P_f(Me, "ibfil/IL0000P", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        Globals.ValneroDB.Open()
        IL0000P.Open(Globals.ValneroDB, AccessMode.Read, False, False, ServerCursors.Default)
        IK0000P = New IK0000P_f(Me, "ibfil/IK0000P", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        Globals.ValneroDB.Open()
        IK0000P.Open(Globals.ValneroDB, AccessMode.Read, False, False, ServerCursors.Default)
        ' The memory file receives the grid rows that Fylla writes.
        MemFileUrvFrh = New MemFileUrvFrh_f(Me)
        MemFileUrvFrh.Open()
    End Sub

    ''' <summary>
    ''' Connects IV0000P's record buffer to the form's IV-prefixed fields through parent, copying in
    ''' both directions. The buffer and both key objects are created in allocateBuffer, not in the
    ''' constructor.
    ''' </summary>
    Private Class IV0000P_f
        Inherits DBFile

        Private buffer As DiskBuffers.UrvinnslurFRH_IV0000P
        Private parent As UrvinnslurFRH
        ''' <summary>
        ''' Fylla sets KeyPartCount on KeyIV0000P1 before the Seek that positions the file.
        ''' </summary>
        Public KeyIV0000P1 As DiskBuffers.UrvinnslurFRH_IV0000P.IV0000P1.Key
        Public KezIV0000P1 As DiskBuffers.UrvinnslurFRH_IV0000P.IV0000P1.Key

        Public Sub New(ByVal owner As UrvinnslurFRH, ByVal fileName As String, ByVal memberName As String, ByVal waitRecord As Integer, ByVal formatName As String, ByVal shareOpen As Boolean, ByVal netBlock As Integer, ByVal commitControl As String, ByVal userOpen As String, ByVal renameFormat As String, ByVal addRecords As Boolean, ByVal isReadOnly As Boolean, ByVal onOpen As Action)
            MyBase.New("IV0000P", fileName, memberName, waitRecord, formatName, shareOpen, netBlock, commitControl, userOpen, renameFormat, addRecords, isReadOnly, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New DiskBuffers.UrvinnslurFRH_IV0000P()
            KeyIV0000P1 = New DiskBuffers.UrvinnslurFRH_IV0000P.IV0000P1.Key()
            KezIV0000P1 = New DiskBuffers.UrvinnslurFRH_IV0000P.IV0000P1.Key()
            Return buffer
        End Function

        ''' <summary>
        ''' Copies every form field into the record buffer.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal recordFormat As String)
            Dim rec As DiskBuffers.UrvinnslurFRH_IV0000P.IV0000P1 = buffer.RecIV0000P1
            Dim owner As UrvinnslurFRH = parent
            rec.IVADG = owner.IVADG
            rec.IVHVER = owner.IVHVER
            rec.IVFJOL = owner.IVFJOL
            rec.IVSTGR = owner.IVSTGR
            rec.IVGATA = owner.IVGATA
            rec.IVFART = owner.IVFART
            rec.IVKTAL = owner.IVKTAL
            rec.IVNAFN = owner.IVNAFN
            rec.IVHEIM = owner.IVHEIM
            rec.IVIBUD = owner.IVIBUD
            rec.IVKYN = owner.IVKYN
            rec.IVFJOLSK = owner.IVFJOLSK
        End Sub

        ''' <summary>
        ''' Copies only the fields named in fieldNames. The names are upper-cased in place first,
        ''' which changes the caller's array and makes the match ignore case. The loop body runs
        ''' before its test, so an empty array fails at fieldNames(0).
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal recordFormat As String, ByVal fieldNames() As String)
            Dim rec As DiskBuffers.UrvinnslurFRH_IV0000P.IV0000P1 = buffer.RecIV0000P1
            Dim owner As UrvinnslurFRH = parent
            Dim index As Integer = 0
            Do
                fieldNames(index) = fieldNames(index).ToUpper()
                index += 1
            Loop While index < fieldNames.Length
            If Array.IndexOf(fieldNames, "IVADG") >= 0 Then
                rec.IVADG = owner.IVADG
            End If
            If Array.IndexOf(fieldNames, "IVHVER") >= 0 Then
                rec.IVHVER = owner.IVHVER
            End If
            If Array.IndexOf(fieldNames, "IVFJOL") >= 0 Then
                rec.IVFJOL = owner.IVFJOL
            End If
            If Array.IndexOf(fieldNames, "IVSTGR") >= 0 Then
                rec.IVSTGR = owner.IVSTGR
            End If
            If Array.IndexOf(fieldNames, "IVGATA") >= 0 Then
                rec.IVGATA = owner.IVGATA
            End If
            If Array.IndexOf(fieldNames, "IVFART") >= 0 Then
                rec.IVFART = owner.IVFART
            End If
            If Array.IndexOf(fieldNames, "IVKTAL") >= 0 Then
                rec.IVKTAL = owner.IVKTAL
            End If
            If Array.IndexOf(fieldNames, "IVNAFN") >= 0 Then
                rec.IVNAFN = owner.IVNAFN
            End If
            If Array.IndexOf(fieldNames, "IVHEIM") >= 0 Then
                rec.IVHEIM = owner.IVHEIM
            End If
            If Array.IndexOf(fieldNames, "IVIBUD") >= 0 Then
                rec.IVIBUD = owner.IVIBUD
            End If
            If Array.IndexOf(fieldNames, "IVKYN") >= 0 Then
                rec.IVKYN = owner.IVKYN
            End If
            If Array.IndexOf(fieldNames, "IVFJOLSK") >= 0 Then
                rec.IVFJOLSK = owner.IVFJOLSK
            End If
        End Sub

        ''' <summary>
        ''' Copies the record buffer into the form fields. This is how a record just read reaches
        ''' IVADG, IVKTAL and the other fields Fylla uses.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim rec As DiskBuffers.UrvinnslurFRH_IV0000P.IV0000P1 = buffer.RecIV0000P1
            Dim owner As UrvinnslurFRH = parent
            owner.IVADG = rec.IVADG
            owner.IVHVER = rec.IVHVER
            owner.IVFJOL = rec.IVFJOL
            owner.IVSTGR = rec.IVSTGR
            owner.IVGATA = rec.IVGATA
            owner.IVFART = rec.IVFART
            owner.IVKTAL = rec.IVKTAL
            owner.IVNAFN = rec.IVNAFN
            owner.IVHEIM = rec.IVHEIM
            owner.IVIBUD = rec.IVIBUD
            owner.IVKYN = rec.IVKYN
            owner.IVFJOLSK = rec.IVFJOLSK
        End Sub

        ''' <summary>
        ''' When keepKeys is False, IVHVER, IVGATA, IVFART and IVFJOL are reset as well; the other
        ''' eight fields are reset in every call. IVIBUD is blanked to its seven-character width.
        ''' </summary>
        Friend Sub ClearIV0000P1(ByVal keepKeys As Boolean, ByVal resetDefaults As Boolean)
            Dim owner As UrvinnslurFRH = parent
            If Not keepKeys Then
                owner.IVHVER = 0D
                owner.IVGATA = "                               "
                owner.IVFART = 0D
                owner.IVFJOL = 0D
            End If
            owner.IVADG = "   "
            owner.IVSTGR = "    "
            owner.IVKTAL = 0D
            owner.IVNAFN = "                               "
            owner.IVHEIM = "                     "
            owner.IVIBUD = "       "
            owner.IVKYN = " "
            owner.IVFJOLSK = 0D
        End Sub
    End Class

    ''' <summary>
    ''' Same binding as IV0000P_f, onto the same form fields, so whichever of the two files was read
    ''' last decides their contents.
    ''' </summary>
    Private Class IV0001P_f
        Inherits DBFile

        Private buffer As DiskBuffers.UrvinnslurFRH_IV0001P
        Private parent As UrvinnslurFRH
        Public KeyIV0001P1 As DiskBuffers.UrvinnslurFRH_IV0001P.IV0001P1.Key
        Public KezIV0001P1 As DiskBuffers.UrvinnslurFRH_IV0001P.IV0001P1.Key

        Public Sub New(ByVal owner As UrvinnslurFRH, ByVal fileName As String, ByVal memberName As String, ByVal waitRecord As Integer, ByVal formatName As String, ByVal shareOpen As Boolean, ByVal netBlock As Integer, ByVal commitControl As String, ByVal userOpen As String, ByVal renameFormat As String, ByVal addRecords As Boolean, ByVal isReadOnly As Boolean, ByVal onOpen As Action)
            MyBase.New("IV0001P", fileName, memberName, waitRecord, formatName, shareOpen, netBlock, commitControl, userOpen, renameFormat, addRecords, isReadOnly, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New DiskBuffers.UrvinnslurFRH_IV0001P()
            KeyIV0001P1 = New DiskBuffers.UrvinnslurFRH_IV0001P.IV0001P1.Key()
            KezIV0001P1 = New DiskBuffers.UrvinnslurFRH_IV0001P.IV0001P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(ByVal recordFormat As String)
            Dim rec As DiskBuffers.UrvinnslurFRH_IV0001P.IV0001P1 = buffer.RecIV0001P1
            Dim owner As UrvinnslurFRH = parent
            rec.IVADG = owner.IVADG
            rec.IVHVER = owner.IVHVER
            rec.IVFJOL = owner.IVFJOL
            rec.IVSTGR = owner.IVSTGR
            rec.IVGATA = owner.IVGATA
            rec.IVFART = owner.IVFART
            rec.IVKTAL = owner.IVKTAL
            rec.IVNAFN = owner.IVNAFN
            rec.IVHEIM = owner.IVHEIM
            rec.IVIBUD = owner.IVIBUD
            rec.IVKYN = owner.IVKYN
            rec.IVFJOLSK = owner.IVFJOLSK
        End Sub

        Protected Overrides Sub populateBufferWithFields(ByVal recordFormat As String, ByVal fieldNames() As String)
            Dim rec As DiskBuffers.UrvinnslurFRH_IV0001P.IV0001P1 = buffer.RecIV0001P1
            Dim owner As UrvinnslurFRH = parent
            Dim index As Integer = 0
            Do
                fieldNames(index) = fieldNames(index).ToUpper()
                index += 1
            Loop While index < fieldNames.Length
            If Array.IndexOf(fieldNames, "IVADG") >= 0 Then
                rec.IVADG = owner.IVADG
            End If
            If Array.IndexOf(fieldNames, "IVHVER") >= 0 Then
                rec.IVHVER = owner.IVHVER
            End If
            If Array.IndexOf(fieldNames, "IVFJOL") >= 0 Then
                rec.IVFJOL = owner.IVFJOL
            End If
            If Array.IndexOf(fieldNames, "IVSTGR") >= 0 Then
                rec.IVSTGR = owner.IVSTGR
            End If
            If Array.IndexOf(fieldNames, "IVGATA") >= 0 Then
                rec.IVGATA = owner.IVGATA
            End If
            If Array.IndexOf(fieldNames, "IVFART") >= 0 Then
                rec.IVFART = owner.IVFART
            End If
            If Array.IndexOf(fieldNames, "IVKTAL") >= 0 Then
                rec.IVKTAL = owner.IVKTAL
            End If
            If Array.IndexOf(fieldNames, "IVNAFN") >= 0 Then
                rec.IVNAFN = owner.IVNAFN
            End If
            If Array.IndexOf(fieldNames, "IVHEIM") >= 0 Then
                rec.IVHEIM = owner.IVHEIM
            End If
            If Array.IndexOf(fieldNames, "IVIBUD") >= 0 Then
                rec.IVIBUD = owner.IVIBUD
            End If
            If Array.IndexOf(fieldNames, "IVKYN") >= 0 Then
                rec.IVKYN = owner.IVKYN
            End If
            If Array.IndexOf(fieldNames, "IVFJOLSK") >= 0 Then
                rec.IVFJOLSK = owner.IVFJOLSK
            End If
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec As DiskBuffers.UrvinnslurFRH_IV0001P.IV0001P1 = buffer.RecIV0001P1
            Dim owner As UrvinnslurFRH = parent
            owner.IVADG = rec.IVADG
            owner.IVHVER = rec.IVHVER
            owner.IVFJOL = rec.IVFJOL
            owner.IVSTGR = rec.IVSTGR
            owner.IVGATA = rec.IVGATA
            owner.IVFART = rec.IVFART
            owner.IVKTAL = rec.IVKTAL
            owner.IVNAFN = rec.IVNAFN
            owner.IVHEIM = rec.IVHEIM
            owner.IVIBUD = rec.IVIBUD
            owner.IVKYN = rec.IVKYN
            owner.IVFJOLSK = rec.IVFJOLSK
        End Sub

        ''' <summary>
        ''' Unlike ClearIV0000P1, only IVSTGR and IVFART depend on keepKeys here; IVHVER, IVFJOL and
        ''' IVGATA are reset in every call.
        ''' </summary>
        Friend Sub ClearIV0001P1(ByVal keepKeys As Boolean, ByVal resetDefaults As Boolean)
            Dim owner As UrvinnslurFRH = parent
            If Not keepKeys Then
                owner.IVSTGR = "    "
                owner.IVFART = 0D
            End If
            owner.IVADG = "   "
            owner.IVHVER = 0D
            owner.IVFJOL = 0D
            owner.IVGATA = "                               "
            owner.IVKTAL = 0D
            owner.IVNAFN = "                               "
            owner.IVHEIM = "                     "
            owner.IVIBUD = "       "
            owner.IVKYN = " "
            owner.IVFJOLSK = 0D
        End Sub
    End Class

    ''' <summary>
    ''' Connects the IH0000P name record to IHHVER and IHHVEH. nafnhverfis fills the key object
    ''' KeyIH0000P1 and does a keyed read with it.
    ''' </summary>
    Private Class IH0000P_f
        Inherits DBFile

        Private buffer As DiskBuffers.UrvinnslurFRH_IH0000P
        Private parent As UrvinnslurFRH
        Public KeyIH0000P1 As DiskBuffers.UrvinnslurFRH_IH0000P.IH0000P1.Key
        Public KezIH0000P1 As DiskBuffers.UrvinnslurFRH_IH0000P.IH0000P1.Key

        Public Sub New(ByVal owner As UrvinnslurFRH, ByVal fileName As String, ByVal memberName As String, ByVal waitRecord As Integer, ByVal formatName As String, ByVal shareOpen As Boolean, ByVal netBlock As Integer, ByVal commitControl As String, ByVal userOpen As String, ByVal renameFormat As String, ByVal addRecords As Boolean, ByVal isReadOnly As Boolean, ByVal onOpen As Action)
            MyBase.New("IH0000P", fileName, memberName, waitRecord, formatName, shareOpen, netBlock, commitControl, userOpen, renameFormat, addRecords, isReadOnly, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New DiskBuffers.UrvinnslurFRH_IH0000P()
            KeyIH0000P1 = New DiskBuffers.UrvinnslurFRH_IH0000P.IH0000P1.Key()
            KezIH0000P1 = New DiskBuffers.UrvinnslurFRH_IH0000P.IH0000P1.Key()
            Return buffer
        End Function

        ''' <summary>
        ''' The populate methods move the number and the 31-character name between buffer and form.
        ''' populateFields is what makes IHHVEH hold the name after a successful keyed read.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal recordFormat As String)
            Dim rec As DiskBuffers.UrvinnslurFRH_IH0000P.IH0000P1 = buffer.RecIH0000P1
            Dim owner As UrvinnslurFRH = parent
            rec.IHHVER = owner.IHHVER
            rec.IHHVEH = owner.IHHVEH
        End Sub

        Protected Overrides Sub populateBufferWithFields(ByVal recordFormat As String, ByVal fieldNames() As String)
            Dim rec As DiskBuffers.UrvinnslurFRH_IH0000P.IH0000P1 = buffer.RecIH0000P1
            Dim owner As UrvinnslurFRH = parent
            Dim index As Integer = 0
            Do
                fieldNames(index) = fieldNames(index).ToUpper()
                index += 1
            Loop While index < fieldNames.Length
            If Array.IndexOf(fieldNames, "IHHVER") >= 0 Then
                rec.IHHVER = owner.IHHVER
            End If
            If Array.IndexOf(fieldNames, "IHHVEH") >= 0 Then
                rec.IHHVEH = owner.IHHVEH
            End If
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec As DiskBuffers.UrvinnslurFRH_IH0000P.IH0000P1 = buffer.RecIH0000P1
            Dim owner As UrvinnslurFRH = parent
            owner.IHHVER = rec.IHHVER
            owner.IHHVEH = rec.IHHVEH
        End Sub

        ''' <summary>
        ''' When keepKeys is False, IHHVER is also zeroed; IHHVEH is blanked either way.
        ''' </summary>
        Friend Sub ClearIH0000P1(ByVal keepKeys As Boolean, ByVal resetDefaults As Boolean)
            Dim owner As UrvinnslurFRH = parent
            If Not keepKeys Then
                owner.IHHVER = 0D
            End If
            owner.IHHVEH = "                               "
        End Sub
    End Class

    ''' <summary>
    ''' Same shape as IH0000P_f, for tegund S, with fields ISHVER and ISHVEH.
    ''' </summary>
    Private Class IS0000P_f
        Inherits DBFile

        Private buffer As DiskBuffers.UrvinnslurFRH_IS0000P
        Private parent As UrvinnslurFRH
        Public KeyIS0000P1 As DiskBuffers.UrvinnslurFRH_IS0000P.IS0000P1.Key
        Public KezIS0000P1 As DiskBuffers.UrvinnslurFRH_IS0000P.IS0000P1.Key

        Public Sub New(ByVal owner As UrvinnslurFRH, ByVal fileName As String, ByVal memberName As String, ByVal waitRecord As Integer, ByVal formatName As String, ByVal shareOpen As Boolean, ByVal netBlock As Integer, ByVal commitControl As String, ByVal userOpen As String, ByVal renameFormat As String, ByVal addRecords As Boolean, ByVal isReadOnly As Boolean, ByVal onOpen As Action)
            MyBase.New("IS0000P", fileName, memberName, waitRecord, formatName, shareOpen, netBlock, commitControl, userOpen, renameFormat, addRecords, isReadOnly, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New DiskBuffers.UrvinnslurFRH_IS0000P()
            KeyIS0000P1 = New DiskBuffers.UrvinnslurFRH_IS0000P.IS0000P1.Key()
            KezIS0000P1 = New DiskBuffers.UrvinnslurFRH_IS0000P.IS0000P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(ByVal recordFormat As String)
            Dim rec As DiskBuffers.UrvinnslurFRH_IS0000P.IS0000P1 = buffer.RecIS0000P1
            Dim owner As UrvinnslurFRH = parent
            rec.ISHVER = owner.ISHVER
            rec.ISHVEH = owner.ISHVEH
        End Sub

        Protected Overrides Sub populateBufferWithFields(ByVal recordFormat As String, ByVal fieldNames() As String)
            Dim rec As DiskBuffers.UrvinnslurFRH_IS0000P.IS0000P1 = buffer.RecIS0000P1
            Dim owner As UrvinnslurFRH = parent
            Dim index As Integer = 0
            Do
                fieldNames(index) = fieldNames(index).ToUpper()
                index += 1
            Loop While index < fieldNames.Length
            If Array.IndexOf(fieldNames, "ISHVER") >= 0 Then
                rec.ISHVER = owner.ISHVER
            End If
            If Array.IndexOf(fieldNames, "ISHVEH") >= 0 Then
                rec.ISHVEH = owner.ISHVEH
            End If
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec As DiskBuffers.UrvinnslurFRH_IS0000P.IS0000P1 = buffer.RecIS0000P1
            Dim owner As UrvinnslurFRH = parent
            owner.ISHVER = rec.ISHVER
            owner.ISHVEH = rec.ISHVEH
        End Sub

        Friend Sub ClearIS0000P1(ByVal keepKeys As Boolean, ByVal resetDefaults As Boolean)
            Dim owner As UrvinnslurFRH = parent
            If Not keepKeys Then
                owner.ISHVER = 0D
            End If
            owner.ISHVEH = "                               "
        End Sub
    End Class

    ''' <summary>
    ''' Same shape as IH0000P_f, for tegund G, with fields IQHVER and IQHVEH.
    ''' </summary>
    Private Class IQ0000P_f
        Inherits DBFile

        Private buffer As DiskBuffers.UrvinnslurFRH_IQ0000P
        Private parent As UrvinnslurFRH
        Public KeyIQ0000P1 As DiskBuffers.UrvinnslurFRH_IQ0000P.IQ0000P1.Key
        Public KezIQ0000P1 As DiskBuffers.UrvinnslurFRH_IQ0000P.IQ0000P1.Key

        Public Sub New(ByVal owner As UrvinnslurFRH, ByVal fileName As String, ByVal memberName As String, ByVal waitRecord As Integer, ByVal formatName As String, ByVal shareOpen As Boolean, ByVal netBlock As Integer, ByVal commitControl As String, ByVal userOpen As String, ByVal renameFormat As String, ByVal addRecords As Boolean, ByVal isReadOnly As Boolean, ByVal onOpen As Action)
            MyBase.New("IQ0000P", fileName, memberName, waitRecord, formatName, shareOpen, netBlock, commitControl, userOpen, renameFormat, addRecords, isReadOnly, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New DiskBuffers.UrvinnslurFRH_IQ0000P()
            KeyIQ0000P1 = New DiskBuffers.UrvinnslurFRH_IQ0000P.IQ0000P1.Key()
            KezIQ0000P1 = New DiskBuffers.UrvinnslurFRH_IQ0000P.IQ0000P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(ByVal recordFormat As String)
            Dim rec As DiskBuffers.UrvinnslurFRH_IQ0000P.IQ0000P1 = buffer.RecIQ0000P1
            Dim owner As UrvinnslurFRH = parent
            rec.IQHVER = owner.IQHVER
            rec.IQHVEH = owner.IQHVEH
        End Sub

        Protected Overrides Sub populateBufferWithFields(ByVal recordFormat As String, ByVal fieldNames() As String)
            Dim rec As DiskBuffers.UrvinnslurFRH_IQ0000P.IQ0000P1 = buffer.RecIQ0000P1
            Dim owner As UrvinnslurFRH = parent
            Dim index As Integer = 0
            Do
                fieldNames(index) = fieldNames(index).ToUpper()
                index += 1
            Loop While index < fieldNames.Length
            If Array.IndexOf(fieldNames, "IQHVER") >= 0 Then
                rec.IQHVER = owner.IQHVER
            End If
            If Array.IndexOf(fieldNames, "IQHVEH") >= 0 Then
                rec.IQHVEH = owner.IQHVEH
            End If
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec As DiskBuffers.UrvinnslurFRH_IQ0000P.IQ0000P1 = buffer.RecIQ0000P1
            Dim owner As UrvinnslurFRH = parent
            owner.IQHVER = rec.IQHVER
            owner.IQHVEH = rec.IQHVEH
        End Sub

        Friend Sub ClearIQ0000P1(ByVal keepKeys As Boolean, ByVal resetDefaults As Boolean)
            Dim owner As UrvinnslurFRH = parent
            If Not keepKeys Then
                owner.IQHVER = 0D
            End If
            owner.IQHVEH = "                               "
        End Sub
    End Class

    ''' <summary>
    ''' Same shape as IH0000P_f, for tegund L, with fields ILHVER and ILHVEH.
    ''' </summary>
    Private Class IL0000P_f
        Inherits DBFile

        Private buffer As DiskBuffers.UrvinnslurFRH_IL0000P
        Private parent As UrvinnslurFRH
        Public KeyIL0000P1 As DiskBuffers.UrvinnslurFRH_IL0000P.IL0000P1.Key
        Public KezIL0000P1 As DiskBuffers.UrvinnslurFRH_IL0000P.IL0000P1.Key

        Public Sub New(ByVal owner As UrvinnslurFRH, ByVal fileName As String, ByVal memberName As String, ByVal waitRecord As Integer, ByVal formatName As String, ByVal shareOpen As Boolean, ByVal netBlock As Integer, ByVal commitControl As String, ByVal userOpen As String, ByVal renameFormat As String, ByVal addRecords As Boolean, ByVal isReadOnly As Boolean, ByVal onOpen As Action)
            MyBase.New("IL0000P", fileName, memberName, waitRecord, formatName, shareOpen, netBlock, commitControl, userOpen, renameFormat, addRecords, isReadOnly, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New DiskBuffers.UrvinnslurFRH_IL0000P()
            KeyIL0000P1 = New DiskBuffers.UrvinnslurFRH_IL0000P.IL0000P1.Key()
            KezIL0000P1 = New DiskBuffers.UrvinnslurFRH_IL0000P.IL0000P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(ByVal recordFormat As String)
            Dim rec As DiskBuffers.UrvinnslurFRH_IL0000P.IL0000P1 = buffer.RecIL0000P1
            Dim owner As UrvinnslurFRH = parent
            rec.ILHVER = owner.ILHVER
            rec.ILHVEH = owner.ILHVEH
        End Sub

        Protected Overrides Sub populateBufferWithFields(ByVal recordFormat As String, ByVal fieldNames() As String)
            Dim rec As DiskBuffers.UrvinnslurFRH_IL0000P.IL0000P1 = buffer.RecIL0000P1
            Dim owner As UrvinnslurFRH = parent
            Dim index As Integer = 0
            Do
                fieldNames(index) = fieldNames(index).ToUpper()
                index += 1
            Loop While index < fieldNames.Length
            If Array.IndexOf(fieldNames, "ILHVER") >= 0 Then
                rec.ILHVER = owner.ILHVER
            End If
            If Array.IndexOf(fieldNames, "ILHVEH") >= 0 Then
                rec.ILHVEH = owner.ILHVEH
            End If
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec As DiskBuffers.UrvinnslurFRH_IL0000P.IL0000P1 = buffer.RecIL0000P1
            Dim owner As UrvinnslurFRH = parent
            owner.ILHVER = rec.ILHVER
            owner.ILHVEH = rec.ILHVEH
        End Sub

        Friend Sub ClearIL0000P1(ByVal keepKeys As Boolean, ByVal resetDefaults As Boolean)
            Dim owner As UrvinnslurFRH = parent
            If Not keepKeys Then
                owner.ILHVER = 0D
            End If
            owner.ILHVEH = "                               "
        End Sub
    End Class

    ''' <summary>
    ''' Same shape as IH0000P_f, for tegund K, with key field IKKJOR and name field IKKJOH.
    ''' </summary>
    Private Class IK0000P_f
        Inherits DBFile

        Private buffer As DiskBuffers.UrvinnslurFRH_IK0000P
        Private parent As UrvinnslurFRH
        Public KeyIK0000P1 As DiskBuffers.UrvinnslurFRH_IK0000P.IK0000P1.Key
        Public KezIK0000P1 As DiskBuffers.UrvinnslurFRH_IK0000P.IK0000P1.Key

        Public Sub New(ByVal owner As UrvinnslurFRH, ByVal fileName As String, ByVal memberName As String, ByVal waitRecord As Integer, ByVal formatName As String, ByVal shareOpen As Boolean, ByVal netBlock As Integer, ByVal commitControl As String, ByVal userOpen As String, ByVal renameFormat As String, ByVal addRecords As Boolean, ByVal isReadOnly As Boolean, ByVal onOpen As Action)
            MyBase.New("IK0000P", fileName, memberName, waitRecord, formatName, shareOpen, netBlock, commitControl, userOpen, renameFormat, addRecords, isReadOnly, onOpen)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New DiskBuffers.UrvinnslurFRH_IK0000P()
            KeyIK0000P1 = New DiskBuffers.UrvinnslurFRH_IK0000P.IK0000P1.Key()
            KezIK0000P1 = New DiskBuffers.UrvinnslurFRH_IK0000P.IK0000P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(ByVal recordFormat As String)
            Dim rec As DiskBuffers.UrvinnslurFRH_IK0000P.IK0000P1 = buffer.RecIK0000P1
            Dim owner As UrvinnslurFRH = parent
            rec.IKKJOR = owner.IKKJOR
            rec.IKKJOH = owner.IKKJOH
        End Sub

        Protected Overrides Sub populateBufferWithFields(ByVal recordFormat As String, ByVal fieldNames() As String)
            Dim rec As DiskBuffers.UrvinnslurFRH_IK0000P.IK0000P1 = buffer.RecIK0000P1
            Dim owner As UrvinnslurFRH = parent
            Dim index As Integer = 0
            Do
                fieldNames(index) = fieldNames(index).ToUpper()
                index += 1
            Loop While index < fieldNames.Length
            If Array.IndexOf(fieldNames, "IKKJOR") >= 0 Then
                rec.IKKJOR = owner.IKKJOR
            End If
            If Array.IndexOf(fieldNames, "IKKJOH") >= 0 Then
                rec.IKKJOH = owner.IKKJOH
            End If
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec As DiskBuffers.UrvinnslurFRH_IK0000P.IK0000P1 = buffer.RecIK0000P1
            Dim owner As UrvinnslurFRH = parent
            owner.IKKJOR = rec.IKKJOR
            owner.IKKJOH = rec.IKKJOH
        End Sub

        Friend Sub ClearIK0000P1(ByVal keepKeys As Boolean, ByVal resetDefaults As Boolean)
            Dim owner As UrvinnslurFRH = parent
            If Not keepKeys Then
                owner.IKKJOR = 0D
            End If
            owner.IKKJOH = "                               "
        End Sub
    End Class

    ''' <summary>
    ''' Connects the memory file's single format, MemFileFmt1, to the xu2 output fields and xRRN1.
    ''' Fylla writes one row per record through Write, and the table in the resulting DataSet
    ''' becomes the grid's data source.
    ''' </summary>
    Private Class MemFileUrvFrh_f
        Inherits MemoryFile

        Private buffer As MemBuffers.UrvinnslurFRH_MemFileUrvFrh
        Private parent As UrvinnslurFRH

        Public Sub New(ByVal owner As UrvinnslurFRH)
            MyBase.New("MemFileUrvFrh")
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New MemBuffers.UrvinnslurFRH_MemFileUrvFrh()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(ByVal recordFormat As String)
            Dim rec As MemBuffers.UrvinnslurFRH_MemFileUrvFrh.MemFileFmt1 = buffer.RecMemFileFmt1
            Dim owner As UrvinnslurFRH = parent
            ' Trailing blanks are stripped on the way in, so the grid and the export see trimmed
            ' text. A value Ab padded to 31 characters in xu2gata is stored as the two characters
            ' Ab.
            rec.xu2adg = owner.xu2adg.TrimEnd()
            rec.xu2hverfi = owner.xu2hverfi.TrimEnd()
            rec.xu2stgr = owner.xu2stgr.TrimEnd()
            rec.xu2gata = owner.xu2gata.TrimEnd()
            rec.xu2fart = owner.xu2fart.TrimEnd()
            rec.xu2fjol = owner.xu2fjol.TrimEnd()
            rec.xu2ktal = owner.xu2ktal.TrimEnd()
            rec.xu2nafn = owner.xu2nafn.TrimEnd()
            rec.xu2heim = owner.xu2heim.TrimEnd()
            rec.xu2ibud = owner.xu2ibud.TrimEnd()
            rec.xu2kyn = owner.xu2kyn.TrimEnd()
            rec.xu2fjolsk = owner.xu2fjolsk.TrimEnd()
            rec.xRRN1 = owner.xRRN1
        End Sub

        ''' <summary>
        ''' Same partial-copy scheme as the database file classes. Names are compared in upper case,
        ''' so xu2adg is found as XU2ADG, and an empty array fails the same way.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal recordFormat As String, ByVal fieldNames() As String)
            Dim rec As MemBuffers.UrvinnslurFRH_MemFileUrvFrh.MemFileFmt1 = buffer.RecMemFileFmt1
            Dim owner As UrvinnslurFRH = parent
            Dim index As Integer = 0
            Do
                fieldNames(index) = fieldNames(index).ToUpper()
                index += 1
            Loop While index < fieldNames.Length
            If Array.IndexOf(fieldNames, "XU2ADG") >= 0 Then
                rec.xu2adg = owner.xu2adg.TrimEnd()
            End If
            If Array.IndexOf(fieldNames, "XU2HVERFI") >= 0 Then
                rec.xu2hverfi = owner.xu2hverfi.TrimEnd()
            End If
            If Array.IndexOf(fieldNames, "XU2STGR") >= 0 Then
                rec.xu2stgr = owner.xu2stgr.TrimEnd()
            End If
            If Array.IndexOf(fieldNames, "XU2GATA") >= 0 Then
                rec.xu2gata = owner.xu2gata.TrimEnd()
            End If
            If Array.IndexOf(fieldNames, "XU2FART") >= 0 Then
                rec.xu2fart = owner.xu2fart.TrimEnd()
            End If
            If Array.IndexOf(fieldNames, "XU2FJOL") >= 0 Then
                rec.xu2fjol = owner.xu2fjol.TrimEnd()
            End If
            If Array.IndexOf(fieldNames, "XU2KTAL") >= 0 Then
                rec.xu2ktal = owner.xu2ktal.TrimEnd()
            End If
            If Array.IndexOf(fieldNames, "XU2NAFN") >= 0 Then
                rec.xu2nafn = owner.xu2nafn.TrimEnd()
            End If
            If Array.IndexOf(fieldNames, "XU2HEIM") >= 0 Then
                rec.xu2heim = owner.xu2heim.TrimEnd()
            End If
            If Array.IndexOf(fieldNames, "XU2IBUD") >= 0 Then
                rec.xu2ibud = owner.xu2ibud.TrimEnd()
            End If
            If Array.IndexOf(fieldNames, "XU2KYN") >= 0 Then
                rec.xu2kyn = owner.xu2kyn.TrimEnd()
            End If
            If Array.IndexOf(fieldNames, "XU2FJOLSK") >= 0 Then
                rec.xu2fjolsk = owner.xu2fjolsk.TrimEnd()
            End If
            If Array.IndexOf(fieldNames, "XRRN1") >= 0 Then
                rec.xRRN1 = owner.xRRN1
            End If
        End Sub

        ''' <summary>
        ''' Reading a row back pads each value to its declared CharType width: 3 for xu2adg, 31 for
        ''' the name fields, 10 for xu2ktal and xu2ibud. This undoes the trimming done in
        ''' populateBuffer.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim rec As MemBuffers.UrvinnslurFRH_MemFileUrvFrh.MemFileFmt1 = buffer.RecMemFileFmt1
            Dim owner As UrvinnslurFRH = parent
            owner.xu2adg = FixedString.AdjustRightLength(rec.xu2adg, 3)
            owner.xu2hverfi = FixedString.AdjustRightLength(rec.xu2hverfi, 31)
            owner.xu2stgr = FixedString.AdjustRightLength(rec.xu2stgr, 4)
            owner.xu2gata = FixedString.AdjustRightLength(rec.xu2gata, 31)
            owner.xu2fart = FixedString.AdjustRightLength(rec.xu2fart, 4)
            owner.xu2fjol = FixedString.AdjustRightLength(rec.xu2fjol, 4)
            owner.xu2ktal = FixedString.AdjustRightLength(rec.xu2ktal, 10)
            owner.xu2nafn = FixedString.AdjustRightLength(rec.xu2nafn, 31)
            owner.xu2heim = FixedString.AdjustRightLength(rec.xu2heim, 21)
            owner.xu2ibud = FixedString.AdjustRightLength(rec.xu2ibud, 10)
            owner.xu2kyn = FixedString.AdjustRightLength(rec.xu2kyn, 1)
            owner.xu2fjolsk = FixedString.AdjustRightLength(rec.xu2fjolsk, 10)
            owner.xRRN1 = rec.xRRN1
        End Sub

        ''' <summary>
        ''' Nothing is reset unless resetDefaults is True. In that case every output field goes back
        ''' to blanks of its own width and xRRN1 goes back to 0.
        ''' </summary>
        Friend Sub ClearMemFileFmt1(ByVal keepKeys As Boolean, ByVal resetDefaults As Boolean)
            Dim owner As UrvinnslurFRH = parent
            If resetDefaults Then
                owner.xu2adg = "   "
                owner.xu2hverfi = "                               "
                owner.xu2stgr = "    "
                owner.xu2gata = "                               "
                owner.xu2fart = "    "
                owner.xu2fjol = "    "
                owner.xu2ktal = "          "
                owner.xu2nafn = "                               "
                owner.xu2heim = "                     "
                owner.xu2ibud = "          "
                owner.xu2kyn = " "
                owner.xu2fjolsk = "          "
                owner.xRRN1 = 0D
            End If
        End Sub
    End Class

End Class
End Namespace
