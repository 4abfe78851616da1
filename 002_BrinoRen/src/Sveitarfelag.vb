' A Windows form that lists records from a database file in a grid and lets the user add, change
' and delete them by a four-character key. Load opens the database file and a memory file, and
' LoadGrid copies records from the database file into the memory file, whose table the grid shows.
' The form fields ASSVNR/ASSVFE/ASSVTG and mSvfe/mSveitarf/mSveittgf/mRRN1 are shared state: the
' nested AM0004P and MemSvfe classes copy them into their record buffers before writes and back
' out after reads. Each I/O call ORs its status into the thread's "%error" data slot, and a timer
' closes the form once its interval passes after the last grid load.
Imports System.Environment
Imports Microsoft.Win32
Imports System.Threading
Imports ASNA.VisualRPG.Runtime
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Partial Public Class Sveitarfelag
  ''' <summary>
  ''' Filled with '0' characters in the constructor and passed as the array argument to every Write
  ''' and Update call on both files.
  ''' </summary>
  Protected nArray(99) As Char
  Protected Error_Comes As Char = Chr(48)
  Protected Error_Noerror As Char = Chr(48)

  ''' <summary>
  ''' Form-side copies of the record fields, kept at widths 4, 30 and 30. AM0004P copies them into
  ''' its buffer before a write and overwrites them after each read, so they must be set just before
  ''' any write.
  ''' </summary>
  Private ASSVNR As String
  Private ASSVFE As String
  Private ASSVTG As String
  Private AM0004PFile As DBFile

  ''' <summary>
  ''' Form-side copies of the memory-file fields. MemSvfe trims trailing blanks when writing them
  ''' and pads them back to 4/30/30 when reading.
  ''' </summary>
  Private mSvfe As String
  Private mSveitarf As String
  Private mSveittgf As String
  Private mRRN1 As Decimal
  Private MemSvfeFile As MemoryFile

  ''' <summary>
  ''' wlina holds the clicked grid row index; cRRN1 holds the record number read from the selected
  ''' row and used to chain into the memory file.
  ''' </summary>
  Private wlina As Decimal
  Private cRRN1 As Decimal
  Private BakColorGrar As DataGridViewCellStyle
  Private BakcolorHvitur As DataGridViewCellStyle

  ''' <summary>
  ''' The database file must be open before LoadGrid reads from it, and the grid is bound to table 0
  ''' only after LoadGrid has filled the dataset.
  ''' </summary>
  Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Me.CenterToScreen()
    Cursor = Cursors.WaitCursor

    ' Tick closes the form, so this interval is how long the form stays open without a grid
    ' reload; UpDateTimer restarts it on every load.
    timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
    timer1.Start()

    AM0004PFile.Open(Globals.FerliDB, CType(204, AccessMode), False, False, CType(0, ServerCursors))
    MemSvfeFile.Open()

    LoadGrid()

    dataGridSvfe.DataSource = CType(MemSvfeFile.DataSet, DataSet).Tables(0)

    Cursor = Cursors.Default

    tbxSvfe.Focus()

  End Sub

  ''' <summary>
  ''' Keeps the form font in step with the system icon title font whenever window-related
  ''' preferences change.
  ''' </summary>
  Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As Object, ByVal e As UserPreferenceChangedEventArgs)

    If (e.Category = UserPreferenceCategory.Window) Then
      Font = SystemFonts.IconTitleFont
    End If

  End Sub

  ''' <summary>
  ''' The order matters here: InitialzeVariables creates the two cell styles that are coloured just
  ''' below. The handler goes on a static event, so FormClosing must remove it or the event would
  ''' keep the closed form reachable.
  ''' </summary>
  Public Sub New()
    For index As Integer = 0 To 99
      nArray(index) = "0"c
    Next

    InitialzeVariables()
    InitializeComponent()

    BakColorGrar.BackColor = Color.LightGray
    BakcolorHvitur.BackColor = Color.White
    Font = SystemFonts.IconTitleFont

    AddHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
  End Sub

  Private Sub MainForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    AM0004PFile.Close()

    RemoveHandler SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
  End Sub

#Region "handlers - Form"

  ''' <summary>
  ''' Each keystroke fits the search text to 4 characters and reloads the grid starting from that
  ''' key.
  ''' </summary>
  Private Sub tbxSvfe_TextChanged_1(sender As Object, e As EventArgs) Handles tbxSvfe.TextChanged

    ASSVNR = FixedString.AdjustRightLength(tbxSvfe.Text, 4)

    Refresh_Grid()

  End Sub

