' Holds the record-level code for the Urvinnslur form: a 12-character data structure split into
' three 4-character subfields, plus DBFile subclasses that move values between database record
' buffers and same-named fields on the form. Each file class keeps a reference to the owning form.
' populateBuffer and populateBufferWithFields copy form fields into the current record, and
' populateFields copies the record back into the form. allocateBuffer must run before any of
' these, because it creates the dataset the populate methods dereference and the key objects. Two
' of the file classes map the AM0001P1 format onto the same form fields, so whichever one last
' filled the form decides their values.
Option Strict On
Option Explicit On

Imports ASNA.VisualRPG.Runtime
Imports ASNA.DataGate.Client

Imports System

Imports System.ComponentModel

Imports System.Diagnostics.CodeAnalysis
Imports System.Runtime.InteropServices.Marshal


Namespace PelsaTix
Partial Public Class Urvinnslur
    Inherits System.Windows.Forms.Form

#Region " stadgr / stadgr_DS "
	Partial Public NotInheritable Class stadgr_DS
        Implements ASNA.VisualRPG.Runtime.IDS2

        ''' <summary>
        ''' Splits a flat 12-character string into the three subfields: characters 0-3 go to
        ''' stgrsvf, 4-7 to stgrsta and 8-11 to stgrhus. Input shorter than 12 throws
        ''' InvalidSourceLengthException before any subfield is touched. Characters past position 11
        ''' are ignored, so a 15-character buffer loads exactly as its first 12 characters would.
        ''' </summary>
        Sub LoadFromBuffer(ByVal buffer As String) Implements ASNA.VisualRPG.Runtime.IDS2.LoadFromBuffer
            If buffer.Length < 12 Then
                Throw New ASNA.VisualRPG.Runtime.InvalidSourceLengthException
            End If
            ' ci(11) declares 12 elements (indices 0 to 11), exactly the span copied on the next
            ' line.
            Dim ci(11) As Char
            ' CopyTo takes exactly 12 characters from position 0, and the length check above
            ' guarantees they exist.
            buffer.CopyTo(0, ci, 0, 12)
            ' Each SetChars call takes four characters from ci at the given offset. The offsets 0,
            ' 4 and 8 must stay in step with the 4-character widths and with the total of 12
            ' reported by Length and BufferLength.
            stgrsvf = ASNA.VisualRPG.Runtime.FixedString.SetChars(stgrsvf, ci, 0, 4)
            stgrsta = ASNA.VisualRPG.Runtime.FixedString.SetChars(stgrsta, ci, 4, 4)
            stgrhus = ASNA.VisualRPG.Runtime.FixedString.SetChars(stgrhus, ci, 8, 4)
        End Sub

        ''' <summary>
        ''' Resets every subfield to four spaces, the blank value of a 4-character fixed field.
        ''' Because stgrslettodda is carved from stgrhus, it reads as three spaces afterwards.
        ''' </summary>
        Sub Clear() Implements ASNA.VisualRPG.Runtime.IDS2.Clear
            stgrsvf = "    "
            stgrsta = "    "
            stgrhus = "    "
        End Sub

        ''' <summary>
        ''' Length and BufferLength both report 12, the sum of the three 4-character subfields. If a
        ''' subfield width changes, these two values, the length check and the copy count in
        ''' LoadFromBuffer, and the SetChars offsets must all change together.
        ''' </summary>
        ReadOnly Property Length() As Integer Implements ASNA.VisualRPG.Runtime.IDS2.Length
            Get
                Return 12
            End Get
        End Property

        ReadOnly Property BufferLength() As Integer Implements ASNA.VisualRPG.Runtime.IDS2.BufferLength
            Get
                Return 12
            End Get
        End Property

        ''' <summary>
        ''' Identifies each subfield to prog by the qualified name "stadgr.&lt;field&gt;", one call
        ''' per subfield rather than one 12-character block. ParmToObject uses the same three names
        ''' for the return trip, so renaming one side without the other breaks the round trip.
        ''' </summary>
        Sub ObjectToParm(ByVal prog As As400Program, ByVal parms() As Integer, ByVal i As Integer) Implements ASNA.VisualRPG.Runtime.IDS2.ObjectToParm
            prog.ObjectToParm(stgrsvf, "stadgr.stgrsvf", parms)
            prog.ObjectToParm(stgrsta, "stadgr.stgrsta", parms)
            prog.ObjectToParm(stgrhus, "stadgr.stgrhus", parms)
        End Sub

        ''' <summary>
        ''' Reads the three subfields back from prog as String values under the same names
        ''' ObjectToParm used. Convert.ToString turns a Nothing result into an empty string rather
        ''' than leaving the field Nothing.
        ''' </summary>
        Sub ParmToObject(ByVal prog As As400Program, ByVal parms() As Integer, ByVal i As Integer) Implements ASNA.VisualRPG.Runtime.IDS2.ParmToObject
            stgrsvf = Convert.ToString(prog.ParmToObject(GetType(String), "stadgr.stgrsvf", parms))
            stgrsta = Convert.ToString(prog.ParmToObject(GetType(String), "stadgr.stgrsta", parms))
            stgrhus = Convert.ToString(prog.ParmToObject(GetType(String), "stadgr.stgrhus", parms))
        End Sub

        ''' <summary>
        ''' A 3-character overlay, declared through CharTypeAttribute(3), on the first three
        ''' characters of stgrhus. It has no storage of its own, so every read and write goes
        ''' through stgrhus.
        ''' </summary>
        <Global.ASNA.VisualRPG.Runtime.CharTypeAttribute(3)> Property stgrslettodda As String
            Get
                Dim stgrslettodda_result As String = "   "
                Dim stgrslettodda_workString As String = "   "
                ' DoBuiltInSubSt counts positions from 1, so (1, 3) takes characters 1-3 of
                ' stgrhus. With stgrhus = "ABCD" the getter returns "ABC". MergeLeft places that
                ' substring into the 3-space work string starting from the left.
                stgrslettodda_workString = ASNA.VisualRPG.Runtime.MemUnit.MergeLeft(ASNA.VisualRPG.Runtime.HelperFunctions.DoBuiltInSubSt(stgrhus, 1, 3), stgrslettodda_workString)
                stgrslettodda_result = stgrslettodda_workString
                Return stgrslettodda_result
            End Get
            Set(ByVal value As String)
                Dim subst_workString As String
                ' The incoming value is first fitted to exactly three characters. That way the
                ' substring assignment below always replaces a 3-character span and never disturbs
                ' the fourth character of stgrhus.
                value = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(value, 3)
                ' Replaces positions 1-3 of stgrhus and keeps position 4: setting "XYZ" when
                ' stgrhus is "ABCD" yields "XYZD".
                subst_workString = ASNA.VisualRPG.Runtime.HelperFunctions.DoBuiltInSubStAssign(stgrhus, 1, 3, value, False)
                ' The assigned result is forced back to stgrhus's 4-character width before it is
                ' stored.
                stgrhus = ASNA.VisualRPG.Runtime.FixedString.AdjustRightLength(subst_workString, 4)
            End Set
        End Property
    End Class
