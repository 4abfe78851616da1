' Maintains a register of school districts, each a number of up to 4 digits with a 31-character
' description, stored in the IS0000P database file through ASNA DataGate. LoadGrid reads IS0000P
' forward, copying each record into an in-memory file whose table backs the grid, and Refresh_Grid
' first positions IS0000P at the number typed into tbxNumer. A right-click menu opens groupbox1 in
' add, change or delete mode, and LoadData fills its boxes from the selected row. The button
' handlers copy the boxes into the shared form fields ISHVER and ISHVEH, which the nested file
' classes move into and out of their record buffers. Each database call resets a per-thread %error
' flag and ORs in its return code, and a timer closes the form after a set time without mouse
' movement over it.
Imports System.Threading
Imports Microsoft.Win32
Imports ASNA.VisualRPG.Runtime
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace PelsaTix
Partial Public Class Skolaskra : Inherits System.Windows.Forms.Form

#Region "RVG Global variables"

    ''' <summary>
    ''' One indicator flag per slot, 100 in all, each set to "0" in the constructor before anything
    ''' reads it, and passed whole to every Write and Update.
    ''' </summary>
    <DimArrayType(New Integer() {100}), IndicatorType>
    Protected indicators(99) As Char
    <IndicatorType>
    Protected indicatorA As Char = "0"c
    <IndicatorType>
    Protected indicatorB As Char = "0"c

#End Region