#End Region

#Region "Routines - Form1"

  ''' <summary>
  ''' Clears the error slot, builds a one-part key from ASSVNR and seeks with it, recording any
  ''' status other than '0' as an error. The flag is not checked here: the grid reloads from
  ''' wherever the file now stands, and the add, change and delete handlers rely on this call to
  ''' show their result.
  ''' </summary>
  Private Sub Refresh_Grid()
    Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
    Dim key As DiskBuffers.Sveitarfelag_AM0004P.AM0004P1.Key = CType(AM0004PFile, AM0004P).KeyAM0004P1
    key.ASSVNR = ASSVNR
    key.KeyPartCount = 1
    Dim status As Char = "0"c
    ' The ReadSeq calls in LoadGrid read sequentially from the file position this Seek leaves.
    AM0004PFile.Seek("*FILE", key, 47, status)
    Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse status <> "0"c)
    LoadGrid()
  End Sub

  ''' <summary>
  ''' Restarts the close timer, resets the row counter and empties the memory dataset, then refills
  ''' it from the database file's current position.
  ''' </summary>
  Private Sub LoadGrid()

    UpDateTimer()

    mRRN1 = 0D
    CType(MemSvfeFile.DataSet, DataSet).Clear()

    ' Runs for count 0 through 500, giving at most 501 rows. With 600 records after the key, only
    ' the first 501 appear; with fewer, IsEof ends the loop early.
    For count As Integer = 0 To 500

      ' After the read, AM0004P.populateFields has loaded ASSVNR/ASSVFE/ASSVTG from the record, so
      ' they are copied into the m fields next.
      AM0004PFile.ReadSeq("*FILE", False, False)

      If AM0004PFile.IsEof Then
        Exit For
      End If

      mSvfe = ASSVNR
      mSveitarf = ASSVFE
      mSveittgf = ASSVTG

      ' with MemSvfe-Fields
      mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)

      ' Write takes its values from the m fields through MemSvfe.populateBuffer, so the copies and
      ' the counter step above must come first. mRRN1 numbers the rows 1, 2, 3 and so on.
      MemSvfeFile.Write("MemFileFmt", nArray)

    Next

  End Sub
  ''' <summary>
  ''' Acts only while the edit group box is visible: Visible converts to 1 or 0, and that is
  ''' compared as a string with "1". The caller needs a selected grid row, because SelectedRows(0)
  ''' is read directly.
  ''' </summary>
  Private Sub LoadData()
    If HelperFunctions.CompareStrings(Convert.ToString(Convert.ToInt32(groupbox1.Visible)), Convert.ToString("1"c)) = 0 Then
      Dim row As DataGridViewRow = dataGridSvfe.SelectedRows(0)
      ' The cell value is truncated to a 5-digit integer and used as the memory file's record
      ' number. ChainRRN then refills the m fields through populateFields, which the text boxes
      ' display.
      cRRN1 = FixedDecimal.Truncate(AVRConvert.ToDecimal(row.Cells.Item("wRRN1").Value.ToString), 5, 0, False)

      MemSvfeFile.ChainRRN("*FILE", AVRConvert.ToInt32(cRRN1), False)

      'Load fields
      txtwSvfe.Text = mSvfe
      txtwSveitarf.Text = mSveitarf.Trim
      TxtwSveittgf.Text = mSveittgf.Trim

    End If
  End Sub

  ''' <summary>
  ''' Moves the edit boxes into the record fields at fixed widths, trimming the two names first. It
  ''' must run before Write or Update so that populateBuffer picks up the edited values.
  ''' </summary>
  Private Sub LoadFields()
    ASSVNR = FixedString.AdjustRightLength(txtwSvfe.Text, 4)
    ASSVFE = FixedString.AdjustRightLength(txtwSveitarf.Text.Trim, 30)
    ASSVTG = FixedString.AdjustRightLength(TxtwSveittgf.Text.Trim, 30)
  End Sub

#End Region

  Private Sub btnChange_Click(sender As Object, e As EventArgs) Handles btnChange.Click

    ASSVNR = FixedString.AdjustRightLength(txtwSvfe.Text, 4)

    Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
    Dim key As DiskBuffers.Sveitarfelag_AM0004P.AM0004P1.Key = CType(AM0004PFile, AM0004P).KeyAM0004P1
    key.ASSVNR = ASSVNR
    key.KeyPartCount = 1
    Dim status As Char = "0"c
    ' A successful chain overwrites ASSVNR/ASSVFE/ASSVTG with the stored record, which is why
    ' LoadFields runs only after IsFound is checked.
    AM0004PFile.ChainKey("*FILE", key, False, status)
    Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse status <> "0"c)

    If AM0004PFile.IsFound Then

      LoadFields()

      ' The slot is reset so that only the Update status decides the message. On success,
      ' Refresh_Grid reseeks from the same key, so the list starts at the changed record.
      Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
      AM0004PFile.Update("*FILE", nArray, status)
      Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse status <> "0"c)

      If Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
        MessageBox.Show(Me, "Ekki var hægt að breyta færslu !", "Uppfærsluvilla", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
      Else

        Refresh_Grid()

        Msg.Text = "Búið að uppfæra færsluna"
        groupbox1.Visible = False
      End If
    Else
      MessageBox.Show(Me, "Færsla fannst ekki ...", "Villa við uppfærslu á færslu", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
    End If

  End Sub

  ''' <summary>
  ''' Writes a new record from the edit boxes. Any status other than '0' shows the error box and
  ''' leaves the group box open for correction.
  ''' </summary>
  Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click

    LoadFields()
    Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
    Dim status As Char = "0"c
    AM0004PFile.Write("AM0004P1", nArray, status)
    Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse status <> "0"c)

    If Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
      MessageBox.Show(Me, "Færslu ekki bætt við!", "Villa - Færsla þegar til", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
    Else
      Msg.Text = "Færsla var stofnuð"
      groupbox1.Visible = False
      Refresh_Grid()

    End If

  End Sub

  ''' <summary>
  ''' Deletes by the key in txtwSvfe, which LoadData filled from the selected row. LoadFields sets
  ''' ASSVNR from that box before the key is built.
  ''' </summary>
  Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

    LoadFields()
    Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
    Dim key As DiskBuffers.Sveitarfelag_AM0004P.AM0004P1.Key = CType(AM0004PFile, AM0004P).KeyAM0004P1
    key.ASSVNR = ASSVNR
    key.KeyPartCount = 1
    Dim status As Char = "0"c
    AM0004PFile.DeleteByKey("AM0004P1", key, status)
    Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse status <> "0"c)
    If Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
      MessageBox.Show(Me, "Færslu ekki eytt !", "Villa - Fann ekki færsluna", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
    Else
      Msg.Text = "Færslu var eytt"
      groupbox1.Visible = False
      Refresh_Grid()
    End If

  End Sub

  Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
    Close()
  End Sub

  Private Sub dataGridSvfe_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dataGridSvfe.CellMouseClick
    ' Stores the clicked row index. LoadData then refreshes the edit boxes only if the group box
    ' is already open.
    wlina = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridSvfe.CurrentRow.Index), 5, 0, False)
    LoadData()
  End Sub

  Private Sub dataGridSvfe_MouseClick(sender As Object, e As MouseEventArgs) Handles dataGridSvfe.MouseClick

    groupbox1.Visible = False
    Msg.Text = "Hægri smella á valda línu = Valmynd"

  End Sub

  ''' <summary>
  ''' The key box is disabled so that a change cannot alter the record's key. The group box is made
  ''' visible before LoadData because LoadData does nothing while it is hidden.
  ''' </summary>
  Private Sub toolStripMnuBreyta_Click(sender As Object, e As EventArgs) Handles toolStripMnuBreyta.Click

    groupbox1.Text = "Breyta póstfangi"

    txtwSvfe.Enabled = False
    txtwSveitarf.Enabled = True
    TxtwSveittgf.Enabled = True

    Msg.Text = "Nú er hægt að breyta gildinu"

    groupbox1.Visible = True

    LoadData()

    txtwSveitarf.SelectAll()
    txtwSveitarf.Focus()

    btnAdd.Visible = False
    btnChange.Visible = True
    btnDelete.Visible = False

  End Sub

  Private Sub toolStripMnuNy_Click(sender As Object, e As EventArgs) Handles toolStripMnuNy.Click

    groupbox1.Text = "Stofna sveitarfélag"

    ' The boxes start as a single blank; LoadFields later fits whatever is typed to the fixed
    ' widths.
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
  ''' All boxes are disabled, so a delete uses exactly the record LoadData loads from the selected
  ''' row.
  ''' </summary>
  Private Sub toolStripMnyEyda_Click(sender As Object, e As EventArgs) Handles toolStripMnyEyda.Click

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

  Private Sub dataGridSvfe_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dataGridSvfe.CellFormatting

  End Sub

  ''' <summary>
  ''' Disabling and then re-enabling restarts the countdown, so the timer measures time since the
  ''' last grid load.
  ''' </summary>
  Private Sub UpDateTimer()
    timer1.Enabled = False
    timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
    timer1.Enabled = True
  End Sub

  ''' <summary>
  ''' Closing here also runs FormClosing, which closes the database file and removes the preference
  ''' handler.
  ''' </summary>
  Private Sub timer1_Tick(sender As Object, e As EventArgs) Handles timer1.Tick
    Close()
  End Sub

  ''' <summary>
  ''' The blank strings set the fixed widths of 4 and 30 characters. Both file objects are given
  ''' this form as owner, so their buffer callbacks read and write these fields.
  ''' </summary>
  Private Sub InitialzeVariables()

    'AM0004P
    ASSVNR = "    "
    ASSVFE = "                              "
    ASSVTG = "                              "

    AM0004PFile = New AM0004P(Me, "AMFIL/AM0004P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

    mSvfe = "    "
    mSveitarf = "                              "
    mSveittgf = "                              "

    MemSvfeFile = New MemSvfe(Me)
    MemSvfeFile.Open()

    BakColorGrar = New DataGridViewCellStyle
    BakcolorHvitur = New DataGridViewCellStyle

  End Sub

  ''' <summary>
  ''' Binds the database record format to the form's three fields. allocateBuffer creates the buffer
  ''' and two key objects, populateBuffer copies form to record before writes, populateFields copies
  ''' record to form after reads, and the WithFields variant copies only the listed fields.
  ''' </summary>
  Private Class AM0004P
    Inherits DBFile

    Private buffer As DiskBuffers.Sveitarfelag_AM0004P
    Private parent As Sveitarfelag
    Public KeyAM0004P1 As DiskBuffers.Sveitarfelag_AM0004P.AM0004P1.Key
    Public KezAM0004P1 As DiskBuffers.Sveitarfelag_AM0004P.AM0004P1.Key

    Public Sub New(owner As Sveitarfelag, fileName As String, memberName As String, waitTime As Integer, formatName As String, shareOpen As Boolean, blockSize As Integer, commitLevel As String, importLevel As String, nameStyle As String, userOpen As Boolean, implicitOpen As Boolean, openCallback As Action)
      MyBase.New("AM0004P", fileName, memberName, waitTime, formatName, shareOpen, blockSize, commitLevel, importLevel, nameStyle, userOpen, implicitOpen, openCallback)
      parent = owner
    End Sub

    Protected Overrides Function allocateBuffer() As AdgDataSet
      buffer = New DiskBuffers.Sveitarfelag_AM0004P()
      KeyAM0004P1 = New DiskBuffers.Sveitarfelag_AM0004P.AM0004P1.Key()
      KezAM0004P1 = New DiskBuffers.Sveitarfelag_AM0004P.AM0004P1.Key()
      Return buffer
    End Function

    Protected Overrides Sub populateBuffer(formatName As String)
      Dim record As DiskBuffers.Sveitarfelag_AM0004P.AM0004P1 = buffer.Record
      Dim form As Sveitarfelag = parent
      record.ASSVNR = form.ASSVNR
      record.ASSVFE = form.ASSVFE
      record.ASSVTG = form.ASSVTG
    End Sub

    ''' <summary>
    ''' The field names are upper-cased in place, so matching ignores case and the caller's array
    ''' comes back modified.
    ''' </summary>
    Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
      Dim record As DiskBuffers.Sveitarfelag_AM0004P.AM0004P1 = buffer.Record
      Dim form As Sveitarfelag = parent
      Dim index As Integer = 0
      Do
        fieldNames(index) = fieldNames(index).ToUpper()
        index += 1
      Loop While index < fieldNames.Length
      If Not (Array.IndexOf(fieldNames, "ASSVNR") < 0) Then
        record.ASSVNR = form.ASSVNR
      End If
      If Not (Array.IndexOf(fieldNames, "ASSVFE") < 0) Then
        record.ASSVFE = form.ASSVFE
      End If
      If Not (Array.IndexOf(fieldNames, "ASSVTG") < 0) Then
        record.ASSVTG = form.ASSVTG
      End If
    End Sub

    Protected Overrides Sub populateFields()
      Dim record As DiskBuffers.Sveitarfelag_AM0004P.AM0004P1 = buffer.Record
      Dim form As Sveitarfelag = parent
      form.ASSVNR = record.ASSVNR
      form.ASSVFE = record.ASSVFE
      form.ASSVTG = record.ASSVTG
    End Sub

    ''' <summary>
    ''' Blanks the non-key fields to their fixed widths, and also blanks the key unless keepKeys is
    ''' set.
    ''' </summary>
    Friend Overrides Sub ClearAM0004P1(keepKeys As Boolean, resetValues As Boolean)
      Dim form As Sveitarfelag = parent
      If Not keepKeys Then
        form.ASSVNR = "    "
      End If
      form.ASSVFE = "                              "
      form.ASSVTG = "                              "
    End Sub
  End Class

  ''' <summary>
  ''' Binds the memory file's format to the form's m fields, including the mRRN1 row counter. Values
  ''' are trimmed on the way in and padded back on the way out, so the grid shows trimmed text.
  ''' </summary>
  Private Class MemSvfe
    Inherits MemoryFile

    Private buffer As MemoryBuffers.Sveitarfelag_MemSvfe
    Private parent As Sveitarfelag

    Public Sub New(owner As Sveitarfelag)
      MyBase.New("MemSvfe")
      parent = owner
    End Sub

    Protected Overrides Function allocateBuffer() As AdgDataSet
      buffer = New MemoryBuffers.Sveitarfelag_MemSvfe()
      Return buffer
    End Function

    Protected Overrides Sub populateBuffer(formatName As String)
      Dim record As MemoryBuffers.Sveitarfelag_MemSvfe.MemFileFmt = buffer.Record
      Dim form As Sveitarfelag = parent
      record.mSvfe = form.mSvfe.TrimEnd()
      record.mSveitarf = form.mSveitarf.TrimEnd()
      record.mSveittgf = form.mSveittgf.TrimEnd()
      record.mRRN1 = form.mRRN1
    End Sub

    Protected Overrides Sub populateBufferWithFields(formatName As String, fieldNames As String())
      Dim record As MemoryBuffers.Sveitarfelag_MemSvfe.MemFileFmt = buffer.Record
      Dim form As Sveitarfelag = parent
      Dim index As Integer = 0
      Do
        fieldNames(index) = fieldNames(index).ToUpper()
        index += 1
      Loop While index < fieldNames.Length
      If Not (Array.IndexOf(fieldNames, "MSVFE") < 0) Then
        record.mSvfe = form.mSvfe.TrimEnd()
      End If
      If Not (Array.IndexOf(fieldNames, "MSVEITARF") < 0) Then
        record.mSveitarf = form.mSveitarf.TrimEnd()
      End If
      If Not (Array.IndexOf(fieldNames, "MSVEITTGF") < 0) Then
        record.mSveittgf = form.mSveittgf.TrimEnd()
      End If
      If Not (Array.IndexOf(fieldNames, "MRRN1") < 0) Then
        record.mRRN1 = form.mRRN1
      End If
    End Sub

    Protected Overrides Sub populateFields()
      Dim record As MemoryBuffers.Sveitarfelag_MemSvfe.MemFileFmt = buffer.Record
      Dim form As Sveitarfelag = parent
      ' Restores the fixed widths: a 5-character name stored trimmed comes back 30 characters
      ' wide.
      form.mSvfe = FixedString.AdjustRightLength(record.mSvfe, 4)
      form.mSveitarf = FixedString.AdjustRightLength(record.mSveitarf, 30)
      form.mSveittgf = FixedString.AdjustRightLength(record.mSveittgf, 30)
      form.mRRN1 = record.mRRN1
    End Sub

    ''' <summary>
    ''' Blanks the fields and zeroes the row counter only when resetValues is set; otherwise the
    ''' form fields are left unchanged.
    ''' </summary>
    Friend Overrides Sub ClearMemFileFmt(keepKeys As Boolean, resetValues As Boolean)
      Dim form As Sveitarfelag = parent
      If resetValues Then
        form.mSvfe = "    "
        form.mSveitarf = "                              "
        form.mSveittgf = "                              "
        form.mRRN1 = 0D
      End If
    End Sub
  End Class

End Class
