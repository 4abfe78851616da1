' Drives a Windows Forms selection screen whose enable rules tie the street controls (chkGotur,
' CboGotur, LblGotur) to the district checkbox, the age checkbox, the From and To combo boxes and
' the list combo box, each compared against the text "*Allt". The form closes itself after a spell
' with no mouse movement: each move over it restarts timer1, and a tick closes it. athaldur18
' decides whether aldur18 becomes "OK" from a year difference and, in the boundary year, from
' month-and-day strings built in the fixed-width record classes athktal_DS, athktal4_DS and
' dagsidag_DS. Those classes pack named fixed-length string fields into one flat buffer and split
' it back out, and the form's wrapper properties read and write those fields. AddVarsTo_Urvinnslur
' builds the record objects, blanks the record fields to their widths and constructs the file
' objects bound to named library members.
Imports ASNA.VisualRPG.Runtime
Imports ASNA.DataGate.Client
Namespace PelsaTix
Partial Public Class Urvinnslur
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes which street and list controls are usable whenever the district checkbox changes.
    ''' For example, with chkHverfi checked, CboListi "*Allt", chkAldur checked and both From and To
    ''' set to values other than "*Allt", only chkGotur ends up enabled; CboGotur and LblGotur stay
    ''' disabled.
    ''' </summary>
    Private Sub chkHverfi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHverfi.CheckedChanged


        Dim fstr As String
        Dim ok As Boolean = True
        fstr = " "
        ' The integer CheckState (0 unchecked, 1 checked, 2 indeterminate) is turned into text and
        ' merged into the one-character buffer, so an unchecked box yields "0".
        fstr = MemUnit.MergeRight(MemUnit.Int4ToMemUnits(CInt(chkHverfi.CheckState)), fstr)
        ' When unchecked, CboListi is disabled as well as the street controls, so no list or
        ' street narrowing applies without a district selection.
        If HelperFunctions.CompareStrings(fstr, "0") = 0 Then       '' ef ekki er haka í völdum línum
            chkGotur.Enabled = False
            CboGotur.Enabled = False
            LblGotur.Enabled = False
            CboListi.Enabled = False
        Else

            ' With the list at "*Allt", the list combo stays usable, but the street controls start
            ' out disabled and only chkGotur may be turned back on by the checks below.
            If HelperFunctions.CompareStrings(CboListi.Text, "*Allt") = 0 Then
                CboListi.Enabled = True
                chkGotur.Enabled = False
                CboGotur.Enabled = False
                LblGotur.Enabled = False
                ' Age must be checked and both From and To must hold something other than "*Allt";
                ' any one of these failing leaves chkGotur disabled.
                If chkAldur.Checked = ok Then       ''Aldur er ekki allt
                    If HelperFunctions.CompareStrings(cboFarFra.Text, "*Allt") <> 0 Then
                        If HelperFunctions.CompareStrings(CboFarTil.Text, "*Allt") <> 0 Then       ''Far til er ekki allt
                            ' chkHverfi and CboListi are checked again here with the same tests
                            ' the handler has already passed, so in this branch the outcome
                            ' depends only on the age and From/To checks.
                            If chkHverfi.Checked = ok Then
                                If HelperFunctions.CompareStrings(CboListi.Text, "*Allt") = 0 Then
                                    chkGotur.Enabled = True
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                ' Any specific list value enables every street control outright, whatever the age
                ' and From/To settings are.
                CboListi.Enabled = True
                chkGotur.Enabled = True
                CboGotur.Enabled = True
                LblGotur.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Uses the same five-part test as cboFarFra_SelectedValueChanged, so the two handlers must be
    ''' kept identical for the street controls to behave the same whichever combo the user changes.
    ''' </summary>
    Private Sub CboFarTil_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CboFarTil.SelectedValueChanged
        Dim ok As Boolean = True


        ' All five conditions must hold. For example, chkAldur checked, From "10", To "*Allt"
        ' falls through to the Else branch and disables the street controls.
        If chkAldur.Checked = ok _
            AndAlso HelperFunctions.CompareStrings(cboFarFra.Text, "*Allt") <> 0 _
            AndAlso HelperFunctions.CompareStrings(CboFarTil.Text, "*Allt") <> 0 _
            AndAlso chkHverfi.Checked = ok _
            AndAlso HelperFunctions.CompareStrings(CboListi.Text, "*Allt") = 0 Then       ''Aldur og far er ekki allt
            ' Unlike chkHverfi_CheckedChanged, this branch enables CboGotur and LblGotur along
            ' with chkGotur.
            LblGotur.Enabled = True
            chkGotur.Enabled = True
            CboGotur.Enabled = True
        Else
            LblGotur.Enabled = False
            chkGotur.Enabled = False
            ' Clearing the check when the box is disabled keeps a street selection from persisting
            ' while it can't be seen or changed; chkHverfi_CheckedChanged does not clear it.
            chkGotur.Checked = False
            CboGotur.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Mirrors CboFarTil_SelectedValueChanged exactly, so a change to either From or To
    ''' re-evaluates the same rule.
    ''' </summary>
    Private Sub cboFarFra_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboFarFra.SelectedValueChanged
        Dim ok As Boolean = True

        If chkAldur.Checked = ok _
            AndAlso HelperFunctions.CompareStrings(cboFarFra.Text, "*Allt") <> 0 _
            AndAlso HelperFunctions.CompareStrings(CboFarTil.Text, "*Allt") <> 0 _
            AndAlso chkHverfi.Checked = ok _
            AndAlso HelperFunctions.CompareStrings(CboListi.Text, "*Allt") = 0 Then       ''Aldur og far er ekki allt
            LblGotur.Enabled = True
            chkGotur.Enabled = True
            CboGotur.Enabled = True
        Else
            LblGotur.Enabled = False
            chkGotur.Enabled = False
            chkGotur.Checked = False
            CboGotur.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sets aldur18 to "OK" when the person is judged to be at least 18, using whole years first
    ''' and month and day only when the year difference is exactly 18.
    ''' </summary>
    Private Sub athaldur18()
        ' The comparison text carries two trailing spaces; for any other value of xglburvinnslur,
        ' aldur18 keeps whatever it held before.
        If HelperFunctions.CompareStrings(Globals.xglburvinnslur, "Kjord  ") = 0 Then
            ' aldur18 is blanked first, so once this branch runs it ends as either "OK" or two
            ' spaces.
            aldur18 = MemUnit.MergeRight("  ", aldur18)
            ' The current four-digit year minus ATFART, truncated to three integer digits with no
            ' decimals. A difference above 18 passes at once, below 18 leaves the blank result,
            ' and exactly 18 goes on to the month-and-day check.
            athaldur = FixedDecimal.Truncate(ASNA.VisualRPG.Runtime.DateTime.GetCommonYearAsDecimal4() - ATFART, 3, 0, False)
            If athaldur > 18D Then
                aldur18 = "OK"
            ElseIf athaldur = 18D Then
                ' ATKENN is written as a 10-digit value over athktal's 10-character buffer, so its
                ' characters 1–2 land in athktaldag, 3–4 in athktalman, 5–6 in athktalar and 7–10
                ' in athktalrest.
                athktal.LoadFromBuffer(MemUnit.MergeRight(MemUnit.DecimalToMemUnits(ATKENN, 10, 0), athktal.DumpToBuffer()))
                ' Both halves of athktal4 are blanked first so the merges below start from a known
                ' two-character value.
                athktalman1 = FixedString.AdjustRightLength("  ", 2)
                athktaldag1 = FixedString.AdjustRightLength("  ", 2)
                ' Month goes into the first half of athktal4 and day into the second, giving an
                ' MMDD string in the same order as dagsidag (dagman, then dagdag).
                athktalman1 = MemUnit.MergeRight(athktalman, athktalman1)
                athktaldag1 = MemUnit.MergeRight(athktaldag, athktaldag1)

                ' A plain string comparison works because both sides are zero-padded month then
                ' day. For example, athktal4 "0315" against dagsidag "0410" compares as less, so
                ' aldur18 becomes "OK"; against "0301" it does not, and aldur18 stays blank.
                If HelperFunctions.CompareStrings(athktal4.DumpToBuffer(), dagsidag.DumpToBuffer()) <= 0 Then
                    aldur18 = "OK"
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Restarts the inactivity countdown. Turning the timer off and on again resets its elapsed
    ''' time, so the form closes only after a full interval with no call here.
    ''' </summary>
    Private Sub UpDateTimer()
        timer1.Enabled = False
        ' Interval is read in milliseconds; a converted value below 1 makes the Windows Forms
        ' Timer's Interval setter throw.
        timer1.Interval = AVRConvert.ToInt32(Globals.xgblTimerTimi2)
        timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' The first tick after the last restart closes the form, so there is no warning or second
    ''' chance once the interval passes.
    ''' </summary>
    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fires only while the pointer is over the form's own surface; movement over child controls
    ''' raises those controls' events, so it does not restart the timer.
    ''' </summary>
    Private Sub Urvinnslur_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        UpDateTimer()

    End Sub

