' Shows a small form for editing one name and email record, keyed by the upper-cased Windows user
' name, in the IBFIL/IN0000P file. The constructor builds the file object, Load opens it and
' NA_I_Rec chains on the user key to fill the two text boxes. btnStadfesta_Click runs villuleit
' and then either updates the found record or writes a new one, depending on what the chain
' reported. The nested IN0000P_f class moves values between the form's INUSER, INNAFN and INNETF
' fields and the record buffer in both directions. A timer closes the form when it runs out, and
' moving the mouse over the form restarts it.
Namespace PelsaTix
Public Class Nafnognetfang

    <ASNA.VisualRPG.Runtime.IndicatorType()> Protected indicatorA As Char = "0"c
    <ASNA.VisualRPG.Runtime.IndicatorType()> Protected indicatorB As Char = "0"c
    ''' <summary>
    ''' The 100 indicator flags, indexed 0 to 99, are handed to Update and Write when the record is
    ''' saved.
    ''' </summary>
    <ASNA.VisualRPG.Runtime.DimArrayType(New Integer() {100}), ASNA.VisualRPG.Runtime.IndicatorType()> Protected indicators() As Char = New Char(99) {}
    <ASNA.VisualRPG.Runtime.CharType(30)> Private INUSER As String
    <ASNA.VisualRPG.Runtime.CharType(31)> Private INNAFN As String
    <ASNA.VisualRPG.Runtime.CharType(70)> Private INNETF As String
    Private IN0000P As ASNA.VisualRPG.Runtime.DBFile
    ''' <summary>
    ''' Set to "0" when the chain found a record for the user and "1" when it did not; the save
    ''' button uses it to choose between Update and Write.
    ''' </summary>
    <ASNA.VisualRPG.Runtime.IndicatorType()> Private ekkitil As Char
    ''' <summary>
    ''' Holds "  " when the last check passed and "ja" when a field was empty; the save button only
    ''' stores the record when it is still "  ".
    ''' </summary>
    <ASNA.VisualRPG.Runtime.CharType(2)> Private villa As String
    ''' <summary>
    ''' The lookup key: the current Windows user name, upper-cased and fitted to the 30-character
    ''' width of INUSER.
    ''' </summary>
    <ASNA.VisualRPG.Runtime.CharType(30)> Private wUSER As String

    Public Sub New()

        MyBase.New()

        ' Every indicator starts as "0" because a New Char array is filled with null characters,
        ' not "0".
        For i As Integer = 0 To 99
            indicators(i) = "0"c
        Next i

        AddHandler Load, AddressOf Form1_Load
        AddHandler FormClosing, AddressOf Form1_FormClosing
        AddHandler Me.MouseMove, AddressOf Nafnognetfang_MouseMove

        ' Creates IN0000P, which Form1_Load opens, so this call has to come before the form loads.
        InitializeFieldsAndFiles()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.Font = System.Drawing.SystemFonts.IconTitleFont
        ' SystemEvents is shared and keeps a reference to this form, so Form1_FormClosing removes
        ' the handler again.
        AddHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf Me.SystemEvents_UserPreferenceChanged

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CenterToScreen()
        Cursor = Cursors.WaitCursor

        timer1.Interval = ASNA.VisualRPG.Runtime.AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Start()
        ' The file has to be open before NA_I_Rec chains on it; Form1_FormClosing closes it.
        IN0000P.Open(Globals.ValneroDB, CType(204, ASNA.DataGate.Common.AccessMode), False, False, CType(0, ASNA.DataGate.Common.ServerCursors))
        wUSER = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(System.Environment.UserName.ToUpper(), 30)
        NA_I_Rec()
        Cursor = Cursors.Default
    End Sub
    Private Sub SystemEvents_UserPreferenceChanged(sender As Object, e As Microsoft.Win32.UserPreferenceChangedEventArgs)
        If e.Category = Microsoft.Win32.UserPreferenceCategory.Window Then
            Me.Font = System.Drawing.SystemFonts.IconTitleFont

        End If
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        IN0000P.Close()
        RemoveHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf Me.SystemEvents_UserPreferenceChanged
    End Sub
    ''' <summary>
    ''' Looks up the current user's record and fills the text boxes from it, or clears them and
    ''' prepares a new key when there is none.
    ''' </summary>
    Private Sub NA_I_Rec()
        ekkitil = "0"c
        With IN0000P
            ' Only the first key part, INUSER, is set, and KeyPartCount = 1 makes the chain use
            ' just that part.
            With TryCast(IN0000P, IN0000P_f).KeyIN0000P1
                .INUSER = wUSER
                .KeyPartCount = 1
            End With
            .ChainKey("*FILE", TryCast(IN0000P, IN0000P_f).KeyIN0000P1, False)

            ' ekkitil was reset to "0" above, so in practice only the "%notfound" thread-data flag
            ' that ChainKey leaves behind decides the result.
            ekkitil = If(ekkitil <> "0"c OrElse Convert.ToBoolean(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot("%notfound"))), "1"c, "0"c)
            If ekkitil = "0"c Then
                ' When a record is found, INNAFN and INNETF already hold its values, copied out of
                ' the buffer by populateFields; Trim removes the fixed-width padding.
                txtNafn.Text = INNAFN.Trim
                txtEmail.Text = INNETF.Trim
            Else
                ' When no record exists, the key is set here so that a later Write stores the
                ' record under the current user.
                INUSER = wUSER
                txtNafn.Text = " "
                txtEmail.Text = " "
            End If

            txtNafn.SelectAll()
            txtNafn.Focus()
        End With

    End Sub

    Private Sub btnStadfesta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStadfesta.Click
        villuleit()

        ' Saves only when villuleit found no empty field.
        If ASNA.VisualRPG.Runtime.HelperFunctions.CompareStrings(villa, "  ") = 0 Then
            ' Fits the trimmed text to the fixed widths of 31 and 70 before populateBuffer copies
            ' it into the record.
            INNAFN = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(txtNafn.Text.Trim, 31)
            INNETF = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(txtEmail.Text.Trim, 70)
            If ekkitil = "0"c Then
                IN0000P.Update("*FILE", indicators)
            Else
                IN0000P.Write("IN0000P1", indicators)
            End If
            ' The form also closes after a save, and FormClosing then closes the file.
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Checks the name first and the email second and stops at the first empty one, so only one
    ''' message shows at a time; it sets villa for the caller.
    ''' </summary>
    Private Sub villuleit()
        villa = "  "
        Me.Msg.BackColor = lblGeymalit.BackColor
        If ASNA.VisualRPG.Runtime.HelperFunctions.CompareStrings(txtNafn.Text, " ") = 0 Then
            txtNafn.SelectAll()
            txtNafn.Focus()
            Me.Msg.Text = "Nafn notandans þarf að vera útfyllt!"
            Me.Msg.BackColor = Color.Red
            villa = "ja"
        ElseIf ASNA.VisualRPG.Runtime.HelperFunctions.CompareStrings(txtEmail.Text, " ") = 0 Then
            txtEmail.SelectAll()
            txtEmail.Focus()
            Me.Msg.Text = "Netfangið þarf að vera útfyllt!"
            Me.Msg.BackColor = Color.Red
            villa = "ja"
        End If
        ' When both fields pass, the message label goes back to its normal color and text.
        If ASNA.VisualRPG.Runtime.HelperFunctions.CompareStrings(villa, "  ") = 0 Then
            Msg.BackColor = lblGeymalit.BackColor
            Me.Msg.Text = "Nú er hægt að breyta upplýsingum"
        End If

    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Checks only the name when focus leaves it, sets focus back to that box and shows an error
    ''' while it is empty.
    ''' </summary>
    Private Sub txtNafn_Leave_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNafn.Leave
        villa = "  "
        If ASNA.VisualRPG.Runtime.HelperFunctions.CompareStrings(txtNafn.Text, " ") = 0 Then
            txtNafn.SelectAll()
            txtNafn.Focus()
            Me.Msg.Text = "Notandanafn þarf að vera útfyllt!"
            Me.Msg.BackColor = Color.Red
            villa = "ja"
        End If
        If ASNA.VisualRPG.Runtime.HelperFunctions.CompareStrings(villa, "  ") = 0 Then
            Msg.BackColor = lblGeymalit.BackColor
            Me.Msg.Text = "Nú er hægt að breyta upplýsingum"
        End If

    End Sub

    ''' <summary>
    ''' Does the same check as txtNafn_Leave_1, but for the email box.
    ''' </summary>
    Private Sub txtEmail_Leave_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmail.Leave
        villa = "  "
        If ASNA.VisualRPG.Runtime.HelperFunctions.CompareStrings(txtEmail.Text, " ") = 0 Then
            txtEmail.SelectAll()
            txtEmail.Focus()
            Me.Msg.Text = "Netfangið þarf að vera útfyllt!"
            Me.Msg.BackColor = Color.Red
            villa = "ja"
        End If
        If ASNA.VisualRPG.Runtime.HelperFunctions.CompareStrings(villa, "  ") = 0 Then
            Msg.BackColor = lblGeymalit.BackColor
            Me.Msg.Text = "Nú er hægt að breyta upplýsingum"
        End If

    End Sub

    ''' <summary>
    ''' Disabling the timer and enabling it again restarts its countdown from the full
    ''' Globals.xgblTimerTimi2 interval.
    ''' </summary>
    Private Sub UpDateTimer()
        timer1.Enabled = False
        timer1.Interval = ASNA.VisualRPG.Runtime.AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' When the timer runs out, the form closes, and it closes without saving.
    ''' </summary>
    Private Sub timer1_Tick(sender As Object, e As EventArgs) Handles timer1.Tick
        Me.Close()
    End Sub
    ''' <summary>
    ''' This handler is attached only to the form itself, so movement over child controls does not
    ''' restart the timer.
    ''' </summary>
    Private Sub Nafnognetfang_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        UpDateTimer()
    End Sub


    ''' <summary>
    ''' The blank strings are built from groups of ten spaces: INUSER 3×10 = 30, INNAFN 3×10+1 = 31
    ''' and INNETF 7×10 = 70, which match their CharType widths.
    ''' </summary>
    Private Sub InitializeFieldsAndFiles()
        ' Variables and DataFiles
        INUSER = "          " & "          " & "          "
        INNAFN = "          " & "          " & "          " & " "
        INNETF = "          " & "          " & "          " & "          " & "          " & "          " & "          "
        IN0000P = New IN0000P_f(Me, "IBFIL/IN0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)
        ekkitil = "0"c
        villa = "  "
        wUSER = "          " & "          " & "          "

    End Sub

    ''' <summary>
    ''' A record-file class tied to the form; it copies the form's three fields into
    ''' buffer.IN0000P1Format before writing and copies them back after reading.
    ''' </summary>
    Private Class IN0000P_f
        Inherits ASNA.VisualRPG.Runtime.DBFile
        Private buffer As a.IN0000P
        Public KeyIN0000P1 As a.IN0000P.IN0000P1.Key
        Public KezIN0000P1 As a.IN0000P.IN0000P1.Key

        Public Sub New(ByVal parent As Nafnognetfang, ByVal library As String, ByVal open As String, ByVal how As Integer, ByVal format As String, ByVal commit As Boolean, ByVal mode As Integer, ByVal blocking As String, ByVal nullcapable As String, ByVal fieldproc As String, ByVal update As Boolean, ByVal traditional As Boolean, ByVal handle As System.Action)
            MyBase.New("IN0000P", library, open, how, format, commit, mode, blocking, nullcapable, fieldproc, update, traditional, handle)
            Me.parent = parent
        End Sub
        Private parent As Nafnognetfang
        ''' <summary>
        ''' Creates the record buffer and both key objects together, so KeyIN0000P1 does not exist
        ''' until this has run.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New a.IN0000P()
            KeyIN0000P1 = New a.IN0000P.IN0000P1.Key()
            KezIN0000P1 = New a.IN0000P.IN0000P1.Key()
            Return buffer

        End Function

        ''' <summary>
        ''' Copies all three form fields into the buffer, which is what Update and Write send to the
        ''' file.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)
            With buffer.IN0000P1Format
                .INUSER = parent.INUSER
                .INNAFN = parent.INNAFN
                .INNETF = parent.INNETF
            End With

        End Sub

        ''' <summary>
        ''' Copies only the fields listed in names into the buffer.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal names() As String)
            With buffer.IN0000P1Format
                ' The caller's array is upper-cased in place, so a name such as "inNafn" becomes
                ' "INNAFN" and still matches.
                For i As Integer = 0 To names.Length - 1   ' convert to uppercase
                    names(i) = names(i).ToUpper()
                Next i

                If Array.IndexOf(names, "INUSER") >= 0 Then .INUSER = parent.INUSER
                If Array.IndexOf(names, "INNAFN") >= 0 Then .INNAFN = parent.INNAFN
                If Array.IndexOf(names, "INNETF") >= 0 Then .INNETF = parent.INNETF

            End With

        End Sub

        ''' <summary>
        ''' Copies the buffer back into the form's fields; this is how a chained record's values
        ''' reach INNAFN and INNETF.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.IN0000P1Format
                parent.INUSER = .INUSER
                parent.INNAFN = .INNAFN
                parent.INNETF = .INNETF
            End With

        End Sub
        ''' <summary>
        ''' Blanks the record fields to their full widths; passing exceptKeys = True keeps INUSER,
        ''' the key field.
        ''' </summary>
        Friend Sub ClearIN0000P1(ByVal exceptKeys As Boolean, ByVal exceptNulls As Boolean)
            With parent
                If exceptKeys = False Then
                    .INUSER = "          " & "          " & "          "
                End If

                .INNAFN = "          " & "          " & "          " & " "
                .INNETF = "          " & "          " & "          " & "          " & "          " & "          " & "          "
            End With

        End Sub
    End Class

End Class
End Namespace
