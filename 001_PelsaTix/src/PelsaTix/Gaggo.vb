' Maintains the records of the IQ0000P database file, each a four-digit number (IQHVER) with a
' 31-character description (IQHVEH), through a grid and an edit panel. LoadGrid reads up to 501
' records forward from the file's current position into the memory file MemGaggo, whose table is
' the grid's data source. Typing a number in tbxNumer first positions the file at that key, so the
' list starts there. The menu items open groupbox1 for add, change or delete. The buttons copy the
' panel into IQHVER/IQHVEH, write, update or delete by key, and then reload the grid. The nested
' file classes copy record fields to and from the form's fields, so those fields are the shared
' state every file call reads or fills, and a timer closes the form when the mouse has not moved
' over it for the configured interval.
Imports ASNA.VisualRPG.Runtime
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common
Imports System.Threading
Imports Microsoft.Win32

Namespace PelsaTix
Partial Public Class Gaggo
	''' <summary>
	''' Indicator array of 100 entries, all set to "0" in the constructor and passed to the record
	''' writes and updates.
	''' </summary>
	<IndicatorType, DimArrayType(New Integer() {100})> Protected da(99) As Char
	<IndicatorType> Protected db As Char = "0"c
	<IndicatorType> Protected dc As Char = "0"c

	''' <summary>
	''' Key and description of the current IQ0000P record; the file class fills them on each read
	''' and takes them on each write, so they must hold the intended values before any file call.
	''' </summary>
	<FixedDecimalType2(4, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Dim IQHVER As Decimal
	<CharType(31)> Dim IQHVEH As String
	Dim IQ0000P As DBFile
	''' <summary>
	''' Fields of the current MemGaggo row; mRRN1 is the 1-based counter written with each row, and
	''' LoadData reads the wRRN1 cell back to pick the row to chain to.
	''' </summary>
	<FixedDecimalType2(4, 0, CType(1, FixedDecimalType2Attribute.DecimalKind))> Dim mNumer As Decimal
	<CharType(31)> Dim mLysing As String
	<FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Dim mRRN1 As Decimal
	Dim MemGaggo As MemoryFile
	<FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Dim wlina As Decimal
	<FixedDecimalType2(5, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))> Dim cRRN1 As Decimal
	''' <summary>
	''' Row styles shared by the grid rows, created in Init and coloured in the constructor.
	''' </summary>
	Dim BakColorGrar As DataGridViewCellStyle
	Dim BakcolorHvitur As DataGridViewCellStyle

''' <summary>
''' Init must run before the two styles get their colours, since it creates them; the system-event
''' handler is removed in FormClosing because the static SystemEvents would otherwise keep a
''' reference to the closed form.
''' </summary>
Public Sub New()
	For idx As Integer = 0 To 99
		da(idx) = "0"c
	Next
	Init()
	InitializeComponent()
	BakColorGrar.BackColor = Color.LightGray
	BakcolorHvitur.BackColor = Color.White
	Me.Font = SystemFonts.IconTitleFont
	AddHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
End Sub

''' <summary>
''' Centres the form, starts the idle timer, opens the database file and fills the grid from the
''' file's first read position, with the wait cursor shown during the load.
''' </summary>
Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
	'Ãessi fall er kallaÃ° Ã¡ Ã¾egar vidmotiÃ° er lesiÃ°
	CenterToScreen()
	Cursor = Cursors.WaitCursor
	timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
	timer1.Start()
	IQ0000P.Open(Globals.ValneroDB, CType(204, AccessMode), False, False, ServerCursors.None)
    ' OPna grunnskrames
	MemGaggo.Open()
	
	'Hlaða grids
	LoadGrid()
	' FÃ¦ra upplÃ½singar Ãºr minnisskrÃ¡ yfir Ã­ GridID
	dataGridView.DataSource = CType(MemGaggo.DataSet, DataSet).Tables(0)

	Cursor = Cursors.Default
    'FokuserÃ­ ÃvgatÃ¶flunni - lÃ¡ta hana blikka
	tbxNumer.Focus()
