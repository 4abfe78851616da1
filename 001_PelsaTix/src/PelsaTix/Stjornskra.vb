' Edits one record of the IC0000P file in a Windows form. On load it reads the lowest-keyed record
' into the text boxes, then looks up the postal code in AM0005P and the svfel code in AM0004P to
' show their descriptions. The same lookups run as validation when those two boxes lose focus and
' when btnStadfesta is pressed; villa holds two blanks while nothing has failed. After a clean
' check the record is read again and then updated, or written if none was found. The nested DBFile
' subclasses copy values between each file's record buffer and the form's fields, and a timer
' closes the form when the mouse stays still.
Imports ASNA.VisualRPG.Runtime
Imports System.Threading
Imports Microsoft.Win32

Namespace PelsaTix
Partial Class Stjornskra
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The 100 indicators are indexed 0 to 99, each holding "0" or "1"; In52 and In53 read and
    ''' write slots 52 and 53.
    ''' </summary>
    <IndicatorType()>
    <DimArrayType(New Integer() {100})>
    Protected Indicators(99) As Char
    <IndicatorType()>
    Protected Indicator1 As Char = "0"c
    <IndicatorType()>
    Protected Indicator2 As Char = "0"c
    ''' <summary>
    ''' ICKENN is the key field of IC0000P. The read fills it through IC0000P_f.populateFields, and
    ''' the write or update sends it back through populateBuffer.
    ''' </summary>
    <FixedDecimalType2(10, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private ICKENN As Decimal
    ''' <summary>
    ''' The CharType lengths (31, 21, 4) match the blank strings InitializeVariables assigns.
    ''' FixedString and MergeRight calls keep the values at those widths.
    ''' </summary>
    <CharType(31)>
    Private ICNAFN As String
    <CharType(21)>
    Private ICHEIM As String
    <FixedDecimalType2(3, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private ICPONR As Decimal
    <CharType(4)>
    Private ICSVFE As String
    ''' <summary>
    ''' Created in InitializeVariables, opened in Form1_Load and closed in Form1_FormClosing. It is
    ''' cast to IC0000P_f to reach KeyIC0000P1.
    ''' </summary>
    Private IC0000P As DBFile
    ''' <summary>
    ''' The AP fields receive the AM0005P record on a successful chain. Only APPOST is shown.
    ''' </summary>
    <FixedDecimalType2(3, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private APPONR As Decimal
    <CharType(21)>
    Private APPOST As String
    <FixedDecimalType2(3, 0, CType(2, FixedDecimalType2Attribute.DecimalKind))>
    Private APUMBO As Decimal
    Private AM0005P As DBFile
    ''' <summary>
    ''' The AS fields receive the AM0004P record on a successful chain. Only ASSVFE is shown.
    ''' </summary>
    <CharType(4)>
    Private ASSVNR As String
    <CharType(30)>
    Private ASSVFE As String
    <CharType(30)>
    Private ASSVTG As String
    Private AM0004P As DBFile
    ''' <summary>
    ''' Set to "1" when the last chain found no record. It is reset to "0" before each chain,
    ''' because the If expression only consults %notfound while ekkitil is "0".
    ''' </summary>
    <IndicatorType()>
    Private ekkitil As Char
    ''' <summary>
    ''' Two blanks mean no check has failed, and "ja" means one did. btnStadfesta writes only when
    ''' it is still two blanks.
    ''' </summary>
    <CharType(2)>
    Private villa As String

    ''' <summary>
    ''' The indicators are zeroed and InitializeVariables builds the file objects before the
    ''' designer runs. Form1_Load can therefore open the files.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        For i As Integer = 0 To 99
            Indicators(i) = "0"c
        Next
        Call InitializeVariables()
        '
        ' The Me.InitializeComponent call is required for the Windows Forms designer.
        '
        InitializeComponent()

        ' In stock forms, get rid of antiquated, ugly bold 8pt MS Sans Serif:
        Me.Font = SystemFonts.IconTitleFont
        ' SystemEvents is static and would keep a reference to this form. Form1_FormClosing
        ' removes the handler again.
        AddHandler SystemEvents.UserPreferenceChanged, AddressOf Me.SystemEvents_UserPreferenceChanged

    End Sub

    ''' <summary>
    ''' The files must be opened here before NA_I_Rec seeks and reads them. The idle timer starts
    ''' when the form first loads.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The wait cursor ... in case there are any initial delays
        Me.CenterToScreen()
        Me.Cursor = Cursors.WaitCursor
        ' Interval is in milliseconds, taken from the global setting. UpDateTimer re-reads the
        ' same value.
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Start()
        IC0000P.Open(Globals.ValneroDB, CType(204, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        AM0004P.Open(Globals.ValneroDB, CType(128, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        AM0005P.Open(Globals.ValneroDB, CType(128, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        ' Fills the screen from the first IC0000P record and its two lookups.
        NA_I_Rec()

        ' The wait cursor no longer needed
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As Object, ByVal e As Microsoft.Win32.UserPreferenceChangedEventArgs)
        ' In stock forms, get rid of antiquated, ugly bold 8pt MS Sans Serif:
        If e.Category = UserPreferenceCategory.Window Then Me.Font = SystemFonts.IconTitleFont
    End Sub

    ''' <summary>
    ''' Every close path goes through Me.Close, including the exit button, a successful save and the
    ''' timer tick. So this handler always releases the three files opened in Form1_Load.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        DirectCast(Me.IC0000P, RpgFile).Close()
        DirectCast(Me.AM0005P, RpgFile).Close()
        DirectCast(Me.AM0004P, RpgFile).Close()
        RemoveHandler SystemEvents.UserPreferenceChanged, AddressOf Me.SystemEvents_UserPreferenceChanged
    End Sub

''' <summary>
''' Loads the first IC0000P record in key order into the boxes and shows the lookup descriptions for
''' its postal and svfel codes. When the file has no record, all boxes are blanked and both labels
''' show "Finnst ekki".
''' </summary>
Private Sub NA_I_Rec()

    ' Ten blanks, the same width as the 10-digit ICKENN, so MergeRight fills every position.
    Dim WD_KT As String = "          "

    With DirectCast(Me.IC0000P, IC0000P_f).KeyIC0000P1
        ' -9999999999 is the most negative value a 10-digit, 0-decimal field can hold. No stored
        ' key lies below it, so the read after the seek reaches the lowest-keyed record.
        .ICKENN = -9999999999D
        .KeyPartCount = 1
    End With
    Me.IC0000P.Seek("*FILE", DirectCast(Me.IC0000P, IC0000P_f).KeyIC0000P1, 47)

    ' Read next record after chain\setll
    In52 = "0"c
    Me.IC0000P.ReadSeq("*FILE", True, False, Indicators(53))
    ' In52 was just set to "0", so it becomes "1" exactly when the %eof slot reports end of file,
    ' for example on an empty file.
    In52 = If(If(In52 = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

    If In52 = "0"c Then ' If record is found
        '--------------------------------------------
        ' Then show it on the screen
        WD_KT = MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ICKENN, 10, 0), WD_KT)
        ' The digits are cut into 6 and 4 with a dash between them. For example, 1234567890 gives
        ' "1234567890" and then "123456-7890".
        txtKennitala.Text = HelperFunctions.DoBuiltInSubSt(WD_KT, 1, 6) & "-" & HelperFunctions.DoBuiltInSubSt(WD_KT, 7, 4)
        txtNafn.Text = ICNAFN.Trim()
        txtHeim.Text = ICHEIM.Trim()
        ' Formats ICPONR as a 3-digit number with no decimals for display.
        txtPonr.Text = FixedDecimal.ConvertToString(ICPONR, 3, 0, False)
        ekkitil = "0"c
        With DirectCast(Me.AM0005P, AM0005P_f).KeyAM0005P1
            ' The postal code of the loaded record is the AM0005P key. A miss shows "Finnst ekki"
            ' instead of a place name.
            .APPONR = ICPONR
            .KeyPartCount = 1
        End With
        DirectCast(Me.AM0005P, RpgFile).ChainKey("*FILE", DirectCast(Me.AM0005P, AM0005P_f).KeyAM0005P1, True)
        ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), True), "1"c, "0"c)
        If ekkitil = "0"c Then ' If record is found
            lblPoststod.Text = APPOST.Trim()
        Else
            lblPoststod.Text = "Finnst ekki"
        End If
        ' Shown untrimmed, so the 4-character field keeps any trailing blanks.
        txtSvfel.Text = ICSVFE
        ' Safna saman fyrir svfel
        ekkitil = "0"c
        With DirectCast(Me.AM0004P, AM0004P_f).KeyAM0004P1
            ' ICSVFE is the AM0004P key, and the chain fetches ASSVFE for the label.
            .ASSVNR = ICSVFE
            .KeyPartCount = 1
        End With
        DirectCast(Me.AM0004P, RpgFile).ChainKey("*FILE", DirectCast(Me.AM0004P, AM0004P_f).KeyAM0004P1, True)
        ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), True), "1"c, "0"c)
        If ekkitil = "0"c Then ' If record is found
            lblSveitarfel.Text = ASSVFE.Trim()
        Else
            lblSveitarfel.Text = "Finnst ekki"
        End If

    Else ' Then clear fields

        ' Single blanks compare equal to " " in villuleit, so a later save of this cleared form
        ' fails at the name check.
        txtKennitala.Text = " "
        txtNafn.Text = " "
        txtHeim.Text = " "
        txtPonr.Text = " "
        txtSvfel.Text = " "
        lblPoststod.Text = "Finnst ekki"
        lblSveitarfel.Text = "Finnst ekki"
    End If
    ' Selecting the name text lets the user overwrite it immediately.
    txtNafn.SelectAll()
    txtNafn.Focus()

End Sub
''' <summary>
''' Validates, then saves the edited values to IC0000P and closes. On any validation error the form
''' stays open and Msg shows the reason.
''' </summary>
Private Sub btnStadfesta_Click(sender As System.Object, e As System.EventArgs) Handles btnStadfesta.Click

    ' As well as setting villa, villuleit overwrites ICPONR and ICSVFE from the boxes and
    ' refreshes both lookup labels.
    villuleit()
    If villa = "  " Then

        With DirectCast(Me.IC0000P, IC0000P_f).KeyIC0000P1
            .ICKENN = -9999999999D
            .KeyPartCount = 1
        End With
        ' Repeats the seek from NA_I_Rec so the same lowest-keyed record is reached again.
        Me.IC0000P.Seek("*FILE", DirectCast(Me.IC0000P, IC0000P_f).KeyIC0000P1, 47)

        ' Lesa með gripi eftir setll\leggja gögn undir
        In52 = "0"c
        ' The read reloads ICKENN and the other IC fields from the record, overwriting what
        ' villuleit set. That is why the box values are applied only after this call.
        Me.IC0000P.ReadSeq("*FILE", False, False, Indicators(53))
        In52 = If(If(In52 = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%eof"))), True), "1"c, "0"c)

        ' The trimmed text is fitted to the field's 31-character length, and likewise to 21 on the
        ' next line.
        ICNAFN = FixedString.AdjustRightLength(txtNafn.Text.Trim(), 31)
        ICHEIM = FixedString.AdjustRightLength(txtHeim.Text.Trim(), 21)
        ' The typed text is laid right-aligned over the 3-digit image of the current ICPONR and
        ' converted back to a decimal.
        ICPONR = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(txtPonr.Text), MemUnit.DecimalToMemUnitsSigned(ICPONR, 3, 0)), 3, 0)
        ICSVFE = MemUnit.MergeRight(txtSvfel.Text, ICSVFE)

        ' txtKennitala is not copied back. Update or Write therefore uses whatever ICKENN holds
        ' after the read.
        If In52 = "0"c Then ' If record is found
            DirectCast(Me.IC0000P, RpgFile).Update("*FILE", Indicators) ' Update the record
        Else ' Otherwise
            ' With no record found, a new one is written from the current fields under record
            ' format IC0000P1.
            DirectCast(Me.IC0000P, RpgFile).Write("IC0000P1", Indicators) ' new record
        End If
        Me.Close()
    End If

End Sub

''' <summary>
''' Checks the boxes in order and reports only the first failure: name, address, postal code, then
''' svfel. It puts focus in the failing box, paints Msg red and sets villa to "ja". The postal and
''' svfel codes are also looked up, which updates ICPONR, ICSVFE and both labels.
''' </summary>
Private Sub villuleit()

    villa = "  "
    ' lblGeymalit's background is the normal colour Msg returns to when no error is found.
    Msg.BackColor = lblGeymalit.BackColor

    ' The ElseIf chain means a missing name hides every later check, including the svfel checks
    ' below, which also require villa to be blank.
    If HelperFunctions.CompareStrings(txtNafn.Text, " ") = 0 Then
        ' -----------------------------------------
        ' If name field is empty then give a warning
        txtNafn.Focus()
        Msg.Text = "Nafn sveitarfélags þarf að vera útfyllt!"
        Msg.BackColor = Drawing.Color.Red
        villa = "ja"

    ElseIf HelperFunctions.CompareStrings(txtHeim.Text, " ") = 0 Then
        '-----------------------------------------
        ' If address field is empty then give a warning
        txtHeim.Focus()
        Msg.Text = "Heimili sveitarfélags þarf að vera útfyllt!"
        Msg.BackColor = Drawing.Color.Red
        villa = "ja"

    ElseIf HelperFunctions.CompareStrings(txtPonr.Text, " ") = 0 Then
        '-----------------------------------------
        ' If zipcode is empty then give a warning
        txtPonr.SelectAll()
        txtPonr.Focus()
        Msg.Text = "Póstnúmer þarf að vera útfyllt!"
        Msg.BackColor = Drawing.Color.Red
        villa = "ja"

    ElseIf HelperFunctions.CompareStrings(txtPonr.Text, " ") <> 0 Then
        '-----------------------------------------
        ' If zipcode is >0 then check if it is right
        ICPONR = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(txtPonr.Text), MemUnit.DecimalToMemUnitsSigned(ICPONR, 3, 0)), 3, 0)
        ekkitil = "0"c
        With DirectCast(Me.AM0005P, AM0005P_f).KeyAM0005P1
            .APPONR = ICPONR
            .KeyPartCount = 1
        End With
        DirectCast(Me.AM0005P, RpgFile).ChainKey("*FILE", DirectCast(Me.AM0005P, AM0005P_f).KeyAM0005P1, True)
        ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), True), "1"c, "0"c)
        ' ekkitil is "1" after a miss. The code, not the format, is reported as wrong, and focus
        ' returns to the postal box.
        If Not (ekkitil = "0"c) Then
            lblPoststod.Text = "Finnst ekki"
            Msg.BackColor = Drawing.Color.Red
            Msg.Text = "Póstnúmer er ekki rétt !"
            villa = "ja"

            txtPonr.SelectAll()
            txtPonr.Focus()
        Else
            lblPoststod.Text = APPOST.Trim()
        End If
    End If

    ' The svfel checks run only when the earlier checks passed, so Msg never shows two errors at
    ' once.
    If villa = "  " AndAlso HelperFunctions.CompareStrings(txtSvfel.Text, " ") = 0 Then
        '-----------------------------------------
        ' If svfel is =bb then give warning
        txtSvfel.SelectAll()
        txtSvfel.Focus()
        Msg.Text = "Sveitarfélag þarf að vera útfyllt!"
        Msg.BackColor = Drawing.Color.Red
        villa = "ja"

    ElseIf villa = "  " AndAlso HelperFunctions.CompareStrings(txtSvfel.Text, " ") <> 0 Then
        '-----------------------------------------
        ' If svfel is >brr then check if it is in database
        ICSVFE = MemUnit.MergeRight(txtSvfel.Text, ICSVFE)
        ekkitil = "0"c
        With DirectCast(Me.AM0004P, AM0004P_f).KeyAM0004P1
            .ASSVNR = ICSVFE
            .KeyPartCount = 1
        End With
        DirectCast(Me.AM0004P, RpgFile).ChainKey("*FILE", DirectCast(Me.AM0004P, AM0004P_f).KeyAM0004P1, True)
        ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), True), "1"c, "0"c)
        If Not (ekkitil = "0"c) Then
            lblSveitarfel.Text = "Finnst ekki"
            Msg.BackColor = Drawing.Color.Red
            Msg.Text = "Sveitarfélag er ekki rétt !"
            villa = "ja"

            txtSvfel.SelectAll()
            txtSvfel.Focus()
        Else
            lblSveitarfel.Text = ASSVFE.Trim()
        End If
    End If

    ' Reached only when every check passed. The normal colour is restored and the ready message is
    ' shown.
    If villa = "  " Then
        '-----------------------------------------
        ' If everything went okay then enable changes in field
        Msg.BackColor = lblGeymalit.BackColor
        Msg.Text = "Nú er hægt að breyta upplýsingum"
    End If

End Sub

Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click

    Me.Close()

End Sub

''' <summary>
''' Runs only the postal code part of villuleit. Because it resets villa first, an earlier error on
''' another box is forgotten. Calling Focus here pulls focus back to the box when the code is
''' missing or unknown.
''' </summary>
Private Sub txtPonr_Leave(sender As System.Object, e As System.EventArgs) Handles txtPonr.Leave

    villa = "  "

    If HelperFunctions.CompareStrings(txtPonr.Text, " ") = 0 Then
        '-----------------------------------------
        ' If zipcode is empty then give a warning
        txtPonr.Focus()
        Msg.Text = "Póstnúmer þarf að vera útfyllt!"
        Msg.BackColor = Drawing.Color.Red
        villa = "ja"

    ElseIf HelperFunctions.CompareStrings(txtPonr.Text, " ") <> 0 Then
        '-----------------------------------------
        ' If zipcode is >0 then check if it is right
        ICPONR = MemUnit.MemUnitsToDecimal(MemUnit.MergeRight(MemUnit.CharToMemUnitsSigned(txtPonr.Text), MemUnit.DecimalToMemUnitsSigned(ICPONR, 3, 0)), 3, 0)
        ekkitil = "0"c
        With DirectCast(Me.AM0005P, AM0005P_f).KeyAM0005P1
            .APPONR = ICPONR
            .KeyPartCount = 1
        End With
        DirectCast(Me.AM0005P, RpgFile).ChainKey("*FILE", DirectCast(Me.AM0005P, AM0005P_f).KeyAM0005P1, True)
        ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), True), "1"c, "0"c)
        If Not (ekkitil = "0"c) Then
            lblPoststod.Text = "Finnst ekki"
            Msg.BackColor = Drawing.Color.Red
            Msg.Text = "Póstnúmer er ekki rétt !"
            villa = "ja"

            txtPonr.SelectAll()
            txtPonr.Focus()
        Else
            lblPoststod.Text = APPOST.Trim()
        End If
    End If

    If villa = "  " Then
        '-----------------------------------------
        ' If everything went okay then enable changes in field
        Msg.BackColor = lblGeymalit.BackColor
        Msg.Text = "Nú er hægt að breyta upplýsingum"
    End If

