' Maintains a keyed database file of numbered entries, each a 4-digit number with a 31-character
' description, through a Windows form. Records are copied sequentially into an in-memory file
' whose table is bound to the grid. A number typed in the search box repositions the database file
' and reloads the grid from that key. A context menu opens an edit panel in change, new or delete
' mode, and the matching button runs a keyed update, write or delete, then reloads. IHHVER and
' IHHVEH are shared with the nested file class, which copies them to and from the record buffer on
' each read and write; each outcome is tracked in a per-thread "%error" slot, and a timer closes
' the form after a spell without mouse movement.
Imports System.Threading
Imports ASNA.VisualRPG.Runtime
Imports ASNA.DataGate.Common
Imports ASNA.DataGate.Client

Namespace PelsaTix
Partial Public Class Hverfaskra : Inherits System.Windows.Forms.Form
  ' Indicator arrays
  <DimArrayType(New Integer() {100}), IndicatorType>
  Protected pg As Char()

  ' Indicators
  <IndicatorType>
  Protected ph As Char
  <IndicatorType>
  Protected pi As Char

  ' Variables
  <FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
  Private IHHVER As Decimal
  ''' <summary>
  ''' IHHVER and IHHVEH serve both as the search key and as the current record: every read of the
  ''' database file overwrites them, and every write sends them.
  ''' </summary>
  <CharType(31)>
  Private IHHVEH As String
  Private IH0000P As DBFile
  ''' <summary>
  ''' Row fields of the in-memory file; mRRN1 is the row number assigned by LoadGrid and later
  ''' handed to ChainRRN.
  ''' </summary>
  <FixedDecimalType2(4, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))>
  Private mNumer As Decimal
  <CharType(31)>
  Private mLysing As String
  <FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
  Private mRRN1 As Decimal
  Private MemFile As MemoryFile
  <FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
  Private wlina As Decimal
  ''' <summary>
  ''' Record number of the selected grid row, taken from its wRRN1 cell.
  ''' </summary>
  <FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
  Private cRRN1 As Decimal
  ''' <summary>
  ''' Shared row styles assigned by CellFormatting.
  ''' </summary>
  Private BakColorGrar As DataGridViewCellStyle
  Private BakcolorHvitur As DataGridViewCellStyle