End Sub

''' <summary>
''' Follows Windows window-metric changes so the form font stays the current icon title font.
''' </summary>
Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As Object, ByVal e As Microsoft.Win32.UserPreferenceChangedEventArgs)
	If e.Category = UserPreferenceCategory.Window Then
		Font = SystemFonts.IconTitleFont
	End If
End Sub

Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
	'Loka skrÃ¡m
	MemGaggo.Close()
	IQ0000P.Close()
	RemoveHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf SystemEvents_UserPreferenceChanged
End Sub 'Loka skrÃ¡m

''' <summary>
''' Seeks and reloads only when the text parses as a number and its first character is above "0" and
''' not above "9"; for example "123" sets IQHVER to 123 and lists records from that key on, while
''' "0123", empty text or letters leave the grid as it is.
''' </summary>
Private Sub tbxNumer_TextChanged_1(sender As Object, e As EventArgs) Handles tbxNumer.TextChanged
	'Hreinsa gridiÃ°
	Dim numer As Decimal
	If _
	    HelperFunctions.CompareStrings(tbxNumer.Text, " ") <> 0 AndAlso _
	    Decimal.TryParse(tbxNumer.Text, numer) AndAlso _
	   HelperFunctions.CompareStrings(HelperFunctions.DoBuiltInSubSt(tbxNumer.Text, 1, 1), FixedDecimal.ConvertToString(0D, 1, 0, False)) > 0 AndAlso _
	   Not HelperFunctions.CompareStrings(HelperFunctions.DoBuiltInSubSt(tbxNumer.Text, 1, 1), FixedDecimal.ConvertToString(9D, 1, 0, False)) > 0 Then
		IQHVER = FixedDecimal.Truncate(AVRConvert.ToDecimal(tbxNumer.Text), 4, 0, False)
		Call Refresh_Grid()
	End If
End Sub 'tbxNumer_Changed_1

''' <summary>
''' Positions the file by a one-part IQHVER key and reloads the grid from there; the thread-local
''' "%error" slot is reset first and then ORed with the returned indicator, the pattern every file
''' call here follows.
''' </summary>
Private Sub Refresh_Grid()
	'Resetta Ã­ Upphafsbyrjunina
	Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
	TryCast(IQ0000P, IQ0000P_f).KeyIQ0000P1.IQHVER = IQHVER
	TryCast(IQ0000P, IQ0000P_f).KeyIQ0000P1.KeyPartCount = 1
	Dim ind As Char = "0"c
	IQ0000P.Seek("*FILE", TryCast(IQ0000P, IQ0000P_f).KeyIQ0000P1, 47, ind)
	Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse ind <> "0"c)
	' Hlaða grid
	Call LoadGrid()
End Sub

''' <summary>
''' Reads forward from the current file position, writing one memory row per record with mRRN1
''' counting 1, 2, 3 and so on; the loop stops at end of file or after 501 records (0 To 500), so a
''' larger file is only partly listed.
''' </summary>
Private Sub LoadGrid()
	' Hreinsa gömlu gögnin úr MemGaggo
	mRRN1 = 0D
	' Clearing the dataset first keeps rows from earlier loads out of the grid.
	CType(MemGaggo.DataSet, DataSet).Clear()
	' Load data into grid
	For i As Integer = 0 To 500
		IQ0000P.ReadSeq("*FILE", False, False)
		If IQ0000P.IsEof Then
			Exit For
		End If
		' ReadSeq has just filled IQHVER and IQHVEH through populateFields, so the row copies the
		' record just read.
		mNumer = IQHVER
		mLysing = IQHVEH
		mRRN1 = FixedDecimal.Truncate(mRRN1 + 1D, 5, 0, False)
		MemGaggo.Write("MemFileFmt", da)
	Next i
End Sub