End Sub

''' <summary>
''' Runs only the svfel part of villuleit, with the same reset of villa and the same pull of focus
''' back to the box on failure.
''' </summary>
Private Sub txtSvfel_Leave(sender As System.Object, e As System.EventArgs) Handles txtSvfel.Leave

    villa = "  "

    If HelperFunctions.CompareStrings(txtSvfel.Text, " ") = 0 Then
        '-----------------------------------------
        ' If svfel is empty then give warning
        txtSvfel.SelectAll()
        txtSvfel.Focus()
        Msg.Text = "Sveitarfélag þarf að vera útfyllt!"
        Msg.BackColor = Drawing.Color.Red
        villa = "ja"

    ElseIf HelperFunctions.CompareStrings(txtSvfel.Text, " ") <> 0 Then
        '-----------------------------------------
        ' If svfel is >brr then check if it is in database
        ICSVFE = MemUnit.MergeRight(txtSvfel.Text, ICSVFE)
        ekkitil = "0"c
        With DirectCast(Me.AM0004P, AM0004P_f).KeyAM0004P1
            .ASSVNR = ICSVFE
            .KeyPartCount = 1
        End With
        DirectCast(Me.AM0004P, RpgFile).ChainKey("*FILE", DirectCast(Me.AM0004P, AM0004P_f).KeyAM0004P1, True)
        ekkitil = If(If(ekkitil = "0"c, Convert.ToBoolean(Thread.GetData(Thread.GetNamedDataSlot("%notfound"))), True), "1"c, "0"c)
        If Not (ekkitil = "0"c) Then
            lblSveitarfel.Text = "Finnst ekki"
            Msg.BackColor = Drawing.Color.Red
            Msg.Text = "Sveitarfélag er ekki rétt !"
            villa = "ja"

            txtSvfel.SelectAll()
            txtSvfel.Focus()

        Else
            lblSveitarfel.Text = ASSVFE.Trim()
        End If
    End If

    If villa = "  " Then
        '-----------------------------------------
        ' If everything went okay then enable changes in field
        Msg.BackColor = lblGeymalit.BackColor
        Msg.Text = "Nú er hægt að breyta upplýsingum"
    End If


