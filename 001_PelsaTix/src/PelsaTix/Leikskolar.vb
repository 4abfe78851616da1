' Maintains a table of entries, each a four-digit number with a 31-character description, through
' a form whose grid lists up to 501 of them, read in order from a chosen starting number. The form
' fields ILHVER and ILHVEH serve as the database file's record buffer: the nested IL0000P_f copies
' them into its record before writes and back out after reads. MemLeikFile_f does the same with
' mNumer, mLysing and mRRN1 for the in-memory file bound to the grid. Typing in tbxNumer seeks the
' database file and refills the grid; the context menu opens a group box whose buttons chain,
' update, write or delete by key and then refill the grid. Each database call records failure in
' the thread's "%error" data slot, cleared just before the call and read just after it, and a
' timer closes the form once its interval passes without mouse movement over the form.
Imports System.Threading
Imports ASNA.VisualRPG.Runtime
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace PelsaTix
Partial Public Class Leikskolar
    Inherits Form

    ''' <summary>
    ''' One hundred indicator flags, indexes 0 to 99, all set to "0" in the constructor and passed
    ''' with every write and update to either file.
    ''' </summary>
    <IndicatorType(), DimArrayType(New Integer() {100})> _
    Protected agn(99) As Char
    <IndicatorType()> _
    Protected ago As Char = "0"c
    <IndicatorType()> _
    Protected agp As Char = "0"c
    ''' <summary>
    ''' Database buffer copy of the record number, four whole digits; the seek box and the edit box
    ''' write it, and every read overwrites it, so after LoadGrid it holds the last record read.
    ''' </summary>
    <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> _
    Private ILHVER As Decimal
    ''' <summary>
    ''' Description half of the database record buffer, kept at 31 characters.
    ''' </summary>
    <CharType(31)> _
    Private ILHVEH As String
    Private IL0000P As DBFile
    ''' <summary>
    ''' Number of the memory record last chained by LoadData, shown in the edit box.
    ''' </summary>
    <FixedDecimalType2(4, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> _
    Private mNumer As Decimal
    <CharType(31)> _
    Private mLysing As String
    ''' <summary>
    ''' Running row number stored in each memory record; LoadGrid counts it from 1, so the first
    ''' grid row has number 1 and LoadData chains by it.
    ''' </summary>
    <FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> _
    Private mRRN1 As Decimal
    Private MemLeikFile As MemoryFile
    <FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> _
    Private wlina As Decimal
    ''' <summary>
    ''' Row number taken from the selected row's wRRN1 cell, used to read that row back from the
    ''' memory file.
    ''' </summary>
    <FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> _
    Private cRRN1 As Decimal
    ''' <summary>
    ''' Shared styles that CellFormatting assigns whole to rows, so changing one recolours every row
    ''' that uses it.
    ''' </summary>
    Private BakColorGrar As DataGridViewCellStyle
    Private BakcolorHvitur As DataGridViewCellStyle

    Public Sub New()
        ' Indicators start off before InitializeProgram creates the files that receive them.
        For i As Int32 = 0 To 99
            agn(i) = "0"c
        Next i
        InitializeProgram()

        InitializeComponent()
        ' Both style objects are created in InitializeProgram, so these lines must follow it.
        BakColorGrar.BackColor = Color.LightGray
        BakcolorHvitur.BackColor = Color.White
        Me.Font = SystemFonts.IconTitleFont
        ' SystemEvents is static and holds a reference to this handler until FormClosing removes
        ' it, which would otherwise keep the form reachable after it closes.
        AddHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.CenterToScreen()

        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' UpDateTimer restores this same interval on each mouse move, and a tick closes the form.
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Start()

        ' The database file must be open before LoadGrid reads from it.
        IL0000P.Open(Globals.ValneroDB, CType(204, AccessMode), False, False, CType(0, ServerCursors))

        MemLeikFile.Open()

        ' No seek has happened yet, so the first fill reads from wherever the open leaves the file
        ' position.
        LoadGrid()

        ' LoadGrid clears and refills this same table in place, so later reloads show in the grid
        ' without rebinding.
        Me.dataGridView.DataSource = MemLeikFile.DataSet.Tables(0)

        Cursor = System.Windows.Forms.Cursors.Default

        tbxNumer.Focus()
    End Sub

    ''' <summary>
    ''' Keeps the form font in step with the system icon title font when window settings change.
    ''' </summary>
    Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As Object, ByVal e As Microsoft.Win32.UserPreferenceChangedEventArgs)
        If e.Category = Microsoft.Win32.UserPreferenceCategory.Window Then
            Me.Font = SystemFonts.IconTitleFont
        End If
    End Sub
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Both files close here because the form opened them; the closing is also reached from a
        ' timer tick.
        MemLeikFile.Close()
        IL0000P.Close()
        RemoveHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
    End Sub

    ''' <summary>
    ''' A blank, a leading zero, any non-digit first character or text that is not a number leaves
    ''' the grid where it is. Each keystroke that passes repositions again, so typing "12"
    ''' repositions at 1 and then at 12.
    ''' </summary>
    Private Sub tbxNumer_TextChanged_1(ByVal sender As Object, ByVal e As EventArgs) Handles tbxNumer.TextChanged
        ' Svið talna er frá 1 til 9
        Dim numer As Decimal
        ' The first character is tested after the parse, so " 5" parses but fails because a space
        ' sorts below "0", while "5x" fails the parse itself.
        If HelperFunctions.CompareStrings(tbxNumer.Text, " ") <> 0 AndAlso Decimal.TryParse(tbxNumer.Text, numer) AndAlso HelperFunctions.CompareStrings(HelperFunctions.DoBuiltInSubSt(tbxNumer.Text, 1, 1), FixedDecimal.ConvertToString(0D, 1, 0, False)) > 0 AndAlso Not HelperFunctions.CompareStrings(HelperFunctions.DoBuiltInSubSt(tbxNumer.Text, 1, 1), FixedDecimal.ConvertToString(9D, 1, 0, False)) > 0 Then
            ' Becomes the seek key, cut to four whole digits.
            ILHVER = FixedDecimal.Truncate(AVRConvert.ToDecimal(tbxNumer.Text), 4, 0, False)
            Refresh_Grid()
        End If
    End Sub

    Private Sub Refresh_Grid()
        ' Clearing the slot first makes the OR below reflect only this seek.
        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        DirectCast(IL0000P, IL0000P_f).KeyIL0000P1.ILHVER = ILHVER
        ' Only the first key part, the number, is used for positioning.
        DirectCast(IL0000P, IL0000P_f).KeyIL0000P1.KeyPartCount = 1
        Dim indicator As Char = "0"c
        ' The position set here is where LoadGrid's sequential reads begin; the outcome comes back
        ' through indicator.
        IL0000P.Seek("*FILE", DirectCast(IL0000P, IL0000P_f).KeyIL0000P1, 47, indicator)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse indicator <> "0"c)

        LoadGrid()
    End Sub

    Private Sub LoadGrid()
        mRRN1 = 0

        MemLeikFile.DataSet.Clear()
        ' 0 To 500 allows 501 reads, so when more records lie past the position only the first 501
        ' are listed.
        For i As Int32 = 0 To 500

            ' Each read copies the record into ILHVER and ILHVEH through populateFields, replacing
            ' whatever they held.
            IL0000P.ReadSeq("*FILE", False, False)

            If IL0000P.IsEof Then Exit For

            mNumer = ILHVER
            mLysing = ILHVEH

            ' Rows get numbers 1, 2, 3 and so on, stored in the memory record and later used by
            ' LoadData to find the row again.
            mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)
            ' populateBuffer copies mNumer, the trimmed mLysing and mRRN1 into the memory record
            ' written here.
            MemLeikFile.Write("MemFileFmt", agn)
        Next
    End Sub

    Private Sub LoadData()
        ' Convert.ToInt32 of True gives 1, so the test passes only while the group box is visible
        ' and a row is selected; otherwise the edit boxes keep their contents.
        If HelperFunctions.CompareStrings(Convert.ToString(Convert.ToInt32(groupbox1.Visible)), Convert.ToString("1"c)) = 0 AndAlso dataGridView.SelectedRows.Count > 0 Then
            cRRN1 = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridView.SelectedRows(0).Cells("wRRN1").Value.ToString()), 5, 0, False)
            ' Reading the memory record sets mNumer and mLysing through populateFields, with the
            ' description padded back to 31 characters.
            MemLeikFile.ChainRRN("*FILE", AVRConvert.ToInt32(cRRN1), False)
            txtwNumer.Text = FixedDecimal.ConvertToString(mNumer, 4, 0, False)
            txtwLysing.Text = mLysing.Trim()
        End If
    End Sub

    ''' <summary>
    ''' Copies the edit boxes into the database buffer; the description is trimmed, then padded or
    ''' cut to 31 characters.
    ''' </summary>
    Private Sub LoadFields()
        ILHVER = FixedDecimal.Truncate(AVRConvert.ToDecimal(txtwNumer.Text), 4, 0, False)
        ILHVEH = FixedString.AdjustRightLength(txtwLysing.Text.Trim(), 31)
    End Sub

    Private Sub btnChange_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChange.Click
        ILHVER = FixedDecimal.Truncate(AVRConvert.ToDecimal(txtwNumer.Text), 4, 0, False)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        DirectCast(IL0000P, IL0000P_f).KeyIL0000P1.ILHVER = ILHVER
        DirectCast(IL0000P, IL0000P_f).KeyIL0000P1.KeyPartCount = 1
        Dim indicator As Char = "0"c
        ' The chain overwrites ILHVER and ILHVEH with the stored record, which is why LoadFields
        ' runs only after it.
        IL0000P.ChainKey("*FILE", DirectCast(IL0000P, IL0000P_f).KeyIL0000P1, False, indicator)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse indicator <> "0"c)
        If IL0000P.IsFound Then
            ' txtwNumer is disabled in change mode, so the number reloaded here is the one just
            ' chained and only the description changes.
            LoadFields()
            Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
            IL0000P.Update("*FILE", agn, indicator)
            Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse indicator <> "0"c)
            ' The slot holds the update's outcome alone because it was cleared just before the
            ' update.
            If Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
                MessageBox.Show(Me, "Ekki var hægt að breyta færslu !", "Uppfærsluvilla", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            Else
                ' Refresh_Grid seeks at ILHVER, now the changed record's number, so the grid
                ' restarts at that record.
                Refresh_Grid()
                Msg.Text = "Búið að uppfæra færsluna"
                groupbox1.Visible = False
            End If
        Else
            MessageBox.Show(Me, "Færsla fannst ekki ...", "Villa við uppfærslu á færslu", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        LoadFields()
        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        Dim indicator As Char = "0"c
        ' Any nonzero indicator from this write sets the error flag, which the message below
        ' treats as an existing record.
        IL0000P.Write("IL0000P1", agn, indicator)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse indicator <> "0"c)
        If Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
            MessageBox.Show(Me, "Færslu ekki bætt við!", "Villa - Færsla þegar til", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        Else
            Msg.Text = "Færsla var stofnuð"
            groupbox1.Visible = False
            ' The grid restarts at the new record's number, since LoadFields left it in ILHVER.
            Refresh_Grid()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        ' In delete mode both boxes are locked and were filled by LoadData, so the key is the
        ' selected row's number.
        LoadFields()

        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        DirectCast(IL0000P, IL0000P_f).KeyIL0000P1.ILHVER = ILHVER
        DirectCast(IL0000P, IL0000P_f).KeyIL0000P1.KeyPartCount = 1
        Dim indicator As Char = "0"c
        IL0000P.DeleteByKey("IL0000P1", DirectCast(IL0000P, IL0000P_f).KeyIL0000P1, indicator)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse indicator <> "0"c)
        If Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
            MessageBox.Show(Me, "Færslu ekki eytt !", "Villa - Fann ekki færsluna", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        Else

            Msg.Text = "Færslu var eytt"
            groupbox1.Visible = False
            Refresh_Grid()
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' wlina keeps the clicked row's index; LoadData then refills the edit boxes only if the group
    ''' box is already open.
    ''' </summary>
    Private Sub dataGridView_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dataGridView.CellMouseClick
        If dataGridView.CurrentRow IsNot Nothing Then
            wlina = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridView.CurrentRow.Index), 5, 0, False)
        End If
        LoadData()
    End Sub

    Private Sub dataGridView_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dataGridView.MouseClick
        ' Any plain click on the grid closes the group box and restores the hint about the
        ' right-click menu.
        groupbox1.Visible = False
        Msg.Text = "Hægri smella á valda línu = Valmynd"
    End Sub


    Private Sub toolStripMnuBreyta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMnuBreyta.Click
        groupbox1.Text = "Breyta færslu"
        ' The number stays locked so btnChange chains the same record that was selected.
        txtwNumer.Enabled = False
        txtwLysing.Enabled = True
        Msg.Text = "Nú er hægt að breyta gildinu"
        groupbox1.Visible = True
        ' LoadData runs after the box is shown because it does nothing while the box is hidden.
        LoadData()
        btnAdd.Visible = False
        btnChange.Visible = True
        btnDelete.Visible = False
    End Sub

    Private Sub dataGridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataGridView.DoubleClick

    End Sub

    Private Sub PoppuppMenu()

    End Sub

    Private Sub toolStripMnuNy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMnuNy.Click
        groupbox1.Text = "Stofna færslu"
        ' New mode starts from blank boxes instead of a grid row.
        txtwNumer.Text = " "
        txtwLysing.Text = " "
        txtwNumer.Enabled = True
        txtwLysing.Enabled = True
        Msg.Text = "Settu inn ný gildi í svæðin"
        groupbox1.Visible = True
        btnAdd.Visible = True
        btnChange.Visible = False
        btnDelete.Visible = False
    End Sub

    Private Sub toolStripMnyEyda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMnyEyda.Click
        groupbox1.Text = "Eyða færslu"
        txtwNumer.Enabled = False
        txtwLysing.Enabled = False
        Msg.Text = "Staðfesta m.þ.a. smella á hnappinn"
        groupbox1.Visible = True
        ' Called after the box becomes visible for the same reason as in change mode.
        LoadData()
        btnAdd.Visible = False
        btnChange.Visible = False
        btnDelete.Visible = True
    End Sub

    Private Sub dataGridView_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dataGridView.CellFormatting
        ' The whole row turns grey when its wNumer cell reads "7" and white otherwise; a cell
        ' whose value is Nothing leaves the row style as it is.
        If HelperFunctions.CompareStrings(dataGridView.Columns(e.ColumnIndex).Name, "wNumer") = 0 Then
            If e.Value Is Nothing Then Return
            If HelperFunctions.CompareStrings(e.Value.ToString(), "7") = 0 Then
                dataGridView.Rows(e.RowIndex).DefaultCellStyle = BakColorGrar
            Else
                dataGridView.Rows(e.RowIndex).DefaultCellStyle = BakcolorHvitur
            End If
        End If
    End Sub

    Private Sub tbxNumer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxNumer.GotFocus
        ' Returning to the seek box closes any open group box.
        groupbox1.Visible = False
        Msg.Text = "Hægri smella á valda línu = Valmynd"
    End Sub

    Private Sub UpDateTimer()
        ' Disabling and re-enabling restarts the countdown, so each call gives the full interval
        ' again, read afresh from Globals.xgblTimerTimi2.
        timer1.Enabled = False

        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)

        timer1.Enabled = True
    End Sub

    Private Sub timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer1.Tick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only movement over the form's own surface raises this; moving over child controls such as
    ''' the grid does not restart the timer.
    ''' </summary>
    Private Sub Leikskolar_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        UpDateTimer()
    End Sub

    Private Sub InitializeProgram()
        ' 31 spaces, the full width of the description field.
        ILHVEH = "                               "
        ' The file object gets this form as parent so its buffer methods can read and write the
        ' form's fields.
        IL0000P = New IL0000P_f(Me, "IBFIL/IL0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        mLysing = "                               "
        MemLeikFile = New MemLeikFile_f(Me)
        MemLeikFile.Open()
        BakColorGrar = New DataGridViewCellStyle()
        BakcolorHvitur = New DataGridViewCellStyle()

    End Sub

    Private Class IL0000P_f
        Inherits DBFile
        ''' <summary>
        ''' Typed record dataset that holds the current IL0000P1 record.
        ''' </summary>
        Private buffer As a.Leikskolar_IL0000P
        Private parent As Leikskolar
        ''' <summary>
        ''' Key object whose number and part count are set before each seek, chain and delete; it
        ''' stays Nothing until allocateBuffer runs.
        ''' </summary>
        Public KeyIL0000P1 As a.Leikskolar_IL0000P.IL0000P1.Key
        Public KezIL0000P1 As a.Leikskolar_IL0000P.IL0000P1.Key
        Public Sub New(ByVal parent As Leikskolar, ByVal fileName As String, ByVal formatName As String, ByVal recordBufferLength As Int32, ByVal openMode As String, ByVal commitmentControl As Boolean, ByVal pageByRRN As Int32, ByVal selectStatement As String, ByVal orderByStatement As String, ByVal windowType As String, ByVal useServerCursors As Boolean, ByVal generateCLS As Boolean, ByVal asyncReply As System.Action)
            MyBase.New("IL0000P", fileName, formatName, recordBufferLength, openMode, commitmentControl, pageByRRN, selectStatement, orderByStatement, windowType, useServerCursors, generateCLS, asyncReply)
            Me.parent = parent
        End Sub
        Protected Overrides Function allocateBuffer() As AdgDataSet
            ' Creates the record dataset and both key objects together, returning the dataset as
            ' the file's buffer.
            buffer = New a.Leikskolar_IL0000P()
            KeyIL0000P1 = New a.Leikskolar_IL0000P.IL0000P1.Key()
            KezIL0000P1 = New a.Leikskolar_IL0000P.IL0000P1.Key()
            Return buffer
        End Function
        Protected Overrides Sub populateBuffer(ByVal recordFormatName As String)
            ' Copies the form's fields into the record before it is written or updated.
            With buffer.IL0000P1Record
                .ILHVER = parent.ILHVER
                .ILHVEH = parent.ILHVEH
            End With
        End Sub
        Protected Overrides Sub populateBufferWithFields(ByVal recordFormatName As String, ByVal fieldList() As String)
            With buffer.IL0000P1Record
                Dim i As Int32 = 0
                Do
                    ' Uppercases the caller's field names in place, so the lookups below match
                    ' regardless of the case passed in.
                    fieldList(i) = fieldList(i).ToUpper()
                    i += 1
                Loop While i < fieldList.Length

                ' Only fields named in the list are copied; the others keep their buffer values.
                If Array.IndexOf(fieldList, "ILHVER") >= 0 Then .ILHVER = parent.ILHVER
                If Array.IndexOf(fieldList, "ILHVEH") >= 0 Then .ILHVEH = parent.ILHVEH
            End With
        End Sub
        Protected Overrides Sub populateFields()
            ' Copies a record just read back into the form's fields.
            With buffer.IL0000P1Record
                parent.ILHVER = .ILHVER
                parent.ILHVEH = .ILHVEH
            End With
        End Sub
        Friend Sub ClearIL0000P1(ByVal name As Boolean, ByVal all As Boolean)
            With parent
                ' A True name keeps the number; the description is blanked in every call.
                If Not name Then
                    .ILHVER = Decimal.Zero
                End If
                .ILHVEH = "                               "
            End With
        End Sub
    End Class
    Private Class MemLeikFile_f
        Inherits MemoryFile
        ''' <summary>
        ''' Typed dataset holding the memory record behind the grid's rows.
        ''' </summary>
        Private buffer As b.Leikskolar_MemLeikFile
        Private parent As Leikskolar
        Public Sub New(ByVal parent As Leikskolar)
            MyBase.New("MemLeikFile")
            Me.parent = parent
        End Sub
        Protected Overrides Function allocateBuffer() As AdgDataSet
            buffer = New b.Leikskolar_MemLeikFile()
            Return buffer
        End Function
        Protected Overrides Sub populateBuffer(ByVal recordFormatName As String)
            With buffer.MemFileFmtRecord
                .mNumer = parent.mNumer
                ' Trailing spaces are trimmed so the grid shows the description without padding.
                .mLysing = parent.mLysing.TrimEnd()
                .mRRN1 = parent.mRRN1
            End With
        End Sub
        Protected Overrides Sub populateBufferWithFields(ByVal recordFormatName As String, ByVal fieldList() As String)
            With buffer.MemFileFmtRecord
                Dim i As Int32 = 0
                Do
                    fieldList(i) = fieldList(i).ToUpper()
                    i += 1
                Loop While i < fieldList.Length

                If Array.IndexOf(fieldList, "MNUMER") >= 0 Then .mNumer = parent.mNumer
                If Array.IndexOf(fieldList, "MLYSING") >= 0 Then .mLysing = parent.mLysing.TrimEnd()
                If Array.IndexOf(fieldList, "MRRN1") >= 0 Then .mRRN1 = parent.mRRN1
            End With
        End Sub
        Protected Overrides Sub populateFields()
            With buffer.MemFileFmtRecord
                parent.mNumer = .mNumer
                ' Padded back to 31 characters so mLysing keeps the field's fixed width.
                parent.mLysing = FixedString.AdjustRightLength(.mLysing, 31)
                parent.mRRN1 = .mRRN1
            End With
        End Sub
        Friend Sub ClearMemFileFmt(ByVal name As Boolean, ByVal all As Boolean)
            With parent
                ' Nothing is cleared unless all is True; name has no effect.
                If all Then
                    .mNumer = Decimal.Zero
                    .mLysing = "                               "
                    .mRRN1 = Decimal.Zero
                End If
            End With
        End Sub
    End Class
End Class
End Namespace