''' <summary>
''' Acts only while the edit panel is shown and a row is selected: True converts to 1 and is
''' compared with "1". The selected row's wRRN1 value picks the memory record to chain to, and that
''' read fills mNumer and mLysing for the edit boxes.
''' </summary>
Private Sub LoadData()
	' Reload a row
	If HelperFunctions.CompareStrings(System.Convert.ToString(System.Convert.ToInt32(groupbox1.Visible)), System.Convert.ToString("1"c)) = 0 AndAlso dataGridView.SelectedRows.Count > 0 Then
		cRRN1 = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridView.SelectedRows.Item(0).Cells("wRRN1").Value.ToString), 5, 0, False)
	    MemGaggo.ChainRRN("*FILE", AVRConvert.ToInt32(cRRN1), False)
		txtwNumer.Text = FixedDecimal.ConvertToString(mNumer, 4, 0, False)
		txtwLysing.Text = mLysing.Trim
	End If
End Sub 'Load data
''' <summary>
''' Copies the edit boxes into the record fields, padding the trimmed description to the fixed 31
''' characters.
''' </summary>
Private Sub LoadFields()
	IQHVER = FixedDecimal.Truncate(AVRConvert.ToDecimal(txtwNumer.Text), 4, 0, False)
	IQHVEH = FixedString.AdjustRightLength(txtwLysing.Text.Trim, 31)
End Sub

''' <summary>
''' Chains to the record by the number in txtwNumer; LoadFields must run after the chain, because
''' the chain overwrites IQHVEH with the stored description and the edited text would otherwise be
''' lost.
''' </summary>
Private Sub btnChange_Click(sender As Object, e As EventArgs) Handles btnChange.Click
	IQHVER = FixedDecimal.Truncate(AVRConvert.ToDecimal(txtwNumer.Text), 4, 0, False)
	Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
	TryCast(IQ0000P, IQ0000P_f).KeyIQ0000P1.IQHVER = IQHVER
	TryCast(IQ0000P, IQ0000P_f).KeyIQ0000P1.KeyPartCount = 1
	Dim ind As Char = "0"c
	IQ0000P.ChainKey("*FILE", TryCast(IQ0000P, IQ0000P_f).KeyIQ0000P1, False, ind)
	Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse ind <> "0"c)
	If IQ0000P.IsFound Then
	    LoadFields()
		Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
		' Update writes the current IQHVER and IQHVEH through populateBuffer; an indicator other
		' than "0" sets the error flag and shows the error box.
		IQ0000P.Update("*FILE", da, ind)
		Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse ind <> "0"c)
		If Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
			MessageBox.Show(Me,"Ekki var hægt að breyta færslu !","Uppfærsluvilla",MessageBoxButtons.OK,MessageBoxIcon.Error,MessageBoxDefaultButton.Button1)
		Else ' Breyta færslu 
			' On success the grid reloads starting at the changed record's key.
			Call Refresh_Grid()
			Msg.Text = "Búið að uppfæra færsluna" 
			groupbox1.Visible = False
		End If ' Breyta færslu 
	Else
		MessageBox.Show(Me,"Færsla fannst ekki ...","Villa við uppfærslu á færslu",MessageBoxButtons.OK)
	End If
End Sub 'Change