End Sub

''' <summary>
''' Disabling and re-enabling a Windows Forms timer starts its countdown over from the full
''' interval. The interval is re-read from the global each time.
''' </summary>
Private Sub UpDateTimer()
    timer1.Enabled = False
    timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
    timer1.Enabled = True

End Sub

''' <summary>
''' Closing here runs Form1_FormClosing, so the files are closed even when the form times out.
''' </summary>
Private Sub timer1_Tick(sender As System.Object, e As System.EventArgs) Handles timer1.Tick
    ' If user has been idle then this form will be closed
    Me.Close()

End Sub

''' <summary>
''' Each mouse move over the form restarts the idle countdown.
''' </summary>
Private Sub Stjornskra_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
    ' If the user has moved the mouse over this form then set idle off
    UpDateTimer()
End Sub

''' <summary>
''' Slot 52 of Indicators holds the end-of-file result of the IC0000P reads.
''' </summary>
<IndicatorType()>
Private Property In52 As Char
    Get
        Return Indicators(52)
    End Get
    Set(value As Char)
        Indicators(52) = value
    End Set
End Property

<IndicatorType()>
Private Property In53 As Char
    Get
        Return Indicators(53)
    End Get
    Set(value As Char)
        Indicators(53) = value
    End Set
End Property

''' <summary>
''' Called from the constructor before InitializeComponent and before the files are opened. Each
''' string gets blanks of its declared length, and each file object is bound to this form as parent.
''' </summary>
Private Sub InitializeVariables()
    ICNAFN = "                               "
    ICHEIM = "                     "
    ICSVFE = "    "
    IC0000P = New IC0000P_f(Me, "IBFIL/IC0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
    APPOST = "                     "
    AM0005P = New AM0005P_f(Me, "AMFIL/AM0005P", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
    ASSVNR = "    "
    ASSVFE = "                              "
    ASSVTG = "                              "
    AM0004P = New AM0004P_f(Me, "AMFIL/AM0004P", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
    ekkitil = "0"c
    villa = "  "
End Sub

''' <summary>
''' DBFile subclass for IC0000P. It copies the five IC fields between its record buffer and the
''' parent form, and exposes the key object the form fills before seeking.
''' </summary>
Private Class IC0000P_f
    Inherits DBFile
    Private buffer As RecordFormats.Stjornskra_IC0000P
    Private parent As Stjornskra
    Public KeyIC0000P1 As RecordFormats.Stjornskra_IC0000P.IC0000P1.Key
    Public KezIC0000P1 As RecordFormats.Stjornskra_IC0000P.IC0000P1.Key
    ' ------------------
    '
    ' Constructor
    '
    Sub New(ByVal parent As Stjornskra, ByVal fileName As String, recordFormatName As String, fileIndex As Integer, fileOpenOptionName As String, useGeneric As Boolean, commitLockLevel As Integer, usageSelect As String, usageOmit As String, matchFields As String, ignLckErr As Boolean, isFormat As Boolean, cacheData As System.Action)
        MyBase.New("IC0000P", fileName, recordFormatName, fileIndex, fileOpenOptionName, useGeneric, commitLockLevel, usageSelect, usageOmit, matchFields, ignLckErr, isFormat, cacheData)
        Me.parent = parent
    End Sub

    ''' <summary>
    ''' Creates the record buffer together with both key objects. KeyIC0000P1 must exist before the
    ''' form sets ICKENN on it for the seek.
    ''' </summary>
    Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
        buffer = New RecordFormats.Stjornskra_IC0000P()
        KeyIC0000P1 = New RecordFormats.Stjornskra_IC0000P.IC0000P1.Key()
        KezIC0000P1 = New RecordFormats.Stjornskra_IC0000P.IC0000P1.Key()
        Return buffer
    End Function

    ''' <summary>
    ''' Copies all five parent fields into the buffer, the direction a write or update needs.
    ''' </summary>
    Protected Overrides Sub populateBuffer(ByVal recordName As String)
        With buffer.RecordIC0000P1
            .ICKENN = parent.ICKENN
            .ICNAFN = parent.ICNAFN
            .ICHEIM = parent.ICHEIM
            .ICPONR = parent.ICPONR
            .ICSVFE = parent.ICSVFE
        End With

    End Sub

    ''' <summary>
    ''' Uppercases the caller's field-name array in place, then copies only the listed fields into
    ''' the buffer. For example, {"icnafn"} becomes {"ICNAFN"} and only ICNAFN is copied.
    ''' </summary>
    Protected Overrides Sub populateBufferWithFields(recordName As String, fields As String())
        ' Field names must be in upper case!
        Dim j As Integer = 0
        Do
            fields(j) = fields(j).ToUpper()
            j += 1
        Loop While j < fields.Length

        With buffer.RecordIC0000P1
            If Array.IndexOf(fields, "ICKENN") >= 0 Then .ICKENN = parent.ICKENN
            If Array.IndexOf(fields, "ICNAFN") >= 0 Then .ICNAFN = parent.ICNAFN
            If Array.IndexOf(fields, "ICHEIM") >= 0 Then .ICHEIM = parent.ICHEIM
            If Array.IndexOf(fields, "ICPONR") >= 0 Then .ICPONR = parent.ICPONR
            If Array.IndexOf(fields, "ICSVFE") >= 0 Then .ICSVFE = parent.ICSVFE
        End With

    End Sub

    ''' <summary>
    ''' Copies the buffer back into the form's fields after a read. This is how NA_I_Rec and
    ''' btnStadfesta_Click see the record's values.
    ''' </summary>
    Protected Overrides Sub populateFields()

        With buffer.RecordIC0000P1
            parent.ICKENN = .ICKENN
            parent.ICNAFN = .ICNAFN
            parent.ICHEIM = .ICHEIM
            parent.ICPONR = .ICPONR
            parent.ICSVFE = .ICSVFE
        End With

    End Sub

    ''' <summary>
    ''' With clearInit True, the key ICKENN is kept. Otherwise it is zeroed too, and the other
    ''' fields go back to blanks of their widths and zero.
    ''' </summary>
    Friend Sub ClearIC0000P1(ByVal clearInit As Boolean, clearRecord As Boolean)
        With parent
            If Not clearInit Then
                .ICKENN = 0
            End If

            .ICNAFN = "                               "
            .ICHEIM = "                     "
            .ICPONR = 0
            .ICSVFE = "    "
        End With

    End Sub

