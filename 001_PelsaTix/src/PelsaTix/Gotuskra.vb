' A Windows Forms screen that lists, adds, changes and deletes records of the IG0000P database
' file and exports the listed rows to a new Excel workbook. Records travel from IG0000P into the
' IG* fields, are copied into the mG* fields and written to the memory file MemFileG, whose first
' table is the grid's data source. Selecting a row reads it back from MemFileG into mG* and onto
' the edit controls; saving goes the other way, with LoadFields moving control values into the IG*
' fields that the nested file classes copy into the record buffer. Five lookup files (IH, IK, IL,
' IS, IQ) fill the code combo boxes at load time and supply code names during the export. A timer
' closes the form after a set interval, and only mouse movement over the form itself restarts it.
Imports System.Threading
Imports System.Globalization
Imports Microsoft.Office.Interop
Imports Microsoft.Win32
Imports ASNA.VisualRPG.Runtime

Namespace PelsaTix
Partial Public Class Gotuskra
    Inherits Form

    ''' <summary>
    ''' Indicator slots 0 to 99, all set to "0" by the constructor and handed to file reads and
    ''' writes; In98 and In99 give named access to the last two slots.
    ''' </summary>
    Protected Indicators As Char() = New Char(99) {}
    Protected InLR As Char = "0"c
    Protected InRT As Char = "0"c

    ''' <summary>
    ''' The IG* fields mirror one IG0000P record: the file class copies them into its buffer before
    ''' a write, update or delete and copies the record back into them after each read. Strings
    ''' start space-filled at the record's fixed widths of 31, 10, 4, 4, 1 and 4 characters.
    ''' </summary>
    Private IGGATA As String = Space(31)
    Private IGGATS As String = Space(10)
    Private IGNUMF As String = Space(4)
    Private IGNUMT As String = Space(4)
    Private IGFLOK As String = Space(1)
    Private IGHVER As Decimal
    Private IGSTGR As String = Space(4)
    Private IGLEIK As Decimal
    Private IGSKOL As Decimal
    Private IGKJOR As Decimal
    Private IGKOD1 As Decimal
    Private IGKOD2 As Decimal
    Private IGKOD3 As Decimal
    Private IGKOD4 As Decimal
    ''' <summary>
    ''' Opened once in MainForm_Load and kept open until FormClosing. Its key object KeyIG0000P1 is
    ''' filled with IGGATA alone to position the file, or with IGGATA plus IGNUMF to reach one
    ''' record.
    ''' </summary>
    Private IG0000P As DBFile = New IG0000P_f(Me, "IBFIL/IG0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
    ''' <summary>
    ''' Each lookup file has a code and name pair (IH, IK, IL, IS, IQ) that its file class fills on
    ''' every read; the combo fill routines and the Excel export read them straight after a ReadSeq
    ''' or ChainKey.
    ''' </summary>
    Private IHHVER As Decimal
    Private IHHVEH As String = Space(31)
    ''' <summary>
    ''' IH0000P and the other lookup files are opened by their combo fill routine and closed again
    ''' when it finishes; the Excel export reopens them if needed.
    ''' </summary>
    Private IH0000P As DBFile = New IH0000P_f(Me, "IBFIL/IH0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
    Private IKKJOR As Decimal
    Private IKKJOH As String = Space(31)
    Private IK0000P As DBFile = New IK0000P_f(Me, "IBFIL/IK0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
    Private ILHVER As Decimal
    Private ILHVEH As String = Space(31)
    Private IL0000P As DBFile = New IL0000P_f(Me, "IBFIL/IL0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
    Private ISHVER As Decimal
    Private ISHVEH As String = Space(31)
    Private IS0000P As DBFile = New IS0000P_f(Me, "IBFIL/IS0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
    Private IQHVER As Decimal
    Private IQHVEH As String = Space(31)
    Private IQ0000P As DBFile = New IQ0000P_f(Me, "IBFIL/IQ0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
    ''' <summary>
    ''' The mG* fields hold one memory-file row: LoadGrid copies the IG* values in before each
    ''' Write, and ChainRRN copies a stored row back out. mGGAGG carries IGKOD1, and mGSvFe takes
    ''' Globals.xglbsvnr rather than any record field.
    ''' </summary>
    Private mGGATA As String = Space(31)
    Private mGGATS As String = Space(10)
    Private mGNUMF As String = Space(4)
    Private mGNUMT As String = Space(4)
    Private mGFLOK As String = Space(1)
    Private mGSvFe As String = Space(4)
    Private mGSTGR As String = Space(4)
    Private mGHVER As Decimal
    Private mGLEIK As Decimal
    Private mGSKOL As Decimal
    Private mGGAGG As Decimal
    Private mGKJOR As Decimal
    ''' <summary>
    ''' Number written into each memory row. After LoadGrid it equals the count of rows loaded,
    ''' which is the upper bound of the Excel export.
    ''' </summary>
    Private mRRN1 As Decimal
    ''' <summary>
    ''' MemFileG holds the rows now shown in the grid and is rebuilt by every LoadGrid; MemFileG2 is
    ''' cleared and written only on the first build, so it keeps the rows of the first load.
    ''' </summary>
    Private MemFileG As MemoryFile = New MemFileG_f(Me)
    Private MemFileG2 As MemoryFile = New MemFileG2_f(Me)

    ''' <summary>
    ''' Index of the grid's current row at the last cell click.
    ''' </summary>
    Private wlina As Decimal
    ''' <summary>
    ''' Row number taken from the selected grid row's wRRN1 cell and used to read that row back from
    ''' MemFileG.
    ''' </summary>
    Private cRRN1 As Decimal
    Private BakColorGrar As DataGridViewCellStyle = New DataGridViewCellStyle()
    Private BakcolorHvitur As DataGridViewCellStyle = New DataGridViewCellStyle()
    ''' <summary>
    ''' Position of the last mouse press on the grid, kept so the double-click handler can open the
    ''' popup menu at that point.
    ''' </summary>
    Private mouseposX As Short
    Private mouseposY As Short
    ''' <summary>
    ''' Four-character code buffer that FyllaCboHverfi reuses for every record; unlike the other
    ''' fill routines it is a field, so it keeps its last value between calls.
    ''' </summary>
    Private xxihhver As String = "    "
    ''' <summary>
    ''' "0" while the last read found a record, "1" once end of file or not found was seen; each
    ''' read loop stops when it becomes "1".
    ''' </summary>
    Private ekkitil As Char = "0"c
    ''' <summary>
    ''' Index returned by a combo Add in LoadData and then used to select the matching item.
    ''' </summary>
    Private x As Decimal
    ''' <summary>
    ''' Result of villuleit: "  " when every check passed, "ja" when one failed; Add and Change go
    ''' ahead only on "  ".
    ''' </summary>
    Private villa As String = "  "
    Public wklukkudagur As System.DateTime
    Private Wklukka As String = Space(8)
    Private wDagur As Decimal
    ''' <summary>
    ''' Set to "1" once an export has started; FormClosing checks it before dropping the Excel
    ''' reference.
    ''' </summary>
    Private wVarGertExcel As Char = "0"c
    Private xlApp As Excel.Application
    Private xlBook As Excel.Workbook
    Private xlRange As Excel.Range
    Private xlSheet As Excel.Worksheet
    Private NewLineText As String = Environment.NewLine
    Private Wtimi As String = Space(30)
    ''' <summary>
    ''' "0" until the first LoadGrid has finished, then "1"; decides whether MemFileG2 is cleared
    ''' and written.
    ''' </summary>
    Private FyrstaSkiptiBuid As Char = "0"c

    ''' <summary>
    ''' Sets every indicator to "0", opens both memory files before the designer controls are built,
    ''' prepares two cell styles, takes the user's icon title font and subscribes to system
    ''' preference changes. FormClosing removes that subscription; SystemEvents is static, so a
    ''' handler left attached would keep the form referenced.
    ''' </summary>
    Public Sub New()
        For indeks As Integer = 0 To 99
            Indicators(indeks) = "0"c
        Next
        MemFileG.Open()
        MemFileG2.Open()

        '
        ' The InitializeComponent() call is required for Windows Forms designer support.
        '
        Me.InitializeComponent()

        BakColorGrar.BackColor = Color.LightGray
        BakcolorHvitur.BackColor = Color.White

        ' IconTitleFont follows the user's Windows font settings;
        ' SystemEvents_UserPreferenceChanged applies it again when those settings change.
        Me.Font = SystemFonts.IconTitleFont

        ' Trap notification that system settings property change
        AddHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
    End Sub
    ''' <summary>
    ''' Runs once before the form is shown: centres it, starts the idle timer, opens IG0000P, fills
    ''' the six combo boxes, loads the first grid page and binds the grid. Binding to the table
    ''' object itself means later Clear and Write calls in LoadGrid show in the grid without binding
    ''' again.
    ''' </summary>
    Private Sub MainForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        CenterToScreen()

        Me.Cursor = Cursors.WaitCursor

        ' Alltaf í uppkalli 
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        ' The timer starts at once; unless UpDateTimer restarts it, its first tick closes the form
        ' after Globals.xgblTimerTimi2 milliseconds.
        timer1.Start()

        ' This one open file, and its current position, is shared by Refresh_Grid, LoadGrid and
        ' the Add, Change and Delete handlers.
        IG0000P.Open(Globals.ValneroDB, 204, False, False, 0)

        MemFileG.Open()
        MemFileG2.Open()

        ' Each fill routine opens its lookup file if needed, reads it to the end and closes it
        ' again, so the five lookup files are closed once these calls return.
        FyllaCboFlokkur()
        FyllaCboHverfi()
        FyllaCboLeiksk()
        FyllaCboskolahv()
        FyllaCboGaggo()
        FyllaCboKjord()

        ' No Seek comes before this first load, so LoadGrid reads from wherever Open leaves the
        ' file.
        LoadGrid()
        dataGridView.DataSource = MemFileG.DataSet.Tables(0)

        Me.Cursor = Cursors.Default

        tbxGata.Focus()
    End Sub
    ''' <summary>
    ''' Only the Window category reapplies the font; other preference changes are ignored.
    ''' </summary>
    Private Sub SystemEvents_UserPreferenceChanged(sender As Object,
    e As Microsoft.Win32.UserPreferenceChangedEventArgs)
        ' The system font changed
        If e.Category = UserPreferenceCategory.Window Then
            Me.Font = SystemFonts.IconTitleFont
        End If
    End Sub
    ''' <summary>
    ''' Closes all six database files. The lookup files were closed after filling the combos but may
    ''' have been reopened by an export.
    ''' </summary>
    Private Sub MainForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        IG0000P.Close()
        IH0000P.Close()
        IK0000P.Close()
        IL0000P.Close()
        IS0000P.Close()
        IQ0000P.Close()

        If wVarGertExcel = "1"c Then
            xlApp = Nothing
        End If

        ' Stop trapping notifications
        RemoveHandler SystemEvents.UserPreferenceChanged,
           AddressOf SystemEvents_UserPreferenceChanged

    End Sub

    ''' <summary>
    ''' Positions IG0000P at the street held in IGGATA, using only the first key part, and reloads
    ''' the grid from there, so the list starts at that street rather than at the start of the file.
    ''' Callers set IGGATA first: the search button from its text box, and Add, Change and Delete
    ''' through LoadFields.
    ''' </summary>
    Private Sub Refresh_Grid()
        '*---------------------------------------------------------------------
        '* Endurnær grid
        '*--------------------------------------------------------------------- 

        ' Byrja á byrjun á grunni
        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        ' The %error flag lives in a named thread data slot. It is cleared before the Seek and
        ' then set if the Seek's result indicator came back as anything but "0"; this routine does
        ' not act on it.
        Dim skra As DBFile = IG0000P
        Dim lykill = TryCast(skra, IG0000P_f).KeyIG0000P1
        lykill.IGGATA = IGGATA
        lykill.KeyPartCount = 1
        Dim visir As Char = "0"c
        skra.Seek("*FILE", lykill, 47, visir)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse visir <> "0"c)

        LoadGrid()
    End Sub

    ''' <summary>
    ''' Reads up to 501 records (C runs from 0 to 500) forward from the file's current position,
    ''' copies each into the mG* fields, numbers it in mRRN1 and writes it to MemFileG. It stops
    ''' early at end of file, so with 3 records left it writes rows 1 to 3 and mRRN1 ends at 3.
    ''' </summary>
    Private Sub LoadGrid()


        ' Restarting the count makes the first row written get number 1.
        mRRN1 = 0
        ' DataSet.Clear removes the rows of every table in the set but keeps the tables, so the
        ' grid's binding to Tables(0) stays in place.
        MemFileG.DataSet.Clear()
        ' MemFileG2 is cleared only before the first build, which is why it keeps the rows of the
        ' first load.
        If FyrstaSkiptiBuid = "0"c Then
            MemFileG2.DataSet.Clear()
        End If

        Dim C As Int32 = 0

        For C = 0 To 500 Step 1

            ' Each ReadSeq refills the IG* fields; end of file is tested before copying so the
            ' values of the last record are not written a second time.
            IG0000P.ReadSeq("*FILE", False, False)
            If IG0000P.IsEof Then
                Exit For
            End If

            mGGATA = IGGATA
            mGGATS = IGGATS
            mGNUMF = IGNUMF
            mGNUMF = IGNUMF
            mGNUMT = IGNUMT
            mGFLOK = IGFLOK
            mGHVER = IGHVER
            ' Every row gets the same value from Globals, not a value from the record.
            mGSvFe = Globals.xglbsvnr
            mGSTGR = IGSTGR
            mGLEIK = IGLEIK
            mGSKOL = IGSKOL
            ' The memory row's mGGAGG column carries IGKOD1, the field LoadFields fills from
            ' cbogGaggoHverfi.
            mGGAGG = IGKOD1
            mGKJOR = IGKJOR
            ' Incremented before the Write so rows are numbered 1, 2, 3 and the stored number
            ' equals the row's position in MemFileG, which LoadData and the export pass to
            ' ChainRRN.
            mRRN1 += 1

            MemFileG.Write("MemFileGFmt", Indicators)
            If FyrstaSkiptiBuid = "0"c Then
                MemFileG2.Write("MemFileGFmt2", Indicators)
            End If

        Next
        ' Set after the first build even when no record was read, so MemFileG2 is never cleared
        ' again.
        FyrstaSkiptiBuid = "1"c

    End Sub

    ''' <summary>
    ''' Copies the selected grid row onto the edit controls. It acts only when the edit group box is
    ''' visible and a row is selected: a plain cell click leaves it hidden, so nothing happens,
    ''' while the menu handlers show the box before calling here.
    ''' </summary>
    Private Sub LoadData()
        '*---------------------------------------------------------------------
        '* Sýnir í Gotuskrárskjár
        '* Sækja línu úr MemFileG og sýna inn í grunninn
        '*--------------------------------------------------------------------- 
        Dim minustillengju As String

        ' Holds the right-aligned four-character code used to find each combo item.
        minustillengju = "    "


        If groupbox1.Visible AndAlso dataGridView.SelectedRows.Count > 0 Then

            ' Needs a selected row. Its hidden wRRN1 cell gives the memory-file row number, which
            ' ChainRRN reads back into the mG* fields.
            ' ChainRRN also reloads mRRN1 with the row's stored number, so the row count that
            ' bounds the Excel export is kept and put back.
            Dim fjoldi As Decimal = mRRN1
            ' The wRRN1 cell value is read as a decimal and truncated to a whole number of at most
            ' five digits.
            cRRN1 = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridView.SelectedRows(0).Cells("wRRN1").Value.ToString), 5, 0, False)
            MemFileG.ChainRRN("*FILE", AVRConvert.ToInt32(cRRN1), False)
            mRRN1 = fjoldi

            txtGata.Text = mGGATA
            txtStutt.Text = mGGATS.Trim
            ' populateFields always pads mGNUMF to 4 characters, so a value such as "012A" splits
            ' into "012" and "A"; LoadFields joins the two boxes back into four characters.
            txtFraNum1.Text = mGNUMF.Substring(0, 3)
            txtFraNum2.Text = mGNUMF.Substring(3, 1)
            txtTilNum1.Text = mGNUMT.Substring(0, 3)
            txtTilNum2.Text = mGNUMT.Substring(3, 1)
            ' Selects the item by its leading code. Add returns the index a sorted combo gives the
            ' bare code, and since every item begins with its code, the real item sorts right
            ' after it. Removing the probe and selecting that index then picks the real item. For
            ' example, "2" is inserted at index 1, before "2 Hluti götu", is removed, and index 1
            ' then selects "2 Hluti götu". If no item starts with the code, the next item in sort
            ' order is selected instead; a code past the last item leaves the register boxes
            ' unchosen.
            x = cbogFlokkur.Items.Add(mGFLOK.ToString.Trim)
            cbogFlokkur.Items.RemoveAt(x)
            cbogFlokkur.SelectedIndex = x


            ' The code is moved right-aligned into four positions and its leading positions are
            ' then blanked by size: under 10 the first three, under 100 the first two, under 1000
            ' the first one. So 7 gives "   7" and 45 gives "  45", the same form the fill
            ' routines put at the start of each item.
            minustillengju = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(mGHVER, 4, 0), minustillengju)

            If mGHVER < 10 Then
                minustillengju = MemUnit.MergeLeft("   ", minustillengju)
            ElseIf mGHVER < 100 Then
                minustillengju = MemUnit.MergeLeft("  ", minustillengju)
            ElseIf mGHVER < 1000 Then
                minustillengju = MemUnit.MergeLeft(" ", minustillengju)
            End If

            x = cbogHverfi.Items.Add(minustillengju)
            cbogHverfi.Items.RemoveAt(x)
            ' When the probe sorted after every item, x equals the item count once the probe is
            ' removed, and -1 clears the selection instead of going out of range.
            cbogHverfi.SelectedIndex = If(x < cbogHverfi.Items.Count, x, -1)

            txtStadgr.Text = mGSTGR

            ' Same padding for mGLEIK, matched against the items FyllaCboLeiksk built from
            ' IL0000P.
            minustillengju = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(mGLEIK, 4, 0), minustillengju)

            If mGLEIK < 10 Then
                minustillengju = MemUnit.MergeLeft("   ", minustillengju)
            ElseIf mGLEIK < 100 Then
                minustillengju = MemUnit.MergeLeft("  ", minustillengju)
            ElseIf mGLEIK < 1000 Then
                minustillengju = MemUnit.MergeLeft(" ", minustillengju)
            End If

            x = cbogLeikskoli.Items.Add(minustillengju)
            cbogLeikskoli.Items.RemoveAt(x)
            cbogLeikskoli.SelectedIndex = If(x < cbogLeikskoli.Items.Count, x, -1)

            ' Same padding for mGSKOL, matched against the items FyllaCboskolahv built from
            ' IS0000P.
            minustillengju = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(mGSKOL, 4, 0), minustillengju)

            If mGSKOL < 10 Then
                minustillengju = MemUnit.MergeLeft("   ", minustillengju)
            ElseIf mGSKOL < 100 Then
                minustillengju = MemUnit.MergeLeft("  ", minustillengju)
            ElseIf mGSKOL < 1000 Then
                minustillengju = MemUnit.MergeLeft(" ", minustillengju)
            End If

            x = cbogSkolahverfi.Items.Add(minustillengju)
            cbogSkolahverfi.Items.RemoveAt(x)
            cbogSkolahverfi.SelectedIndex = If(x < cbogSkolahverfi.Items.Count, x, -1)

            ' Same padding for mGGAGG, which LoadGrid filled from IGKOD1, matched against the
            ' IQ0000P items.
            minustillengju = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(mGGAGG, 4, 0), minustillengju)

            If mGGAGG < 10 Then
                minustillengju = MemUnit.MergeLeft("   ", minustillengju)
            ElseIf mGGAGG < 100 Then
                minustillengju = MemUnit.MergeLeft("  ", minustillengju)
            ElseIf mGGAGG < 1000 Then
                minustillengju = MemUnit.MergeLeft(" ", minustillengju)
            End If

            x = cbogGaggoHverfi.Items.Add(minustillengju)
            cbogGaggoHverfi.Items.RemoveAt(x)
            cbogGaggoHverfi.SelectedIndex = If(x < cbogGaggoHverfi.Items.Count, x, -1)

            ' Same padding for mGKJOR, matched against the IK0000P items.
            minustillengju = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(mGKJOR, 4, 0), minustillengju)

            If mGKJOR < 10 Then
                minustillengju = MemUnit.MergeLeft("   ", minustillengju)
            ElseIf mGKJOR < 100 Then
                minustillengju = MemUnit.MergeLeft("  ", minustillengju)
            ElseIf mGKJOR < 1000 Then
                minustillengju = MemUnit.MergeLeft(" ", minustillengju)
            End If

            x = cbogKjordeild.Items.Add(minustillengju)
            cbogKjordeild.Items.RemoveAt(x)
            cbogKjordeild.SelectedIndex = If(x < cbogKjordeild.Items.Count, x, -1)

        End If
    End Sub

    ''' <summary>
    ''' Moves the edit controls into the IG* fields at the record's fixed widths. Text boxes are
    ''' trimmed first, and each combo gives only the code at the start of its selected text, never
    ''' the name after it.
    ''' </summary>
    Private Sub LoadFields()
        '*---------------------------------------------------------------------
        '* Sækja gögnin úr viðmóti og setja við skráningu
        '*     Dæmi : IGGATA = tbxGata.Text
        '*--------------------------------------------------------------------- 
        Dim xx As String
        Dim minnu As String
        Dim minnu2 As String
        Dim minnu3 As String
        Dim minnu4 As String
        Dim minnu5 As String

        xx = " "
        minnu = "    "
        minnu2 = "    "
        minnu3 = "    "
        minnu4 = "    "
        minnu5 = "    "


        ' Trimmed, then padded or cut to the record width of 31 characters.
        IGGATA = FixedString.AdjustRightLength(txtGata.Text.Trim, 31)
        IGGATS = FixedString.AdjustRightLength(txtStutt.Text.Trim, 10)
        ' The two number boxes are joined into one four-character value, for example "012" and "A"
        ' give "012A"; villuleit makes the first box exactly three characters.
        IGNUMF = FixedString.AdjustRightLength(txtFraNum1.Text.Trim & txtFraNum2.Text.Trim, 4)
        IGNUMT = FixedString.AdjustRightLength(txtTilNum1.Text.Trim & txtTilNum2.Text.Trim, 4)

        ' IGFLOK becomes the first character of the selected item, so "2 Hluti götu" gives "2";
        ' the following MergeLeft and MergeRight move that same first character again.
        IGFLOK = FixedString.AdjustRightLength(cbogFlokkur.Text, 1)
        xx = MemUnit.MergeLeft(cbogFlokkur.Text, xx)
        IGFLOK = MemUnit.MergeRight(xx, IGFLOK)

        ' The first four characters of the item, its right-aligned code such as "  45" from "  45
        ' " followed by the name, are moved over IGHVER's four-digit value and read back as the
        ' number 45.
        minnu = MemUnit.MergeLeft(cbogHverfi.Text, minnu)
        IGHVER = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(minnu), MemUnit.DecimalToMemUnitsSigned(IGHVER, 4, 0)), 4, 0)

        ' Four characters; villuleit has already required exactly four.
        IGSTGR = FixedString.AdjustRightLength(txtStadgr.Text.Trim, 4)

        ' Same conversion for the kindergarten combo into IGLEIK.
        minnu2 = MemUnit.MergeLeft(cbogLeikskoli.Text, minnu2)
        IGLEIK = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(minnu2), MemUnit.DecimalToMemUnitsSigned(IGLEIK, 4, 0)), 4, 0)

        ' Same conversion for the school combo into IGSKOL.
        minnu3 = MemUnit.MergeLeft(cbogSkolahverfi.Text, minnu3)
        IGSKOL = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(minnu3), MemUnit.DecimalToMemUnitsSigned(IGSKOL, 4, 0)), 4, 0)

        minnu4 = MemUnit.MergeLeft(cbogGaggoHverfi.Text, minnu4)
        ' The cbogGaggoHverfi code is stored in IGKOD1; LoadGrid later copies IGKOD1 into mGGAGG,
        ' so the value returns to this same combo.
        IGKOD1 = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(minnu4), MemUnit.DecimalToMemUnitsSigned(IGKOD1, 4, 0)), 4, 0)

        ' Same conversion for the voting-ward combo into IGKJOR.
        minnu5 = MemUnit.MergeLeft(cbogKjordeild.Text, minnu5)
        IGKJOR = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(minnu5), MemUnit.DecimalToMemUnitsSigned(IGKJOR, 4, 0)), 4, 0)

    End Sub

    ''' <summary>
    ''' Checks the edit controls in a fixed order and stops at the first blank or wrong-length one:
    ''' it moves focus there, shows the message in red and sets villa to "ja". villa is reset to "
    ''' " first, so an earlier failure does not block a later save.
    ''' </summary>
    Private Sub villuleit()
        '*---------------------------------------------------------------------
        '* Fara yfir innsetningu og athuga hvort allt sé í lagi
        '*--------------------------------------------------------------------- 

        villa = "  "
        ' A text comparing equal to a single blank is treated as not filled in.
        If HelperFunctions.CompareStrings(txtGata.Text, " ") = 0 Then
            txtGata.Focus()
            Msg.Text = "GÖTUHEITI verður að vera útfyllt!"
            Msg.BackColor = Color.Red
            villa = "ja"

        ElseIf HelperFunctions.CompareStrings(txtStutt.Text, " ") = 0 Then
            txtStutt.Focus()
            Msg.Text = "STUTT HEITI verður að vera útfyllt!"
            Msg.BackColor = Color.Red
            villa = "ja"

        ElseIf HelperFunctions.CompareStrings(txtFraNum1.Text, " ") = 0 _
           OrElse txtFraNum1.Text.Length <> 3 Then
            txtFraNum1.Focus()
            Msg.Text = "NÚMER FRÁ verður að vera útfyllt!"
            Msg.BackColor = Color.Red
            villa = "ja"

        ElseIf HelperFunctions.CompareStrings(txtFraNum2.Text, " ") = 0 Then
            txtFraNum2.Focus()
            Msg.Text = "NÚMER FRÁ verður að vera útfyllt!"
            Msg.BackColor = Color.Red
            villa = "ja"

        ElseIf HelperFunctions.CompareStrings(txtTilNum1.Text, " ") = 0 _
           OrElse txtTilNum1.Text.Length <> 3 Then
            txtTilNum1.Focus()
            Msg.Text = "NÚMER TIL verður að vera útfyllt!"
            Msg.BackColor = Color.Red
            villa = "ja"

        ElseIf HelperFunctions.CompareStrings(txtTilNum2.Text, " ") = 0 Then
            txtTilNum2.Focus()
            Msg.Text = "NÚMER TIL verður að vera útfyllt!"
            Msg.BackColor = Color.Red
            villa = "ja"

        ElseIf HelperFunctions.CompareStrings(cbogFlokkur.Text, " ") = 0 Then
            cbogFlokkur.Focus()
            Msg.Text = "FLOKKUR verður að vera útfylltur !"
            Msg.BackColor = Color.Red
            villa = "ja"

        ElseIf HelperFunctions.CompareStrings(txtStadgr.Text, " ") = 0 _
           OrElse txtStadgr.Text.Length <> 4 Then
            txtStadgr.Focus()
            Msg.Text = "STAÐGREINIR verður að vera útfylltur !"
            Msg.BackColor = Color.Red
            villa = "ja"

        ElseIf HelperFunctions.CompareStrings(cbogHverfi.Text, " ") = 0 Then
            cbogHverfi.Focus()
            Msg.BackColor = Color.Red
            Msg.Text = "HVERFI verður að vera útfyllt!"
            villa = "ja"

        ElseIf HelperFunctions.CompareStrings(cbogLeikskoli.Text, " ") = 0 Then
            cbogLeikskoli.Focus()
            Msg.BackColor = Color.Red
            Msg.Text = "LEIKSKÓLAHVERFI verður að vera útfyllt!"
            villa = "ja"

        ElseIf HelperFunctions.CompareStrings(cbogSkolahverfi.Text, " ") = 0 Then
            cbogSkolahverfi.Focus()
            Msg.BackColor = Color.Red
            Msg.Text = "SKÓLAHVERFI verður að vera útfyllt!"
            villa = "ja"

        ElseIf HelperFunctions.CompareStrings(cbogGaggoHverfi.Text, " ") = 0 Then
            cbogGaggoHverfi.Focus()
            Msg.BackColor = Color.Red
            Msg.Text = "GAGNFRÆÐASKÓLAHVERFI verður að vera útfyllt!"
            villa = "ja"

        ElseIf HelperFunctions.CompareStrings(cbogKjordeild.Text, " ") = 0 Then
            cbogKjordeild.Focus()
            Msg.BackColor = Color.Red
            Msg.Text = "KJÖRDEILD verður að vera útfyllt!"
            villa = "ja"

        End If

    End Sub

    ''' <summary>
    ''' Validates, reads the selected record again by street and stored "from" number, overwrites it
    ''' with the screen values and updates it. On success the grid is reloaded from the record's
    ''' street and the edit box is hidden; on failure a message box is shown and the box stays open.
    ''' </summary>
    Private Sub btnChange_Click(sender As System.Object, e As System.EventArgs) Handles btnChange.Click
        '---------------------------------------------------------------------
        ' Breyta verður því sem er á skjánum !!
        '--------------------------------------------------------------------

        villuleit()
        If HelperFunctions.CompareStrings(villa, "  ") = 0 Then
            ' Tókst - Setja á eðlilegan bakgrunnslit ......
            Msg.BackColor = lblGeymalit.BackColor
            ' Fills IGGATA for the key; LoadFields later sets it again from the same box.
            IGGATA = FixedString.AdjustRightLength(txtGata.Text.Trim, 31)

            Thread.SetData(Thread.GetNamedDataSlot("%error"), False)

            Dim skra As DBFile = IG0000P
            Dim lykill = TryCast(skra, IG0000P_f).KeyIG0000P1
            lykill.IGGATA = IGGATA
            lykill.IGNUMF = mGNUMF
            lykill.KeyPartCount = 2
            Dim visir As Char = "0"c
            ' The key is the street name and the stored "from" number of the row that LoadData
            ' read (mGNUMF), so this reads the selected record. txtGata is disabled in change mode.
            skra.ChainKey("*FILE", lykill, False, visir)
            ' Any result indicator other than "0" sets the %error slot; IsFound below decides what
            ' happens next.
            Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse visir <> "0"c)

            ' The read has filled every IG* field, including IGKOD2 to IGKOD4 which LoadFields
            ' never sets, so the Update writes those back exactly as read.
            If IG0000P.IsFound Then
                ' Must come after the read, or the read would overwrite the values just taken from
                ' the screen.
                LoadFields()

                ' Cleared again so only the Update's own indicator decides success.
                Thread.SetData(Thread.GetNamedDataSlot("%error"), False)

                IG0000P.Update("*FILE", Indicators, visir)
                Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse visir <> "0"c)
                If Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
                    MessageBox.Show(Me, "Ekki var hægt að breyta færslu !",
                                    "Uppfærsluvilla", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Else
                    ' Refresh_Grid seeks with IGGATA, now the updated record's street, so the list
                    ' restarts at that street.
                    Refresh_Grid()
                    Msg.Text = "Búið að uppfæra færsluna"
                    groupbox1.Visible = False
                End If
            Else
                ' Shown when no record has that street and "from" number.
                MessageBox.Show(Me, "Færsla fannst ekki ...",
                                "Villa við uppfærslu á færslu",
                                MessageBoxButtons.OK, MessageBoxIcon.None,
                                MessageBoxDefaultButton.Button1)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Validates, moves the controls into the IG* fields and writes them as a new record in format
    ''' IG0000P1. A result indicator other than "0" counts as failure; on success the edit box
    ''' closes and the grid reloads from the new record's street.
    ''' </summary>
    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        '*---------------------------------------------------------------------
        '* Stofna nýja færslu !!
        '*     Haka við að ekki sé þegar til færsla með sama lykli
        '*--------------------------------------------------------------------- 

        villuleit()
        If HelperFunctions.CompareStrings(villa, "  ") = 0 Then

            LoadFields()
            Thread.SetData(Thread.GetNamedDataSlot("%error"), False)

            Dim visir As Char = "0"c
            IG0000P.Write("IG0000P1", Indicators, visir)
            Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse visir <> "0"c)

            If Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
                MessageBox.Show(Me, "Færslu ekki bætt við!",
                                "Villa - Færsla þegar til",
                                MessageBoxButtons.OK, MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1)
            Else
                Msg.Text = "Færsla var stofnuð"
                groupbox1.Visible = False
                ' Refresh_Grid seeks with IGGATA as set by LoadFields, so the list starts at the
                ' new record's street.
                Refresh_Grid()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Deletes the record shown in the edit box without running villuleit. Delete mode disables
    ''' every control, so LoadFields picks up the values LoadData showed for the selected row, and
    ''' the key uses mGNUMF from that row.
    ''' </summary>
    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        '*---------------------------------------------------------------------
        '* Eyða færslu (eftir haka við á skjá að verið sé að eyða réttri færslu)
        '*--------------------------------------------------------------------- 

        LoadFields()

        ' Cleared so only the delete's own indicator decides the outcome.
        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)

        Dim skra As DBFile = IG0000P
        Dim lykill = TryCast(skra, IG0000P_f).KeyIG0000P1
        lykill.IGGATA = IGGATA
        lykill.IGNUMF = mGNUMF
        lykill.KeyPartCount = 2
        Dim visir As Char = "0"c
        ' Deletes by street name and "from" number of the row that LoadData read, so the record
        ' removed is the one shown on screen.
        skra.DeleteByKey("IG0000P1", lykill, visir)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse visir <> "0"c)

        ' A result indicator other than "0" is reported as a record that was not found.
        If Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
            MessageBox.Show(Me, "Færslu ekki eytt !",
                            "Villa - Fann ekki færsluna",
                            MessageBoxButtons.OK, MessageBoxIcon.Error,
                            MessageBoxDefaultButton.Button1)
        Else
            Msg.Text = "Færslu var eytt"
            groupbox1.Visible = False
            ' IGGATA still holds the deleted record's street, so the list restarts at the next
            ' street key from that point.
            Refresh_Grid()
        End If
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        ' Closing raises FormClosing, which closes the database files.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Records the current row index and calls LoadData, which changes nothing while the edit group
    ''' box is hidden.
    ''' </summary>
    Private Sub dataGridView_CellMouseClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dataGridView.CellMouseClick

        If dataGridView.CurrentRow IsNot Nothing Then
            wlina = dataGridView.CurrentRow.Index
        End If
        LoadData()

    End Sub
    ''' <summary>
    ''' Any click on the grid hides the edit box and shows the hint that a right click opens the
    ''' menu.
    ''' </summary>
    Private Sub dataGridView_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles dataGridView.MouseClick

        groupbox1.Visible = False

        Msg.Text = "Hægri smella á valda línu = Valmynd"
    End Sub

    ''' <summary>
    ''' Change mode: every control except the street name is enabled, the selected row is shown and
    ''' only the Change button is visible.
    ''' </summary>
    Private Sub toolStripMnuBreyta_Click(sender As System.Object, e As System.EventArgs) Handles toolStripMnuBreyta.Click
        groupbox1.Text = "Breyta færslu"
        ' The street name is part of the lookup key for the update, so it stays read-only here.
        txtGata.Enabled = False
        txtStutt.Enabled = True
        txtFraNum1.Enabled = True
        txtFraNum2.Enabled = True
        txtTilNum1.Enabled = True
        txtTilNum2.Enabled = True
        cbogFlokkur.Enabled = True
        cbogHverfi.Enabled = True
        txtStadgr.Enabled = True
        cbogLeikskoli.Enabled = True
        cbogSkolahverfi.Enabled = True
        cbogGaggoHverfi.Enabled = True
        cbogKjordeild.Enabled = True

        Msg.Text = "Nú er hægt að breyta gildinu"

        ' Shown before LoadData, which does nothing while the box is hidden.
        groupbox1.Visible = True
        LoadData()

        btnAdd.Visible = False
        btnChange.Visible = True
        btnDelete.Visible = False
        txtStutt.Focus()

    End Sub

    ''' <summary>
    ''' New-record mode: the text boxes are emptied and every control is enabled, but the combo
    ''' boxes keep whatever they last showed; only the Add button is visible.
    ''' </summary>
    Private Sub toolStripMnuNy_Click(sender As System.Object, e As System.EventArgs) Handles toolStripMnuNy.Click
        groupbox1.Text = "Stofna færslu"
        txtGata.Clear()
        txtStutt.Clear()
        txtStadgr.Clear()
        txtFraNum1.Clear()
        txtFraNum2.Clear()
        txtTilNum1.Clear()
        txtTilNum2.Clear()

        Msg.Text = "Settu inn ný gildi í svæðin"

        btnAdd.Visible = True
        btnChange.Visible = False
        btnDelete.Visible = False

        txtGata.Enabled = True
        txtStutt.Enabled = True
        txtFraNum1.Enabled = True
        txtFraNum2.Enabled = True
        txtTilNum1.Enabled = True
        txtTilNum2.Enabled = True
        cbogFlokkur.Enabled = True
        cbogHverfi.Enabled = True
        txtStadgr.Enabled = True
        cbogLeikskoli.Enabled = True
        cbogSkolahverfi.Enabled = True
        cbogGaggoHverfi.Enabled = True
        cbogKjordeild.Enabled = True

        groupbox1.Visible = True
        txtGata.Focus()
    End Sub

    ''' <summary>
    ''' Delete mode: every control is disabled so the selected row is only shown for confirmation,
    ''' and only the Delete button is visible.
    ''' </summary>
    Private Sub toolStripMnyEyda_Click(sender As System.Object, e As System.EventArgs) Handles toolStripMnyEyda.Click
        groupbox1.Text = "Eyða færslu"
        txtGata.Enabled = False
        txtStutt.Enabled = False
        txtFraNum1.Enabled = False
        txtFraNum2.Enabled = False
        txtTilNum1.Enabled = False
        txtTilNum2.Enabled = False
        cbogFlokkur.Enabled = False
        cbogHverfi.Enabled = False
        txtStadgr.Enabled = False
        cbogLeikskoli.Enabled = False
        cbogSkolahverfi.Enabled = False
        cbogGaggoHverfi.Enabled = False
        cbogKjordeild.Enabled = False

        Msg.Text = "Staðfesta m.þ.a. smella á hnappinn"
        groupbox1.Visible = True
        ' LoadData runs after the box is shown, so the controls are filled with the selected row.
        LoadData()
        btnAdd.Visible = False
        btnChange.Visible = False
        btnDelete.Visible = True
    End Sub

    ''' <summary>
    ''' Entering the search box hides the edit box; the export writes a blank into this box.
    ''' </summary>
    Private Sub tbxGata_GotFocus(sender As System.Object, e As System.EventArgs) Handles tbxGata.GotFocus
        groupbox1.Visible = False
        Msg.Text = "Hægri smella/Tvísmella á línu = Valmynd"
    End Sub

    ''' <summary>
    ''' Has no body, so the grid formats cells its default way.
    ''' </summary>
    Private Sub dataGridView_CellFormatting_1(sender As System.Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dataGridView.CellFormatting

    End Sub

    ''' <summary>
    ''' The grid's DoubleClick handler receives no coordinates in its signature, so the press
    ''' position is saved here for it; the edit box is hidden on every press.
    ''' </summary>
    Private Sub dataGridView_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles dataGridView.MouseDown

        mouseposX = CShort(e.X)
        mouseposY = CShort(e.Y)
        groupbox1.Visible = False

    End Sub

    ''' <summary>
    ''' Opens the popup menu at the point of the last mouse press on the grid.
    ''' </summary>
    Private Sub dataGridView_DoubleClick(sender As System.Object, e As System.EventArgs) Handles dataGridView.DoubleClick
        PopupMenu.Show(dataGridView, New Point(mouseposX, mouseposY))
    End Sub
    ''' <summary>
    ''' Four fixed items, each starting with the one-character code that LoadFields stores in IGFLOK
    ''' and LoadData searches for.
    ''' </summary>
    Private Sub FyllaCboFlokkur()
        cbogFlokkur.Items.Add("1 Öll gatan")
        cbogFlokkur.Items.Add("2 Hluti götu")
        cbogFlokkur.Items.Add("3 Oddatölur")
        cbogFlokkur.Items.Add("4 Sléttar tölur")

    End Sub
    ''' <summary>
    ''' Opens IH0000P if needed and positions it with the key -9999, the smallest value a four-digit
    ''' code can hold, so reading starts before every record. It then reads to end of file, adds one
    ''' item per record of the padded code, a blank and the name, and closes the file.
    ''' </summary>
    Private Sub FyllaCboHverfi()

        If Not IH0000P.IsOpen Then
            IH0000P.Open(Globals.ValneroDB, 204, False, False, 0)
        End If

        Dim lykill = TryCast(IH0000P, IH0000P_f).KeyIH0000P1
        lykill.IHHVER = -9999D
        lykill.KeyPartCount = 1
        IH0000P.Seek("*FILE", lykill, 47)
        ' Reset just before the test, so the loop ends only on the %eof thread slot.
        ekkitil = "0"c

        IH0000P.ReadSeq("*FILE", True, False, Indicators(99))
        If ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))) Then
            ekkitil = "0"c
        Else
            ekkitil = "1"c
        End If

        Do Until ekkitil <> "0"c

            ' The same padding LoadData uses, so 45 gives "  45"; IHHVEH is 31 characters and is
            ' not trimmed, so items carry trailing spaces.
            xxihhver = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IHHVER, 4, 0), xxihhver)

            If IHHVER < 10 Then
                xxihhver = MemUnit.MergeLeft("   ", xxihhver)
            ElseIf IHHVER < 100 Then
                xxihhver = MemUnit.MergeLeft("  ", xxihhver)
            ElseIf IHHVER < 1000 Then
                xxihhver = MemUnit.MergeLeft(" ", xxihhver)
            End If

            cbogHverfi.Items.Add(xxihhver + " " + IHHVEH)
            ekkitil = "0"c

            IH0000P.ReadSeq("*FILE", True, False, Indicators(99))
            If ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))) Then
                ekkitil = "0"c
            Else
                ekkitil = "1"c
            End If

        Loop

        ' Closed here; the export opens it again when it needs the names.
        IH0000P.Close()

    End Sub

    ''' <summary>
    ''' Same pattern as FyllaCboHverfi for IL0000P: position at -9999, read to end of file adding
    ''' "code name" items to cbogLeikskoli, then close. The code buffer is a local here.
    ''' </summary>
    Private Sub FyllaCboLeiksk()
        Dim xxx = "    "

        If Not IL0000P.IsOpen Then
            IL0000P.Open(Globals.ValneroDB, 204, False, False, 0)
        End If

        Dim lykill = TryCast(IL0000P, IL0000P_f).KeyIL0000P1
        lykill.ILHVER = -9999D
        lykill.KeyPartCount = 1
        IL0000P.Seek("*FILE", lykill, 47)
        ekkitil = "0"c

        IL0000P.ReadSeq("*FILE", True, False, Indicators(99))
        If ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))) Then
            ekkitil = "0"c
        Else
            ekkitil = "1"c
        End If

        Do Until ekkitil <> "0"c

            ' Right-aligned four-character code, for example 7 gives "   7".
            xxx = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ILHVER, 4, 0), xxx)

            If ILHVER < 10 Then
                xxx = MemUnit.MergeLeft("   ", xxx)
            ElseIf ILHVER < 100 Then
                xxx = MemUnit.MergeLeft("  ", xxx)
            ElseIf ILHVER < 1000 Then
                xxx = MemUnit.MergeLeft(" ", xxx)
            End If

            cbogLeikskoli.Items.Add(xxx + " " + ILHVEH)
            ekkitil = "0"c

            IL0000P.ReadSeq("*FILE", True, False, Indicators(99))
            If ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))) Then
                ekkitil = "0"c
            Else
                ekkitil = "1"c
            End If

        Loop

        IL0000P.Close()

    End Sub
    ''' <summary>
    ''' Same pattern for IS0000P, filling cbogSkolahverfi from ISHVER and ISHVEH.
    ''' </summary>
    Private Sub FyllaCboskolahv()
        Dim xxx = "    "

        If Not IS0000P.IsOpen Then
            IS0000P.Open(Globals.ValneroDB, 204, False, False, 0)
        End If

        Dim lykill = TryCast(IS0000P, IS0000P_f).KeyIS0000P1
        lykill.ISHVER = -9999D
        lykill.KeyPartCount = 1
        IS0000P.Seek("*FILE", lykill, 47)
        ekkitil = "0"c

        IS0000P.ReadSeq("*FILE", True, False, Indicators(99))
        If ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))) Then
            ekkitil = "0"c
        Else
            ekkitil = "1"c
        End If

        Do Until ekkitil <> "0"c

            ' Right-aligned four-character code, for example 45 gives "  45".
            xxx = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ISHVER, 4, 0), xxx)

            If ISHVER < 10 Then
                xxx = MemUnit.MergeLeft("   ", xxx)
            ElseIf ISHVER < 100 Then
                xxx = MemUnit.MergeLeft("  ", xxx)
            ElseIf ISHVER < 1000 Then
                xxx = MemUnit.MergeLeft(" ", xxx)
            End If

            cbogSkolahverfi.Items.Add(xxx + " " + ISHVEH)
            ekkitil = "0"c

            IS0000P.ReadSeq("*FILE", True, False, Indicators(99))
            If ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))) Then
                ekkitil = "0"c
            Else
                ekkitil = "1"c
            End If

        Loop

        IS0000P.Close()

    End Sub
    ''' <summary>
    ''' Same pattern for IQ0000P, filling cbogGaggoHverfi from IQHVER and IQHVEH.
    ''' </summary>
    Private Sub FyllaCboGaggo()
        Dim xxx = "    "

        If Not IQ0000P.IsOpen Then
            IQ0000P.Open(Globals.ValneroDB, 204, False, False, 0)
        End If

        Dim lykill = TryCast(IQ0000P, IQ0000P_f).KeyIQ0000P1
        lykill.IQHVER = -9999D
        lykill.KeyPartCount = 1
        IQ0000P.Seek("*FILE", lykill, 47)
        ekkitil = "0"c

        IQ0000P.ReadSeq("*FILE", True, False, Indicators(99))
        If ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))) Then
            ekkitil = "0"c
        Else
            ekkitil = "1"c
        End If

        Do Until ekkitil <> "0"c

            ' Right-aligned four-character code, for example 120 gives " 120".
            xxx = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IQHVER, 4, 0), xxx)

            If IQHVER < 10 Then
                xxx = MemUnit.MergeLeft("   ", xxx)
            ElseIf IQHVER < 100 Then
                xxx = MemUnit.MergeLeft("  ", xxx)
            ElseIf IQHVER < 1000 Then
                xxx = MemUnit.MergeLeft(" ", xxx)
            End If

            cbogGaggoHverfi.Items.Add(xxx + " " + IQHVEH)
            ekkitil = "0"c

            IQ0000P.ReadSeq("*FILE", True, False, Indicators(99))
            If ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))) Then
                ekkitil = "0"c
            Else
                ekkitil = "1"c
            End If

        Loop

        IQ0000P.Close()

    End Sub
    ''' <summary>
    ''' Same pattern for IK0000P, filling cbogKjordeild from IKKJOR and IKKJOH.
    ''' </summary>
    Private Sub FyllaCboKjord()
        Dim xxx = "    "

        If Not IK0000P.IsOpen Then
            IK0000P.Open(Globals.ValneroDB, 204, False, False, 0)
        End If

        Dim lykill = TryCast(IK0000P, IK0000P_f).KeyIK0000P1
        lykill.IKKJOR = -9999D
        lykill.KeyPartCount = 1
        IK0000P.Seek("*FILE", lykill, 47)
        ekkitil = "0"c

        IK0000P.ReadSeq("*FILE", True, False, Indicators(99))
        If ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))) Then
            ekkitil = "0"c
        Else
            ekkitil = "1"c
        End If

        Do Until ekkitil <> "0"c

            ' Right-aligned four-character code; a code of 1000 or more is left as it is.
            xxx = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(IKKJOR, 4, 0), xxx)

            If IKKJOR < 10 Then
                xxx = MemUnit.MergeLeft("   ", xxx)
            ElseIf IKKJOR < 100 Then
                xxx = MemUnit.MergeLeft("  ", xxx)
            ElseIf IKKJOR < 1000 Then
                xxx = MemUnit.MergeLeft(" ", xxx)
            End If

            cbogKjordeild.Items.Add(xxx + " " + IKKJOH)
            ekkitil = "0"c

            IK0000P.ReadSeq("*FILE", True, False, Indicators(99))
            If ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))) Then
                ekkitil = "0"c
            Else
                ekkitil = "1"c
            End If

        Loop

        IK0000P.Close()

    End Sub
    ''' <summary>
    ''' Starts a visible Excel instance and writes a title, date and time, two heading rows and one
    ''' row per memory-file row from row 7 down, looking up the name of each code in the five lookup
    ''' files. Columns C, D and G are then formatted and all columns are auto-fitted.
    ''' </summary>
    Private Sub BtnExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExcel.Click
        '*---------------------------------------------------------------------
        '* Yfirfæra yfir að Excel
        '*--------------------------------------------------------------------- 

        Dim xxexcel As String = Space(35)

        ' Marks that an Excel application reference exists, for FormClosing.
        wVarGertExcel = "1"c

        ' Writing into the search box does not move focus, so the edit box is left as it is.
        tbxGata.Text = " "


        Msg.Text = "Er að skrifa út í Excel..."


        ' The thread culture is en-US while Excel is driven and is restored before the final
        ' message; MyBase.Refresh repaints the form so the status text appears before the long run
        ' starts.
        Dim oldCI As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = CultureInfo.CreateSpecificCulture("en-US")
        MyBase.Refresh()

        Me.Cursor = Cursors.WaitCursor


        ' The instance is made visible straight away, so rows appear as they are written.
        xlApp = New Excel.Application()

        xlBook = xlApp.Workbooks.Add()
        xlApp.Visible = True
        xlApp.WindowState = Excel.XlWindowState.xlNormal

        ' The first sheet of the new workbook receives the data and is renamed.
        xlSheet = TryCast(xlBook.Sheets(1), Excel.Worksheet)
        xlSheet.Name = "Götuskráin"

        wDagur = 0
        wklukkudagur = Date.Now()

        ' Day, month and hour are not zero-padded, so 9 hours 5 minutes gives "Kl. 9:05".
        xxexcel = FixedString.AdjustRightLength((wklukkudagur.Day.ToString & ".") & (wklukkudagur.Month.ToString & ".") & wklukkudagur.Year.ToString, 35)

        ' Minutes are always two digits; the result is padded to 8 characters and trimmed when
        ' written.
        Wklukka = FixedString.AdjustRightLength((wklukkudagur.Hour.ToString & ":") & wklukkudagur.Minute.ToString("00"), 8)

        Wtimi = FixedString.AdjustRightLength("Kl. " & Wklukka, 30)

        xlSheet.Cells(1, 1) = "Íbúasýn - Yfirfærsla yfir í Excel"

        ' The title is merged across columns A to L, the twelve data columns.
        xlRange = xlSheet.Range("A1", "L1")

        With xlRange
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Merge()
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Excel.Constants.xlSolid
            .Borders.LineStyle = Excel.Constants.xlSolid
            .Borders.Weight = Excel.XlBorderWeight.xlThin
        End With

        ' Setja upp texta
        xlApp.Cells(2, 1) = "Gert: " & xxexcel.Trim

        ' Setja upp dags
        xlApp.Cells(3, 1) = Wtimi.Trim

        ' progress bar settings
        progressBar1.Visible = True
        ' The bar's maximum comes from MemFileG.SflRRN, and each exported row advances it by one
        ' step.
        progressBar1.Minimum = 0
        progressBar1.Maximum = MemFileG.SflRRN
        progressBar1.Step = 1


        ' Setja dálkatexta - lína 5

        ' Lína 1 ( Eyða einu dálki )
        xlApp.Cells(5, 1) = " "
        xlApp.Cells(5, 2) = " "
        xlApp.Cells(5, 3) = "Staðgr. -"
        xlApp.Cells(5, 4) = "Staðgr. -"
        xlApp.Cells(5, 5) = " "
        xlApp.Cells(5, 6) = " "
        xlApp.Cells(5, 7) = "Staðgreinir "
        xlApp.Cells(5, 9) = " "
        xlApp.Cells(5, 10) = " "
        xlApp.Cells(5, 11) = " "
        xlApp.Cells(5, 12) = " "

        ' Lína 2
        xlApp.Cells(6, 1) = "Götuheiti"
        xlApp.Cells(6, 2) = "Stutt heiti"
        xlApp.Cells(6, 3) = "númer frá"
        xlApp.Cells(6, 4) = "númer til"
        xlApp.Cells(6, 5) = "Flokkur"
        xlApp.Cells(6, 6) = "Svfnr."
        xlApp.Cells(6, 7) = "götu"
        xlApp.Cells(6, 8) = "Hverfi"
        xlApp.Cells(6, 9) = "Leikskólahverfi"
        xlApp.Cells(6, 10) = "Barnaskólahverfi"
        xlApp.Cells(6, 11) = "Gagnfræðask.hverfi"
        xlApp.Cells(6, 12) = "Kjördeild"

        ' Rows 5 and 6 form the two-line heading and are formatted together; data starts at row 7.
        xlRange = xlSheet.Range("A5", "L6")
        With xlRange
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Font.Bold = 1
            .Font.Name = "Arial"
            .Font.Size = 9
            .Interior.ColorIndex = 15
            .Interior.Pattern = Excel.Constants.xlSolid
            .Borders.LineStyle = Excel.Constants.xlSolid
            .Borders.Weight = Excel.XlBorderWeight.xlHairline
        End With

        ' The fill routines closed the lookup files, so they are reopened here and stay open until
        ' FormClosing.
        If Not IH0000P.IsOpen Then
            IH0000P.Open(Globals.ValneroDB, 204, False, False, 0)
        End If

        If Not IK0000P.IsOpen Then
            IK0000P.Open(Globals.ValneroDB, 204, False, False, 0)
        End If

        If Not IL0000P.IsOpen Then
            IL0000P.Open(Globals.ValneroDB, 204, False, False, 0)
        End If

        If Not IS0000P.IsOpen Then
            IS0000P.Open(Globals.ValneroDB, 204, False, False, 0)
        End If

        If Not IQ0000P.IsOpen Then
            IQ0000P.Open(Globals.ValneroDB, 204, False, False, 0)
        End If

        Dim Xxafgr As Int32

        ' Next sheet row to write, starting below the heading rows.
        Xxafgr = 7
        ' The bound is copied from mRRN1 before the loop, because ChainRRN reloads mRRN1 with each
        ' row's stored number.
        Dim rrn1 = mRRN1

        For rrn As Int32 = 1 To rrn1 Step 1

            ekkitil = "0"c

            ' Reads memory row rrn into the mG* fields, the same rows the grid shows.
            MemFileG.ChainRRN("*FILE", rrn, False, Indicators(98))
            If ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))) Then
                ekkitil = "0"c
            Else
                ekkitil = "1"c
            End If

            ' Stops at the first row that is not found or that sets indicator 98; later rows are
            ' not exported.
            If In98 <> "0"c OrElse ekkitil = "1"c Then
                Exit For
            End If

            ' Setja inn myndin á progress bar
            progressBar1.PerformStep()

            xlApp.Cells(Xxafgr, 1) = mGGATA.Trim
            xlApp.Cells(Xxafgr, 2) = mGGATS.Trim
            xlApp.Cells(Xxafgr, 3) = mGNUMF
            xlApp.Cells(Xxafgr, 4) = mGNUMT

            ' The category code becomes its text; any other code leaves column 5 empty.
            If mGFLOK = "1" Then
                xlApp.Cells(Xxafgr, 5) = "Öll gatan"
            ElseIf mGFLOK = "2" Then
                xlApp.Cells(Xxafgr, 5) = "Hluti úr götu"
            ElseIf mGFLOK = "3" Then
                xlApp.Cells(Xxafgr, 5) = "Oddatölur"
            ElseIf mGFLOK = "4" Then
                xlApp.Cells(Xxafgr, 5) = "Sléttartölur"
            End If

            ' Taken from Globals directly, the same value LoadGrid stored in mGSvFe.
            xlApp.Cells(Xxafgr, 6) = Globals.xglbsvnr

            ' Written as it is held, four characters.
            xlApp.Cells(Xxafgr, 7) = mGSTGR


            ' Each of the five lookups works the same way: chain the lookup file by the row's
            ' code, then write the edited code followed by " Ekki til" when not found, or the
            ' edited code, a dash and the trimmed name when found. They fill columns 8 to 12.
            ekkitil = "0"c
            Dim lykillH = TryCast(IH0000P, IH0000P_f).KeyIH0000P1
            lykillH.IHHVER = mGHVER
            lykillH.KeyPartCount = 1
            IH0000P.ChainKey("IH0000P1", lykillH, False)
            If ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))) Then
                ekkitil = "0"c
            Else
                ekkitil = "1"c
            End If

            If ekkitil = "1"c Then
                xlApp.Cells(Xxafgr, 8) = EditCode.Apply(mGHVER, 0, 4, "Z", "") & " Ekki til"
            Else
                xlApp.Cells(Xxafgr, 8) = EditCode.Apply(mGHVER, 0, 4, "Z", "") & "-" & IHHVEH.Trim
            End If

            ekkitil = "0"c
            Dim lykillL = TryCast(IL0000P, IL0000P_f).KeyIL0000P1
            ' The kindergarten code is looked up in IL0000P for column 9.
            lykillL.ILHVER = mGLEIK
            lykillL.KeyPartCount = 1
            IL0000P.ChainKey("IL0000P1", lykillL, False)
            If ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))) Then
                ekkitil = "0"c
            Else
                ekkitil = "1"c
            End If

            If ekkitil = "1"c Then
                xlApp.Cells(Xxafgr, 9) = EditCode.Apply(mGLEIK, 0, 4, "Z", "") & " Ekki til"
            Else
                xlApp.Cells(Xxafgr, 9) = EditCode.Apply(mGLEIK, 0, 4, "Z", "") & "-" & ILHVEH.Trim
            End If

            ekkitil = "0"c
            Dim lykillS = TryCast(IS0000P, IS0000P_f).KeyIS0000P1
            ' The school code is looked up in IS0000P for column 10.
            lykillS.ISHVER = mGSKOL
            lykillS.KeyPartCount = 1
            IS0000P.ChainKey("IS0000P1", lykillS, False)
            If ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))) Then
                ekkitil = "0"c
            Else
                ekkitil = "1"c
            End If

            If ekkitil = "1"c Then
                xlApp.Cells(Xxafgr, 10) = EditCode.Apply(mGSKOL, 0, 4, "Z", "") & " Ekki til"
            Else
                xlApp.Cells(Xxafgr, 10) = EditCode.Apply(mGSKOL, 0, 4, "Z", "") & "-" & ISHVEH.Trim
            End If

            ekkitil = "0"c
            Dim lykillQ = TryCast(IQ0000P, IQ0000P_f).KeyIQ0000P1
            ' mGGAGG, taken from IGKOD1, is looked up in IQ0000P for column 11.
            lykillQ.IQHVER = mGGAGG
            lykillQ.KeyPartCount = 1
            IQ0000P.ChainKey("IQ0000P1", lykillQ, False)
            If ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))) Then
                ekkitil = "0"c
            Else
                ekkitil = "1"c
            End If

            If ekkitil = "1"c Then
                xlApp.Cells(Xxafgr, 11) = EditCode.Apply(mGGAGG, 0, 4, "Z", "") & " Ekki til"
            Else
                xlApp.Cells(Xxafgr, 11) = EditCode.Apply(mGGAGG, 0, 4, "Z", "") & "-" & IQHVEH.Trim
            End If

            ekkitil = "0"c
            Dim lykillK = TryCast(IK0000P, IK0000P_f).KeyIK0000P1
            ' The voting-ward code is looked up in IK0000P for column 12.
            lykillK.IKKJOR = mGKJOR
            lykillK.KeyPartCount = 1
            IK0000P.ChainKey("IK0000P1", lykillK, False)
            If ekkitil = "0"c AndAlso Not Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))) Then
                ekkitil = "0"c
            Else
                ekkitil = "1"c
            End If

            If ekkitil = "1"c Then
                xlApp.Cells(Xxafgr, 12) = EditCode.Apply(mGKJOR, 0, 4, "Z", "") & " Ekki til"
            Else
                xlApp.Cells(Xxafgr, 12) = EditCode.Apply(mGKJOR, 0, 4, "Z", "") & "-" & IKKJOH.Trim
            End If

            ' After the last row Xxafgr points one row past it.
            Xxafgr = Xxafgr + 1

        Next rrn


        Dim cellh1 As String
        Dim cellh2 As String

        ' Each range runs from row 2 to Xxafgr; with three data rows at 7, 8 and 9, Xxafgr is 10
        ' and the range is C2:C10. The "0000" format shows numeric cells four digits wide.
        cellh1 = "C" & CStr(2)
        cellh2 = "C" & CStr(Xxafgr)

        xlRange = xlSheet.Range(cellh1, cellh2)

        With xlRange
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "0000"
        End With

        ' Same formatting for the "to" number column.
        cellh1 = "D" & CStr(2)
        cellh2 = "D" & CStr(Xxafgr)

        xlRange = xlSheet.Range(cellh1, cellh2)

        With xlRange
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "0000"
        End With

        ' Same formatting for the column holding mGSTGR.
        cellh1 = "G" & CStr(2)
        cellh2 = "G" & CStr(Xxafgr)

        xlRange = xlSheet.Range(cellh1, cellh2)

        With xlRange
            .HorizontalAlignment = Excel.Constants.xlCenter
            .Font.Name = "Arial"
            .Font.Size = 9
            .NumberFormat = "0000"
        End With

        ' Stilla sjálfvirkan á breidddum

        xlRange = xlSheet.Columns
        ' Column widths are fitted once all data is written.
        xlRange.AutoFit()

        ' --------------------------------------------------------------------
        progressBar1.Visible = False

        Me.Cursor = Cursors.Default

        ' Puts back the culture saved before the export.
        Thread.CurrentThread.CurrentCulture = oldCI
        Msg.Text = "Búið að skrifa færslur út í Excel..."

        MessageBox.Show(Me, "Yfirfærslu í Excel lauk eðlilega",
                        "Íbúasýn - Excel yfirfærslu lokið",
                        MessageBoxButtons.OK, MessageBoxIcon.Information,
                        MessageBoxDefaultButton.Button1)

        ' Focus moves to the exit button once the export has finished.
        btnExit.Focus()
    End Sub
    ''' <summary>
    ''' Switching the timer off and on again restarts the countdown from the full interval, which is
    ''' read from Globals again on every call.
    ''' </summary>
    Private Sub UpDateTimer()
        '*---------------------------------------------------------------------
        '* Setja af stað tímaskrift til að hætta þetta forrit
        '*--------------------------------------------------------------------- 
        timer1.Enabled = False

        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)

        timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Each tick closes the form; FormClosing then closes the database files.
    ''' </summary>
    Private Sub timer1_Tick(sender As System.Object, e As System.EventArgs) Handles timer1.Tick
        '*---------------------------------------------------------------------
        '* Hætta forritinu
        '*--------------------------------------------------------------------- 
        Me.Close()
    End Sub
    ''' <summary>
    ''' Only movement over the form's own surface raises this; movement over the grid or other child
    ''' controls goes to those controls and does not restart the timer.
    ''' </summary>
    Private Sub Gotuskra_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        '*---------------------------------------------------------------------
        '* Tímaskrifa aftur ef að hreyft er við músinni...
        '*--------------------------------------------------------------------- 
        UpDateTimer()
    End Sub
    ''' <summary>
    ''' Requires a non-blank search box, then puts its text into IGGATA padded to 31 characters and
    ''' reloads the grid from that street. Unlike LoadFields the text is not trimmed, so leading
    ''' spaces become part of the key.
    ''' </summary>
    Private Sub btnLeita_Click(sender As System.Object, e As System.EventArgs) Handles btnLeita.Click

        '* Fara eftir götunúmeri en  ekki leita nr. götu.


        If HelperFunctions.CompareStrings(tbxGata.Text, " ") <> 0 Then
            IGGATA = FixedString.AdjustRightLength(tbxGata.Text, 31)
            Refresh_Grid()
        Else
            MessageBox.Show(Me, "Setja þarf inn götuheiti til að leita eftir",
                            "Vantar götuheiti",
                            MessageBoxButtons.OK, MessageBoxIcon.Error,
                            MessageBoxDefaultButton.Button1)
            tbxGata.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reads and writes indicator slot 99, the slot passed to the combo fill reads.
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
    ''' Reads and writes indicator slot 98, which the export tests after each ChainRRN.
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
    ''' Connects IG0000P to the form's IG* fields. The DBFile base calls these overrides:
    ''' allocateBuffer once for the record set, populateBuffer before a write or update,
    ''' populateFields after a read, and the Clear routine resets the fields.
    ''' </summary>
    Private Class IG0000P_f
        Inherits DBFile

        Private buffer As FileData.Gotuskra_IG0000P
        Private parent As Gotuskra
        Public KeyIG0000P1 As FileData.Gotuskra_IG0000P.IG0000P1.Key
        Public KezIG0000P1 As FileData.Gotuskra_IG0000P.IG0000P1.Key

        Public Sub New(owner As Gotuskra, filePath As String, memberName As String, waitRecord As Integer, recordFormat As String, importOpen As Boolean, netBlockFactor As Integer, commitControl As String, shareOption As String, fileNameKind As String, addRecords As Boolean, updateRecords As Boolean, openCallback As System.Action)
            MyBase.New("IG0000P", filePath, memberName, waitRecord, recordFormat, importOpen, netBlockFactor, commitControl, shareOption, fileNameKind, addRecords, updateRecords, openCallback)
            parent = owner
        End Sub

        ''' <summary>
        ''' Creates the record set together with both key objects; KeyIG0000P1 is the one the form
        ''' fills before Seek, ChainKey and DeleteByKey.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New FileData.Gotuskra_IG0000P()
            KeyIG0000P1 = New FileData.Gotuskra_IG0000P.IG0000P1.Key()
            KezIG0000P1 = New FileData.Gotuskra_IG0000P.IG0000P1.Key()
            Return buffer
        End Function

        ''' <summary>
        ''' Copies every IG* field into the record buffer, including IGKOD2 to IGKOD4 which the form
        ''' never changes itself.
        ''' </summary>
        Protected Overrides Sub populateBuffer(formatName As String)
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            rec.IGGATA = frm.IGGATA
            rec.IGGATS = frm.IGGATS
            rec.IGNUMF = frm.IGNUMF
            rec.IGNUMT = frm.IGNUMT
            rec.IGFLOK = frm.IGFLOK
            rec.IGHVER = frm.IGHVER
            rec.IGSTGR = frm.IGSTGR
            rec.IGLEIK = frm.IGLEIK
            rec.IGSKOL = frm.IGSKOL
            rec.IGKJOR = frm.IGKJOR
            rec.IGKOD1 = frm.IGKOD1
            rec.IGKOD2 = frm.IGKOD2
            rec.IGKOD3 = frm.IGKOD3
            rec.IGKOD4 = frm.IGKOD4
        End Sub

        ''' <summary>
        ''' Upper-cases the caller's field names in place, so matching ignores case, and copies only
        ''' the fields named.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            Dim idx As Integer = 0
            Do
                fieldNames(idx) = fieldNames(idx).ToUpper()
                idx += 1
            Loop While idx < fieldNames.Length
            If Array.IndexOf(fieldNames, "IGGATA") >= 0 Then rec.IGGATA = frm.IGGATA
            If Array.IndexOf(fieldNames, "IGGATS") >= 0 Then rec.IGGATS = frm.IGGATS
            If Array.IndexOf(fieldNames, "IGNUMF") >= 0 Then rec.IGNUMF = frm.IGNUMF
            If Array.IndexOf(fieldNames, "IGNUMT") >= 0 Then rec.IGNUMT = frm.IGNUMT
            If Array.IndexOf(fieldNames, "IGFLOK") >= 0 Then rec.IGFLOK = frm.IGFLOK
            If Array.IndexOf(fieldNames, "IGHVER") >= 0 Then rec.IGHVER = frm.IGHVER
            If Array.IndexOf(fieldNames, "IGSTGR") >= 0 Then rec.IGSTGR = frm.IGSTGR
            If Array.IndexOf(fieldNames, "IGLEIK") >= 0 Then rec.IGLEIK = frm.IGLEIK
            If Array.IndexOf(fieldNames, "IGSKOL") >= 0 Then rec.IGSKOL = frm.IGSKOL
            If Array.IndexOf(fieldNames, "IGKJOR") >= 0 Then rec.IGKJOR = frm.IGKJOR
            If Array.IndexOf(fieldNames, "IGKOD1") >= 0 Then rec.IGKOD1 = frm.IGKOD1
            If Array.IndexOf(fieldNames, "IGKOD2") >= 0 Then rec.IGKOD2 = frm.IGKOD2
            If Array.IndexOf(fieldNames, "IGKOD3") >= 0 Then rec.IGKOD3 = frm.IGKOD3
            If Array.IndexOf(fieldNames, "IGKOD4") >= 0 Then rec.IGKOD4 = frm.IGKOD4
        End Sub

        ''' <summary>
        ''' Copies the record just read into the IG* fields; LoadGrid and btnChange_Click rely on
        ''' this.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            frm.IGGATA = rec.IGGATA
            frm.IGGATS = rec.IGGATS
            frm.IGNUMF = rec.IGNUMF
            frm.IGNUMT = rec.IGNUMT
            frm.IGFLOK = rec.IGFLOK
            frm.IGHVER = rec.IGHVER
            frm.IGSTGR = rec.IGSTGR
            frm.IGLEIK = rec.IGLEIK
            frm.IGSKOL = rec.IGSKOL
            frm.IGKJOR = rec.IGKJOR
            frm.IGKOD1 = rec.IGKOD1
            frm.IGKOD2 = rec.IGKOD2
            frm.IGKOD3 = rec.IGKOD3
            frm.IGKOD4 = rec.IGKOD4
        End Sub

        ''' <summary>
        ''' Blanks or zeroes every IG* field; keepKeys keeps IGGATA and IGNUMF, the two key parts
        ''' used here. clearAll has no effect.
        ''' </summary>
        Friend Sub ClearIG0000P1(keepKeys As Boolean, clearAll As Boolean)
            Dim frm As Gotuskra = parent
            If Not keepKeys Then
                frm.IGGATA = Space(31)
                frm.IGNUMF = Space(4)
            End If
            frm.IGGATS = Space(10)
            frm.IGNUMT = Space(4)
            frm.IGFLOK = Space(1)
            frm.IGHVER = 0
            frm.IGSTGR = Space(4)
            frm.IGLEIK = 0
            frm.IGSKOL = 0
            frm.IGKJOR = 0
            frm.IGKOD1 = 0
            frm.IGKOD2 = 0
            frm.IGKOD3 = 0
            frm.IGKOD4 = 0
        End Sub
    End Class

    ''' <summary>
    ''' Same pattern for IH0000P with its code and name fields IHHVER and IHHVEH.
    ''' </summary>
    Private Class IH0000P_f
        Inherits DBFile

        Private buffer As FileData.Gotuskra_IH0000P
        Private parent As Gotuskra
        Public KeyIH0000P1 As FileData.Gotuskra_IH0000P.IH0000P1.Key
        Public KezIH0000P1 As FileData.Gotuskra_IH0000P.IH0000P1.Key

        Public Sub New(owner As Gotuskra, filePath As String, memberName As String, waitRecord As Integer, recordFormat As String, importOpen As Boolean, netBlockFactor As Integer, commitControl As String, shareOption As String, fileNameKind As String, addRecords As Boolean, updateRecords As Boolean, openCallback As System.Action)
            MyBase.New("IH0000P", filePath, memberName, waitRecord, recordFormat, importOpen, netBlockFactor, commitControl, shareOption, fileNameKind, addRecords, updateRecords, openCallback)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New FileData.Gotuskra_IH0000P()
            KeyIH0000P1 = New FileData.Gotuskra_IH0000P.IH0000P1.Key()
            KezIH0000P1 = New FileData.Gotuskra_IH0000P.IH0000P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(formatName As String)
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            rec.IHHVER = frm.IHHVER
            rec.IHHVEH = frm.IHHVEH
        End Sub

        Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            Dim idx As Integer = 0
            Do
                fieldNames(idx) = fieldNames(idx).ToUpper()
                idx += 1
            Loop While idx < fieldNames.Length
            If Array.IndexOf(fieldNames, "IHHVER") >= 0 Then rec.IHHVER = frm.IHHVER
            If Array.IndexOf(fieldNames, "IHHVEH") >= 0 Then rec.IHHVEH = frm.IHHVEH
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            frm.IHHVER = rec.IHHVER
            frm.IHHVEH = rec.IHHVEH
        End Sub

        ''' <summary>
        ''' keepKeys keeps the code IHHVER; the name is always blanked to 31 spaces.
        ''' </summary>
        Friend Sub ClearIH0000P1(keepKeys As Boolean, clearAll As Boolean)
            Dim frm As Gotuskra = parent
            If Not keepKeys Then
                frm.IHHVER = 0
            End If
            frm.IHHVEH = Space(31)
        End Sub
    End Class

    ''' <summary>
    ''' Same pattern for IK0000P with IKKJOR and IKKJOH.
    ''' </summary>
    Private Class IK0000P_f
        Inherits DBFile

        Private buffer As FileData.Gotuskra_IK0000P
        Private parent As Gotuskra
        Public KeyIK0000P1 As FileData.Gotuskra_IK0000P.IK0000P1.Key
        Public KezIK0000P1 As FileData.Gotuskra_IK0000P.IK0000P1.Key

        Public Sub New(owner As Gotuskra, filePath As String, memberName As String, waitRecord As Integer, recordFormat As String, importOpen As Boolean, netBlockFactor As Integer, commitControl As String, shareOption As String, fileNameKind As String, addRecords As Boolean, updateRecords As Boolean, openCallback As System.Action)
            MyBase.New("IK0000P", filePath, memberName, waitRecord, recordFormat, importOpen, netBlockFactor, commitControl, shareOption, fileNameKind, addRecords, updateRecords, openCallback)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New FileData.Gotuskra_IK0000P()
            KeyIK0000P1 = New FileData.Gotuskra_IK0000P.IK0000P1.Key()
            KezIK0000P1 = New FileData.Gotuskra_IK0000P.IK0000P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(formatName As String)
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            rec.IKKJOR = frm.IKKJOR
            rec.IKKJOH = frm.IKKJOH
        End Sub

        Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            Dim idx As Integer = 0
            Do
                fieldNames(idx) = fieldNames(idx).ToUpper()
                idx += 1
            Loop While idx < fieldNames.Length
            If Array.IndexOf(fieldNames, "IKKJOR") >= 0 Then rec.IKKJOR = frm.IKKJOR
            If Array.IndexOf(fieldNames, "IKKJOH") >= 0 Then rec.IKKJOH = frm.IKKJOH
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            frm.IKKJOR = rec.IKKJOR
            frm.IKKJOH = rec.IKKJOH
        End Sub

        ''' <summary>
        ''' keepKeys keeps IKKJOR; the name is always blanked.
        ''' </summary>
        Friend Sub ClearIK0000P1(keepKeys As Boolean, clearAll As Boolean)
            Dim frm As Gotuskra = parent
            If Not keepKeys Then
                frm.IKKJOR = 0
            End If
            frm.IKKJOH = Space(31)
        End Sub
    End Class

    ''' <summary>
    ''' Same pattern for IL0000P with ILHVER and ILHVEH.
    ''' </summary>
    Private Class IL0000P_f
        Inherits DBFile

        Private buffer As FileData.Gotuskra_IL0000P
        Private parent As Gotuskra
        Public KeyIL0000P1 As FileData.Gotuskra_IL0000P.IL0000P1.Key
        Public KezIL0000P1 As FileData.Gotuskra_IL0000P.IL0000P1.Key

        Public Sub New(owner As Gotuskra, filePath As String, memberName As String, waitRecord As Integer, recordFormat As String, importOpen As Boolean, netBlockFactor As Integer, commitControl As String, shareOption As String, fileNameKind As String, addRecords As Boolean, updateRecords As Boolean, openCallback As System.Action)
            MyBase.New("IL0000P", filePath, memberName, waitRecord, recordFormat, importOpen, netBlockFactor, commitControl, shareOption, fileNameKind, addRecords, updateRecords, openCallback)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New FileData.Gotuskra_IL0000P()
            KeyIL0000P1 = New FileData.Gotuskra_IL0000P.IL0000P1.Key()
            KezIL0000P1 = New FileData.Gotuskra_IL0000P.IL0000P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(formatName As String)
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            rec.ILHVER = frm.ILHVER
            rec.ILHVEH = frm.ILHVEH
        End Sub

        Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            Dim idx As Integer = 0
            Do
                fieldNames(idx) = fieldNames(idx).ToUpper()
                idx += 1
            Loop While idx < fieldNames.Length
            If Array.IndexOf(fieldNames, "ILHVER") >= 0 Then rec.ILHVER = frm.ILHVER
            If Array.IndexOf(fieldNames, "ILHVEH") >= 0 Then rec.ILHVEH = frm.ILHVEH
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            frm.ILHVER = rec.ILHVER
            frm.ILHVEH = rec.ILHVEH
        End Sub

        ''' <summary>
        ''' keepKeys keeps ILHVER; the name is always blanked.
        ''' </summary>
        Friend Sub ClearIL0000P1(keepKeys As Boolean, clearAll As Boolean)
            Dim frm As Gotuskra = parent
            If Not keepKeys Then
                frm.ILHVER = 0
            End If
            frm.ILHVEH = Space(31)
        End Sub
    End Class

    ''' <summary>
    ''' Same pattern for IS0000P with ISHVER and ISHVEH.
    ''' </summary>
    Private Class IS0000P_f
        Inherits DBFile

        Private buffer As FileData.Gotuskra_IS0000P
        Private parent As Gotuskra
        Public KeyIS0000P1 As FileData.Gotuskra_IS0000P.IS0000P1.Key
        Public KezIS0000P1 As FileData.Gotuskra_IS0000P.IS0000P1.Key

        Public Sub New(owner As Gotuskra, filePath As String, memberName As String, waitRecord As Integer, recordFormat As String, importOpen As Boolean, netBlockFactor As Integer, commitControl As String, shareOption As String, fileNameKind As String, addRecords As Boolean, updateRecords As Boolean, openCallback As System.Action)
            MyBase.New("IS0000P", filePath, memberName, waitRecord, recordFormat, importOpen, netBlockFactor, commitControl, shareOption, fileNameKind, addRecords, updateRecords, openCallback)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New FileData.Gotuskra_IS0000P()
            KeyIS0000P1 = New FileData.Gotuskra_IS0000P.IS0000P1.Key()
            KezIS0000P1 = New FileData.Gotuskra_IS0000P.IS0000P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(formatName As String)
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            rec.ISHVER = frm.ISHVER
            rec.ISHVEH = frm.ISHVEH
        End Sub

        Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            Dim idx As Integer = 0
            Do
                fieldNames(idx) = fieldNames(idx).ToUpper()
                idx += 1
            Loop While idx < fieldNames.Length
            If Array.IndexOf(fieldNames, "ISHVER") >= 0 Then rec.ISHVER = frm.ISHVER
            If Array.IndexOf(fieldNames, "ISHVEH") >= 0 Then rec.ISHVEH = frm.ISHVEH
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            frm.ISHVER = rec.ISHVER
            frm.ISHVEH = rec.ISHVEH
        End Sub

        ''' <summary>
        ''' keepKeys keeps ISHVER; the name is always blanked.
        ''' </summary>
        Friend Sub ClearIS0000P1(keepKeys As Boolean, clearAll As Boolean)
            Dim frm As Gotuskra = parent
            If Not keepKeys Then
                frm.ISHVER = 0
            End If
            frm.ISHVEH = Space(31)
        End Sub
    End Class

    ''' <summary>
    ''' Same pattern for IQ0000P, but its buffer and key types come from
    ''' DiskFileData.Kynjaskipting_IQ0000P instead of a FileData.Gotuskra type; the fields used are
    ''' IQHVER and IQHVEH.
    ''' </summary>
    Private Class IQ0000P_f
        Inherits DBFile

        Private buffer As DiskFileData.Kynjaskipting_IQ0000P
        Private parent As Gotuskra
        Public KeyIQ0000P1 As DiskFileData.Kynjaskipting_IQ0000P.IQ0000P1.Key
        Public KezIQ0000P1 As DiskFileData.Kynjaskipting_IQ0000P.IQ0000P1.Key

        Public Sub New(owner As Gotuskra, filePath As String, memberName As String, waitRecord As Integer, recordFormat As String, importOpen As Boolean, netBlockFactor As Integer, commitControl As String, shareOption As String, fileNameKind As String, addRecords As Boolean, updateRecords As Boolean, openCallback As System.Action)
            MyBase.New("IQ0000P", filePath, memberName, waitRecord, recordFormat, importOpen, netBlockFactor, commitControl, shareOption, fileNameKind, addRecords, updateRecords, openCallback)
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New DiskFileData.Kynjaskipting_IQ0000P()
            KeyIQ0000P1 = New DiskFileData.Kynjaskipting_IQ0000P.IQ0000P1.Key()
            KezIQ0000P1 = New DiskFileData.Kynjaskipting_IQ0000P.IQ0000P1.Key()
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(formatName As String)
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            rec.IQHVER = frm.IQHVER
            rec.IQHVEH = frm.IQHVEH
        End Sub

        Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            Dim idx As Integer = 0
            Do
                fieldNames(idx) = fieldNames(idx).ToUpper()
                idx += 1
            Loop While idx < fieldNames.Length
            If Array.IndexOf(fieldNames, "IQHVER") >= 0 Then rec.IQHVER = frm.IQHVER
            If Array.IndexOf(fieldNames, "IQHVEH") >= 0 Then rec.IQHVEH = frm.IQHVEH
        End Sub

        Protected Overrides Sub populateFields()
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            frm.IQHVER = rec.IQHVER
            frm.IQHVEH = rec.IQHVEH
        End Sub

        ''' <summary>
        ''' keepKeys keeps IQHVER; the name is always blanked.
        ''' </summary>
        Friend Sub ClearIQ0000P1(keepKeys As Boolean, clearAll As Boolean)
            Dim frm As Gotuskra = parent
            If Not keepKeys Then
                frm.IQHVER = 0
            End If
            frm.IQHVEH = Space(31)
        End Sub
    End Class

    ''' <summary>
    ''' Connects MemFileG to the mG* fields and mRRN1; the grid is bound to this file's first table.
    ''' </summary>
    Private Class MemFileG_f
        Inherits MemoryFile

        Private buffer As MemoryData.Gotuskra_MemFileG
        Private parent As Gotuskra

        Public Sub New(owner As Gotuskra)
            MyBase.New("MemFileG")
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New MemoryData.Gotuskra_MemFileG()
            Return buffer
        End Function

        ''' <summary>
        ''' Strings are stored with trailing blanks removed, so the grid shows them without padding.
        ''' </summary>
        Protected Overrides Sub populateBuffer(formatName As String)
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            rec.mGGATA = frm.mGGATA.TrimEnd()
            rec.mGGATS = frm.mGGATS.TrimEnd()
            rec.mGNUMF = frm.mGNUMF.TrimEnd()
            rec.mGNUMT = frm.mGNUMT.TrimEnd()
            rec.mGFLOK = frm.mGFLOK.TrimEnd()
            rec.mGSvFe = frm.mGSvFe.TrimEnd()
            rec.mGSTGR = frm.mGSTGR.TrimEnd()
            rec.mGHVER = frm.mGHVER
            rec.mGLEIK = frm.mGLEIK
            rec.mGSKOL = frm.mGSKOL
            rec.mGGAGG = frm.mGGAGG
            rec.mGKJOR = frm.mGKJOR
            rec.mRRN1 = frm.mRRN1
        End Sub

        Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            Dim idx As Integer = 0
            Do
                fieldNames(idx) = fieldNames(idx).ToUpper()
                idx += 1
            Loop While idx < fieldNames.Length
            If Array.IndexOf(fieldNames, "MGGATA") >= 0 Then rec.mGGATA = frm.mGGATA.TrimEnd()
            If Array.IndexOf(fieldNames, "MGGATS") >= 0 Then rec.mGGATS = frm.mGGATS.TrimEnd()
            If Array.IndexOf(fieldNames, "MGNUMF") >= 0 Then rec.mGNUMF = frm.mGNUMF.TrimEnd()
            If Array.IndexOf(fieldNames, "MGNUMT") >= 0 Then rec.mGNUMT = frm.mGNUMT.TrimEnd()
            If Array.IndexOf(fieldNames, "MGFLOK") >= 0 Then rec.mGFLOK = frm.mGFLOK.TrimEnd()
            If Array.IndexOf(fieldNames, "MGSVFE") >= 0 Then rec.mGSvFe = frm.mGSvFe.TrimEnd()
            If Array.IndexOf(fieldNames, "MGSTGR") >= 0 Then rec.mGSTGR = frm.mGSTGR.TrimEnd()
            If Array.IndexOf(fieldNames, "MGHVER") >= 0 Then rec.mGHVER = frm.mGHVER
            If Array.IndexOf(fieldNames, "MGLEIK") >= 0 Then rec.mGLEIK = frm.mGLEIK
            If Array.IndexOf(fieldNames, "MGSKOL") >= 0 Then rec.mGSKOL = frm.mGSKOL
            If Array.IndexOf(fieldNames, "MGGAGG") >= 0 Then rec.mGGAGG = frm.mGGAGG
            If Array.IndexOf(fieldNames, "MGKJOR") >= 0 Then rec.mGKJOR = frm.mGKJOR
            If Array.IndexOf(fieldNames, "MRRN1") >= 0 Then rec.mRRN1 = frm.mRRN1
        End Sub

        ''' <summary>
        ''' Strings are padded back to their fixed widths on the way out, so mGNUMF is always four
        ''' characters for the Substring calls in LoadData. mRRN1 is also overwritten here, which is
        ''' why LoadData saves and restores it.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            frm.mGGATA = FixedString.AdjustRightLength(rec.mGGATA, 31)
            frm.mGGATS = FixedString.AdjustRightLength(rec.mGGATS, 10)
            frm.mGNUMF = FixedString.AdjustRightLength(rec.mGNUMF, 4)
            frm.mGNUMT = FixedString.AdjustRightLength(rec.mGNUMT, 4)
            frm.mGFLOK = FixedString.AdjustRightLength(rec.mGFLOK, 1)
            frm.mGSvFe = FixedString.AdjustRightLength(rec.mGSvFe, 4)
            frm.mGSTGR = FixedString.AdjustRightLength(rec.mGSTGR, 4)
            frm.mGHVER = rec.mGHVER
            frm.mGLEIK = rec.mGLEIK
            frm.mGSKOL = rec.mGSKOL
            frm.mGGAGG = rec.mGGAGG
            frm.mGKJOR = rec.mGKJOR
            frm.mRRN1 = rec.mRRN1
        End Sub

        ''' <summary>
        ''' Clears the mG* fields only when clearAll is set; keepKeys has no effect.
        ''' </summary>
        Friend Sub ClearMemFileGFmt(keepKeys As Boolean, clearAll As Boolean)
            Dim frm As Gotuskra = parent
            If clearAll Then
                frm.mGGATA = Space(31)
                frm.mGGATS = Space(10)
                frm.mGNUMF = Space(4)
                frm.mGNUMT = Space(4)
                frm.mGFLOK = Space(1)
                frm.mGSvFe = Space(4)
                frm.mGSTGR = Space(4)
                frm.mGHVER = 0
                frm.mGLEIK = 0
                frm.mGSKOL = 0
                frm.mGGAGG = 0
                frm.mGKJOR = 0
                frm.mRRN1 = 0
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Same layout and copying as MemFileG_f, used with format MemFileGFmt2 for the rows kept from
    ''' the first load.
    ''' </summary>
    Private Class MemFileG2_f
        Inherits MemoryFile

        Private buffer As MemoryData.Gotuskra_MemFileG2
        Private parent As Gotuskra

        Public Sub New(owner As Gotuskra)
            MyBase.New("MemFileG2")
            parent = owner
        End Sub

        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New MemoryData.Gotuskra_MemFileG2()
            Return buffer
        End Function

        ''' <summary>
        ''' Trailing blanks are removed from strings, as in MemFileG_f.
        ''' </summary>
        Protected Overrides Sub populateBuffer(formatName As String)
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            rec.mGGATA = frm.mGGATA.TrimEnd()
            rec.mGGATS = frm.mGGATS.TrimEnd()
            rec.mGNUMF = frm.mGNUMF.TrimEnd()
            rec.mGNUMT = frm.mGNUMT.TrimEnd()
            rec.mGFLOK = frm.mGFLOK.TrimEnd()
            rec.mGSvFe = frm.mGSvFe.TrimEnd()
            rec.mGSTGR = frm.mGSTGR.TrimEnd()
            rec.mGHVER = frm.mGHVER
            rec.mGLEIK = frm.mGLEIK
            rec.mGSKOL = frm.mGSKOL
            rec.mGGAGG = frm.mGGAGG
            rec.mGKJOR = frm.mGKJOR
            rec.mRRN1 = frm.mRRN1
        End Sub

        Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            Dim idx As Integer = 0
            Do
                fieldNames(idx) = fieldNames(idx).ToUpper()
                idx += 1
            Loop While idx < fieldNames.Length
            If Array.IndexOf(fieldNames, "MGGATA") >= 0 Then rec.mGGATA = frm.mGGATA.TrimEnd()
            If Array.IndexOf(fieldNames, "MGGATS") >= 0 Then rec.mGGATS = frm.mGGATS.TrimEnd()
            If Array.IndexOf(fieldNames, "MGNUMF") >= 0 Then rec.mGNUMF = frm.mGNUMF.TrimEnd()
            If Array.IndexOf(fieldNames, "MGNUMT") >= 0 Then rec.mGNUMT = frm.mGNUMT.TrimEnd()
            If Array.IndexOf(fieldNames, "MGFLOK") >= 0 Then rec.mGFLOK = frm.mGFLOK.TrimEnd()
            If Array.IndexOf(fieldNames, "MGSVFE") >= 0 Then rec.mGSvFe = frm.mGSvFe.TrimEnd()
            If Array.IndexOf(fieldNames, "MGSTGR") >= 0 Then rec.mGSTGR = frm.mGSTGR.TrimEnd()
            If Array.IndexOf(fieldNames, "MGHVER") >= 0 Then rec.mGHVER = frm.mGHVER
            If Array.IndexOf(fieldNames, "MGLEIK") >= 0 Then rec.mGLEIK = frm.mGLEIK
            If Array.IndexOf(fieldNames, "MGSKOL") >= 0 Then rec.mGSKOL = frm.mGSKOL
            If Array.IndexOf(fieldNames, "MGGAGG") >= 0 Then rec.mGGAGG = frm.mGGAGG
            If Array.IndexOf(fieldNames, "MGKJOR") >= 0 Then rec.mGKJOR = frm.mGKJOR
            If Array.IndexOf(fieldNames, "MRRN1") >= 0 Then rec.mRRN1 = frm.mRRN1
        End Sub

        ''' <summary>
        ''' Strings are padded back to their fixed widths and mRRN1 is overwritten, as in
        ''' MemFileG_f.
        ''' </summary>
        Protected Overrides Sub populateFields()
            Dim rec = buffer.Record
            Dim frm As Gotuskra = parent
            frm.mGGATA = FixedString.AdjustRightLength(rec.mGGATA, 31)
            frm.mGGATS = FixedString.AdjustRightLength(rec.mGGATS, 10)
            frm.mGNUMF = FixedString.AdjustRightLength(rec.mGNUMF, 4)
            frm.mGNUMT = FixedString.AdjustRightLength(rec.mGNUMT, 4)
            frm.mGFLOK = FixedString.AdjustRightLength(rec.mGFLOK, 1)
            frm.mGSvFe = FixedString.AdjustRightLength(rec.mGSvFe, 4)
            frm.mGSTGR = FixedString.AdjustRightLength(rec.mGSTGR, 4)
            frm.mGHVER = rec.mGHVER
            frm.mGLEIK = rec.mGLEIK
            frm.mGSKOL = rec.mGSKOL
            frm.mGGAGG = rec.mGGAGG
            frm.mGKJOR = rec.mGKJOR
            frm.mRRN1 = rec.mRRN1
        End Sub

        ''' <summary>
        ''' Clears the mG* fields only when clearAll is set.
        ''' </summary>
        Friend Sub ClearMemFileGFmt2(keepKeys As Boolean, clearAll As Boolean)
            Dim frm As Gotuskra = parent
            If clearAll Then
                frm.mGGATA = Space(31)
                frm.mGGATS = Space(10)
                frm.mGNUMF = Space(4)
                frm.mGNUMT = Space(4)
                frm.mGFLOK = Space(1)
                frm.mGSvFe = Space(4)
                frm.mGSTGR = Space(4)
                frm.mGHVER = 0
                frm.mGLEIK = 0
                frm.mGSKOL = 0
                frm.mGGAGG = 0
                frm.mGKJOR = 0
                frm.mRRN1 = 0
            End If
        End Sub
    End Class
End Class
End Namespace