#Region "Indicators"

    ''' <summary>
    ''' Indicator view onto slot 99 of aqm; reading and writing go straight through to that slot.
    ''' </summary>
    <IndicatorType()> _
    Private Property ayk() As Char
        <IndicatorType()> Get
            ' The "0"c default is always replaced by the value read from aqm.
            Dim ind As Char = "0"c
            ind = aqm(99)
            Return ind
        End Get
        Set(ByVal value As Char)
            aqm(99) = value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as ayk, but bound to slot 55 of aqm.
    ''' </summary>
    <IndicatorType()> _
    Private Property ayl() As Char
        <IndicatorType()> Get
            Dim ind As Char = "0"c
            ind = aqm(55)
            Return ind
        End Get
        Set(ByVal value As Char)
            aqm(55) = value
        End Set
    End Property

#End Region

#Region "Data Structures"

#Region "athktal"
    ''' <summary>
    ''' Form-level view of athktal's first two characters; athaldur18 reads it after ATKENN has been
    ''' loaded into athktal.
    ''' </summary>
    <CharType(2)> _
    Private Property athktaldag() As String
        <CharType(2)> Get
            Dim result As String = "  "
            result = athktal.athktaldag
            Return result
        End Get
        Set(ByVal value As String)
            ' The setter forces every assignment to exactly two characters, so the packed
            ' 10-character layout of athktal keeps its offsets.
            value = FixedString.AdjustRightLength(value, 2)
            athktal.athktaldag = value
        End Set
    End Property

    ''' <summary>
    ''' Characters 3–4 of athktal; athaldur18 copies this value into athktalman1.
    ''' </summary>
    <CharType(2)> _
    Private Property athktalman() As String
        <CharType(2)> Get
            Dim result As String = "  "
            result = athktal.athktalman
            Return result
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 2)
            athktal.athktalman = value
        End Set
    End Property

    ''' <summary>
    ''' Characters 5–6 of athktal, forced to two characters on assignment.
    ''' </summary>
    <CharType(2)> _
    Private Property athktalar() As String
        <CharType(2)> Get
            Dim result As String = "  "
            result = athktal.athktalar
            Return result
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 2)
            athktal.athktalar = value
        End Set
    End Property

    ''' <summary>
    ''' The last four characters of athktal, forced to four characters on assignment.
    ''' </summary>
    <CharType(4)> _
    Private Property athktalrest() As String
        <CharType(4)> Get
            Dim result As String = "    "
            result = athktal.athktalrest
            Return result
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 4)
            athktal.athktalrest = value
        End Set
    End Property

    ''' <summary>
    ''' Fixed 10-character record. Offsets are 0–1 athktaldag, 2–3 athktalman, 4–5 athktalar and 6–9
    ''' athktalrest; the widths must add up to the 10 given in the attributes, the Length properties
    ''' and the holder arrays.
    ''' </summary>
    <DSBufferLength(10), DSLength(10)> _
    Public NotInheritable Class athktal_DS
        Implements IDS2

        ''' <summary>
        ''' Each field's CharType width matches the count used for it in Dump and Load, and must
        ''' change with them.
        ''' </summary>
        <CharType(2)> Public athktaldag As String
        <CharType(2)> Public athktalman As String
        <CharType(2)> Public athktalar As String
        <CharType(4)> Public athktalrest As String


        Public Sub New()
            initFields()
        End Sub

        ''' <summary>
        ''' Fills every field with blanks of its exact width, so a new record dumps as ten spaces.
        ''' </summary>
        Public Sub initFields() Implements IDS2.initFields
            athktaldag = "  "
            athktalman = "  "
            athktalar = "  "
            athktalrest = "    "
        End Sub

        ''' <summary>
        ''' Copies each field into its fixed slot of a 10-character array and returns it as one
        ''' string.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump

            Dim holder As Char() = New Char(10 - 1) {}

            FixedString.GetChars(athktaldag, holder, 0, 2)
            FixedString.GetChars(athktalman, holder, 2, 2)
            FixedString.GetChars(athktalar, holder, 4, 2)
            FixedString.GetChars(athktalrest, holder, 6, 4)

            Return New String(holder)

        End Function

        ''' <summary>
        ''' Gives the packed buffer, so printing the record shows its raw 10 characters.
        ''' </summary>
        Public Overloads Overrides Function ToString() As String Implements IDS2.ToString

            Return Dump()

        End Function

        ''' <summary>
        ''' Builds the same 10-character string as Dump.
        ''' </summary>
        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer

            Dim holder As Char() = New Char(10 - 1) {}

            FixedString.GetChars(athktaldag, holder, 0, 2)
            FixedString.GetChars(athktalman, holder, 2, 2)
            FixedString.GetChars(athktalar, holder, 4, 2)
            FixedString.GetChars(athktalrest, holder, 6, 4)

            Return New String(holder)

        End Function

        ''' <summary>
        ''' Inputs shorter than 10 characters throw InvalidSourceLengthException; longer inputs are
        ''' accepted, but only the first 10 characters are used.
        ''' </summary>
        Public Sub Load(ByVal str As String) Implements IDS2.Load

            If str.Length < 10 Then
                Throw New InvalidSourceLengthException
            End If

            Dim holder As Char() = New Char(10 - 1) {}
            str.CopyTo(0, holder, 0, 10)

            ' Each field is refilled from its own offset and width, which undoes Dump exactly:
            ' Load(Dump()) gives back the same field values.
            athktaldag = FixedString.SetChars(athktaldag, holder, 0, 2)
            athktalman = FixedString.SetChars(athktalman, holder, 2, 2)
            athktalar = FixedString.SetChars(athktalar, holder, 4, 2)
            athktalrest = FixedString.SetChars(athktalrest, holder, 6, 4)

        End Sub

        ''' <summary>
        ''' Same length check and slicing as Load; athaldur18 relies on this to split ATKENN into
        ''' day, month, year and remainder.
        ''' </summary>
        Public Sub LoadFromBuffer(ByVal str As String) Implements IDS2.LoadFromBuffer

            If str.Length < 10 Then
                Throw New InvalidSourceLengthException
            End If

            Dim holder As Char() = New Char(10 - 1) {}
            str.CopyTo(0, holder, 0, 10)


            athktaldag = FixedString.SetChars(athktaldag, holder, 0, 2)
            athktalman = FixedString.SetChars(athktalman, holder, 2, 2)
            athktalar = FixedString.SetChars(athktalar, holder, 4, 2)
            athktalrest = FixedString.SetChars(athktalrest, holder, 6, 4)


        End Sub

        ''' <summary>
        ''' Resets to the same blanks as initFields.
        ''' </summary>
        Public Sub Clear() Implements IDS2.Clear

            athktaldag = "  "
            athktalman = "  "
            athktalar = "  "
            athktalrest = "    "


        End Sub


        ''' <summary>
        ''' Must stay equal to the sum of the field widths, 2+2+2+4.
        ''' </summary>
        Public ReadOnly Property Length() As Integer Implements IDS2.Length

            Get

                Return 10

            End Get

        End Property

        ''' <summary>
        ''' Equals Length because the buffer form and the plain form are the same here.
        ''' </summary>
        Public ReadOnly Property BufferLength() As Integer Implements IDS2.BufferLength

            Get

                Return 10

            End Get

        End Property

        ''' <summary>
        ''' Hands each subfield to the program under its qualified "athktal.field" name, in layout
        ''' order.
        ''' </summary>
        Public Sub ObjectToParm(ByVal ppgm As As400Program, ByVal plist As Int32(), ByVal x As Int32) Implements IDS2.ObjectToParm

            ppgm.ObjectToParm(athktaldag, "athktal.athktaldag", plist)
            ppgm.ObjectToParm(athktalman, "athktal.athktalman", plist)
            ppgm.ObjectToParm(athktalar, "athktal.athktalar", plist)
            ppgm.ObjectToParm(athktalrest, "athktal.athktalrest", plist)


        End Sub

        ''' <summary>
        ''' Convert.ToString turns a Nothing result into an empty string rather than blanks of the
        ''' field's width.
        ''' </summary>
        Public Sub ParmToObject(ByVal ppgm As As400Program, ByVal plist As Int32(), ByVal x As Int32) Implements IDS2.ParmToObject

            athktaldag = Convert.ToString(ppgm.ParmToObject(GetType(String), "athktal.athktaldag", plist))
            athktalman = Convert.ToString(ppgm.ParmToObject(GetType(String), "athktal.athktalman", plist))
            athktalar = Convert.ToString(ppgm.ParmToObject(GetType(String), "athktal.athktalar", plist))
            athktalrest = Convert.ToString(ppgm.ParmToObject(GetType(String), "athktal.athktalrest", plist))

        End Sub

    End Class

#End Region

#Region "athktal4"
    ''' <summary>
    ''' First half of athktal4; athaldur18 sets it to the birth month taken from athktal.
    ''' </summary>
    <CharType(2)> _
    Private Property athktalman1() As String
        <CharType(2)> Get
            Dim result As String = "  "
            result = athktal4.athktalman1
            Return result
        End Get
        Set(ByVal value As String)
            ' The setter forces two characters, keeping the MMDD layout that the comparison in
            ' athaldur18 depends on.
            value = FixedString.AdjustRightLength(value, 2)
            athktal4.athktalman1 = value
        End Set
    End Property

    ''' <summary>
    ''' Second half of athktal4, holding the day used in the comparison.
    ''' </summary>
    <CharType(2)> _
    Private Property athktaldag1() As String
        <CharType(2)> Get
            Dim result As String = "  "
            result = athktal4.athktaldag1
            Return result
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 2)
            athktal4.athktaldag1 = value
        End Set
    End Property

    ''' <summary>
    ''' Fixed 4-character record laid out as month (0–1) then day (2–3), in the same order as
    ''' dagsidag_DS so the two buffers compare character by character.
    ''' </summary>
    <DSLength(4), DSBufferLength(4)> _
    Public NotInheritable Class athktal4_DS
        Implements IDS2

        <CharType(2)> Public athktalman1 As String
        <CharType(2)> Public athktaldag1 As String


        Public Sub New()
            initFields()
        End Sub

        ''' <summary>
        ''' Blanks both halves, so a new record dumps as four spaces.
        ''' </summary>
        Public Sub initFields() Implements IDS2.initFields
            athktalman1 = "  "
            athktaldag1 = "  "
        End Sub

        ''' <summary>
        ''' Month first, then day; swapping these would break the comparison against dagsidag.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump

            Dim holder As Char() = New Char(4 - 1) {}

            FixedString.GetChars(athktalman1, holder, 0, 2)
            FixedString.GetChars(athktaldag1, holder, 2, 2)

            Return New String(holder)

        End Function

        Public Overloads Overrides Function ToString() As String Implements IDS2.ToString

            Return Dump()

        End Function

        ''' <summary>
        ''' Returns the same four characters as Dump; athaldur18 compares this result.
        ''' </summary>
        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer

            Dim holder As Char() = New Char(4 - 1) {}

            FixedString.GetChars(athktalman1, holder, 0, 2)
            FixedString.GetChars(athktaldag1, holder, 2, 2)

            Return New String(holder)

        End Function

        ''' <summary>
        ''' Inputs shorter than 4 characters throw InvalidSourceLengthException; only the first four
        ''' characters of longer inputs are read.
        ''' </summary>
        Public Sub Load(ByVal str As String) Implements IDS2.Load

            If str.Length < 4 Then
                Throw New InvalidSourceLengthException
            End If

            Dim holder As Char() = New Char(4 - 1) {}
            str.CopyTo(0, holder, 0, 4)

            athktalman1 = FixedString.SetChars(athktalman1, holder, 0, 2)
            athktaldag1 = FixedString.SetChars(athktaldag1, holder, 2, 2)

        End Sub

        ''' <summary>
        ''' Identical to Load for this record.
        ''' </summary>
        Public Sub LoadFromBuffer(ByVal str As String) Implements IDS2.LoadFromBuffer

            If str.Length < 4 Then
                Throw New InvalidSourceLengthException
            End If

            Dim holder As Char() = New Char(4 - 1) {}
            str.CopyTo(0, holder, 0, 4)


            athktalman1 = FixedString.SetChars(athktalman1, holder, 0, 2)
            athktaldag1 = FixedString.SetChars(athktaldag1, holder, 2, 2)

        End Sub

        ''' <summary>
        ''' Resets both fields to two blanks each.
        ''' </summary>
        Public Sub Clear() Implements IDS2.Clear

            athktalman1 = "  "
            athktaldag1 = "  "

        End Sub


        ''' <summary>
        ''' Must equal 2+2 and the DSLength attribute.
        ''' </summary>
        Public ReadOnly Property Length() As Integer Implements IDS2.Length

            Get

                Return 4

            End Get

        End Property

        ''' <summary>
        ''' Same as Length.
        ''' </summary>
        Public ReadOnly Property BufferLength() As Integer Implements IDS2.BufferLength

            Get

                Return 4

            End Get

        End Property

        ''' <summary>
        ''' Passes month then day under their "athktal4." qualified names.
        ''' </summary>
        Public Sub ObjectToParm(ByVal ppgm As As400Program, ByVal plist As Int32(), ByVal x As Int32) Implements IDS2.ObjectToParm

            ppgm.ObjectToParm(athktalman1, "athktal4.athktalman1", plist)
            ppgm.ObjectToParm(athktaldag1, "athktal4.athktaldag1", plist)

        End Sub

        ''' <summary>
        ''' A Nothing result becomes an empty string, not two blanks.
        ''' </summary>
        Public Sub ParmToObject(ByVal ppgm As As400Program, ByVal plist As Int32(), ByVal x As Int32) Implements IDS2.ParmToObject

            athktalman1 = Convert.ToString(ppgm.ParmToObject(GetType(String), "athktal4.athktalman1", plist))
            athktaldag1 = Convert.ToString(ppgm.ParmToObject(GetType(String), "athktal4.athktaldag1", plist))

        End Sub

    End Class

#End Region

#Region "dagsidag"
    ''' <summary>
    ''' Month half of dagsidag, the right-hand side of the month-and-day test in athaldur18.
    ''' </summary>
    <CharType(2)> _
    Private Property dagman() As String
        <CharType(2)> Get
            Dim result As String = "  "
            result = dagsidag.dagman
            Return result
        End Get
        Set(ByVal value As String)
            ' Forced to two characters so dagsidag keeps its 4-character MMDD form.
            value = FixedString.AdjustRightLength(value, 2)
            dagsidag.dagman = value
        End Set
    End Property

    ''' <summary>
    ''' Day half of dagsidag.
    ''' </summary>
    <CharType(2)> _
    Private Property dagdag() As String
        <CharType(2)> Get
            Dim result As String = "  "
            result = dagsidag.dagdag
            Return result
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 2)
            dagsidag.dagdag = value
        End Set
    End Property

    ''' <summary>
    ''' Fixed 4-character record: month at 0–1, day at 2–3, matching athktal4_DS position for
    ''' position.
    ''' </summary>
    <DSBufferLength(4), DSLength(4)> _
    Public NotInheritable Class dagsidag_DS
        Implements IDS2

        <CharType(2)> Public dagman As String
        <CharType(2)> Public dagdag As String


        Public Sub New()
            initFields()
        End Sub

        ''' <summary>
        ''' Blanks both fields; a record still in this state compares as four spaces in athaldur18.
        ''' </summary>
        Public Sub initFields() Implements IDS2.initFields
            dagman = "  "
            dagdag = "  "
        End Sub

        ''' <summary>
        ''' Packs month then day into one 4-character string.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump

            Dim holder As Char() = New Char(4 - 1) {}

            FixedString.GetChars(dagman, holder, 0, 2)
            FixedString.GetChars(dagdag, holder, 2, 2)

            Return New String(holder)

        End Function

        Public Overloads Overrides Function ToString() As String Implements IDS2.ToString

            Return Dump()

        End Function

        ''' <summary>
        ''' Same packing as Dump; this is the string athaldur18 compares against athktal4.
        ''' </summary>
        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer

            Dim holder As Char() = New Char(4 - 1) {}

            FixedString.GetChars(dagman, holder, 0, 2)
            FixedString.GetChars(dagdag, holder, 2, 2)

            Return New String(holder)

        End Function

        ''' <summary>
        ''' Inputs shorter than 4 characters throw InvalidSourceLengthException; longer inputs use
        ''' only their first four characters.
        ''' </summary>
        Public Sub Load(ByVal str As String) Implements IDS2.Load

            If str.Length < 4 Then
                Throw New InvalidSourceLengthException
            End If

            Dim holder As Char() = New Char(4 - 1) {}
            str.CopyTo(0, holder, 0, 4)

            dagman = FixedString.SetChars(dagman, holder, 0, 2)
            dagdag = FixedString.SetChars(dagdag, holder, 2, 2)

        End Sub

        ''' <summary>
        ''' Same as Load for this record.
        ''' </summary>
        Public Sub LoadFromBuffer(ByVal str As String) Implements IDS2.LoadFromBuffer

            If str.Length < 4 Then
                Throw New InvalidSourceLengthException
            End If

            Dim holder As Char() = New Char(4 - 1) {}
            str.CopyTo(0, holder, 0, 4)


            dagman = FixedString.SetChars(dagman, holder, 0, 2)
            dagdag = FixedString.SetChars(dagdag, holder, 2, 2)

        End Sub

        ''' <summary>
        ''' Resets both halves to blanks.
        ''' </summary>
        Public Sub Clear() Implements IDS2.Clear

            dagman = "  "
            dagdag = "  "

        End Sub


        ''' <summary>
        ''' Must equal 2+2 and the DSLength attribute.
        ''' </summary>
        Public ReadOnly Property Length() As Integer Implements IDS2.Length

            Get

                Return 4

            End Get

        End Property

        ''' <summary>
        ''' Same as Length.
        ''' </summary>
        Public ReadOnly Property BufferLength() As Integer Implements IDS2.BufferLength

            Get

                Return 4

            End Get

        End Property

        ''' <summary>
        ''' Passes month then day under their "dagsidag." qualified names.
        ''' </summary>
        Public Sub ObjectToParm(ByVal ppgm As As400Program, ByVal plist As Int32(), ByVal x As Int32) Implements IDS2.ObjectToParm

            ppgm.ObjectToParm(dagman, "dagsidag.dagman", plist)
            ppgm.ObjectToParm(dagdag, "dagsidag.dagdag", plist)

        End Sub

        ''' <summary>
        ''' A Nothing result becomes an empty string rather than two blanks.
        ''' </summary>
        Public Sub ParmToObject(ByVal ppgm As As400Program, ByVal plist As Int32(), ByVal x As Int32) Implements IDS2.ParmToObject

            dagman = Convert.ToString(ppgm.ParmToObject(GetType(String), "dagsidag.dagman", plist))
            dagdag = Convert.ToString(ppgm.ParmToObject(GetType(String), "dagsidag.dagdag", plist))

        End Sub

    End Class
#End Region

#Region "ASS Stgr"

    ''' <summary>
    ''' Four-character view onto the first field of stadgr; assignments are forced to four
    ''' characters.
    ''' </summary>
    <CharType(4)> _
    Private Property stgrsvf() As String
        <CharType(4)> Get
            Dim result As String = "    "
            result = stadgr.stgrsvf
            Return result
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrsvf = value
        End Set
    End Property

    ''' <summary>
    ''' Four-character view onto stadgr's second field.
    ''' </summary>
    <CharType(4)> _
    Private Property stgrsta() As String
        <CharType(4)> Get
            Dim result As String = "    "
            result = stadgr.stgrsta
            Return result
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrsta = value
        End Set
    End Property

    ''' <summary>
    ''' Four-character view onto stadgr's third field.
    ''' </summary>
    <CharType(4)> _
    Private Property stgrhus() As String
        <CharType(4)> Get
            Dim result As String = "    "
            result = stadgr.stgrhus
            Return result
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 4)
            stadgr.stgrhus = value
        End Set
    End Property

    ''' <summary>
    ''' Three-character view onto stadgr.stgrslettodda, forced to three characters on assignment.
    ''' </summary>
    <CharType(3)> _
    Private Property stgrslettodda() As String
        <CharType(3)> Get
            Dim result As String = "   "
            result = stadgr.stgrslettodda
            Return result
        End Get
        Set(ByVal value As String)
            value = FixedString.AdjustRightLength(value, 3)
            stadgr.stgrslettodda = value
        End Set
    End Property

    <DSLength(12), DSBufferLength(12)> _
    Partial Public NotInheritable Class stadgr_DS
        Implements IDS2

        ''' <summary>
        ''' Offsets 0–3 in the packed buffer.
        ''' </summary>
        <CharType(4)> Public stgrsvf As String
        ''' <summary>
        ''' Offsets 4–7.
        ''' </summary>
        <CharType(4)> Public stgrsta As String
        ''' <summary>
        ''' Offsets 8–11, which fill out the 12-character length.
        ''' </summary>
        <CharType(4)> Public stgrhus As String


        Public Sub New()
            initFields()
        End Sub

        ''' <summary>
        ''' Blanks all three four-character fields.
        ''' </summary>
        Public Sub initFields() Implements IDS2.initFields
            stgrsvf = "    "
            stgrsta = "    "
            stgrhus = "    "
        End Sub

        ''' <summary>
        ''' Packs the three fields into one 12-character string in declaration order.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump

            Dim holder As Char() = New Char(12 - 1) {}

            FixedString.GetChars(stgrsvf, holder, 0, 4)
            FixedString.GetChars(stgrsta, holder, 4, 4)
            FixedString.GetChars(stgrhus, holder, 8, 4)

            Return New String(holder)

        End Function

        Public Overloads Overrides Function ToString() As String Implements IDS2.ToString

            Return Dump()

        End Function

        ''' <summary>
        ''' Builds the same 12-character string as Dump.
        ''' </summary>
        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer

            Dim holder As Char() = New Char(12 - 1) {}

            FixedString.GetChars(stgrsvf, holder, 0, 4)
            FixedString.GetChars(stgrsta, holder, 4, 4)
            FixedString.GetChars(stgrhus, holder, 8, 4)

            Return New String(holder)

        End Function

        ''' <summary>
        ''' Inputs shorter than 12 characters throw InvalidSourceLengthException; only the first 12
        ''' characters are sliced into the three fields.
        ''' </summary>
        Public Sub Load(ByVal str As String) Implements IDS2.Load

            If str.Length < 12 Then
                Throw New InvalidSourceLengthException
            End If

            Dim holder As Char() = New Char(12 - 1) {}
            str.CopyTo(0, holder, 0, 12)

            stgrsvf = FixedString.SetChars(stgrsvf, holder, 0, 4)
            stgrsta = FixedString.SetChars(stgrsta, holder, 4, 4)
            stgrhus = FixedString.SetChars(stgrhus, holder, 8, 4)

        End Sub

    End Class
#End Region

#End Region

#Region "Assignments"
    ''' <summary>
    ''' Gives every record object, work field and file object its starting value; the record objects
    ''' are created first, and each file object is built only after its own record fields have been
    ''' blanked.
    ''' </summary>
    Private Sub AddVarsTo_Urvinnslur()
        ' AddVarsTo_Urvinnslur must run before athaldur18 or any DS-backed property is used,
        ' because those dereference stadgr, dagsidag, athktal4 and athktal.
        stadgr = New stadgr_DS
        ' The three record objects used in athaldur18 are created here, with all their fields
        ' blank.
        dagsidag = New dagsidag_DS
        athktal4 = New athktal4_DS
        athktal = New athktal_DS
        ' Each field is set to blanks of a fixed width, for example ATNAFN to 31 characters and
        ' ATSVFE to 4, before the first file object that uses them is built.
        ATEINK = " "                                           'Fält
        ATNAFN = "                               "             'Fält
        ATRANA = "                               "             'Fält
        ATHEIM = "                     "                       'Fält
        ATHEIT = "                     "                       'Fält
        ATKYN = " "                                            'Fält
        ATHJU = " "                                            'Fält
        ATSOKN = "   "                                         'Fält
        ATBANN = " "                                           'Fält
        ATBTIL = "                               "             'Fält
        ATAFDR = "    "                                        'Fält
        ATSVFE = "    "                                        'Fält
        ATREKF = " "                                           'Fält
        ATREK2 = "  "                                          'Fält
        ATSEMI = "                "                            'Fält
        ATSVF2 = "    "                                        'Fält
        ATSVF3 = "    "                                        'Fält
        ATISAT = "     "                                       'Fält
        ATVASK = "          "                                  'Fält
        ATADSE = "            "                                'Fält
        ATSILO = "            "                                'Fält
        ATL112 = "            "                                'Fält
        ATNYRA = " "                                           'Fält

        ' AM0001P is bound to the member AMFIL/AM0101L, with the form passed as owner.
        AM0001P = New AM0001P_f(Me, "AMFIL/AM0101L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        ' The same AT fields are blanked again, so AM0106L starts from the same empty values as
        ' AM0001P.
        ATEINK = " "                                           'Fält
        ATNAFN = "                               "             'Fält
        ATRANA = "                               "             'Fält
        ATHEIM = "                     "                       'Fält
        ATHEIT = "                     "                       'Fält
        ATKYN = " "                                            'Fält
        ATHJU = " "                                            'Fält
        ATSOKN = "   "                                         'Fält
        ATBANN = " "                                           'Fält
        ATBTIL = "                               "             'Fält
        ATAFDR = "    "                                        'Fält
        ATSVFE = "    "                                        'Fält
        ATREKF = " "                                           'Fält
        ATREK2 = "  "                                          'Fält
        ATSEMI = "                "                            'Fält
        ATSVF2 = "    "                                        'Fält
        ATSVF3 = "    "                                        'Fält
        ATISAT = "     "                                       'Fält
        ATVASK = "          "                                  'Fält
        ATADSE = "            "                                'Fält
        ATSILO = "            "                                'Fält
        ATL112 = "            "                                'Fält
        ATNYRA = " "                                           'Fält
        ' Bound to AMFIL/AM0106L with the same settings as AM0001P.
        AM0106L = New AM0106L_f(Me, "AMFIL/AM0106L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        ' Each single-field file below gets its key field blanked to 31 characters just before its
        ' own object is created.
        ILHVEH = "                               "             'Fält
        IL0000P = New IL0000P_f(Me, "IBFIL/IL0000P", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        ISHVEH = "                               "             'Fält
        IS0000P = New IS0000P_f(Me, "IBFIL/IS0000P", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        IQHVEH = "                               "             'Fält
        IQ0000P = New IQ0000P_f(Me, "IBFIL/IQ0000P", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        IKKJOH = "                               "             'Fält
        IK0000P = New IK0000P_f(Me, "IBFIL/IK0000P", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        IHHVEH = "                               "             'Fält
        IH0000P = New IH0000P_f(Me, "IBFIL/IH0000P", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        ' The IG fields are reset before each of the IG0002L to IG0010L objects, so every one of
        ' those nine file objects is built from the same blank values.
        IGGATA = "                               "             'Fält
        IGGATS = "          "                                  'Fält
        IGNUMF = "    "                                        'Fält
        IGNUMT = "    "                                        'Fält
        IGFLOK = " "                                           'Fält
        IGSTGR = "    "                                        'Fält
        ' First of nine objects sharing the IG field set; they differ only in the member they are
        ' bound to.
        IG0002L = New IG0002L_f(Me, "IBFIL/IG0002L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        IGGATA = "                               "             'Fält
        IGGATS = "          "                                  'Fält
        IGNUMF = "    "                                        'Fält
        IGNUMT = "    "                                        'Fält
        IGFLOK = " "                                           'Fält
        IGSTGR = "    "                                        'Fält
        IG0003L = New IG0003L_f(Me, "IBFIL/IG0003L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        IGGATA = "                               "             'Fält
        IGGATS = "          "                                  'Fält
        IGNUMF = "    "                                        'Fält
        IGNUMT = "    "                                        'Fält
        IGFLOK = " "                                           'Fält
        IGSTGR = "    "                                        'Fält
        IG0004L = New IG0004L_f(Me, "IBFIL/IG0004L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        IGGATA = "                               "             'Fält
        IGGATS = "          "                                  'Fält
        IGNUMF = "    "                                        'Fält
        IGNUMT = "    "                                        'Fält
        IGFLOK = " "                                           'Fält
        IGSTGR = "    "                                        'Fält
        IG0005L = New IG0005L_f(Me, "IBFIL/IG0005L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        IGGATA = "                               "             'Fält
        IGGATS = "          "                                  'Fält
        IGNUMF = "    "                                        'Fält
        IGNUMT = "    "                                        'Fält
        IGFLOK = " "                                           'Fält
        IGSTGR = "    "                                        'Fält
        IG0006L = New IG0006L_f(Me, "IBFIL/IG0006L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        IGGATA = "                               "             'Fält
        IGGATS = "          "                                  'Fält
        IGNUMF = "    "                                        'Fält
        IGNUMT = "    "                                        'Fält
        IGFLOK = " "                                           'Fält
        IGSTGR = "    "                                        'Fält
        IG0007L = New IG0007L_f(Me, "IBFIL/IG0007L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        IGGATA = "                               "             'Fält
        IGGATS = "          "                                  'Fält
        IGNUMF = "    "                                        'Fält
        IGNUMT = "    "                                        'Fält
        IGFLOK = " "                                           'Fält
        IGSTGR = "    "                                        'Fält
        IG0008L = New IG0008L_f(Me, "IBFIL/IG0008L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        IGGATA = "                               "             'Fält
        IGGATS = "          "                                  'Fält
        IGNUMF = "    "                                        'Fält
        IGNUMT = "    "                                        'Fält
        IGFLOK = " "                                           'Fält
        IGSTGR = "    "                                        'Fält
        IG0009L = New IG0009L_f(Me, "IBFIL/IG0009L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        IGGATA = "                               "             'Fält
        IGGATS = "          "                                  'Fält
        IGNUMF = "    "                                        'Fält
        IGNUMT = "    "                                        'Fält
        IGFLOK = " "                                           'Fält
        IGSTGR = "    "                                        'Fält
        IG0010L = New IG0010L_f(Me, "IBFIL/IG0010L", "*FIRST", -1, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        IVADG = "   "                                          'Fält
        IVSTGR = "    "                                        'Fält
        IVGATA = "                               "             'Fält
        IVNAFN = "                               "             'Fält
        IVHEIM = "                     "                       'Fält
        IVIBUD = "       "                                     'Fält
        IVKYN = " "                                            'Fält
        ' Unlike the files above, both IV file objects pass 0 as the fourth argument where the
        ' others pass -1.
        IV0000P = New IV0000P_f(Me, "IBFIL/IV0000P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)


        ' The IV fields are blanked again before IV0001P, matching the values IV0000P started
        ' from.
        IVADG = "   "                                          'Fält
        IVSTGR = "    "                                        'Fält
        IVGATA = "                               "             'Fält
        IVNAFN = "                               "             'Fält
        IVHEIM = "                     "                       'Fält
        IVIBUD = "       "                                     'Fält
        IVKYN = " "                                            'Fält
        IV0001P = New IV0001P_f(Me, "IBFIL/IV0001P", "*FIRST", 0, "*FILE", True, -2, "*NONE", "*NONE", "*NAME", False, True, Nothing)

        ' Blanks the form's own work fields; aldur18 starts as two spaces, the same "not OK" value
        ' athaldur18 uses.
        adgerd = " "                                           'Fält
        gata = "                               "               'Fält
        skrifaokey = " "                                       'Fält
        aldur18 = "  "                                         'Fält
        villa = "  "                                           'Fält
        xLOGHK = "            "                                'Fält
        allsfjoldichar = "       "                             'Fält
        ' Both flags start as the character "0", the same default the indicator getters use.
        ekkitil2 = "0"c
        ekkitil = "0"c

    End Sub
#End Region


End Class
End Namespace