End Class

''' <summary>
''' DBFile subclass for the postal code file AM0005P. It has the same buffer and key pattern as
''' IC0000P_f. In this form it is used only for ChainKey lookups by APPONR.
''' </summary>
Private Class AM0005P_f
    Inherits DBFile
    Private buffer As RecordFormats.Stjornskra_AM0005P
    Private parent As Stjornskra
    Public KeyAM0005P1 As RecordFormats.Stjornskra_AM0005P.AM0005P1.Key
    Public KezAM0005P1 As RecordFormats.Stjornskra_AM0005P.AM0005P1.Key
    ' ------------------
    '
    ' Constructor
    '
    Sub New(ByVal parent As Stjornskra, ByVal fileName As String, recordFormatName As String, fileIndex As Integer, fileOpenOptionName As String, useGeneric As Boolean, commitLockLevel As Integer, usageSelect As String, usageOmit As String, matchFields As String, ignLckErr As Boolean, isFormat As Boolean, cacheData As System.Action)
        MyBase.New("AM0005P", fileName, recordFormatName, fileIndex, fileOpenOptionName, useGeneric, commitLockLevel, usageSelect, usageOmit, matchFields, ignLckErr, isFormat, cacheData)
        Me.parent = parent
    End Sub

    Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
        buffer = New RecordFormats.Stjornskra_AM0005P()
        KeyAM0005P1 = New RecordFormats.Stjornskra_AM0005P.AM0005P1.Key()
        KezAM0005P1 = New RecordFormats.Stjornskra_AM0005P.AM0005P1.Key()
        Return buffer
    End Function

    Protected Overrides Sub populateBuffer(ByVal recordName As String)
        With buffer.RecordAM0005P1
            .APPONR = parent.APPONR
            .APPOST = parent.APPOST
            .APUMBO = parent.APUMBO
        End With

    End Sub

    Protected Overrides Sub populateBufferWithFields(recordName As String, fields As String())
        ' Field names must be in upper case!
        Dim j As Integer = 0
        Do
            fields(j) = fields(j).ToUpper()
            j += 1
        Loop While j < fields.Length

        With buffer.RecordAM0005P1
            If Array.IndexOf(fields, "APPONR") >= 0 Then .APPONR = parent.APPONR
            If Array.IndexOf(fields, "APPOST") >= 0 Then .APPOST = parent.APPOST
            If Array.IndexOf(fields, "APUMBO") >= 0 Then .APUMBO = parent.APUMBO
        End With

    End Sub

    Protected Overrides Sub populateFields()

        With buffer.RecordAM0005P1
            parent.APPONR = .APPONR
            parent.APPOST = .APPOST
            parent.APUMBO = .APUMBO
        End With

    End Sub

    Friend Sub ClearAM0005P1(ByVal clearInit As Boolean, clearRecord As Boolean)
        With parent
            If Not clearInit Then
                .APPONR = 0
            End If

            .APPOST = "                     "
            .APUMBO = 0
        End With

    End Sub