''' <summary>
''' Writes a new record from the edit boxes; an indicator other than "0" shows an error box and
''' leaves the panel open, while success closes the panel and reloads the grid from the new record's
''' key.
''' </summary>
Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
	LoadFields()
	Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
	Dim ind As Char = "0"c
	IQ0000P.Write("IQ0000P1", da, ind)
	Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse ind <> "0"c)
	If Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
		MessageBox.Show(Me,"Færslu ekki bætt við!","Villa - Færsla þegar til",MessageBoxButtons.OK,MessageBoxIcon.Error,MessageBoxDefaultButton.Button1)
	Else
		Msg.Text = "Færsla var stofnuð" 
		groupbox1.Visible = False
		Call Refresh_Grid()
	End If 'Stofna færslu 
End Sub 'Add

''' <summary>
''' Deletes by the one-part IQHVER key that LoadFields takes from txtwNumer; an indicator other than
''' "0" reports that the record was not deleted and leaves the panel open.
''' </summary>
Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
	LoadFields()
	Thread.SetData(Thread.GetNamedDataSlot("%error"), False)
	TryCast(IQ0000P, IQ0000P_f).KeyIQ0000P1.IQHVER = IQHVER
	TryCast(IQ0000P, IQ0000P_f).KeyIQ0000P1.KeyPartCount = 1
	Dim ind As Char = "0"c
	IQ0000P.DeleteByKey("IQ0000P1", TryCast(IQ0000P, IQ0000P_f).KeyIQ0000P1, ind)
	Thread.SetData(Thread.GetNamedDataSlot("%error"), Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) OrElse ind <> "0"c)
	If Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%error"))) Then
		MessageBox.Show(Me,"Færslu ekki eytt !","Villa - Fann ekki færsluna",MessageBoxButtons.OK,MessageBoxIcon.Error,MessageBoxDefaultButton.Button1)
	Else ' Eyða færslu 
		Msg.Text = "Færslu var eytt"
		groupbox1.Visible = False
		Call Refresh_Grid()
	End If 'Eyða færslu 
End Sub 'Delete

Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
	Close()
End Sub 'Uppeyðuhnappur

''' <summary>
''' Stores the clicked row index in wlina and refills the edit boxes from the clicked row when the
''' panel is open.
''' </summary>
Private Sub dataGridView_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dataGridView.CellMouseClick
	If dataGridView.CurrentRow IsNot Nothing Then
		wlina = FixedDecimal.Truncate(AVRConvert.ToDecimal(dataGridView.CurrentRow.Index), 5, 0, False)
	End If
    LoadData()
End Sub 

''' <summary>
''' A click on the grid hides the edit panel and shows the right-click hint.
''' </summary>
Private Sub dataGridView_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dataGridView.MouseClick
	groupbox1.Visible = False
	Msg.Text = "Hægri smella á valda línu = Valmynd"
End Sub ' Mouse

''' <summary>
''' Opens the panel for a change with the number locked, since btnChange finds the record by that
''' number; only the change button is shown.
''' </summary>
Private Sub toolStripMnuBreyta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolStripMnuBreyta.Click
	groupbox1.Text = "Breyta færslu"
	txtwNumer.Enabled = False
	txtwLysing.Enabled = True
	Msg.Text = "Nú er hægt að breyta gildinu"
	groupbox1.Visible = True
	Call LoadData()
	btnAdd.Visible = False
	btnChange.Visible = True
	btnDelete.Visible = False
End Sub

' Check for double click
Private Sub dataGridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataGridView.DoubleClick
End Sub 'Double click af grid 

Private Sub PoppuppMenu()
End Sub 'Poppupp

''' <summary>
''' Blanks both boxes for a new record, enables both and shows only the add button; LoadData is not
''' called, so no row needs to be selected.
''' </summary>
Private Sub toolStripMnuNy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolStripMnuNy.Click
	' Setja nýjan þegn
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
End Sub ' Setja nyjan 

''' <summary>
''' Shows the selected row read-only with only the delete button; btnDelete takes the number from
''' txtwNumer.
''' </summary>
Private Sub toolStripMnyEyda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolStripMnyEyda.Click
	'Eyða þegni
	groupbox1.Text = "Eyða færslu"
	txtwNumer.Enabled = False
	txtwLysing.Enabled = False
	Msg.Text = "Staðfesta m.þ.a. smella á hnappinn"
	groupbox1.Visible = True
	Call LoadData()
	btnAdd.Visible = False
	btnChange.Visible = False
	btnDelete.Visible = True
End Sub 

''' <summary>
''' Colours a whole row light gray when its wNumer cell reads exactly "7" and white otherwise; rows
''' share the two style objects, so changing one style's colour recolours every row that uses it.
''' </summary>
Private Sub dataGridView_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dataGridView.CellFormatting
	If HelperFunctions.CompareStrings(dataGridView.Columns(e.ColumnIndex).Name, "wNumer") = 0 Then
		If e.Value Is Nothing Then Return

		If HelperFunctions.CompareStrings(e.Value.ToString, "7") = 0 Then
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