#Region "Data Item declarations"
    ''' <summary>
    ''' Packed number of 4 whole digits, so -9999 to 9999, holding the district number of the
    ''' current database record. It is the value copied to and from the record buffer and used as
    ''' the lookup key.
    ''' </summary>
    <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private ISHVER As Decimal
    ''' <summary>
    ''' Description of the current database record, always kept at 31 characters; blanks fill the
    ''' unused space.
    ''' </summary>
    <CharType(31)>
    Private ISHVEH As String
    ' Files
    Private IS0000P As DBFile

    ''' <summary>
    ''' Number field of the current memory-file row. ISHVER is copied here for each record as
    ''' LoadGrid fills the grid.
    ''' </summary>
    <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)>
    Private mNumer As Decimal       ' Númer (Skólahverfi)
    <CharType(31)>
    Private mLysing As String      ' Lýsing (Nafn Skólahverfis)

    ''' <summary>
    ''' Running row counter, 1 for the first grid row, written with each memory-file row so a row
    ''' can be read back by its position.
    ''' </summary>
    <FixedDecimalType2(5, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private mRRN1 As Decimal
    ' Files
    Private MemSkolaFile As MemoryFile

    ''' <summary>
    ''' Index of the grid row last clicked, cut to 5 whole digits.
    ''' </summary>
    <FixedDecimalType2(5, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private wlina As Decimal
    ''' <summary>
    ''' Row position read from the selected grid row, used by LoadData to fetch that memory-file
    ''' row.
    ''' </summary>
    <FixedDecimalType2(5, 0, FixedDecimalType2Attribute.DecimalKind.Packed)>
    Private cRRN1 As Decimal

    ''' <summary>
    ''' Cell styles created in InitializeFields and colored in the constructor; the constructor line
    ''' that colors them relies on both objects already existing.
    ''' </summary>
    Private BakColorGrar As DataGridViewCellStyle
    Private BakcolorHvitur As DataGridViewCellStyle
#End Region

#Region "File Declarations"

    ''' <summary>
    ''' Binds IS0000P to the form: record values travel between the form fields ISHVER and ISHVEH
    ''' and this class's buffer in both directions.
    ''' </summary>
    Private Class IS0000P_f
        Inherits DBFile

        Private buffer As DbFileFormats.Skolaskra_IS0000P
        Private parent As Skolaskra
        Public KeyIS0000P1 As DbFileFormats.Skolaskra_IS0000P.IS0000P1.Key
        ''' <summary>
        ''' Second key object, built alongside KeyIS0000P1 whenever the buffer is allocated.
        ''' </summary>
        Public KezIS0000P1 As DbFileFormats.Skolaskra_IS0000P.IS0000P1.Key

        Public Sub New(ByVal parent As Skolaskra, ByVal iSDBName As String, ByVal idxKey As String, ByVal accessMode As Integer, ByVal fileFormat As String, ByVal userOpen As Boolean, ByVal iSErrCode As Integer, ByVal iSLockType As String, ByVal iSLockWaitType As String, ByVal iSNamingMode As String, isPrintFile As Boolean, isFieldAddingEnabled As Boolean, eofAction As [Action])
            MyBase.New("IS0000P", iSDBName, idxKey, accessMode, fileFormat, userOpen, iSErrCode, iSLockType, iSLockWaitType, iSNamingMode, isPrintFile, isFieldAddingEnabled, eofAction)
            Me.parent = parent
        End Sub

        ''' <summary>
        ''' Creates the record buffer and both key objects together, so the keys used by Seek,
        ''' ChainKey and DeleteByKey exist once the buffer does.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New DbFileFormats.Skolaskra_IS0000P()

            KeyIS0000P1 = New DbFileFormats.Skolaskra_IS0000P.IS0000P1.Key()
            KezIS0000P1 = New DbFileFormats.Skolaskra_IS0000P.IS0000P1.Key()

            Return buffer
        End Function

        ''' <summary>
        ''' Copies the form fields into the record before a write or update; this is how LoadFields'
        ''' values reach the database.
        ''' </summary>
        Protected Overrides Sub populateBuffer(format As String)
            With buffer.IS0000P1Record
                .ISHVER = parent.ISHVER
                .ISHVEH = parent.ISHVEH
            End With
        End Sub

        ''' <summary>
        ''' Copies only the named fields into the record. The names are upper-cased in the caller's
        ''' own array, so "ishveh" matches. The loop body runs before its test, so the array must
        ''' hold at least one name.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(format As String, fieldNames() As String)
            With buffer.IS0000P1Record
                Dim i As Integer = 0
                Do
                    fieldNames(i) = fieldNames(i).ToUpper()
                    i += 1
                Loop While i < fieldNames.Length

                If Array.IndexOf(fieldNames, "ISHVER") >= 0 Then
                    .ISHVER = parent.ISHVER
                End If

                If Array.IndexOf(fieldNames, "ISHVEH") >= 0 Then
                    .ISHVEH = parent.ISHVEH
                End If
            End With
        End Sub

        ''' <summary>
        ''' After a read, copies the record into ISHVER and ISHVEH; LoadGrid reads these fields
        ''' right after each ReadSeq.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.IS0000P1Record
                parent.ISHVER = .ISHVER
                parent.ISHVEH = .ISHVEH
            End With
        End Sub

        ''' <summary>
        ''' Unless keysOnly is set, the number is zeroed; the description is blanked to 31 spaces in
        ''' every case.
        ''' </summary>
        Friend Sub ClearIS0000P1(keysOnly As Boolean, fieldsOnly As Boolean)
            With parent
                If Not (keysOnly) Then
                    If fieldsOnly Then
                    End If

                    .ISHVER = CDec("0")
                End If

                If fieldsOnly Then
                End If

                .ISHVEH = "                               "
            End With
        End Sub
    End Class

    ''' <summary>
    ''' Holds the rows shown in the grid: number, description and row counter, moved between the
    ''' form fields mNumer, mLysing and mRRN1 and this buffer.
    ''' </summary>
    Private Class MemSkolaFile_f
        Inherits MemoryFile

        Private buffer As MemoryFileFormats.Skolaskra_MemSkolaFile
        Private parent As Skolaskra

        Public Sub New(ByVal parent As Skolaskra)
            MyBase.New("MemSkolaFile")
            Me.parent = parent
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New MemoryFileFormats.Skolaskra_MemSkolaFile()
            Return buffer
        End Function

        ''' <summary>
        ''' The description is stored without trailing blanks; populateFields restores the fixed
        ''' length when the row is read back.
        ''' </summary>
        Protected Overrides Sub populateBuffer(format As String)
            With buffer.MemFileFmtRecord
                .mNumer = parent.mNumer
                .mLysing = parent.mLysing.TrimEnd()
                .mRRN1 = parent.mRRN1
            End With
        End Sub

        ''' <summary>
        ''' Same upper-casing and selective copy as the database class, over the three memory-file
        ''' fields.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(format As String, fieldNames() As String)
            With buffer.MemFileFmtRecord
                Dim i As Integer = 0
                Do
                    fieldNames(i) = fieldNames(i).ToUpper()
                    i += 1
                Loop While i < fieldNames.Length

                If Array.IndexOf(fieldNames, "MNUMER") >= 0 Then
                    .mNumer = parent.mNumer
                End If

                If Array.IndexOf(fieldNames, "MLYSING") >= 0 Then
                    .mLysing = parent.mLysing.TrimEnd()
                End If

                If Array.IndexOf(fieldNames, "MRRN1") >= 0 Then
                    .mRRN1 = parent.mRRN1
                End If
            End With
        End Sub

        ''' <summary>
        ''' A trimmed description such as "Austur" comes back padded to 31 characters, so mLysing
        ''' keeps its fixed size after ChainRRN.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.MemFileFmtRecord
                parent.mNumer = .mNumer
                parent.mLysing = FixedString.AdjustRightLength(.mLysing, 31)
                parent.mRRN1 = .mRRN1
            End With
        End Sub

        ''' <summary>
        ''' Clears all three fields, but only when fieldsOnly is set; otherwise nothing changes.
        ''' </summary>
        Friend Sub ClearMemFileFmt(keysOnly As Boolean, fieldsOnly As Boolean)
            With parent
                If fieldsOnly Then
                    .mNumer = 0
                    .mLysing = "                               "
                    .mRRN1 = 0
                End If
            End With
        End Sub
    End Class

#End Region

    ''' <summary>
    ''' The indicators are reset and InitializeFields runs before InitializeComponent, so the file
    ''' objects and cell styles exist before designer code and the coloring lines below use them.
    ''' </summary>
    Sub New()

        MyBase.New()

        For idx As Integer = 0 To 99
            indicators(idx) = "0"c
        Next

        InitializeFields()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.BakColorGrar.BackColor = Color.LightGray
        Me.BakcolorHvitur.BackColor = Color.White

        'Use system font for window controls.
        Font = SystemFonts.IconTitleFont

        ' register for system events so that the system font
        ' will be updated when necessary
        AddHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged

    End Sub


    ''' <summary>
    ''' Opens the database and memory files, fills the grid from IS0000P and binds the grid to the
    ''' memory file's first table. The timer starts here, so the idle close is counted from load.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        CenterToScreen()
        Cursor = Cursors.WaitCursor

        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)

        timer1.Start()


        ' The file is opened on the database named in Globals.ValneroDB.
        IS0000P.Open(Globals.ValneroDB, CType(204, AccessMode), False, False, CType(0, ServerCursors))
        MemSkolaFile.Open()
        LoadGrid()
        ' Binding happens after the first fill; later fills clear and rewrite the same data set,
        ' so the grid follows without rebinding.
        dataGridView.DataSource = CType(MemSkolaFile.DataSet, DataSet).Tables(0)

        Cursor = Cursors.Default
        tbxNumer.Focus()

    End Sub

    ''' <summary>
    ''' Only Window-category changes refresh the font; other preference changes are ignored.
    ''' </summary>
    Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As Object, ByVal e As UserPreferenceChangedEventArgs)

        ' if the user changes the default system font, update our
        ' controls to display the new system font
        If e.Category = UserPreferenceCategory.Window Then
            Font = SystemFonts.IconTitleFont
        End If

    End Sub


    ''' <summary>
    ''' SystemEvents is static, so the handler must be removed here or the event source would keep a
    ''' reference to this form after it closes.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        IS0000P.Close()

        ' Remove the event registration.
        RemoveHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged

    End Sub


#Region "Events"
#Region "KEYFIELD change"
    Private Sub tbxNumer_TextChanged_1(sender As Object, e As EventArgs) Handles tbxNumer.TextChanged
        Dim numer As Decimal
        If HelperFunctions.CompareStrings(tbxNumer.Text, " ") <> 0 AndAlso Decimal.TryParse(tbxNumer.Text, numer) Then
            ' Skipped while the box holds only a blank or text that is not a number. The value is cut
            ' to 4 whole digits, and the box itself allows 3 characters.
            ISHVER = FixedDecimal.Truncate(AVRConvert.ToDecimal(tbxNumer.Text), 4, 0, False)

            ' Each keystroke that leaves a number in the box repositions the file and reloads the
            ' grid; typing "12" sets ISHVER to 12 and lists records from key 12 onward.
            Refresh_Grid()
        End If

    End Sub
#End Region


    ''' <summary>
    ''' Positions IS0000P at ISHVER using one key part, records a non-"0" return code in %error,
    ''' then reloads the grid from that position.
    ''' </summary>
    Private Sub Refresh_Grid()
        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        Dim key As DbFileFormats.Skolaskra_IS0000P.IS0000P1.Key = TryCast(IS0000P, IS0000P_f).KeyIS0000P1
        key.ISHVER = ISHVER
        key.KeyPartCount = 1
        Dim returnCode As Char = "0"c
        IS0000P.Seek("*FILE", key, 47, returnCode)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse returnCode <> "0"c)
        LoadGrid()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid rows from IS0000P's current position. mRRN1 restarts at 0 and rises by 1
    ''' per row, and the loop stops at end of file or after 501 rows (ii from 0 to 500).
    ''' </summary>
    Private Sub LoadGrid()
        mRRN1 = 0
        CType(MemSkolaFile.DataSet, DataSet).Clear()

        For ii = 0 To 500

            IS0000P.ReadSeq("*FILE", False, False)
            If IS0000P.IsEof Then
                Exit For
            End If

            ' ReadSeq has just placed the record in ISHVER and ISHVEH, which are copied into the
            ' memory-file fields before the row is written.
            mNumer = ISHVER
            mLysing = ISHVEH
            mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)

            MemSkolaFile.Write("MemFileFmt", indicators)
        Next

    End Sub

    ''' <summary>
    ''' Acts only while groupbox1 is shown and a row is selected. Convert.ToInt32(True) is 1, so a
    ''' visible box yields "1" and matches.
    ''' </summary>
    Private Sub LoadData()
        ' Tek bara völdu línuna og set svæðin í gluggum

        If Convert.ToString(Convert.ToInt32(groupbox1.Visible)) = Convert.ToString("1"c) AndAlso dataGridView.SelectedRows.Count > 0 Then

            cRRN1 = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridView.SelectedRows(0).Cells("wRRN1").Value.ToString()), 5, 0, False)

            ' Fetches the memory-file row by its counter; populateFields then fills mNumer and
            ' mLysing, which the next two lines show.
            MemSkolaFile.ChainRRN("*FILE", AVRConvert.ToInt32(cRRN1), False)

            txtwNumer.Text = FixedDecimal.ConvertToString(mNumer, 4, 0, False)
            txtwLysing.Text = mLysing.Trim()
        End If

    End Sub

    ''' <summary>
    ''' Copies the edit boxes into the database fields: the number is cut to 4 digits and the
    ''' description is trimmed, then fitted to 31 characters.
    ''' </summary>
    Private Sub LoadFields()
        ISHVER = FixedDecimal.Truncate(AVRConvert.ToDecimal(txtwNumer.Text), 4, 0, False)
        ISHVEH = FixedString.AdjustRightLength(txtwLysing.Text.Trim(), 31)

    End Sub
    ''' <summary>
    ''' Looks up the record by the number in txtwNumer, which is disabled in change mode, then
    ''' overwrites it with the edited description.
    ''' </summary>
    Private Sub btnChange_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChange.Click

        ' Nr fæst ekki breytt     ÞÁÐ væri ný færsla

        ISHVER = FixedDecimal.Truncate(AVRConvert.ToDecimal(txtwNumer.Text), 4, 0, False)         ' Numer

        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        Dim key As DbFileFormats.Skolaskra_IS0000P.IS0000P1.Key = TryCast(IS0000P, IS0000P_f).KeyIS0000P1
        key.ISHVER = ISHVER
        key.KeyPartCount = 1
        Dim returnCode As Char = "0"c

        IS0000P.ChainKey("*FILE", key, False, returnCode)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse returnCode <> "0"c)

        ' An update is tried only for a record the lookup found; otherwise a not-found message is
        ' shown.
        If IS0000P.IsFound Then
            LoadFields()
            Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
            IS0000P.Update("*FILE", indicators, returnCode)
            Thread.SetData(Thread.GetNamedDataSlot("%error"), CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse returnCode <> "0"c)

            ' %error now holds the result of the update alone, since it was reset just before.
            If CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then

                MessageBox.Show(
                       Me,
                       "Ekki var hægt að breyta færslu !", "Uppfærsluvilla",
                       MessageBoxButtons.OK,
                       MessageBoxIcon.Error,
                       MessageBoxDefaultButton.Button1)
            Else
                Refresh_Grid()             'Uppfæri Griddið
                Msg.Text = "Búið að uppfæra færsluna"

                groupbox1.Visible = False
            End If
        Else
            MessageBox.Show(   ' Hér finnur ekki færsla ...
                  Me,
                  "Færsla fannst ekki ...", "Villa við uppfærslu á færslu",
                  MessageBoxButtons.OK,
                  MessageBoxIcon.None,
                  MessageBoxDefaultButton.Button1)
        End If

    End Sub
    ''' <summary>
    ''' Writes a new record from the edit boxes; the error caption treats any failed write as an
    ''' existing number.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click

        LoadFields()
        ' Númer (Skólahverfi)                        ' Setja í bufferinn

        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        Dim returnCode As Char = "0"c

        IS0000P.Write("IS0000P1", indicators, returnCode)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse returnCode <> "0"c)

        If CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then

            MessageBox.Show(
                Me,
                "Færslu ekki bætt við!", "Villa - Færsla þegar til",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error,
                MessageBoxDefaultButton.Button1)
        Else
            Msg.Text = "Færsla var stofnuð"
            groupbox1.Visible = False
            Refresh_Grid()
        End If

    End Sub


    ''' <summary>
    ''' Deletes the record whose number is in txtwNumer; any non-"0" return code counts as not
    ''' found.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click

        LoadFields()                               ' Setja í bufferinn

        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        Dim key As DbFileFormats.Skolaskra_IS0000P.IS0000P1.Key = TryCast(IS0000P, IS0000P_f).KeyIS0000P1
        key.ISHVER = ISHVER
        key.KeyPartCount = 1
        Dim returnCode As Char = "0"c

        IS0000P.DeleteByKey("IS0000P1", key, returnCode)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse returnCode <> "0"c)

        If CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then

            MessageBox.Show(
               Me,
               "Færslu ekki eytt !", "Villa - Fann ekki færsluna",
               MessageBoxButtons.OK,
               MessageBoxIcon.Error,
               MessageBoxDefaultButton.Button1)
        Else
            Msg.Text = "Færslu var eytt"
            groupbox1.Visible = False
            Refresh_Grid()
        End If

    End Sub


    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Close()
    End Sub


    ''' <summary>
    ''' Records the clicked row index, then fills the edit boxes if the edit group is showing.
    ''' </summary>
    Private Sub dataGridView_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dataGridView.CellMouseClick
        If dataGridView.CurrentRow IsNot Nothing Then
            wlina = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridView.CurrentRow.Index), 5, 0, False)  'True line Record
        End If
        LoadData()                                 'Hleð inn víkjandi upplýsingum
    End Sub


    Private Sub dataGridView_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dataGridView.MouseClick
        groupbox1.Visible = False                  ' Óvirki gluggi
        Msg.Text = "Hægri smella á valda línu = Valmynd"
    End Sub


    ''' <summary>
    ''' Change mode allows editing only the description, so the key sent by btnChange matches the
    ''' loaded row.
    ''' </summary>
    Private Sub toolStripMnuBreyta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolStripMnuBreyta.Click
        groupbox1.Text = "Breyta færslu"

        txtwNumer.Enabled = False                  ' Frá í byrjun
        txtwLysing.Enabled = True
        Msg.Text = "Nú er hægt að breyta gildinu"

        groupbox1.Visible = True
        LoadData()                                 'Hleð inn víkjandi upplýsingum
        btnAdd.Visible = False
        btnChange.Visible = True
        btnDelete.Visible = False

    End Sub

    Private Sub dataGridView_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dataGridView.DoubleClick
    End Sub

    Private Sub PoppuppMenu()
    End Sub

    ''' <summary>
    ''' Add mode clears both boxes to a single blank and enables both, so a new number can be typed.
    ''' </summary>
    Private Sub toolStripMnuNy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolStripMnuNy.Click
        groupbox1.Text = "Stofna færslu"

        txtwNumer.Text = " "
        txtwLysing.Text = " "

        txtwNumer.Enabled = True
        txtwLysing.Enabled = True   ' Frá í byrjun
        Msg.Text = "Settu inn ný gildi í svæðin"

        groupbox1.Visible = True
        btnAdd.Visible = True
        btnChange.Visible = False
        btnDelete.Visible = False

    End Sub

    ''' <summary>
    ''' Delete mode shows the selected row read-only; only btnDelete is offered.
    ''' </summary>
    Private Sub toolStripMnyEyda_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolStripMnyEyda.Click
        groupbox1.Text = "Eyða færslu"

        txtwNumer.Enabled = False
        txtwLysing.Enabled = False
        Msg.Text = "Staðfesta m.þ.a. smella á hnappinn"

        groupbox1.Visible = True
        LoadData()                                 'Hleð inn víkjandi upplýsingum
        btnAdd.Visible = False
        btnChange.Visible = False
        btnDelete.Visible = True

    End Sub

    Private Sub dataGridView_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dataGridView.CellFormatting
    End Sub

    Private Sub tbxNumer_GotFocus(sender As Object, e As EventArgs) Handles tbxNumer.GotFocus
        groupbox1.Visible = False
        Msg.Text = "Hægri smella á valda línu = Valmynd"
    End Sub


    ''' <summary>
    ''' Restarts the countdown by disabling and re-enabling the timer with the interval reread from
    ''' the globals.
    ''' </summary>
    Private Sub UpDateTimer()

        timer1.Enabled = False ' Reset the time by disabling the timer
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Enabled = True  ' Enable timer

    End Sub

    ''' <summary>
    ''' The timer fires only when no mouse movement over the form has restarted it within the
    ''' interval, and then closes the form.
    ''' </summary>
    Private Sub timer1_Tick(sender As Object, e As EventArgs) Handles timer1.Tick
        Close()
    End Sub
    ''' <summary>
    ''' Handles MouseMove of the form itself, so movement over child controls does not reset the
    ''' idle timer.
    ''' </summary>
    Private Sub zzzz_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseMove
        UpDateTimer()

    End Sub

#End Region

#Region "Field initialization"

    ''' <summary>
    ''' Creates the file objects before the form loads; both descriptions start as 31 blanks to keep
    ''' their fixed length.
    ''' </summary>
    Private Sub InitializeFields()
        ISHVEH = "                               "
        ' Builds IS0000P for the library file name "IBFIL/IS0000P" with a "*FIRST" key start; the
        ' database is opened later, in MainForm_Load.
        IS0000P = New IS0000P_f(Me, "IBFIL/IS0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        mLysing = "                               "
        MemSkolaFile = New MemSkolaFile_f(Me)

        MemSkolaFile.Open()
        BakColorGrar = New DataGridViewCellStyle()
        BakcolorHvitur = New DataGridViewCellStyle()
    End Sub
#End Region

End Class
End Namespace