End Class

''' <summary>
''' DBFile subclass for the svfel file AM0004P. It has the same pattern and is used for ChainKey
''' lookups by ASSVNR.
''' </summary>
Private Class AM0004P_f
    Inherits DBFile
    Private buffer As RecordFormats.Stjornskra_AM0004P
    Private parent As Stjornskra
    Public KeyAM0004P1 As RecordFormats.Stjornskra_AM0004P.AM0004P1.Key
    Public KezAM0004P1 As RecordFormats.Stjornskra_AM0004P.AM0004P1.Key
    ' ------------------
    '
    ' Constructor
    '
    Sub New(ByVal parent As Stjornskra, ByVal fileName As String, recordFormatName As String, fileIndex As Integer, fileOpenOptionName As String, useGeneric As Boolean, commitLockLevel As Integer, usageSelect As String, usageOmit As String, matchFields As String, ignLckErr As Boolean, isFormat As Boolean, cacheData As System.Action)
        MyBase.New("AM0004P", fileName, recordFormatName, fileIndex, fileOpenOptionName, useGeneric, commitLockLevel, usageSelect, usageOmit, matchFields, ignLckErr, isFormat, cacheData)
        Me.parent = parent
    End Sub

    Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
        buffer = New RecordFormats.Stjornskra_AM0004P()
        KeyAM0004P1 = New RecordFormats.Stjornskra_AM0004P.AM0004P1.Key()
        KezAM0004P1 = New RecordFormats.Stjornskra_AM0004P.AM0004P1.Key()
        Return buffer
    End Function

    Protected Overrides Sub populateBuffer(ByVal recordName As String)
        With buffer.RecordAM0004P1
            .ASSVNR = parent.ASSVNR
            .ASSVFE = parent.ASSVFE
            .ASSVTG = parent.ASSVTG
        End With

    End Sub

    Protected Overrides Sub populateBufferWithFields(recordName As String, fields As String())
        ' Field names must be in upper case!
        Dim j As Integer = 0
        Do
            fields(j) = fields(j).ToUpper()
            j += 1
        Loop While j < fields.Length

        With buffer.RecordAM0004P1
            If Array.IndexOf(fields, "ASSVNR") >= 0 Then .ASSVNR = parent.ASSVNR
            If Array.IndexOf(fields, "ASSVFE") >= 0 Then .ASSVFE = parent.ASSVFE
            If Array.IndexOf(fields, "ASSVTG") >= 0 Then .ASSVTG = parent.ASSVTG
        End With

    End Sub

    Protected Overrides Sub populateFields()

        With buffer.RecordAM0004P1
            parent.ASSVNR = .ASSVNR
            parent.ASSVFE = .ASSVFE
            parent.ASSVTG = .ASSVTG
        End With

    End Sub

    ''' <summary>
    ''' With clearInit True, the key ASSVNR keeps its value. ASSVFE and ASSVTG are reset to 30
    ''' blanks.
    ''' </summary>
    Friend Sub ClearAM0004P1(ByVal clearInit As Boolean, clearRecord As Boolean)
        With parent
            If Not clearInit Then
                .ASSVNR = "    "
            End If

            .ASSVFE = "                              "
            .ASSVTG = "                              "
        End With

    End Sub

End Class
End Class
End Namespace