''' <summary>
''' Restarts the countdown by disabling and re-enabling the timer, reading the interval again from
''' Globals.xgblTimerTimi2.
''' </summary>
Private Sub UpDateTimer()
	'Setja gildi í Timer
	timer1.Enabled = False
	timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
	timer1.Enabled = True
End Sub 'UpDateTimer

''' <summary>
''' Closes the form once the interval passes without a reset.
''' </summary>
Private Sub timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timer1.Tick
	Close()
End Sub 'Timer

''' <summary>
''' Only mouse moves over the form's own surface reset the timer; moves over child controls raise
''' those controls' events instead.
''' </summary>
Private Sub Gaggo_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove
	UpDateTimer()
End Sub

''' <summary>
''' Creates the file objects and cell styles; the constructor calls it before InitializeComponent.
''' </summary>
Private Sub Init()
'  Initialization values
   IQHVEH = "                               "
   ' Binds IQ0000P to IBFIL/IQ0000P through the IQ0000P_f wrapper, whose buffer methods link its
   ' record to this form's fields.
   Me.IQ0000P = New IQ0000P_f(Me, "IBFIL/IQ0000P", "*FIRST", _
                                               0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", _
                                               False, True, Nothing)
   mLysing = "                               "
   Me.MemGaggo = New MemGaggo_f(Me)
   MemGaggo.Open()
   Me.BakColorGrar = New DataGridViewCellStyle()
   Me.BakcolorHvitur = New DataGridViewCellStyle()
End Sub 'Init

''' <summary>
''' Links the IQ0000P record format to the parent form: writes copy IQHVER and IQHVEH from the form
''' into the buffer, and reads copy them back.
''' </summary>
Private Class IQ0000P_f
	Inherits DBFile
'   Key buffers to hold key data for IQ0000P

    Public KeyIQ0000P1 As DbFormats.Gaggo_IQ0000P.IQ0000P1.Key
    ''' <summary>
    ''' Key buffers created together with the record buffer in allocateBuffer; callers set IQHVER
    ''' and KeyPartCount on KeyIQ0000P1 before each keyed call.
    ''' </summary>
    Public KezIQ0000P1 As DbFormats.Gaggo_IQ0000P.IQ0000P1.Key
    Dim buffer As DbFormats.Gaggo_IQ0000P
    Dim parent As Gaggo
    
    Public Sub New(parent As Gaggo, qualObjectName As String, OpenMode As String, _
        RecordLength As Integer, RecordFormat As String, IsDynamic As Boolean, _
        OrgID As Integer, ImpOvr1 As String, ImpOvr2 As String, ExpOvrName As String, _
        IgnoreRecLenDiff As Boolean, [Shared] As Boolean, parmList As System.Action)

        MyBase.New("IQ0000P", qualObjectName, OpenMode, RecordLength, RecordFormat, IsDynamic, OrgID, _
            ImpOvr1, ImpOvr2, ExpOvrName, IgnoreRecLenDiff, [Shared], parmList)
        Me.parent = parent
    End Sub

    Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
        buffer = New DbFormats.Gaggo_IQ0000P
		KeyIQ0000P1 = New DbFormats.Gaggo_IQ0000P.IQ0000P1.Key
		KezIQ0000P1 = New DbFormats.Gaggo_IQ0000P.IQ0000P1.Key
        Return buffer
    End Function

	Protected Overrides Sub populateBuffer(ByVal recordFormatName As String)
        With buffer.IQ0000P1Record
			.IQHVER = parent.IQHVER
			.IQHVEH = parent.IQHVEH
        End With
    End Sub
	''' <summary>
	''' Copies only the fields named in the list, matched without regard to case by upper-casing the
	''' names in place in the caller's array; the loop body runs before its test, so the list needs
	''' at least one entry.
	''' </summary>
	Protected Overrides Sub populateBufferWithFields(ByVal recordFormatName As String, ByVal fields As String())
		With buffer.IQ0000P1Record
			Dim i As Integer = 0
			Do
				fields(i) = fields(i).ToUpper
				i += 1
			Loop While i < fields.Length
			If Not System.Array.IndexOf(fields, "IQHVER") < 0 Then
				.IQHVER = parent.IQHVER
			End If
			If Not System.Array.IndexOf(fields, "IQHVEH") < 0 Then
				.IQHVEH = parent.IQHVEH
			End If
		End With
	End Sub

    Protected Overrides Sub populateFields()
		With buffer.IQ0000P1Record
			parent.IQHVER = .IQHVER
			parent.IQHVEH = .IQHVEH
        End With
    End Sub

	''' <summary>
	''' Blanks the description, and also zeroes the key unless allBut is True.
	''' </summary>
	Friend Overridable Sub ClearIQ0000P1(ByVal allBut As Boolean, ByVal keysOnly As Boolean)
		With parent
			If Not allBut Then
				.IQHVER = 0D
			End If
			.IQHVEH = "                               "
		End With
	End Sub