#Region " Window Form Designer support code "

  Public Sub New()
    MyBase.New()

    '''''Initialize variables
    ph = "0"c
    pi = "0"c
    ' All 100 entries start as "0", the value the file calls below treat as no error.
    pg = New Char(99) {}
    Dim i As Integer
    For i = 0 To 99
      pg(i) = "0"c
    Next i

    AddHandler Load, New EventHandler(AddressOf Me.MainForm_Load)
    AddHandler FormClosing, New System.Windows.Forms.FormClosingEventHandler(AddressOf Me.MainForm_FormClosing)
    AddHandler MouseMove, New System.Windows.Forms.MouseEventHandler(AddressOf Me.Hverfaskra_MouseMove)

    ' InitializeFields must run before the BackColor lines, because it creates the two style
    ' objects they change, and before Load, which opens the files it builds.
    InitializeFields()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Colors of activated rows

    BakColorGrar.BackColor = Color.LightGray
    BakcolorHvitur.BackColor = Color.White

    Font = SystemFonts.IconTitleFont
    ' SystemEvents is static and keeps this handler, and so the form, until FormClosing removes
    ' it.
    AddHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, _
        New Microsoft.Win32.UserPreferenceChangedEventHandler(AddressOf SystemEvents_UserPreferenceChanged)
  End Sub
#End Region


  Private Sub MainForm_Load(sender As Object, e As EventArgs)
    CenterToScreen()
    ' Strt tekur form  mijuh skjnum

    Cursor = Cursors.WaitCursor
    ' Stillum tmastilingar.
    timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)

    ' Starts the idle countdown; mouse movement restarts it through UpDateTimer, and a tick closes
    ' the form.
    timer1.Start()
    IH0000P.Open(Globals.ValneroDB, CType(204, AccessMode), False, False, CType(0, ServerCursors))
    MemFile.Open()

    ' LoadGrid fills the memory file before its table is bound to the grid.
    LoadGrid()

    dataGridView.DataSource = MemFile.DataSet.Tables(0)
    Cursor = Cursors.Default

    tbxNumer.Focus()

  End Sub

  Private Sub SystemEvents_UserPreferenceChanged(sender As Object, e As Microsoft.Win32.UserPreferenceChangedEventArgs)
    If e.Category = Microsoft.Win32.UserPreferenceCategory.Window Then
      Font = SystemFonts.IconTitleFont
    End If
  End Sub
  ''' <summary>
  ''' A freshly built delegate still matches the one added in the constructor, because delegate
  ''' equality compares target and method.
  ''' </summary>
  Private Sub MainForm_FormClosing(sender As Object, e As FormClosingEventArgs)
    MemFile.Close()
    ' close the file
    IH0000P.Close()
    ' close the file
    RemoveHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, _
        New Microsoft.Win32.UserPreferenceChangedEventHandler(AddressOf SystemEvents_UserPreferenceChanged)
  End Sub

  Private Sub tbxNumer_TextChanged_1(sender As Object, e As EventArgs) Handles tbxNumer.TextChanged
    Dim numer As Decimal
    If HelperFunctions.CompareStrings(tbxNumer.Text, " ") <> 0 AndAlso Decimal.TryParse(tbxNumer.Text, numer) Then
      ' Only a number whose first character is 1 to 9 triggers a search. A leading 0, a blank or
      ' a letter leaves the grid as it is.
      If HelperFunctions.CompareStrings(HelperFunctions.DoBuiltInSubSt(tbxNumer.Text, 1, 1), FixedDecimal.ConvertToString(0D, 1, 0, False)) > 0 Then
        If HelperFunctions.CompareStrings(HelperFunctions.DoBuiltInSubSt(tbxNumer.Text, 1, 1), FixedDecimal.ConvertToString(9D, 1, 0, False)) <= 0 Then
          ' Example: "12" sets IHHVER to 12 and reloads the grid from key 12; "012" stops at the
          ' first-character test.
          IHHVER = FixedDecimal.Truncate(AVRConvert.ToDecimal(tbxNumer.Text), 4, 0, False)
          Refresh_Grid()
        End If
      End If
    End If

  End Sub

  ''' <summary>
  ''' Positions the database file by IHHVER and reloads the grid, so the listing starts at that key
  ''' rather than at the top.
  ''' </summary>
  Private Sub Refresh_Grid()
    ' The "%error" slot is reset, then set True if it already was or the call returned a non-"0"
    ' indicator; the same reset-then-merge pattern follows each file call below.
    Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
    Dim keyTable As DiskDataSets.Hverfaskra_IH0000P.IH0000P1.Key = CType(IH0000P, IH0000P_f).KeyIH0000P1
    keyTable.IHHVER = IHHVER
    keyTable.KeyPartCount = 1
    Dim indicator As Char = "0"c
    IH0000P.Seek("*FILE", CType(IH0000P, IH0000P_f).KeyIH0000P1, 47, indicator)
    Thread.SetData(Thread.GetNamedDataSlot("%error"), If(Not CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))), indicator <> "0"c, True))
    LoadGrid()
  End Sub

  ''' <summary>
  ''' Clears the memory file and copies records forward from the database file's current position
  ''' until end of file or 501 rows (count 0 to 500).
  ''' </summary>
  Private Sub LoadGrid()
    mRRN1 = 0D

    MemFile.DataSet.Clear()
    ' Clears all records from the table in the DataSet.
    For count As Integer = 0 To 500
      IH0000P.ReadSeq("*FILE", False, False)
      If IH0000P.IsEof Then
        Exit For
      End If
      ' ReadSeq has just refreshed IHHVER and IHHVEH through populateFields, so after the loop
      ' IHHVER holds the last record read.
      mNumer = IHHVER
      mLysing = IHHVEH
      ' Rows are numbered 1, 2, 3 in write order, which is the number LoadData later gives to
      ' ChainRRN.
      mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)
      MemFile.Write("MemFileFmt", pg)

    Next
  End Sub

  ''' <summary>
  ''' Acts only while the edit panel is visible (True converts to "1") and a row is selected;
  ''' otherwise the boxes keep their text.
  ''' </summary>
  Private Sub LoadData()
    If HelperFunctions.CompareStrings(Convert.ToString(Convert.ToInt32(groupbox1.Visible)), "1") = 0 AndAlso dataGridView.SelectedRows.Count > 0 Then
      cRRN1 = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridView.SelectedRows(0).Cells("wRRN1").Value.ToString()), 5, 0, False)


      ' ChainRRN reads that row back, and populateFields sets mNumer and mLysing, the description
      ' padded to 31 characters.
      MemFile.ChainRRN("*FILE", AVRConvert.ToInt32(cRRN1), False)

      txtwNumer.Text = FixedDecimal.ConvertToString(mNumer, 4, 0, False)
      txtwLysing.Text = mLysing.Trim()
    End If

  End Sub

  ''' <summary>
  ''' The number is truncated to 4 digits; the description is trimmed, then fitted to 31 characters.
  ''' </summary>
  Private Sub LoadFields()
    IHHVER = FixedDecimal.Truncate(AVRConvert.ToDecimal(txtwNumer.Text), 4, 0, False)
    IHHVEH = FixedString.AdjustRightLength(txtwLysing.Text.Trim(), 31)

  End Sub

  Private Sub btnChange_Click(sender As Object, e As EventArgs) Handles btnChange.Click
    IHHVER = FixedDecimal.Truncate(AVRConvert.ToDecimal(txtwNumer.Text), 4, 0, False)

    Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
    Dim keyTable As DiskDataSets.Hverfaskra_IH0000P.IH0000P1.Key = CType(IH0000P, IH0000P_f).KeyIH0000P1
    keyTable.IHHVER = IHHVER
    keyTable.KeyPartCount = 1
    Dim indicator As Char = "0"c
    IH0000P.ChainKey("*FILE", CType(IH0000P, IH0000P_f).KeyIH0000P1, False, indicator)

    Thread.SetData(Thread.GetNamedDataSlot("%error"), If(Not CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))), indicator <> "0"c, True))
    If IH0000P.IsFound Then
      ' LoadFields has to follow ChainKey, because the chain's populateFields would otherwise
      ' replace the edited description with the stored one.
      LoadFields()

      Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
      IH0000P.Update("*FILE", pg, indicator)

      Thread.SetData(Thread.GetNamedDataSlot("%error"), If(Not CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))), indicator <> "0"c, True))
      If CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
        MessageBox.Show(Me, "Ekki var hægt að breyta færslu !", "Uppfærsluvilla", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
      Else
        ' Refresh_Grid seeks on the updated number, so the grid reloads starting at that record.
        Refresh_Grid()

        Msg.Text = "Búið að uppfæra færsluna"
        groupbox1.Visible = False
      End If
    Else
      MessageBox.Show(Me, "Færsla fannst ekki ...", "Villa við uppfærslu á færslu", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
    End If


  End Sub

  Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
    LoadFields()

    Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
    Dim indicator As Char = "0"c
    ' A non-"0" indicator from Write shows the error box and leaves the panel open.
    IH0000P.Write("IH0000P1", pg, indicator)

    Thread.SetData(Thread.GetNamedDataSlot("%error"), If(Not CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))), indicator <> "0"c, True))
    If CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
      MessageBox.Show(Me, "Færslu ekki bætt við!", "Villa - Færsla þegar til", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
    Else
      Msg.Text = "Færsla var stofnuð"
      groupbox1.Visible = False

      Refresh_Grid()
    End If
  End Sub

  Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
    ' LoadFields supplies IHHVER, the only key part used by DeleteByKey.
    LoadFields()

    Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
    Dim keyTable As DiskDataSets.Hverfaskra_IH0000P.IH0000P1.Key = CType(IH0000P, IH0000P_f).KeyIH0000P1
    keyTable.IHHVER = IHHVER
    keyTable.KeyPartCount = 1
    Dim indicator As Char = "0"c
    IH0000P.DeleteByKey("IH0000P1", CType(IH0000P, IH0000P_f).KeyIH0000P1, indicator)

    Thread.SetData(Thread.GetNamedDataSlot("%error"), If(Not CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))), indicator <> "0"c, True))
    If CBool(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
      MessageBox.Show(Me, "Færslu ekki eytt !", "Villa - Fann ekki færsluna", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
    Else
      Msg.Text = "Færslu var eytt"
      groupbox1.Visible = False

      Refresh_Grid()
    End If
  End Sub

  Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
    Me.Close()
  End Sub

  Private Sub dataGridView_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dataGridView.CellMouseClick
    If dataGridView.CurrentRow IsNot Nothing Then
      ' Records the clicked row index, then LoadData reloads the boxes if the panel is open.
      wlina = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridView.CurrentRow.Index), 5, 0, False)
    End If

    LoadData()
  End Sub


  Private Sub dataGridView_MouseClick(sender As Object, e As MouseEventArgs) Handles dataGridView.MouseClick
    ' A plain click hides the edit panel; the menu items reopen it.
    groupbox1.Visible = False
    Msg.Text = "Hægri smella á valda línu = Valmynd"
  End Sub


  Private Sub toolStripMnuBreyta_Click(sender As Object, e As EventArgs) Handles toolStripMnuBreyta.Click
    ' Hr eru skilabo til notenda af framgangi mla
    groupbox1.Text = "Breyta færslu"
    ' The number stays locked because btnChange uses it as the key, so only the description can
    ' change.
    txtwNumer.Enabled = False
    txtwLysing.Enabled = True
    Msg.Text = "Nú er hægt að breyta gildinu"
    groupbox1.Visible = True
    ' The panel is shown before LoadData, which does nothing while it is hidden.
    LoadData()
    btnAdd.Visible = False
    btnChange.Visible = True
    btnDelete.Visible = False
  End Sub


  Private Sub dataGridView_DoubleClick(sender As Object, e As EventArgs) Handles dataGridView.DoubleClick


  End Sub

  Private Sub PoppuppMenu()

  End Sub


  Private Sub toolStripMnuNy_Click(sender As Object, e As EventArgs) Handles toolStripMnuNy.Click
    ' Hr eru skilabo til notenda af framgangi mla
    groupbox1.Text = "Stofna færslu"
    ' New mode skips LoadData; both boxes are blanked and unlocked.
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

  Private Sub toolStripMnyEyda_Click(sender As Object, e As EventArgs) Handles toolStripMnyEyda.Click
    ' Hr eru skilabo til notenda af framgangi mla
    groupbox1.Text = "Eyða færslu"
    ' Both boxes are locked, so the delete uses the values LoadData fills from the selected row.
    txtwNumer.Enabled = False
    txtwLysing.Enabled = False

    Msg.Text = "Staðfesta m.þ.a. smella á hnappinn"

    groupbox1.Visible = True
    LoadData()
    btnAdd.Visible = False
    btnChange.Visible = False
    btnDelete.Visible = True
  End Sub

  Private Sub dataGridView_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dataGridView.CellFormatting
    If HelperFunctions.CompareStrings(dataGridView.Columns(e.ColumnIndex).Name, "wNumer") = 0 Then
      If e.Value Is Nothing Then

        Return
      End If

      ' A wNumer cell whose text is exactly "7" gives its row the gray style and any other value
      ' gives white; a null value leaves the row unchanged.
      If HelperFunctions.CompareStrings(e.Value.ToString(), "7") = 0 Then
        dataGridView.Rows(e.RowIndex).DefaultCellStyle = BakColorGrar
      Else
        dataGridView.Rows(e.RowIndex).DefaultCellStyle = BakcolorHvitur
      End If
    End If

  End Sub

  Private Sub tbxNumer_GotFocus(sender As Object, e As EventArgs) Handles tbxNumer.GotFocus

    groupbox1.Visible = False
    Msg.Text = "Hægri smella á valda línu = Valmynd"
  End Sub

  Private Sub UpDateTimer()
    ' Disabling then enabling restarts the countdown, with the interval reread from
    ' Globals.xgblTimerTimi2.
    timer1.Enabled = False

    timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)

    timer1.Enabled = True
  End Sub

  Private Sub timer1_Tick(sender As Object, e As EventArgs) Handles timer1.Tick
    Me.Close()
  End Sub

  Private Sub Hverfaskra_MouseMove(sender As Object, e As MouseEventArgs)
    ' Attached to the form's own MouseMove, so only movement over the form surface, not over child
    ' controls, keeps it open.
    UpDateTimer()
  End Sub

  Private Sub InitializeFields()
    IHHVEH = "                               "
    IH0000P = New IH0000P_f(Me, "IBFIL/IH0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
    mLysing = "                               "
    MemFile = New MemFile_f(Me)
    MemFile.Open()
    BakColorGrar = New DataGridViewCellStyle()
    BakcolorHvitur = New DataGridViewCellStyle()
  End Sub

  ''' <summary>
  ''' Links the database record buffer to the form fields: populateBuffer copies IHHVER and IHHVEH
  ''' out before writes, and populateFields copies them back after reads.
  ''' </summary>
  Private Class IH0000P_f : Inherits DBFile
    Private buffer As DiskDataSets.Hverfaskra_IH0000P
    Private parent As Hverfaskra
    Public KeyIH0000P1 As DiskDataSets.Hverfaskra_IH0000P.IH0000P1.Key
    Public KezIH0000P1 As DiskDataSets.Hverfaskra_IH0000P.IH0000P1.Key

    Public Sub New(parent As Hverfaskra, fileName As String, which As String, openMode As Integer, recordFormat As String, commit As Boolean, blockRecords As Integer, fileAccess As String, fileLock As String, glQualifyName As String, manualCrud As Boolean, checkOpen As Boolean, errorHandler As Action)
      MyBase.New("IH0000P", fileName, which, openMode, recordFormat, commit, blockRecords, fileAccess, fileLock, glQualifyName, manualCrud, checkOpen, errorHandler)
      Me.parent = parent
    End Sub

    Protected Overrides Function allocateBuffer() As AdgDataSet


      buffer = New DiskDataSets.Hverfaskra_IH0000P()
      ' KeyIH0000P1 is created here, not in the constructor, and the form sets its IHHVER before
      ' each Seek, ChainKey or DeleteByKey.
      KeyIH0000P1 = New DiskDataSets.Hverfaskra_IH0000P.IH0000P1.Key()
      KezIH0000P1 = New DiskDataSets.Hverfaskra_IH0000P.IH0000P1.Key()
      Return buffer
    End Function

    Protected Overrides Sub populateBuffer(buffer_name As String)
      With buffer.IH0000P1Data
        .IHHVER = parent.IHHVER
        .IHHVEH = parent.IHHVEH

      End With
    End Sub

    Protected Overrides Sub populateBufferWithFields(buffer_name As String, fields As String())
      With buffer.IH0000P1Data
        Dim i As Integer = 0
        Do
          ' Names are uppercased in place in the caller's array; the loop reads index 0 before
          ' testing the length, so at least one name is expected.
          fields(i) = fields(i).ToUpper()
          i += 1
        Loop While i < fields.Length
        If Array.IndexOf(fields, "IHHVER") >= 0 Then

          .IHHVER = parent.IHHVER
        End If
        If Array.IndexOf(fields, "IHHVEH") >= 0 Then

          .IHHVEH = parent.IHHVEH
        End If

      End With
    End Sub

    Protected Overrides Sub populateFields()
      With buffer.IH0000P1Data
        parent.IHHVER = .IHHVER
        parent.IHHVEH = .IHHVEH

      End With
    End Sub

    Friend Overridable Sub ClearIH0000P1(nokeys As Boolean, noflds As Boolean)
      With parent
        If Not nokeys Then
          If noflds Then
          End If
          ' IHHVER is zeroed unless nokeys is True; IHHVEH is blanked in every case, as both
          ' noflds branches are empty.
          .IHHVER = 0D
        End If
        If noflds Then
        End If
        .IHHVEH = "                               "

      End With

    End Sub

  End Class

  Private Class MemFile_f : Inherits MemoryFile
    Private buffer As MemoryDataSets.Hverfaskra_MemFile

    Private parent As Hverfaskra

    Public Sub New(parent As Hverfaskra)
      MyBase.New("MemFile")
      Me.parent = parent
    End Sub

    Protected Overrides Function allocateBuffer() As AdgDataSet
      buffer = New MemoryDataSets.Hverfaskra_MemFile()

      Return buffer
    End Function


    Protected Overrides Sub populateBuffer(buffer_name As String)
      With buffer.MemFileFmtData
        .mNumer = parent.mNumer
        ' The description goes to the grid without trailing spaces and is padded back to 31
        ' characters by populateFields.
        .mLysing = parent.mLysing.TrimEnd()
        .mRRN1 = parent.mRRN1

      End With
    End Sub

    Protected Overrides Sub populateBufferWithFields(buffer_name As String, fields As String())
      With buffer.MemFileFmtData
        Dim i As Integer = 0
        Do
          fields(i) = fields(i).ToUpper()
          i += 1
        Loop While i < fields.Length
        If Array.IndexOf(fields, "MNUMER") >= 0 Then

          .mNumer = parent.mNumer
        End If
        If Array.IndexOf(fields, "MLYSING") >= 0 Then

          .mLysing = parent.mLysing.TrimEnd()
        End If
        If Array.IndexOf(fields, "MRRN1") >= 0 Then

          .mRRN1 = parent.mRRN1
        End If

      End With
    End Sub

    Protected Overrides Sub populateFields()
      With buffer.MemFileFmtData
        parent.mNumer = .mNumer
        parent.mLysing = FixedString.AdjustRightLength(.mLysing, 31)
        parent.mRRN1 = .mRRN1

      End With
    End Sub

    Friend Overridable Sub ClearMemFileFmt(nokeys As Boolean, noflds As Boolean)
      With parent
        ' All three row fields are reset only when noflds is True; nokeys is not consulted.
        If noflds Then
          .mNumer = 0D
          .mLysing = "                               "
          .mRRN1 = 0D
        End If

      End With

    End Sub

  End Class

End Class
End Namespace
