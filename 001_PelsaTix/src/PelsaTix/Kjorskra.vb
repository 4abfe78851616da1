' Keeps a list of records from the IK0000P database file, each a 4-digit number IKKJOR with a
' 31-character text IKKJOH, and lets the user browse, add, change and delete them. Reads go from
' IK0000P into the form's IK fields, are copied into the m fields, and are written to an in-memory
' file. The grid is bound to that in-memory file's table. Edits flow back the other way: edit
' boxes, then IK fields, then IK0000P record. Each database call is checked through a thread-local
' "%error" slot. A timer closes the form unless mouse movement keeps restarting it.
Option Explicit On
Imports System.Threading

Imports ASNA.VisualRPG.Runtime
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common
Imports Microsoft.Win32
Imports PelsaTix


Namespace PelsaTix
Partial Public Class Kjorskra
    ''' <summary>
    ''' Memory file with one record format, MemFileFmt, whose three fields mirror the parent form's
    ''' mNumer, mLysing and mRRN1. The overrides below move values between those form fields and the
    ''' record buffer when the base class writes or reads.
    ''' </summary>
    Private Class MemKjorFile_f
        Inherits MemoryFile
        ''' <summary>
        ''' Created by allocateBuffer; every populate method works on its MemFileFmtRecord.
        ''' </summary>
        Private buffer As b.Leikskolar_MemLeikFile
        Private parent As Kjorskra
        Sub New(ByVal parent As Kjorskra)
            MyBase.New("MemKjorFile")
            Me.parent = parent
        End Sub

        Protected Overrides Function allocateBuffer() As AdgDataSet
            Me.buffer = New b.Leikskolar_MemLeikFile
            Return buffer
        End Function
        ''' <summary>
        ''' Copies the form fields into the record before a write. TrimEnd(Nothing) strips trailing
        ''' white space, so the stored text carries none of the 31-character padding.
        ''' </summary>
        Protected Overrides Sub populateBuffer(recordFormat As String)
            With Me.buffer.MemFileFmtRecord
                Dim p As Kjorskra = parent
                .mNumer = p.mNumer
                .mLysing = p.mLysing.TrimEnd(Nothing)
                .mRRN1 = p.mRRN1
            End With
        End Sub
        ''' <summary>
        ''' Copies only the named fields. The names are uppercased in place so that matching ignores
        ''' case, which also changes the caller's array.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(recordFormat As String, fieldsToBeSet() As String)
            With Me.buffer.MemFileFmtRecord
                Dim p As Kjorskra = parent
                Dim i As Integer = 0
                Do
                    fieldsToBeSet(i) = fieldsToBeSet(i).ToUpper
                    i += 1
                Loop While i < fieldsToBeSet.Length
                If Array.IndexOf(fieldsToBeSet, "MNUMER") >= 0 Then .mNumer = p.mNumer
                If Array.IndexOf(fieldsToBeSet, "MLYSING") >= 0 Then .mLysing = p.mLysing.TrimEnd(Nothing)
                If Array.IndexOf(fieldsToBeSet, "MRRN1") >= 0 Then .mRRN1 = p.mRRN1
            End With
        End Sub
        ''' <summary>
        ''' Runs after a read such as ChainRRN and copies the record back into the form. mLysing is
        ''' padded again to 31 characters to keep its fixed length; for example "Abc" comes back as
        ''' "Abc" followed by 28 blanks.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With Me.buffer.MemFileFmtRecord
                Dim p As Kjorskra = parent
                p.mNumer = .mNumer
                p.mLysing = FixedString.AdjustRightLength(.mLysing, 31)
                p.mRRN1 = .mRRN1
            End With
        End Sub
        ''' <summary>
        ''' Resets the form fields only when inBuff is True; inDS is not used here.
        ''' </summary>
        Friend Sub ClearMemFileFmt(inDS As Boolean, inBuff As Boolean)
            With parent
                If inBuff Then
                    .mNumer = 0D
                    .mLysing = "                               "
                    .mRRN1 = 0D
                End If
            End With
        End Sub
    End Class

    ' -----------------------------------------------------
    ' Class Implementation of IK0000P
    ' -----------------------------------------------------
    Private Class IK0000P_f
        Inherits DBFile
        Private buffer As a.Kjorskra_IK0000P
        Private parent As Kjorskra
        ''' <summary>
        ''' Key holder shared by Refresh_Grid, btnChange_Click and btnDelete_Click, which each set
        ''' IKKJOR and KeyPartCount = 1 before calling the file.
        ''' </summary>
        Public KeyIK0000P1 As a.Kjorskra_IK0000P.IK0000P1.Key
        Public KezIK0000P1 As a.Kjorskra_IK0000P.IK0000P1.Key
        Sub New(ByVal parent As Kjorskra, ByVal fileName As String, ByVal openAction As String, ByVal openOpt As Int32, ByVal useKnownFormat As String, ByVal userOpen As Boolean, ByVal userMode As Int32, ByVal [alias] As String, ByVal library As String, ByVal rename As String, ByVal commit As Boolean, ByVal setFilePositionAtOpen As Boolean, ByVal eofEventHandler As System.Action)
            MyBase.New("IK0000P", fileName, openAction, openOpt, useKnownFormat, userOpen, userMode, [alias], library, rename, commit, setFilePositionAtOpen, eofEventHandler)
            Me.parent = parent
        End Sub

        ''' <summary>
        ''' Creates the record buffer together with both key objects, so the keys do not exist until
        ''' the base class allocates the buffer.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As AdgDataSet
            Me.buffer = New a.Kjorskra_IK0000P
            KeyIK0000P1 = New a.Kjorskra_IK0000P.IK0000P1.Key
            KezIK0000P1 = New a.Kjorskra_IK0000P.IK0000P1.Key
            Return Me.buffer
        End Function

        ''' <summary>
        ''' Fills the record from the form's IKKJOR and IKKJOH before Write or Update. btnAdd_Click
        ''' and btnChange_Click therefore call LoadFields first.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal recordFormat As String)
            With Me.buffer.IK0000P1Record
                'with program global variable
                .IKKJOR = parent.IKKJOR
                'with program global variable
                .IKKJOH = parent.IKKJOH
            End With
        End Sub

        Protected Overrides Sub populateBufferWithFields(ByVal recordFormat As String, ByVal fieldsToBeSet() As String)
            With Me.buffer.IK0000P1Record
                Dim i As Integer = 0
                Do
                    fieldsToBeSet(i) = fieldsToBeSet(i).ToUpper
                    i += 1
                Loop While i < fieldsToBeSet.Length
                If Array.IndexOf(fieldsToBeSet, "IKKJOR") >= 0 Then
                    .IKKJOR = parent.IKKJOR
                End If
                If Array.IndexOf(fieldsToBeSet, "IKKJOH") >= 0 Then
                    .IKKJOH = parent.IKKJOH
                End If
            End With
        End Sub

        ''' <summary>
        ''' After ReadSeq or ChainKey, copies the record into the form fields. LoadGrid relies on
        ''' this to see each record it reads.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With Me.buffer.IK0000P1Record
                parent.IKKJOR = .IKKJOR
                parent.IKKJOH = .IKKJOH
            End With
        End Sub
        ''' <summary>
        ''' When inDS is True, IKKJOR is kept; IKKJOH is reset to 31 blanks in every case.
        ''' </summary>
        Friend Sub ClearIK0000P1(ByVal inDS As Boolean, ByVal inBuff As Boolean)
            With parent
                If Not inDS Then
                    .IKKJOR = 0D
                End If
                .IKKJOH = "                               "
            End With
        End Sub
    End Class

    ''' <summary>
    ''' CtorInitializeVariables must run first. It creates the file objects and the two cell styles
    ''' whose BackColor is set below, and setting BackColor earlier would hit Nothing.
    ''' </summary>
    Public Sub New()
        CtorInitializeVariables()
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        Me.BakColorGrar.BackColor = Color.LightGray
        Me.BakcolorHvitur.BackColor = Color.White
        ' kerfisletur slær inn eigið letur! MSFONT DEILDIR - font linked to screenFont
        Me.Font = SystemFonts.IconTitleFont

        ' SystemEvents is static and keeps a reference to this form. The handler is therefore
        ' removed in MainForm_FormClosing.
        AddHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged

    End Sub

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.CenterToScreen()

        Me.Cursor = Cursors.WaitCursor

        ' The idle timeout comes from Globals.xgblTimerTimi2, as an interval in milliseconds.
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Start()

        IK0000P.Open(Globals.ValneroDB, CType(204, AccessMode), False, False, CType(0, ServerCursors))
        MemKjorFile.Open()

        ' IK0000P is freshly opened, so this first fill reads from wherever the open positioned
        ' the file.
        LoadGrid()

        ' LoadGrid later clears and refills this same table, so the grid follows without being
        ' bound again.
        dataGridView.DataSource = MemKjorFile.DataSet.Tables(0)

        Me.Cursor = Cursors.Default

        tbxNumer.Focus()

    End Sub

    ''' <summary>
    ''' Reapplies the system font only for Window-category preference changes.
    ''' </summary>
    Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As Object, ByVal e As Microsoft.Win32.UserPreferenceChangedEventArgs)

        If e.Category = Microsoft.Win32.UserPreferenceCategory.Window Then
            ' The user changed his or her user preferences
            ' kerfisletur slær inn eigið letur! MSFONT Kjördeild - font linked to screenFont
            Me.Font = SystemFonts.IconTitleFont
        End If

    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        MemKjorFile.Close()
        IK0000P.Close()

        RemoveHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged

    End Sub

    Private Sub tbxNumer_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxNumer.TextChanged

        ' The search only runs when the first character is 1 to 9. Blank text, a leading zero and
        ' a non-digit first character are ignored, as is text that is not a number. For example,
        ' "12" seeks district 12.
        Dim numer As Decimal
        If HelperFunctions.CompareStrings(tbxNumer.Text, " ") <> 0 AndAlso _
            Decimal.TryParse(tbxNumer.Text, numer) AndAlso _
            HelperFunctions.CompareStrings(HelperFunctions.DoBuiltInSubSt(tbxNumer.Text, 1, 1), FixedDecimal.ConvertToString(0D, 1, 0, False)) > 0 AndAlso _
            Not HelperFunctions.CompareStrings(HelperFunctions.DoBuiltInSubSt(tbxNumer.Text, 1, 1), FixedDecimal.ConvertToString(9D, 1, 0, False)) > 0 Then

            ' The parsed value is truncated to IKKJOR's 4-digit, 0-decimal size before the file is
            ' positioned on it.
            IKKJOR = FixedDecimal.Truncate(AVRConvert.ToDecimal(tbxNumer.Text), 4, 0, False)
            Refresh_Grid()

        End If
    End Sub

    ''' <summary>
    ''' Positions IK0000P by the key in IKKJOR, then reloads the grid, so the list starts at that
    ''' key. The error flag is set from the result indicator but not checked here, and the grid
    ''' reloads either way.
    ''' </summary>
    Private Sub Refresh_Grid()

        ' "%error" is a named slot local to the thread. Each call site clears it, makes the call,
        ' then ORs in whether resultIndicator differs from '0'.
        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        Dim keyTable As a.Kjorskra_IK0000P.IK0000P1.Key = TryCast(IK0000P, IK0000P_f).KeyIK0000P1
        keyTable.IKKJOR = IKKJOR
        keyTable.KeyPartCount = 1
        Dim resultIndicator As Char = "0"c
        IK0000P.Seek("*FILE", TryCast(IK0000P, IK0000P_f).KeyIK0000P1, 47, resultIndicator)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse resultIndicator <> "0"c)

        LoadGrid()

    End Sub

    ''' <summary>
    ''' Empties the memory file and reads IK0000P forward from its current position. Each record is
    ''' copied into the m fields and written. Rows counts from 0 while Rows &lt;= 500, so at most
    ''' 501 records are loaded.
    ''' </summary>
    Private Sub LoadGrid()

        mRRN1 = 0D
        MemKjorFile.DataSet.Clear()

        Dim Rows As Integer = 0
        Do While Rows <= 500  ' set a maximum checker on number of rows

            IK0000P.ReadSeq("*FILE", False, False)

            If IK0000P.IsEof Then
                Exit Do
            End If

            mNumer = IKKJOR
            mLysing = IKKJOH
            ' Numbers the memory records 1, 2, 3 and so on. LoadData later passes a row's wRRN1 to
            ' ChainRRN to fetch that same record; after the third record, mRRN1 is 3.
            mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)
            MemKjorFile.Write("MemFileFmt", Indicators)
            Rows += 1

        Loop

    End Sub

    Private Sub LoadData()

        ' Runs only when the edit panel is visible (Visible converted to "1") and a row is
        ' selected. Otherwise the edit boxes keep their contents.
        If HelperFunctions.CompareStrings(Convert.ToString(Convert.ToInt32(groupbox1.Visible)), Convert.ToString("1"c)) = 0 AndAlso dataGridView.SelectedRows.Count > 0 Then
            cRRN1 = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridView.SelectedRows(0).Cells("wRRN1").Value.ToString), 5, 0, False)

            ' Reads the memory record by relative number; populateFields places it in mNumer and
            ' mLysing. For example, a row with wRRN1 of 4 loads record 4.
            MemKjorFile.ChainRRN("*FILE", AVRConvert.ToInt32(cRRN1), False)

            txtwNumer.Text = FixedDecimal.ConvertToString(mNumer, 4, 0, False)
            txtwLysing.Text = mLysing.Trim
        End If

    End Sub

    ''' <summary>
    ''' Moves the edit boxes into the IK fields that populateBuffer writes. The text is padded to
    ''' the 31-character field length.
    ''' </summary>
    Private Sub LoadFields()

        IKKJOR = FixedDecimal.Truncate(AVRConvert.ToDecimal(txtwNumer.Text), 4, 0, False)
        IKKJOH = FixedString.AdjustRightLength(txtwLysing.Text.Trim, 31)

    End Sub

    ''' <summary>
    ''' Chains by key first, then calls LoadFields. ChainKey's populateFields overwrites IKKJOR and
    ''' IKKJOH, so loading the edit boxes before the chain would lose the user's changes.
    ''' </summary>
    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click

        IKKJOR = FixedDecimal.Truncate(AVRConvert.ToDecimal(txtwNumer.Text), 4, 0, False)

        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        Dim keyTable As a.Kjorskra_IK0000P.IK0000P1.Key = TryCast(IK0000P, IK0000P_f).KeyIK0000P1
        keyTable.IKKJOR = IKKJOR
        keyTable.KeyPartCount = 1
        Dim resultIndicator As Char = "0"c
        IK0000P.ChainKey("*FILE", TryCast(IK0000P, IK0000P_f).KeyIK0000P1, False, resultIndicator)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse resultIndicator <> "0"c)
        ' Success of the lookup is taken from IsFound, not from the error flag set just above.
        If IK0000P.IsFound Then
            LoadFields()
            Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
            IK0000P.Update("*FILE", Indicators, resultIndicator)
            Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse resultIndicator <> "0"c)
            If Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
                MessageBox.Show(Me, "Ekki var hægt að breyta færslu !", "Uppfærsluvilla", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Else
                ' Reseeks at the changed key, so the grid restarts at the updated record.
                Refresh_Grid()
                Msg.Text = "Búið að uppfæra færsluna"
                groupbox1.Visible = False
            End If

        Else
            MessageBox.Show(Me, "Færsla fannst ekki ...", "Villa við uppfærslu á færslu", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
        End If


    End Sub

    ''' <summary>
    ''' Writes a new record built from the edit boxes. Any result indicator other than '0' is
    ''' reported as a failure and leaves the panel open.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        LoadFields()

        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)

        Dim resultIndicator As Char = "0"c
        IK0000P.Write("IK0000P1", Indicators, resultIndicator)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse resultIndicator <> "0"c)
        If Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
            MessageBox.Show(Me, "Færslu ekki bætt við!", "Villa - Færsla þegar til", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            Msg.Text = "Færsla var stofnuð"
            groupbox1.Visible = False
            ' The reload starts at the newly added key.
            Refresh_Grid()
        End If

    End Sub

    ''' <summary>
    ''' The key comes from txtwNumer through LoadFields. The delete menu disables that box after
    ''' LoadData has filled it from the selected row.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        LoadFields()

        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        Dim keyTable As a.Kjorskra_IK0000P.IK0000P1.Key = TryCast(IK0000P, IK0000P_f).KeyIK0000P1
        keyTable.IKKJOR = IKKJOR
        keyTable.KeyPartCount = 1
        Dim resultIndicator As Char = "0"c
        IK0000P.DeleteByKey("IK0000P1", TryCast(IK0000P, IK0000P_f).KeyIK0000P1, resultIndicator)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse resultIndicator <> "0"c)
        If Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
            MessageBox.Show(Me, "Færslu ekki eytt !", "Villa - Fann ekki færsluna", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            Msg.Text = "Færslu var eytt"
            groupbox1.Visible = False
            Refresh_Grid()
        End If

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stores the clicked row's index in wlina, truncated to 5 digits. LoadData then refreshes the
    ''' edit boxes only if the panel is open.
    ''' </summary>
    Private Sub dataGridView_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dataGridView.CellMouseClick

        If dataGridView.CurrentRow IsNot Nothing Then
            wlina = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridView.CurrentRow.Index), 5, 0, False)
        End If
        LoadData()

    End Sub

    Private Sub dataGridView_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dataGridView.MouseClick

        groupbox1.Visible = False
        Msg.Text = "Hægri smella á valda línu = Valmynd"

    End Sub

    ''' <summary>
    ''' The panel is made visible before LoadData because LoadData does nothing while it is hidden.
    ''' The key box is disabled because btnChange_Click reads txtwNumer as the key to chain on.
    ''' </summary>
    Private Sub toolStripMnuBreyta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMnuBreyta.Click

        groupbox1.Text = "Breyta færslu"
        txtwNumer.Enabled = False
        txtwLysing.Enabled = True
        Msg.Text = "Nú er hægt að breyta gildinu"
        groupbox1.Visible = True
        LoadData()
        btnAdd.Visible = False
        btnChange.Visible = True
        btnDelete.Visible = False

    End Sub

    Private Sub dataGridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub PoppuppMenu()

    End Sub

    ''' <summary>
    ''' Blanks both boxes with a single space and enables them, so the user can type a new key and
    ''' text.
    ''' </summary>
    Private Sub toolStripMnuNy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMnuNy.Click

        groupbox1.Text = "Stofna færslu"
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

    ''' <summary>
    ''' Both boxes are disabled, so the delete uses exactly the row that LoadData loaded.
    ''' </summary>
    Private Sub toolStripMnyEyda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMnyEyda.Click

        groupbox1.Text = "Eyða færslu"
        txtwNumer.Enabled = False
        txtwLysing.Enabled = False
        Msg.Text = "Staðfesta m.þ.a. smella á hnappinn"
        groupbox1.Visible = True
        LoadData()
        btnAdd.Visible = False
        btnChange.Visible = False
        btnDelete.Visible = True

    End Sub

    ''' <summary>
    ''' Rows whose wNumer cell reads "7" get the gray style; all other rows get white. The two style
    ''' objects are shared by every row they are assigned to.
    ''' </summary>
    Private Sub dataGridView_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dataGridView.CellFormatting

        If HelperFunctions.CompareStrings(dataGridView.Columns(e.ColumnIndex).Name, "wNumer") = 0 AndAlso Not e.Value Is Nothing Then
            If HelperFunctions.CompareStrings(e.Value.ToString, "7") = 0 Then
                dataGridView.Rows(e.RowIndex).DefaultCellStyle = Me.BakColorGrar
            Else
                dataGridView.Rows(e.RowIndex).DefaultCellStyle = Me.BakcolorHvitur
            End If
        End If

    End Sub

    Private Sub tbxNumer_GotFocus(sender As Object, e As EventArgs) Handles tbxNumer.GotFocus

        groupbox1.Visible = False
        Msg.Text = "Hægri smella/Tvísmella á línu = Valmynd"

    End Sub

    ''' <summary>
    ''' Set on MouseDown and used by the double-click handler to open the menu where the user
    ''' clicked.
    ''' </summary>
    Dim mouseposX As Int16
    Dim mouseposY As Int16

    Private Sub dataGridView_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dataGridView.MouseDown
        mouseposX = e.X
        mouseposY = e.Y
    End Sub

    Private Sub dataGridView_DoubleClick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dataGridView.DoubleClick

        ' The point is relative to the grid, since the grid is passed as the control.
        PopupMenu.Show(dataGridView, New Point(mouseposX, mouseposY))

    End Sub

    ''' <summary>
    ''' Disabling and then re-enabling the timer restarts its countdown. The interval is read again
    ''' from Globals each time.
    ''' </summary>
    Private Sub UpDateTimer()

        timer1.Enabled = False
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Closing here runs MainForm_FormClosing, which closes both files.
    ''' </summary>
    Private Sub timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timer1.Tick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only mouse moves over the form surface itself raise this event, so time spent over child
    ''' controls does not restart the countdown.
    ''' </summary>
    Private Sub Kjorskra_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        UpDateTimer()

    End Sub

    ''' <summary>
    ''' 100 indicator characters, all '0', passed with every Write and Update.
    ''' </summary>
    <IndicatorTypeAttribute(), DimArrayTypeAttribute(New Integer() {100})> Protected Indicators() As Char = New String("0"c, 100).ToCharArray()
    <IndicatorTypeAttribute()> Protected IndicatorA As Char = "0"c
    <IndicatorTypeAttribute()> Protected IndicatorB As Char = "0"c
    ''' <summary>
    ''' Form-side copy of the IK0000P record's fields, filled by populateFields and read by
    ''' populateBuffer.
    ''' </summary>
    <FixedDecimalType2Attribute(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private IKKJOR As Decimal
    <CharTypeAttribute(31)> Private IKKJOH As String
    Private IK0000P As DBFile
    ''' <summary>
    ''' Form-side copy of the memory file record; mRRN1 holds the running record number.
    ''' </summary>
    <FixedDecimalType2Attribute(4, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Private mNumer As Decimal
    <CharTypeAttribute(31)> Private mLysing As String
    <FixedDecimalType2Attribute(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private mRRN1 As Decimal
    Private MemKjorFile As MemoryFile
    <FixedDecimalType2Attribute(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private wlina As Decimal
    ''' <summary>
    ''' Relative record number of the selected grid row, used by ChainRRN.
    ''' </summary>
    <FixedDecimalType2Attribute(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Private cRRN1 As Decimal
    Private BakColorGrar As DataGridViewCellStyle
    Private BakcolorHvitur As DataGridViewCellStyle
    ''' <summary>
    ''' Fills the 31-character fields with blanks and creates both file objects with the arguments
    ''' shown, along with the two shared cell styles. The constructor depends on these styles
    ''' existing.
    ''' </summary>
    Private Sub CtorInitializeVariables()
        IKKJOH = "                               "
        IK0000P = New IK0000P_f(Me, "IBFIL/IK0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        mLysing = "                               "
        MemKjorFile = New MemKjorFile_f(Me)
        MemKjorFile.Open()
        Me.BakColorGrar = New DataGridViewCellStyle
        Me.BakcolorHvitur = New DataGridViewCellStyle
    End Sub

End Class    'Form
End Namespace