End Class 'IQ0000P_f

''' <summary>
''' Links the memory-file row format to the parent form's mNumer, mLysing and mRRN1 fields in the
''' same way IQ0000P_f does for the database record.
''' </summary>
Private Class MemGaggo_f
	Inherits MemoryFile

    Dim buffer As MemFormats.Gaggo_MemGaggo
    Dim parent As Gaggo

    Public Sub New(parent As Gaggo)
        MyBase.New("MemGaggo")
        Me.parent = parent
    End Sub

    Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
        buffer = New MemFormats.Gaggo_MemGaggo
        Return buffer
    End Function

	''' <summary>
	''' Trailing blanks are trimmed going into the memory row and padded back to 31 characters in
	''' populateFields, so the grid shows the description unpadded while the form field keeps its
	''' fixed length.
	''' </summary>
	Protected Overrides Sub populateBuffer(ByVal recordFormatName As String)
		With buffer.MemFileFmtRecord
            .mNumer = parent.mNumer
            .mLysing = parent.mLysing.TrimEnd
            .mRRN1 = parent.mRRN1
        End With
	End Sub
	''' <summary>
	''' Copies only the named fields, upper-casing the caller's names in place; as in IQ0000P_f, the
	''' list needs at least one entry.
	''' </summary>
	Protected Overrides Sub populateBufferWithFields(ByVal recordFormatName As String, ByVal fields As String())
		With buffer.MemFileFmtRecord
            Dim i As Integer = 0
            Do
                fields(i) = fields(i).ToUpper
                i += 1
            Loop While i < fields.Length
            If Not System.Array.IndexOf(fields, "MNUMER") < 0 Then
                .mNumer = parent.mNumer
            End If
            If Not System.Array.IndexOf(fields, "MLYSING") < 0 Then
                .mLysing = parent.mLysing.TrimEnd
            End If
            If Not System.Array.IndexOf(fields, "MRRN1") < 0 Then
                .mRRN1 = parent.mRRN1
            End If
		End With
	End Sub

	Protected Overrides Sub populateFields()
		With buffer.MemFileFmtRecord
			parent.mNumer = .mNumer
          	parent.mLysing = FixedString.AdjustRightLength(.mLysing, 31)
          	parent.mRRN1 = .mRRN1
		End With
	End Sub

	''' <summary>
	''' Resets the row fields to zero and blanks only when keysOnly is True.
	''' </summary>
	Friend Overridable Sub ClearMemFileFmt(ByVal allBut As Boolean, ByVal keysOnly As Boolean)
		With parent
            If keysOnly Then
                .mNumer = 0D
                .mLysing = "                               "
                .mRRN1 = 0D
            End If
		End With
	End Sub
End Class 'MemGaggo_f

End Class 'Gaggo
End Namespace
