' Lists, adds, changes and deletes records of the database file AM0004P, each holding a
' 4-character key and two 30-character text fields. Records read from the database land in the
' form's fields, are copied into an in-memory file whose data set backs the grid, and the
' in-memory file is later reread by row number to fill the edit boxes. The two nested classes move
' values between the form's private fields and their record buffers: populateBuffer copies fields
' into a buffer before a write, and populateFields copies a buffer back after a read. Each
' database call folds its error indicator into a per-thread "%error" slot that the button handlers
' test. A timer closes the form after an idle interval, which mouse movement over the form
' restarts.
Imports ASNA.VisualRPG.Runtime
Imports ASNA.VisualRPG.Runtime.HelperFunctions
Imports ASNA.DataGate.Common
Imports System.Threading
Imports Microsoft.Win32

Namespace PelsaTix
Partial Public Class Sveitarfelag
#Region " - Declarations - "
    ''' <summary>
    ''' Flag characters passed to the file writes and updates; the constructor sets all 100 to "0".
    ''' </summary>
    <IndicatorType()>
    <DimArrayType(New Integer() {100})>
    Protected Indicators(99) As Char
    <IndicatorType()>
    Protected IndicatorA As Char = "0"c
    <IndicatorType()>
    Protected IndicatorB As Char = "0"c
    ''' <summary>
    ''' Fixed-width mirror of the AM0004P record (4, 30 and 30 characters); AM0004P_f reads and
    ''' writes these fields directly, so every database call works through them.
    ''' </summary>
    <CharType(4)>
    Private ASSVNR As String = "    "
    <CharType(30)>
    Private ASSVFE As String = "                              "
    <CharType(30)>
    Private ASSVTG As String = "                              "
    ''' <summary>
    ''' Built with Me as parent so its buffer methods can reach the private fields above; opened in
    ''' Load and closed in FormClosing.
    ''' </summary>
    Private AM0004P As DBFile = New AM0004P_f(Me, "AMFIL/AM0004P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)  '  AMFIL/AM0004P- ( Name: 'AM0004P1')
    ''' <summary>
    ''' Fields of one in-memory row; mRRN1 numbers the rows as LoadGrid writes them.
    ''' </summary>
    <CharType(4)>
    Private mSvfe As String = "    "
    <CharType(30)>
    Private mSveitarf As String = "                              "
    <CharType(30)>
    Private mSveittgf As String = "                              "
    <FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private mRRN1 As Decimal
    Private MemSvfe As MemoryFile = New MemSvfe_f(Me)  '  - ( Name: 'MemFileFmt')
    <FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private wlina As Decimal
    ''' <summary>
    ''' Row number taken from the selected grid row, used to chain back into the in-memory file.
    ''' </summary>
    <FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private cRRN1 As Decimal
    Private BakColorGrar As DataGridViewCellStyle = New DataGridViewCellStyle()
    Private BakcolorHvitur As DataGridViewCellStyle = New DataGridViewCellStyle()
#End Region

    Public Sub New()
        MyBase.New()
        For idx As Integer = 0 To 99
            Indicators(idx) = "0"c
        Next
        MemSvfe.Open()
        Me.InitializeComponent()

        BakColorGrar.BackColor = Color.LightGray
        BakcolorHvitur.BackColor = Color.White
        Me.Font = System.Drawing.SystemFonts.IconTitleFont
        ' SystemEvents is static and keeps a reference to this form until FormClosing removes the
        ' handler.
        AddHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf Me.SystemEvents_UserPreferenceChanged
    End Sub

    ''' <summary>
    ''' The database file must be open before LoadGrid reads it, and the grid is bound to table 0
    ''' only after LoadGrid has filled the memory file.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Display form in center of the screen

        CenterToScreen()
        Cursor = Cursors.WaitCursor

        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Start()

        AM0004P.Open(Globals.ValneroDB, CType(204, AccessMode), False, False, CType(0, ServerCursors))
        MemSvfe.Open()
        ' No Seek has run yet, so this first load reads from wherever the file is positioned after
        ' opening.
        LoadGrid()
        dataGridSvfe.DataSource = CType(MemSvfe.DataSet, DataSet).Tables(0)

        Cursor = Cursors.Default

        tbxSvfe.Focus()

    End Sub
    ''' <summary>
    ''' Keeps the form font in step with the system icon-title font when window preferences change.
    ''' </summary>
    Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As Object, ByVal e As Microsoft.Win32.UserPreferenceChangedEventArgs)
        If e.Category = UserPreferenceCategory.Window Then
            Me.Font = System.Drawing.SystemFonts.IconTitleFont
        End If
    End Sub
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        AM0004P.Close()
        ' Remove event handler.
        RemoveHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf Me.SystemEvents_UserPreferenceChanged
    End Sub
    ''' <summary>
    ''' Every keystroke fixes the typed key to 4 characters and repositions the grid on it.
    ''' </summary>
    Private Sub tbxSvfe_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxSvfe.TextChanged
        ASSVNR = FixedString.AdjustRightLength(tbxSvfe.Text, 4)

        Refresh_Grid()
    End Sub

    ''' <summary>
    ''' Builds a one-part key from ASSVNR only, positions the file with it, then lets LoadGrid read
    ''' forward from that point, so the grid shows records starting from the typed key.
    ''' </summary>
    Private Sub Refresh_Grid()

        ' Resetting the slot first means the value stored after the Seek reflects only this call;
        ' it is not tested here.
        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        Dim key As DataLinks.Cynelix_AM0004P.AM0004P1.Key = TryCast(AM0004P, AM0004P_f).KeyAM0004P1
        key.ASSVNR = ASSVNR
        key.KeyPartCount = 1
        Dim errorIndicator As Char = "0"c
        AM0004P.Seek("*FILE", TryCast(AM0004P, AM0004P_f).KeyAM0004P1, 47, errorIndicator)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse errorIndicator <> "0"c)
        LoadGrid()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid source: clears the memory data set, then reads the database file
    ''' sequentially from its current position.
    ''' </summary>
    Private Sub LoadGrid()

        ' Load grid

        mRRN1 = 0
        CType(MemSvfe.DataSet, DataSet).Clear()

        ' Runs at most 501 times (0 to 500 inclusive) and stops earlier at end of file, so the
        ' grid holds no more than 501 rows.
        For i As Integer = 0 To 500

            ' read next record

            AM0004P.ReadSeq("*FILE", False, False)
            If AM0004P.IsEof Then
                Exit For
            End If

            ' Load memory file
            mSvfe = ASSVNR
            mSveitarf = ASSVFE
            mSveittgf = ASSVTG

            ' Rows are numbered from 1: with three records read, mRRN1 becomes 1, 2 and 3 before
            ' each Write; the five-digit limit is never reached within 501 rows.
            mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)
            MemSvfe.Write("MemFileFmt", Indicators)
        Next i


    End Sub

    ''' <summary>
    ''' Acts only when the edit group box is visible (its Boolean converts to 1, compared as "1")
    ''' and a row is selected; the menu handlers make the box visible before calling this.
    ''' </summary>
    Private Sub LoadData()
        If CompareStrings(Convert.ToString(Convert.ToInt32(groupbox1.Visible)), Convert.ToString("1"c)) = 0 AndAlso dataGridSvfe.SelectedRows.Count > 0 Then
            ' The wRRN1 cell value selects which in-memory row to chain to.
            cRRN1 = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridSvfe.SelectedRows(0).Cells("wRRN1").Value.ToString), 5, 0, False)

            ' Chaining by row number refills mSvfe, mSveitarf and mSveittgf through
            ' MemSvfe_f.populateFields, padded back to 4, 30 and 30 characters.
            MemSvfe.ChainRRN("*FILE", AVRConvert.ToInt32(cRRN1), False)

            ' The key is shown untrimmed, while the two text fields are trimmed for editing.
            txtwSvfe.Text = mSvfe
            txtwSveitarf.Text = mSveitarf.Trim
            TxtwSveittgf.Text = mSveittgf.Trim

        End If
    End Sub

    ''' <summary>
    ''' Copies the edit boxes into the record fields at their fixed widths; the two text fields are
    ''' trimmed first so leading spaces do not carry into the record.
    ''' </summary>
    Private Sub LoadFields()

        ASSVNR = FixedString.AdjustRightLength(txtwSvfe.Text, 4)
        ASSVFE = FixedString.AdjustRightLength(txtwSveitarf.Text.Trim, 30)
        ASSVTG = FixedString.AdjustRightLength(TxtwSveittgf.Text.Trim, 30)

    End Sub

    ''' <summary>
    ''' Re-reads the record by the key in txtwSvfe, which is disabled in change mode and so still
    ''' holds the key LoadData put there.
    ''' </summary>
    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        ASSVNR = FixedString.AdjustRightLength(txtwSvfe.Text, 4)

        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        Dim key As DataLinks.Cynelix_AM0004P.AM0004P1.Key = TryCast(AM0004P, AM0004P_f).KeyAM0004P1
        key.ASSVNR = ASSVNR
        key.KeyPartCount = 1
        Dim errorIndicator As Char = "0"c
        ' A found record overwrites ASSVNR, ASSVFE and ASSVTG, so LoadFields must run after this
        ' call; in the other order the edited values would be lost before Update.
        AM0004P.ChainKey("*FILE", TryCast(AM0004P, AM0004P_f).KeyAM0004P1, False, errorIndicator)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse errorIndicator <> "0"c)
        If AM0004P.IsFound Then
            LoadFields()

            ' Cleared again so the result tested below reflects only the Update.
            Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
            AM0004P.Update("*FILE", Indicators, errorIndicator)
            Thread.SetData(Thread.GetNamedDataSlot("%error"), CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse errorIndicator <> "0"c)
            If CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
                MessageBox.Show(Me, "Ekki var hægt að breyta færslu !", "Uppfærsluvilla", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Else

                ' Repositions the grid on ASSVNR, the key of the record just changed.
                Refresh_Grid()
                Msg.Text = "Búið að uppfæra færsluna"
                groupbox1.Visible = False
            End If
        Else
            MessageBox.Show(Me, "Færsla fannst ekki ...", "Villa við uppfærslu á færslu", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
        End If

    End Sub

    ''' <summary>
    ''' Writes a new record built entirely from the edit boxes; any error indicator from the write
    ''' is reported with the duplicate-record message.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        LoadFields()

        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        Dim errorIndicator As Char = "0"c
        ' AM0004P_f.populateBuffer copies all three fields into the buffer before this write.
        AM0004P.Write("AM0004P1", Indicators, errorIndicator)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse errorIndicator <> "0"c)
        If CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
            MessageBox.Show(Me, "Færslu ekki bætt við!", "Villa - Færsla þegar til", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else
            Msg.Text = "Færsla var stofnuð"
            groupbox1.Visible = False
            Refresh_Grid()
        End If

    End Sub

    ''' <summary>
    ''' Deletes by the key in the disabled txtwSvfe box that LoadData filled from the selected row.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        LoadFields()

        Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
        Dim key As DataLinks.Cynelix_AM0004P.AM0004P1.Key = TryCast(AM0004P, AM0004P_f).KeyAM0004P1
        key.ASSVNR = ASSVNR
        key.KeyPartCount = 1
        Dim errorIndicator As Char = "0"c
        AM0004P.DeleteByKey("AM0004P1", TryCast(AM0004P, AM0004P_f).KeyAM0004P1, errorIndicator)
        Thread.SetData(Thread.GetNamedDataSlot("%error"), CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse errorIndicator <> "0"c)
        If CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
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
    ''' Notes the clicked row index and fills the edit boxes, which happens only while the group box
    ''' is visible.
    ''' </summary>
    Private Sub dataGridSvfe_CellMouseClick(ByVal sender As Object, ByVal e As Windows.Forms.DataGridViewCellMouseEventArgs) Handles dataGridSvfe.CellMouseClick

        If dataGridSvfe.CurrentRow IsNot Nothing Then
            wlina = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridSvfe.CurrentRow.Index), 5, 0, False)
        End If
        LoadData()

    End Sub


    ''' <summary>
    ''' A plain click on the grid hides the edit box and prompts the user to right-click a row for
    ''' the menu.
    ''' </summary>
    Private Sub dataGridSvfe_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dataGridSvfe.MouseClick
        groupbox1.Visible = False
        Msg.Text = "Hægri smella á valda línu = Valmynd"

    End Sub

    ''' <summary>
    ''' Change mode: the key box is locked so btnChange looks up the same record that was loaded.
    ''' </summary>
    Private Sub toolStripMnuBreyta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMnuBreyta.Click
        groupbox1.Text = "Breyta póstfangi"

        txtwSvfe.Enabled = False
        txtwSveitarf.Enabled = True
        TxtwSveittgf.Enabled = True
        Msg.Text = "Nú er hægt að breyta gildinu"
        ' Must be visible before LoadData, which does nothing while the box is hidden.
        groupbox1.Visible = True

        LoadData()

        txtwSveitarf.SelectAll()
        txtwSveitarf.Focus()
        btnAdd.Visible = False
        btnChange.Visible = True
        btnDelete.Visible = False

    End Sub

    ''' <summary>
    ''' Add mode: the boxes start as single spaces, which LoadFields trims or pads to blank
    ''' fixed-width fields if left unchanged.
    ''' </summary>
    Private Sub toolStripMnuNy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMnuNy.Click
        groupbox1.Text = "Stofna sveitarfélag"
        txtwSvfe.Text = " "
        txtwSveitarf.Text = " "
        TxtwSveittgf.Text = " "

        txtwSvfe.Enabled = True
        txtwSveitarf.Enabled = True
        TxtwSveittgf.Enabled = True
        Msg.Text = "Settu inn ný gildi í svæðin"
        groupbox1.Visible = True

        txtwSvfe.SelectAll()
        txtwSvfe.Focus()
        btnAdd.Visible = True
        btnChange.Visible = False
        btnDelete.Visible = False

    End Sub

    ''' <summary>
    ''' Delete mode: all boxes are read-only and show the selected row, which btnDelete then uses as
    ''' the key.
    ''' </summary>
    Private Sub toolStripMnyEyda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripMnyEyda.Click
        groupbox1.Text = "Eyða póstnúmeri"
        txtwSvfe.Enabled = False
        txtwSveitarf.Enabled = False
        TxtwSveittgf.Enabled = False
        Msg.Text = "Staðfesta m.þ.a. smella á hnappinn"
        groupbox1.Visible = True

        LoadData()

        btnAdd.Visible = False
        btnChange.Visible = False
        btnDelete.Visible = True

    End Sub


    Private Sub dataGridSvfe_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dataGridSvfe.CellFormatting

    End Sub

    ''' <summary>
    ''' Disabling and re-enabling restarts the countdown from the full interval taken from the
    ''' global setting.
    ''' </summary>
    Private Sub UpDateTimer()
        timer1.Enabled = False
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Fires only if no MouseMove over the form has restarted the timer within the interval; mouse
    ''' movement over child controls raises their own events, not the form's.
    ''' </summary>
    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick
        Me.Close()
    End Sub

    Private Sub Sveitarfelag_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        UpDateTimer()
    End Sub

    ''' <summary>
    ''' Binds the AM0004P record format to the parent's ASSV fields and carries the key objects used
    ''' for keyed access.
    ''' </summary>
    Private Class AM0004P_f
        Inherits DBFile

        Private buffer As DataLinks.Cynelix_AM0004P
        Private parent As Sveitarfelag

        ''' <summary>
        ''' One key object reused by every keyed call; each caller sets ASSVNR and KeyPartCount = 1
        ''' just before the call.
        ''' </summary>
        Public KeyAM0004P1 As DataLinks.Cynelix_AM0004P.AM0004P1.Key
        Public KezAM0004P1 As DataLinks.Cynelix_AM0004P.AM0004P1.Key

        Public Sub New _
            (ByVal parent As Sveitarfelag, _
            ByVal file As String, _
            ByVal control As String, _
            ByVal blockSize As Int32, _
            ByVal globalName As String, _
            ByVal user As Boolean, _
            ByVal openOpts As Int32, _
            ByVal keyField As String, _
            ByVal formatName As String, _
            ByVal fileOrigin As String, _
            ByVal indexOnly As Boolean, _
            ByVal [writeOnly] As Boolean, _
            ByVal onOpen As System.Action _
            )
            MyBase.New("AM0004P", file, control, blockSize, globalName, user, openOpts, keyField, formatName, fileOrigin, indexOnly, [writeOnly], onOpen)
            Me.parent = parent
        End Sub

        ''' <summary>
        ''' Creates the record buffer together with the key objects, so the keys exist once the
        ''' buffer has been allocated.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As Global.ASNA.DataGate.Client.AdgDataSet
            buffer = New DataLinks.Cynelix_AM0004P()
            KeyAM0004P1 = New DataLinks.Cynelix_AM0004P.AM0004P1.Key()
            KezAM0004P1 = New DataLinks.Cynelix_AM0004P.AM0004P1.Key()
            Return buffer
        End Function

        ''' <summary>
        ''' Copies all three fields regardless of the format name passed in.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)

            With buffer.RecordFormat
                .ASSVNR = parent.ASSVNR
                .ASSVFE = parent.ASSVFE
                .ASSVTG = parent.ASSVTG
            End With
        End Sub

        ''' <summary>
        ''' Upper-cases the caller's names in place, then copies only the fields named; the loop
        ''' body runs before its test, so an empty array makes index 0 out of range.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields _
            (ByVal format As String, _
            ByVal fieldNames As String())

            With buffer.RecordFormat

                Dim i As Int32 = 0
                Do
                    fieldNames(i) = fieldNames(i).ToUpper()
                    i += 1
                Loop While i < fieldNames.Length

                If Array.IndexOf(fieldNames, "ASSVNR") >= 0 Then
                    .ASSVNR = parent.ASSVNR
                End If

                If Array.IndexOf(fieldNames, "ASSVFE") >= 0 Then
                    .ASSVFE = parent.ASSVFE
                End If

                If Array.IndexOf(fieldNames, "ASSVTG") >= 0 Then
                    .ASSVTG = parent.ASSVTG
                End If
            End With
        End Sub

        ''' <summary>
        ''' Runs after a read and is what makes ReadSeq and ChainKey overwrite the parent's ASSV
        ''' fields.
        ''' </summary>
        Protected Overrides Sub populateFields()

            With buffer.RecordFormat
                parent.ASSVNR = .ASSVNR
                parent.ASSVFE = .ASSVFE
                parent.ASSVTG = .ASSVTG
            End With
        End Sub

        ''' <summary>
        ''' Blanks the record fields; forBlank = True keeps the key, and both formatOnly branches
        ''' set the same blanks.
        ''' </summary>
        Friend Sub ClearAM0004P1(ByVal forBlank As Boolean, ByVal formatOnly As Boolean)

            With parent
                If Not forBlank Then
                    If formatOnly Then
                        .ASSVNR = "    "
                    Else
                        .ASSVNR = "    "
                    End If
                End If

                If formatOnly Then
                    .ASSVFE = "                              "
                Else
                    .ASSVFE = "                              "
                End If

                If formatOnly Then
                    .ASSVTG = "                              "
                Else
                    .ASSVTG = "                              "
                End If
            End With
        End Sub

    End Class

    ''' <summary>
    ''' Binds the in-memory row format to the parent's m fields; its data set is the grid's data
    ''' source.
    ''' </summary>
    Private Class MemSvfe_f
        Inherits MemoryFile

        Private buffer As MemoryFileFormats.Sveitarfelag_MemSvfe
        Private parent As Sveitarfelag

        Public Sub New(ByVal parent As Sveitarfelag)
            MyBase.New("MemSvfe")
            Me.parent = parent
        End Sub

        Protected Overrides Function allocateBuffer() As Global.ASNA.DataGate.Client.AdgDataSet
            buffer = New MemoryFileFormats.Sveitarfelag_MemSvfe()
            Return buffer
        End Function

        ''' <summary>
        ''' Trailing spaces are trimmed on the way in, so a key "12" padded to 4 characters is
        ''' stored as "12".
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)

            With buffer.MemFileFmtRecord
                .mSvfe = parent.mSvfe.TrimEnd()
                .mSveitarf = parent.mSveitarf.TrimEnd()
                .mSveittgf = parent.mSveittgf.TrimEnd()
                .mRRN1 = parent.mRRN1
            End With
        End Sub

        Protected Overrides Sub populateBufferWithFields _
            (ByVal format As String, _
            ByVal fieldNames As String())

            With buffer.MemFileFmtRecord

                Dim i As Int32 = 0
                Do
                    fieldNames(i) = fieldNames(i).ToUpper()
                    i += 1
                Loop While i < fieldNames.Length

                If Array.IndexOf(fieldNames, "MSVFE") >= 0 Then
                    .mSvfe = parent.mSvfe.TrimEnd()
                End If

                If Array.IndexOf(fieldNames, "MSVEITARF") >= 0 Then
                    .mSveitarf = parent.mSveitarf.TrimEnd()
                End If

                If Array.IndexOf(fieldNames, "MSVEITTGF") >= 0 Then
                    .mSveittgf = parent.mSveittgf.TrimEnd()
                End If

                If Array.IndexOf(fieldNames, "MRRN1") >= 0 Then
                    .mRRN1 = parent.mRRN1
                End If
            End With
        End Sub

        ''' <summary>
        ''' Restores fixed widths on the way out, so "12" read back becomes a 4-character value
        ''' again and the 30-character fields are padded the same way.
        ''' </summary>
        Protected Overrides Sub populateFields()

            With buffer.MemFileFmtRecord
                parent.mSvfe = FixedString.AdjustRightLength(.mSvfe, 4)
                parent.mSveitarf = FixedString.AdjustRightLength(.mSveitarf, 30)
                parent.mSveittgf = FixedString.AdjustRightLength(.mSveittgf, 30)
                parent.mRRN1 = .mRRN1
            End With
        End Sub

        ''' <summary>
        ''' Clears only when formatOnly is True; forBlank has no effect here.
        ''' </summary>
        Friend Sub ClearMemFileFmt(ByVal forBlank As Boolean, ByVal formatOnly As Boolean)

            With parent
                If formatOnly Then
                    .mSvfe = "    "
                    .mSveitarf = "                              "
                    .mSveittgf = "                              "
                    .mRRN1 = 0
                End If
            End With
        End Sub

    End Class

End Class
End Namespace