#End Region


#Region " Files "
    ''' <summary>
    ''' Binds the AM0001P1 record format, held in a dataset of type a.AM0101L, to fields of the
    ''' owning form. The base DBFile receives the file name "AM0001P".
    ''' </summary>
    Private Class AM0001P_f : Inherits ASNA.VisualRPG.Runtime.DBFile

		''' <summary>
		''' Assigned only in allocateBuffer. populateBuffer, populateBufferWithFields and
		''' populateFields all dereference it, so they fail until allocateBuffer has run.
		''' </summary>
		Private buffer As a.AM0101L
		''' <summary>
		''' The form whose fields are the source for populateBuffer and the target for
		''' populateFields and ClearAM0001P1.
		''' </summary>
		Private parent As Urvinnslur
		''' <summary>
		''' Two separate key objects of the same AM0001P1 key type. Both are recreated each time
		''' allocateBuffer runs, which drops any values set in them earlier.
		''' </summary>
		Public KeyAM0001P1, KezAM0001P1 As a.AM0101L.AM0001P1.Key

        ''' <summary>
        ''' Passes the fixed file name "AM0001P" to the base constructor ahead of the caller's
        ''' settings, and keeps prnt for the field copies. The _onOpen action goes to the base
        ''' unchanged.
        ''' </summary>
        Public Sub New(ByVal prnt As Urvinnslur, ByVal _recordFormat As String, ByVal _name As String, ByVal _recLen As Integer, ByVal _origName As String, ByVal _open As Boolean, ByVal _mode As Integer, ByVal _blockMode As String, ByVal _lockType As String, ByVal _commit As String, ByVal _trim As Boolean, ByVal _autoGen As Boolean, ByVal _onOpen As System.Action)
            MyBase.New("AM0001P", _recordFormat, _name, _recLen, _origName, _open, _mode, _blockMode, _lockType, _commit, _trim, _autoGen, _onOpen)
            parent = prnt
        End Sub

        ''' <summary>
        ''' Builds a fresh dataset and fresh key objects, stores them on this instance and returns
        ''' the dataset to the base class. Calling it again discards the previous buffer together
        ''' with any key values.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            Me.buffer = New a.AM0101L()
            KeyAM0001P1 = New a.AM0101L.AM0001P1.Key
            KezAM0001P1 = New a.AM0101L.AM0001P1.Key
            Return buffer
        End Function

		''' <summary>
		''' Copies every field of the AM0001P1 record from the form into the current record buffer.
		''' recordFormat is not consulted, since this class only fills AM0001P1. Each assignment
		''' pairs a form member with the record field of the same name, and Option Strict requires
		''' their types to be compatible.
		''' </summary>
		Protected Overrides Sub populateBuffer(ByVal recordFormat As String)
            Dim _b As a.AM0101L.AM0001P1 = Me.buffer.RecordAM0001P1
            With parent
                _b.ATEINK = .ATEINK
                _b.ATKENN = .ATKENN
                _b.ATNAFN = .ATNAFN
                _b.ATRANA = .ATRANA
                _b.ATHEIM = .ATHEIM
                _b.ATHEIT = .ATHEIT
                _b.ATPONR = .ATPONR
                _b.ATFDAG = .ATFDAG
                _b.ATFMAN = .ATFMAN
                _b.ATFART = .ATFART
                _b.ATKYN = .ATKYN
                _b.ATFJSK = .ATFJSK
                _b.ATHJU = .ATHJU
                _b.ATMAKI = .ATMAKI
                _b.ATUMBM = .ATUMBM
                _b.ATSOKN = .ATSOKN
                _b.ATBANN = .ATBANN
                _b.ATKEVI = .ATKEVI
                _b.ATBTIL = .ATBTIL
                _b.ATAFDR = .ATAFDR
                _b.ATDAGS = .ATDAGS
                _b.ATSVFE = .ATSVFE
                _b.ATREKF = .ATREKF
                _b.ATREK2 = .ATREK2
                _b.ATSEMI = .ATSEMI
                _b.ATPOHO = .ATPOHO
                _b.ATPOPO = .ATPOPO
                _b.ATSVF2 = .ATSVF2
                _b.ATSVF3 = .ATSVF3
                _b.ATAVGR = .ATAVGR
                _b.ATISAT = .ATISAT
                _b.ATVASK = .ATVASK
                _b.ATDABR = .ATDABR
                _b.ATADSE = .ATADSE
                _b.ATSILO = .ATSILO
                _b.ATL112 = .ATL112
                _b.ATNYSK = .ATNYSK
                _b.ATNYRA = .ATNYRA
                _b.ATKDAG = .ATKDAG
            End With
        End Sub

		''' <summary>
		''' Selective version of populateBuffer: only fields whose names appear in fieldnames are
		''' copied, and the rest keep whatever the buffer already held. Matching ignores case
		''' because the names are uppercased first. For example, {"atnafn", "ATKENN"} copies just
		''' ATNAFN and ATKENN, and names that are not record fields are ignored.
		''' </summary>
		Protected Overrides Sub populateBufferWithFields(ByVal recordFormat As String, ByVal fieldnames() As String)
            Dim _b As a.AM0101L.AM0001P1 = Me.buffer.RecordAM0001P1
            With parent
                Dim i As Integer = 0
                ' The uppercase conversion writes back into the caller's array, so the caller sees
                ' its names uppercased after the call returns.
                Do
                    fieldnames(i) = fieldnames(i).ToUpper()
                    i += 1
                Loop While i < fieldnames.Length
                ' Each Array.IndexOf is an exact, case-sensitive comparison against the already
                ' uppercased list. The checks run in record order, so the order of names in
                ' fieldnames has no effect.
                If Array.IndexOf(fieldnames, "ATEINK") >= 0 Then
                    _b.ATEINK = .ATEINK
                End If
                If Array.IndexOf(fieldnames, "ATKENN") >= 0 Then
                    _b.ATKENN = .ATKENN
                End If
                If Array.IndexOf(fieldnames, "ATNAFN") >= 0 Then
                    _b.ATNAFN = .ATNAFN
                End If
                If Array.IndexOf(fieldnames, "ATRANA") >= 0 Then
                    _b.ATRANA = .ATRANA
                End If
                If Array.IndexOf(fieldnames, "ATHEIM") >= 0 Then
                    _b.ATHEIM = .ATHEIM
                End If
                If Array.IndexOf(fieldnames, "ATHEIT") >= 0 Then
                    _b.ATHEIT = .ATHEIT
                End If
                If Array.IndexOf(fieldnames, "ATPONR") >= 0 Then
                    _b.ATPONR = .ATPONR
                End If
                If Array.IndexOf(fieldnames, "ATFDAG") >= 0 Then
                    _b.ATFDAG = .ATFDAG
                End If
                If Array.IndexOf(fieldnames, "ATFMAN") >= 0 Then
                    _b.ATFMAN = .ATFMAN
                End If
                If Array.IndexOf(fieldnames, "ATFART") >= 0 Then
                    _b.ATFART = .ATFART
                End If
                If Array.IndexOf(fieldnames, "ATKYN") >= 0 Then
                    _b.ATKYN = .ATKYN
                End If
                If Array.IndexOf(fieldnames, "ATFJSK") >= 0 Then
                    _b.ATFJSK = .ATFJSK
                End If
                If Array.IndexOf(fieldnames, "ATHJU") >= 0 Then
                    _b.ATHJU = .ATHJU
                End If
                If Array.IndexOf(fieldnames, "ATMAKI") >= 0 Then
                    _b.ATMAKI = .ATMAKI
                End If
                If Array.IndexOf(fieldnames, "ATUMBM") >= 0 Then
                    _b.ATUMBM = .ATUMBM
                End If
                If Array.IndexOf(fieldnames, "ATSOKN") >= 0 Then
                    _b.ATSOKN = .ATSOKN
                End If
                If Array.IndexOf(fieldnames, "ATBANN") >= 0 Then
                    _b.ATBANN = .ATBANN
                End If
                If Array.IndexOf(fieldnames, "ATKEVI") >= 0 Then
                    _b.ATKEVI = .ATKEVI
                End If
                If Array.IndexOf(fieldnames, "ATBTIL") >= 0 Then
                    _b.ATBTIL = .ATBTIL
                End If
                If Array.IndexOf(fieldnames, "ATAFDR") >= 0 Then
                    _b.ATAFDR = .ATAFDR
                End If
                If Array.IndexOf(fieldnames, "ATDAGS") >= 0 Then
                    _b.ATDAGS = .ATDAGS
                End If
                If Array.IndexOf(fieldnames, "ATSVFE") >= 0 Then
                    _b.ATSVFE = .ATSVFE
                End If
                If Array.IndexOf(fieldnames, "ATREKF") >= 0 Then
                    _b.ATREKF = .ATREKF
                End If
                If Array.IndexOf(fieldnames, "ATREK2") >= 0 Then
                    _b.ATREK2 = .ATREK2
                End If
                If Array.IndexOf(fieldnames, "ATSEMI") >= 0 Then
                    _b.ATSEMI = .ATSEMI
                End If
                If Array.IndexOf(fieldnames, "ATPOHO") >= 0 Then
                    _b.ATPOHO = .ATPOHO
                End If
                If Array.IndexOf(fieldnames, "ATPOPO") >= 0 Then
                    _b.ATPOPO = .ATPOPO
                End If
                If Array.IndexOf(fieldnames, "ATSVF2") >= 0 Then
                    _b.ATSVF2 = .ATSVF2
                End If
                If Array.IndexOf(fieldnames, "ATSVF3") >= 0 Then
                    _b.ATSVF3 = .ATSVF3
                End If
                If Array.IndexOf(fieldnames, "ATAVGR") >= 0 Then
                    _b.ATAVGR = .ATAVGR
                End If
                If Array.IndexOf(fieldnames, "ATISAT") >= 0 Then
                    _b.ATISAT = .ATISAT
                End If
                If Array.IndexOf(fieldnames, "ATVASK") >= 0 Then
                    _b.ATVASK = .ATVASK
                End If
                If Array.IndexOf(fieldnames, "ATDABR") >= 0 Then
                    _b.ATDABR = .ATDABR
                End If
                If Array.IndexOf(fieldnames, "ATADSE") >= 0 Then
                    _b.ATADSE = .ATADSE
                End If
                If Array.IndexOf(fieldnames, "ATSILO") >= 0 Then
                    _b.ATSILO = .ATSILO
                End If
                If Array.IndexOf(fieldnames, "ATL112") >= 0 Then
                    _b.ATL112 = .ATL112
                End If
                If Array.IndexOf(fieldnames, "ATNYSK") >= 0 Then
                    _b.ATNYSK = .ATNYSK
                End If
                If Array.IndexOf(fieldnames, "ATNYRA") >= 0 Then
                    _b.ATNYRA = .ATNYRA
                End If
                If Array.IndexOf(fieldnames, "ATKDAG") >= 0 Then
                    _b.ATKDAG = .ATKDAG
                End If
            End With
        End Sub

		''' <summary>
		''' Reverse of populateBuffer: overwrites each of these form fields with the value in the
		''' current record buffer. AM0106L_f writes the same form fields, so a later read through
		''' that file replaces what this one loaded, and the reverse is also true.
		''' </summary>
		Protected Overrides Sub populateFields()
            Dim _b As a.AM0101L.AM0001P1 = Me.buffer.RecordAM0001P1
            With parent
                .ATEINK = _b.ATEINK
                .ATKENN = _b.ATKENN
                .ATNAFN = _b.ATNAFN
                .ATRANA = _b.ATRANA
                .ATHEIM = _b.ATHEIM
                .ATHEIT = _b.ATHEIT
                .ATPONR = _b.ATPONR
                .ATFDAG = _b.ATFDAG
                .ATFMAN = _b.ATFMAN
                .ATFART = _b.ATFART
                .ATKYN = _b.ATKYN
                .ATFJSK = _b.ATFJSK
                .ATHJU = _b.ATHJU
                .ATMAKI = _b.ATMAKI
                .ATUMBM = _b.ATUMBM
                .ATSOKN = _b.ATSOKN
                .ATBANN = _b.ATBANN
                .ATKEVI = _b.ATKEVI
                .ATBTIL = _b.ATBTIL
                .ATAFDR = _b.ATAFDR
                .ATDAGS = _b.ATDAGS
                .ATSVFE = _b.ATSVFE
                .ATREKF = _b.ATREKF
                .ATREK2 = _b.ATREK2
                .ATSEMI = _b.ATSEMI
                .ATPOHO = _b.ATPOHO
                .ATPOPO = _b.ATPOPO
                .ATSVF2 = _b.ATSVF2
                .ATSVF3 = _b.ATSVF3
                .ATAVGR = _b.ATAVGR
                .ATISAT = _b.ATISAT
                .ATVASK = _b.ATVASK
                .ATDABR = _b.ATDABR
                .ATADSE = _b.ATADSE
                .ATSILO = _b.ATSILO
                .ATL112 = _b.ATL112
                .ATNYSK = _b.ATNYSK
                .ATNYRA = _b.ATNYRA
                .ATKDAG = _b.ATKDAG
            End With
        End Sub

        ''' <summary>
        ''' Resets the form's AM0001P1 fields to blanks and zeros. When zeroIndicators is True,
        ''' ATKENN keeps its current value; when it is False, ATKENN is zeroed along with the rest.
        ''' </summary>
        Friend Sub ClearAM0001P1(zeroIndicators As Boolean, blankIndicators As Boolean)
            Dim prnt As Urvinnslur = Me.parent
            If Not zeroIndicators Then
                If blankIndicators Then
                End If
                prnt.ATKENN = 0D
            End If
            If blankIndicators Then
            End If
            ' Character fields are set to spaces matching the field width (ATEINK one, ATREK2 two,
            ' ATSOKN three, ATISAT five) rather than to an empty string, which keeps them
            ' fixed-width. Numeric fields get 0D.
            prnt.ATEINK = " "
            prnt.ATNAFN = "                               "
            prnt.ATRANA = "                               "
            prnt.ATHEIM = "                     "
            prnt.ATHEIT = "                     "
            prnt.ATPONR = 0D
            prnt.ATFDAG = 0D
            prnt.ATFMAN = 0D
            prnt.ATFART = 0D
            prnt.ATKYN = " "
            prnt.ATFJSK = 0D
            prnt.ATHJU = " "
            prnt.ATMAKI = 0D
            prnt.ATUMBM = 0D
            prnt.ATSOKN = "   "
            prnt.ATBANN = " "
            prnt.ATKEVI = 0D
            prnt.ATBTIL = "                               "
            prnt.ATAFDR = "    "
            prnt.ATDAGS = 0D
            prnt.ATSVFE = "    "
            prnt.ATREKF = " "
            prnt.ATREK2 = "  "
            prnt.ATSEMI = "                "
            prnt.ATPOHO = 0D
            prnt.ATPOPO = 0D
            prnt.ATSVF2 = "    "
            prnt.ATSVF3 = "    "
            prnt.ATAVGR = 0D
            prnt.ATISAT = "     "
            prnt.ATVASK = "          "
            prnt.ATDABR = 0D
            prnt.ATADSE = "            "
            prnt.ATSILO = "            "
            prnt.ATL112 = "            "
            prnt.ATNYSK = 0D
            prnt.ATNYRA = " "
            prnt.ATKDAG = 0D
        End Sub

    End Class


    ''' <summary>
    ''' Uses the same record format AM0001P1 and the same form fields as AM0001P_f, but through a
    ''' dataset of type a.AM0106L under the file name "AM0106L". Both classes write the same parent
    ''' members, so whichever file last filled the form decides their values.
    ''' </summary>
    Private Class AM0106L_f : Inherits ASNA.VisualRPG.Runtime.DBFile

		''' <summary>
		''' Assigned only in allocateBuffer, which must run before any populate method.
		''' </summary>
		Private buffer As a.AM0106L
		Private parent As Urvinnslur
		''' <summary>
		''' Key pair of the a.AM0106L key type, replaced on every allocateBuffer call.
		''' </summary>
		Public KeyAM0001P1, KezAM0001P1 As a.AM0106L.AM0001P1.Key

        ''' <summary>
        ''' Identical to the AM0001P_f constructor except for the fixed file name "AM0106L" given to
        ''' the base.
        ''' </summary>
        Public Sub New(ByVal prnt As Urvinnslur, ByVal _recordFormat As String, ByVal _name As String, ByVal _recLen As Integer, ByVal _origName As String, ByVal _open As Boolean, ByVal _mode As Integer, ByVal _blockMode As String, ByVal _lockType As String, ByVal _commit As String, ByVal _trim As Boolean, ByVal _autoGen As Boolean, ByVal _onOpen As System.Action)
            MyBase.New("AM0106L", _recordFormat, _name, _recLen, _origName, _open, _mode, _blockMode, _lockType, _commit, _trim, _autoGen, _onOpen)
            parent = prnt
        End Sub

        ''' <summary>
        ''' Same pattern as AM0001P_f.allocateBuffer with the a.AM0106L dataset. The buffer and both
        ''' key objects are replaced on every call.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            Me.buffer = New a.AM0106L()
            KeyAM0001P1 = New a.AM0106L.AM0001P1.Key
            KezAM0001P1 = New a.AM0106L.AM0001P1.Key
            Return buffer
        End Function

		''' <summary>
		''' Copies every form field into the AM0106L record buffer. The source fields are shared
		''' with AM0001P_f, so a write through this file carries whatever the form currently holds,
		''' whichever file filled it.
		''' </summary>
		Protected Overrides Sub populateBuffer(ByVal recordFormat As String)
            Dim _b As a.AM0106L.AM0001P1 = Me.buffer.RecordAM0001P1
            With parent
                _b.ATEINK = .ATEINK
                _b.ATKENN = .ATKENN
                _b.ATNAFN = .ATNAFN
                _b.ATRANA = .ATRANA
                _b.ATHEIM = .ATHEIM
                _b.ATHEIT = .ATHEIT
                _b.ATPONR = .ATPONR
                _b.ATFDAG = .ATFDAG
                _b.ATFMAN = .ATFMAN
                _b.ATFART = .ATFART
                _b.ATKYN = .ATKYN
                _b.ATFJSK = .ATFJSK
                _b.ATHJU = .ATHJU
                _b.ATMAKI = .ATMAKI
                _b.ATUMBM = .ATUMBM
                _b.ATSOKN = .ATSOKN
                _b.ATBANN = .ATBANN
                _b.ATKEVI = .ATKEVI
                _b.ATBTIL = .ATBTIL
                _b.ATAFDR = .ATAFDR
                _b.ATDAGS = .ATDAGS
                _b.ATSVFE = .ATSVFE
                _b.ATREKF = .ATREKF
                _b.ATREK2 = .ATREK2
                _b.ATSEMI = .ATSEMI
                _b.ATPOHO = .ATPOHO
                _b.ATPOPO = .ATPOPO
                _b.ATSVF2 = .ATSVF2
                _b.ATSVF3 = .ATSVF3
                _b.ATAVGR = .ATAVGR
                _b.ATISAT = .ATISAT
                _b.ATVASK = .ATVASK
                _b.ATDABR = .ATDABR
                _b.ATADSE = .ATADSE
                _b.ATSILO = .ATSILO
                _b.ATL112 = .ATL112
                _b.ATNYSK = .ATNYSK
                _b.ATNYRA = .ATNYRA
                _b.ATKDAG = .ATKDAG
            End With
        End Sub

		''' <summary>
		''' Selective copy as in AM0001P_f: names are uppercased in the caller's array and only the
		''' listed fields are moved. For example, {"atfart"} moves just ATFART and leaves the other
		''' buffer fields as they were.
		''' </summary>
		Protected Overrides Sub populateBufferWithFields(ByVal recordFormat As String, ByVal fieldnames() As String)
            Dim _b As a.AM0106L.AM0001P1 = Me.buffer.RecordAM0001P1
            With parent
                Dim i As Integer = 0
                Do
                    fieldnames(i) = fieldnames(i).ToUpper()
                    i += 1
                Loop While i < fieldnames.Length
                If Array.IndexOf(fieldnames, "ATEINK") >= 0 Then
                    _b.ATEINK = .ATEINK
                End If
                If Array.IndexOf(fieldnames, "ATKENN") >= 0 Then
                    _b.ATKENN = .ATKENN
                End If
                If Array.IndexOf(fieldnames, "ATNAFN") >= 0 Then
                    _b.ATNAFN = .ATNAFN
                End If
                If Array.IndexOf(fieldnames, "ATRANA") >= 0 Then
                    _b.ATRANA = .ATRANA
                End If
                If Array.IndexOf(fieldnames, "ATHEIM") >= 0 Then
                    _b.ATHEIM = .ATHEIM
                End If
                If Array.IndexOf(fieldnames, "ATHEIT") >= 0 Then
                    _b.ATHEIT = .ATHEIT
                End If
                If Array.IndexOf(fieldnames, "ATPONR") >= 0 Then
                    _b.ATPONR = .ATPONR
                End If
                If Array.IndexOf(fieldnames, "ATFDAG") >= 0 Then
                    _b.ATFDAG = .ATFDAG
                End If
                If Array.IndexOf(fieldnames, "ATFMAN") >= 0 Then
                    _b.ATFMAN = .ATFMAN
                End If
                If Array.IndexOf(fieldnames, "ATFART") >= 0 Then
                    _b.ATFART = .ATFART
                End If
                If Array.IndexOf(fieldnames, "ATKYN") >= 0 Then
                    _b.ATKYN = .ATKYN
                End If
                If Array.IndexOf(fieldnames, "ATFJSK") >= 0 Then
                    _b.ATFJSK = .ATFJSK
                End If
                If Array.IndexOf(fieldnames, "ATHJU") >= 0 Then
                    _b.ATHJU = .ATHJU
                End If
                If Array.IndexOf(fieldnames, "ATMAKI") >= 0 Then
                    _b.ATMAKI = .ATMAKI
                End If
                If Array.IndexOf(fieldnames, "ATUMBM") >= 0 Then
                    _b.ATUMBM = .ATUMBM
                End If
                If Array.IndexOf(fieldnames, "ATSOKN") >= 0 Then
                    _b.ATSOKN = .ATSOKN
                End If
                If Array.IndexOf(fieldnames, "ATBANN") >= 0 Then
                    _b.ATBANN = .ATBANN
                End If
                If Array.IndexOf(fieldnames, "ATKEVI") >= 0 Then
                    _b.ATKEVI = .ATKEVI
                End If
                If Array.IndexOf(fieldnames, "ATBTIL") >= 0 Then
                    _b.ATBTIL = .ATBTIL
                End If
                If Array.IndexOf(fieldnames, "ATAFDR") >= 0 Then
                    _b.ATAFDR = .ATAFDR
                End If
                If Array.IndexOf(fieldnames, "ATDAGS") >= 0 Then
                    _b.ATDAGS = .ATDAGS
                End If
                If Array.IndexOf(fieldnames, "ATSVFE") >= 0 Then
                    _b.ATSVFE = .ATSVFE
                End If
                If Array.IndexOf(fieldnames, "ATREKF") >= 0 Then
                    _b.ATREKF = .ATREKF
                End If
                If Array.IndexOf(fieldnames, "ATREK2") >= 0 Then
                    _b.ATREK2 = .ATREK2
                End If
                If Array.IndexOf(fieldnames, "ATSEMI") >= 0 Then
                    _b.ATSEMI = .ATSEMI
                End If
                If Array.IndexOf(fieldnames, "ATPOHO") >= 0 Then
                    _b.ATPOHO = .ATPOHO
                End If
                If Array.IndexOf(fieldnames, "ATPOPO") >= 0 Then
                    _b.ATPOPO = .ATPOPO
                End If
                If Array.IndexOf(fieldnames, "ATSVF2") >= 0 Then
                    _b.ATSVF2 = .ATSVF2
                End If
                If Array.IndexOf(fieldnames, "ATSVF3") >= 0 Then
                    _b.ATSVF3 = .ATSVF3
                End If
                If Array.IndexOf(fieldnames, "ATAVGR") >= 0 Then
                    _b.ATAVGR = .ATAVGR
                End If
                If Array.IndexOf(fieldnames, "ATISAT") >= 0 Then
                    _b.ATISAT = .ATISAT
                End If
                If Array.IndexOf(fieldnames, "ATVASK") >= 0 Then
                    _b.ATVASK = .ATVASK
                End If
                If Array.IndexOf(fieldnames, "ATDABR") >= 0 Then
                    _b.ATDABR = .ATDABR
                End If
                If Array.IndexOf(fieldnames, "ATADSE") >= 0 Then
                    _b.ATADSE = .ATADSE
                End If
                If Array.IndexOf(fieldnames, "ATSILO") >= 0 Then
                    _b.ATSILO = .ATSILO
                End If
                If Array.IndexOf(fieldnames, "ATL112") >= 0 Then
                    _b.ATL112 = .ATL112
                End If
                If Array.IndexOf(fieldnames, "ATNYSK") >= 0 Then
                    _b.ATNYSK = .ATNYSK
                End If
                If Array.IndexOf(fieldnames, "ATNYRA") >= 0 Then
                    _b.ATNYRA = .ATNYRA
                End If
                If Array.IndexOf(fieldnames, "ATKDAG") >= 0 Then
                    _b.ATKDAG = .ATKDAG
                End If
            End With
        End Sub

		''' <summary>
		''' Loads the current AM0106L record into the shared form fields, replacing any values
		''' AM0001P_f left there.
		''' </summary>
		Protected Overrides Sub populateFields()
            Dim _b As a.AM0106L.AM0001P1 = Me.buffer.RecordAM0001P1
            With parent
                .ATEINK = _b.ATEINK
                .ATKENN = _b.ATKENN
                .ATNAFN = _b.ATNAFN
                .ATRANA = _b.ATRANA
                .ATHEIM = _b.ATHEIM
                .ATHEIT = _b.ATHEIT
                .ATPONR = _b.ATPONR
                .ATFDAG = _b.ATFDAG
                .ATFMAN = _b.ATFMAN
                .ATFART = _b.ATFART
                .ATKYN = _b.ATKYN
                .ATFJSK = _b.ATFJSK
                .ATHJU = _b.ATHJU
                .ATMAKI = _b.ATMAKI
                .ATUMBM = _b.ATUMBM
                .ATSOKN = _b.ATSOKN
                .ATBANN = _b.ATBANN
                .ATKEVI = _b.ATKEVI
                .ATBTIL = _b.ATBTIL
                .ATAFDR = _b.ATAFDR
                .ATDAGS = _b.ATDAGS
                .ATSVFE = _b.ATSVFE
                .ATREKF = _b.ATREKF
                .ATREK2 = _b.ATREK2
                .ATSEMI = _b.ATSEMI
                .ATPOHO = _b.ATPOHO
                .ATPOPO = _b.ATPOPO
                .ATSVF2 = _b.ATSVF2
                .ATSVF3 = _b.ATSVF3
                .ATAVGR = _b.ATAVGR
                .ATISAT = _b.ATISAT
                .ATVASK = _b.ATVASK
                .ATDABR = _b.ATDABR
                .ATADSE = _b.ATADSE
                .ATSILO = _b.ATSILO
                .ATL112 = _b.ATL112
                .ATNYSK = _b.ATNYSK
                .ATNYRA = _b.ATNYRA
                .ATKDAG = _b.ATKDAG
            End With
        End Sub

        ''' <summary>
        ''' Differs from AM0001P_f.ClearAM0001P1 in which fields survive. When zeroIndicators is
        ''' True, ATBTIL, ATFJSK and ATFART keep their values and ATKENN is zeroed. When it is
        ''' False, every field is reset, those three included.
        ''' </summary>
        Friend Sub ClearAM0001P1(zeroIndicators As Boolean, blankIndicators As Boolean)
            Dim prnt As Urvinnslur = Me.parent
            If Not zeroIndicators Then
                If blankIndicators Then
                End If
                prnt.ATBTIL = "                               "
                prnt.ATFJSK = 0D
                prnt.ATFART = 0D
            End If
            If blankIndicators Then
            End If
            ' These resets run whatever the flags are. Unlike in AM0001P_f, ATKENN is among them
            ' here.
            prnt.ATEINK = " "
            prnt.ATKENN = 0D
            prnt.ATNAFN = "                               "
            prnt.ATRANA = "                               "
            prnt.ATHEIM = "                     "
            prnt.ATHEIT = "                     "
            prnt.ATPONR = 0D
            prnt.ATFDAG = 0D
            prnt.ATFMAN = 0D
            prnt.ATKYN = " "
            prnt.ATHJU = " "
            prnt.ATMAKI = 0D
            prnt.ATUMBM = 0D
            prnt.ATSOKN = "   "
            prnt.ATBANN = " "
            prnt.ATKEVI = 0D
            prnt.ATAFDR = "    "
            prnt.ATDAGS = 0D
            prnt.ATSVFE = "    "
            prnt.ATREKF = " "
            prnt.ATREK2 = "  "
            prnt.ATSEMI = "                "
            prnt.ATPOHO = 0D
            prnt.ATPOPO = 0D
            prnt.ATSVF2 = "    "
            prnt.ATSVF3 = "    "
            prnt.ATAVGR = 0D
            prnt.ATISAT = "     "
            prnt.ATVASK = "          "
            prnt.ATDABR = 0D
            prnt.ATADSE = "            "
            prnt.ATSILO = "            "
            prnt.ATL112 = "            "
            prnt.ATNYSK = 0D
            prnt.ATNYRA = " "
            prnt.ATKDAG = 0D
        End Sub

    End Class


    ''' <summary>
    ''' Binds the IL0000P1 record format of dataset a.Urvinnslur_IL0000P, under the file name
    ''' "IL0000P", to the form's ILHVER and ILHVEH fields.
    ''' </summary>
    Private Class IL0000P_f : Inherits ASNA.VisualRPG.Runtime.DBFile

		''' <summary>
		''' Assigned only in allocateBuffer. The three copy methods reach its record through the
		''' member arr.
		''' </summary>
		Private buffer As a.Urvinnslur_IL0000P
		Private parent As Urvinnslur
		''' <summary>
		''' Key pair of the IL0000P1 key type, replaced on every allocateBuffer call.
		''' </summary>
		Public KeyIL0000P1, KezIL0000P1 As a.Urvinnslur_IL0000P.IL0000P1.Key

        ''' <summary>
        ''' Same constructor pattern as the other file classes, with the fixed file name "IL0000P".
        ''' </summary>
        Public Sub New(ByVal prnt As Urvinnslur, ByVal _recordFormat As String, ByVal _name As String, ByVal _recLen As Integer, ByVal _origName As String, ByVal _open As Boolean, ByVal _mode As Integer, ByVal _blockMode As String, ByVal _lockType As String, ByVal _commit As String, ByVal _trim As Boolean, ByVal _autoGen As Boolean, ByVal _onOpen As System.Action)
            MyBase.New("IL0000P", _recordFormat, _name, _recLen, _origName, _open, _mode, _blockMode, _lockType, _commit, _trim, _autoGen, _onOpen)
            parent = prnt
        End Sub

        ''' <summary>
        ''' Creates the a.Urvinnslur_IL0000P dataset and fresh key objects, then returns the dataset
        ''' to the base class.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            Me.buffer = New a.Urvinnslur_IL0000P()
            KeyIL0000P1 = New a.Urvinnslur_IL0000P.IL0000P1.Key
            KezIL0000P1 = New a.Urvinnslur_IL0000P.IL0000P1.Key
            Return buffer
        End Function

		Protected Overrides Sub populateBuffer(ByVal recordFormat As String)
            ' This dataset exposes its record through arr rather than a Record-named property. All
            ' three copy methods reach the record this same way.
            Dim _b As a.Urvinnslur_IL0000P.IL0000P1 = Me.buffer.arr
            With parent
                _b.ILHVER = .ILHVER
                _b.ILHVEH = .ILHVEH
            End With
        End Sub

		''' <summary>
		''' Copies only the listed fields after uppercasing the caller's array in place. For
		''' example, {"ilhveh"} moves ILHVEH and leaves ILHVER as the buffer held it.
		''' </summary>
		Protected Overrides Sub populateBufferWithFields(ByVal recordFormat As String, ByVal fieldnames() As String)
            Dim _b As a.Urvinnslur_IL0000P.IL0000P1 = Me.buffer.arr
            With parent
                Dim i As Integer = 0
                Do
                    fieldnames(i) = fieldnames(i).ToUpper()
                    i += 1
                Loop While i < fieldnames.Length
                If Array.IndexOf(fieldnames, "ILHVER") >= 0 Then
                    _b.ILHVER = .ILHVER
                End If
                If Array.IndexOf(fieldnames, "ILHVEH") >= 0 Then
                    _b.ILHVEH = .ILHVEH
                End If
            End With
        End Sub

		''' <summary>
		''' Overwrites the form's ILHVER and ILHVEH with the current record's values.
		''' </summary>
		Protected Overrides Sub populateFields()
            Dim _b As a.Urvinnslur_IL0000P.IL0000P1 = Me.buffer.arr
            With parent
                .ILHVER = _b.ILHVER
                .ILHVEH = _b.ILHVEH
            End With
        End Sub

        ''' <summary>
        ''' When zeroIndicators is True, ILHVER keeps its value; when it is False, ILHVER is zeroed.
        ''' ILHVEH is reset to spaces in every case.
        ''' </summary>
        Friend Sub ClearIL0000P1(zeroIndicators As Boolean, blankIndicators As Boolean)
            Dim prnt As Urvinnslur = Me.parent
            If Not zeroIndicators Then
                If blankIndicators Then
                End If
                prnt.ILHVER = 0D
            End If
            If blankIndicators Then
            End If
            prnt.ILHVEH = "                               "
        End Sub

    End Class


    Partial Private Class IS0000P_f : Inherits ASNA.VisualRPG.Runtime.DBFile

		''' <summary>
		''' Same buffer, parent and key arrangement as the other file classes, for the IS0000P1
		''' format of dataset a.Urvinnslur_IS0000P.
		''' </summary>
		Private buffer As a.Urvinnslur_IS0000P
		Private parent As Urvinnslur
		Public KeyIS0000P1, KezIS0000P1 As a.Urvinnslur_IS0000P.IS0000P1.Key

        ''' <summary>
        ''' Passes the fixed file name "IS0000P" to the base constructor along with the caller's
        ''' settings, and keeps prnt as the form to copy fields to and from.
        ''' </summary>
        Public Sub New(ByVal prnt As Urvinnslur, ByVal _recordFormat As String, ByVal _name As String, ByVal _recLen As Integer, ByVal _origName As String, ByVal _open As Boolean, ByVal _mode As Integer, ByVal _blockMode As String, ByVal _lockType As String, ByVal _commit As String, ByVal _trim As Boolean, ByVal _autoGen As Boolean, ByVal _onOpen As System.Action)
            MyBase.New("IS0000P", _recordFormat, _name, _recLen, _origName, _open, _mode, _blockMode, _lockType, _commit, _trim, _autoGen, _onOpen)
            parent = prnt
        End Sub

    End Class
#End Region

End Class
End Namespace
