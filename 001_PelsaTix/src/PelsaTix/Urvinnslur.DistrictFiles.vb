' Nested DBFile subclasses inside the Urvinnslur form each tie a file name (IQ0000P, IK0000P,
' IH0000P and IG0002L to IG0005L, passed to the base constructor) to a generated AdgDataSet
' buffer, and copy values between that buffer's record member and same-named fields on the form.
' allocateBuffer creates the buffer and two key objects, and it must run before any populate
' method, because those methods go through buffer. populateBuffer and populateBufferWithFields
' move form values into the record, all of them or only the listed names, and populateFields moves
' record values back onto the form. The Clear methods reset only the form-side fields. Option
' Strict Off allows implicit narrowing conversions and late binding wherever form and record types
' differ.
Option Strict Off
Imports ASNA.VisualRPG.Runtime
Namespace PelsaTix
Partial Public Class Urvinnslur
    Inherits System.Windows.Forms.Form

    Partial Private Class IS0000P_f
        Inherits DBFile

        ''' <summary>
        ''' Builds a new buffer and two new key objects on every call and drops the earlier ones, so
        ''' any reference taken before this call still points at the old objects. The stored buffer
        ''' is the same instance that is returned, so the populate methods below work on exactly
        ''' what the caller receives.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New a.Urvinnslur_IS0000P
            ' KeyIS0000P1 and KezIS0000P1 are two separate instances of the same key type, so
            ' filling one never changes the other.
            KeyIS0000P1 = New a.Urvinnslur_IS0000P.IS0000P1.Key
            KezIS0000P1 = New a.Urvinnslur_IS0000P.IS0000P1.Key
            Return buffer
        End Function

        ''' <summary>
        ''' Overwrites both fields of the ars record with the form's current values on every call.
        ''' The format argument is not consulted.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)
            With buffer.ars
                ' The local is typed as Urvinnslur so the With block can reach the form's fields;
                ' under Option Strict Off, Me.parent converts to it implicitly.
                Dim prog As Urvinnslur = Me.parent
                .ISHVER = prog.ISHVER
                .ISHVEH = prog.ISHVEH
            End With
        End Sub

        ''' <summary>
        ''' Copies into ars only the fields whose names appear in the array, so an unlisted record
        ''' field keeps whatever value it already had. Unknown names are ignored, and a duplicate
        ''' name just repeats the same assignment. Example: {"isHver"} becomes {"ISHVER"}, so ISHVER
        ''' is copied and ISHVEH is left as it was.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal fields() As String)
            With buffer.ars
                Dim prog As Urvinnslur = Me.parent
                Dim i As Integer = 0
                ' The test comes after the body, so fields(0) is read before Length is checked:
                ' the array must have at least one element, and no element may be Nothing, or
                ' ToUpper fails.
                Do
                    ' An array passed ByVal still shares its elements with the caller, so the
                    ' caller's own array comes back upper-cased.
                    fields(i) = fields(i).ToUpper()
                    i += 1
                Loop While i < fields.Length

                ' Array.IndexOf compares with exact equality, so after upper-casing, letter case
                ' no longer matters but extra spaces still do: " ISHVER" would not match.
                If Array.IndexOf(fields, "ISHVER") >= 0 Then
                    .ISHVER = prog.ISHVER
                End If

                If Array.IndexOf(fields, "ISHVEH") >= 0 Then
                    .ISHVEH = prog.ISHVEH
                End If

            End With
        End Sub

        ''' <summary>
        ''' Moves the ars values onto the form, in the opposite direction to populateBuffer.
        ''' Whatever the form held in these two fields is replaced.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.ars
                Dim prog As Urvinnslur = Me.parent
                prog.ISHVER = .ISHVER
                prog.ISHVEH = .ISHVEH
            End With
        End Sub

        ''' <summary>
        ''' Changes the form's fields only; the buffer is not touched. ISHVER is set to 0 only when
        ''' ISHVERSetNull is False, so passing True keeps its current value. ISHVEH is set to spaces
        ''' on every call. Example: (True, True) changes only ISHVEH, while (False, True) also
        ''' zeroes ISHVER.
        ''' </summary>
        Friend Sub ClearIS0000P1(
                    ISHVERSetNull As Boolean,
                    ISHVEHSetNull As Boolean)

            With Me.parent

                If Not ISHVERSetNull Then
                    If ISHVEHSetNull Then
                    End If
                    .ISHVER = 0
                End If
                If ISHVEHSetNull Then
                End If
                ' This assignment sits outside both conditionals, so it runs whatever flags are
                ' passed.
                .ISHVEH = "                               " & ""
            End With

        End Sub

    End Class

    ''' <summary>
    ''' Works like the IS0000P wrapper but is bound to IQ0000P through record member art, which
    ''' carries IQHVER and IQHVEH. It keeps its own buffer and parent fields.
    ''' </summary>
    Private Class IQ0000P_f
        Inherits DBFile

        ''' <summary>
        ''' Assigned only in allocateBuffer. Until then it is Nothing, and any populate method
        ''' called earlier fails with a null reference.
        ''' </summary>
        Dim buffer As a.Urvinnslur_IQ0000P
        ''' <summary>
        ''' The owning form, set once in the constructor. Every populate and clear method reads and
        ''' writes the form's fields through it.
        ''' </summary>
        Dim parent As Urvinnslur

        ''' <summary>
        ''' Public, so code outside this class can set key values directly. allocateBuffer replaces
        ''' both with fresh instances.
        ''' </summary>
        Public KeyIQ0000P1 As a.Urvinnslur_IQ0000P.IQ0000P1.Key
        Public KezIQ0000P1 As a.Urvinnslur_IQ0000P.IQ0000P1.Key
        ''' <summary>
        ''' Passes the fixed name IQ0000P and all the caller's options unchanged to DBFile. parent
        ''' is assigned only after MyBase.New returns, so it is still Nothing while the base
        ''' constructor runs; allocateBuffer does not use it.
        ''' </summary>
        Public Sub New(prog As Urvinnslur, libl As String, format As String, nBuffers As Integer, name As String, recordWaiting As Boolean, lockWaitTime As Integer,
                    dateFormat As String, timeFormat As String, editWord As String, openOptimized As Boolean, commitLock As Boolean, begin As System.Action)
            MyBase.New("IQ0000P", libl, format, nBuffers, name, recordWaiting, lockWaitTime, dateFormat, timeFormat,
                       editWord, openOptimized, commitLock, begin)
            parent = prog
        End Sub

        ''' <summary>
        ''' Creates a fresh art-based buffer and two fresh IQ0000P1 keys, discarding the previous
        ''' ones.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New a.Urvinnslur_IQ0000P
            KeyIQ0000P1 = New a.Urvinnslur_IQ0000P.IQ0000P1.Key
            KezIQ0000P1 = New a.Urvinnslur_IQ0000P.IQ0000P1.Key
            Return buffer
        End Function

        ''' <summary>
        ''' Copies both IQ fields from the form into art unconditionally; format is ignored.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)
            With buffer.art
                Dim prog As Urvinnslur = Me.parent
                .IQHVER = prog.IQHVER
                .IQHVEH = prog.IQHVEH
            End With
        End Sub

        ''' <summary>
        ''' Recognizes only IQHVER and IQHVEH. For example, {"iqhveh", "OTHER"} copies IQHVEH and
        ''' silently skips OTHER. The caller's array is left upper-cased.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal fields() As String)
            With buffer.art
                Dim prog As Urvinnslur = Me.parent
                Dim i As Integer = 0
                ' Needs a non-empty array with no Nothing entries, because the first element is
                ' upper-cased before any length check.
                Do
                    fields(i) = fields(i).ToUpper()
                    i += 1
                Loop While i < fields.Length

                If Array.IndexOf(fields, "IQHVER") >= 0 Then
                    .IQHVER = prog.IQHVER
                End If

                If Array.IndexOf(fields, "IQHVEH") >= 0 Then
                    .IQHVEH = prog.IQHVEH
                End If

            End With
        End Sub

        ''' <summary>
        ''' Writes art's two values onto the form, replacing whatever IQHVER and IQHVEH held there.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.art
                Dim prog As Urvinnslur = Me.parent
                prog.IQHVER = .IQHVER
                prog.IQHVEH = .IQHVEH
            End With
        End Sub

        ''' <summary>
        ''' With IQHVERSetNull False, IQHVER becomes 0; with True, it keeps its value. IQHVEH is
        ''' blanked with spaces on every call.
        ''' </summary>
        Friend Sub ClearIQ0000P1(
                    IQHVERSetNull As Boolean,
                    IQHVEHSetNull As Boolean)

            With Me.parent

                If Not IQHVERSetNull Then
                    If IQHVEHSetNull Then
                    End If
                    .IQHVER = 0
                End If
                If IQHVEHSetNull Then
                End If
                ' Reached on every call, after the IQHVER conditional.
                .IQHVEH = "                               " & ""
            End With

        End Sub

    End Class

    ''' <summary>
    ''' A two-field wrapper over IK0000P using record member aru. ClearIK0000P1 sets its first
    ''' field, IKKJOR, to 0 and its second, IKKJOH, to spaces.
    ''' </summary>
    Private Class IK0000P_f
        Inherits DBFile

        ''' <summary>
        ''' Nothing until allocateBuffer runs; populateBuffer, populateBufferWithFields and
        ''' populateFields all go through it.
        ''' </summary>
        Dim buffer As a.Urvinnslur_IK0000P
        Dim parent As Urvinnslur

        Public KeyIK0000P1 As a.Urvinnslur_IK0000P.IK0000P1.Key
        Public KezIK0000P1 As a.Urvinnslur_IK0000P.IK0000P1.Key
        ''' <summary>
        ''' Sends the literal IK0000P as the file name and forwards every other argument to DBFile
        ''' unchanged, then stores the form reference.
        ''' </summary>
        Public Sub New(prog As Urvinnslur, libl As String, format As String, nBuffers As Integer, name As String, recordWaiting As Boolean, lockWaitTime As Integer,
                    dateFormat As String, timeFormat As String, editWord As String, openOptimized As Boolean, commitLock As Boolean, begin As System.Action)
            MyBase.New("IK0000P", libl, format, nBuffers, name, recordWaiting, lockWaitTime, dateFormat, timeFormat,
                       editWord, openOptimized, commitLock, begin)
            parent = prog
        End Sub

        ''' <summary>
        ''' Each call yields a new aru-carrying buffer and resets both IK0000P1 keys to new
        ''' instances.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New a.Urvinnslur_IK0000P
            KeyIK0000P1 = New a.Urvinnslur_IK0000P.IK0000P1.Key
            KezIK0000P1 = New a.Urvinnslur_IK0000P.IK0000P1.Key
            Return buffer
        End Function

        ''' <summary>
        ''' Copies IKKJOR and IKKJOH from the form into aru; no field is skipped.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)
            With buffer.aru
                Dim prog As Urvinnslur = Me.parent
                .IKKJOR = prog.IKKJOR
                .IKKJOH = prog.IKKJOH
            End With
        End Sub

        ''' <summary>
        ''' Copies only the named IK fields. Example: {"ikkjor", "ikkjor"} copies IKKJOR once in
        ''' effect and leaves IKKJOH in aru unchanged.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal fields() As String)
            With buffer.aru
                Dim prog As Urvinnslur = Me.parent
                Dim i As Integer = 0
                Do
                    fields(i) = fields(i).ToUpper()
                    i += 1
                Loop While i < fields.Length

                ' The names are compared after upper-casing, so the literals here must stay
                ' upper-case to match.
                If Array.IndexOf(fields, "IKKJOR") >= 0 Then
                    .IKKJOR = prog.IKKJOR
                End If

                If Array.IndexOf(fields, "IKKJOH") >= 0 Then
                    .IKKJOH = prog.IKKJOH
                End If

            End With
        End Sub

        ''' <summary>
        ''' Loads both aru values back onto the form's IKKJOR and IKKJOH.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.aru
                Dim prog As Urvinnslur = Me.parent
                prog.IKKJOR = .IKKJOR
                prog.IKKJOH = .IKKJOH
            End With
        End Sub

        ''' <summary>
        ''' Zeroes IKKJOR only when IKKJORSetNull is False. IKKJOH is blanked on every call,
        ''' whatever IKKJOHSetNull holds.
        ''' </summary>
        Friend Sub ClearIK0000P1(
                    IKKJORSetNull As Boolean,
                    IKKJOHSetNull As Boolean)

            With Me.parent

                If Not IKKJORSetNull Then
                    If IKKJOHSetNull Then
                    End If
                    .IKKJOR = 0
                End If
                If IKKJOHSetNull Then
                End If
                .IKKJOH = "                               " & ""
            End With

        End Sub

    End Class

    ''' <summary>
    ''' A two-field wrapper over IH0000P that uses record member arv for IHHVER and IHHVEH.
    ''' </summary>
    Private Class IH0000P_f
        Inherits DBFile

        ''' <summary>
        ''' Holds the arv-based buffer once allocateBuffer has run.
        ''' </summary>
        Dim buffer As a.Urvinnslur_IH0000P
        Dim parent As Urvinnslur

        Public KeyIH0000P1 As a.Urvinnslur_IH0000P.IH0000P1.Key
        Public KezIH0000P1 As a.Urvinnslur_IH0000P.IH0000P1.Key
        ''' <summary>
        ''' The file name passed to the base is the literal IH0000P; parent is assigned after the
        ''' base constructor finishes.
        ''' </summary>
        Public Sub New(prog As Urvinnslur, libl As String, format As String, nBuffers As Integer, name As String, recordWaiting As Boolean, lockWaitTime As Integer,
                    dateFormat As String, timeFormat As String, editWord As String, openOptimized As Boolean, commitLock As Boolean, begin As System.Action)
            MyBase.New("IH0000P", libl, format, nBuffers, name, recordWaiting, lockWaitTime, dateFormat, timeFormat,
                       editWord, openOptimized, commitLock, begin)
            parent = prog
        End Sub

        ''' <summary>
        ''' Replaces the buffer and both IH0000P1 keys with new objects every time it runs.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New a.Urvinnslur_IH0000P
            KeyIH0000P1 = New a.Urvinnslur_IH0000P.IH0000P1.Key
            KezIH0000P1 = New a.Urvinnslur_IH0000P.IH0000P1.Key
            Return buffer
        End Function

        ''' <summary>
        ''' Copies the form's IHHVER and IHHVEH into arv in full.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)
            With buffer.arv
                Dim prog As Urvinnslur = Me.parent
                .IHHVER = prog.IHHVER
                .IHHVEH = prog.IHHVEH
            End With
        End Sub

        ''' <summary>
        ''' Copies only the IH names present in fields, once it has been upper-cased in place.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal fields() As String)
            With buffer.arv
                Dim prog As Urvinnslur = Me.parent
                Dim i As Integer = 0
                ' Like the other wrappers, this loop needs at least one element before its test is
                ' ever evaluated.
                Do
                    fields(i) = fields(i).ToUpper()
                    i += 1
                Loop While i < fields.Length

                If Array.IndexOf(fields, "IHHVER") >= 0 Then
                    .IHHVER = prog.IHHVER
                End If

                If Array.IndexOf(fields, "IHHVEH") >= 0 Then
                    .IHHVEH = prog.IHHVEH
                End If

            End With
        End Sub

        ''' <summary>
        ''' Copies arv's IHHVER and IHHVEH onto the form, replacing its current values.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.arv
                Dim prog As Urvinnslur = Me.parent
                prog.IHHVER = .IHHVER
                prog.IHHVEH = .IHHVEH
            End With
        End Sub

        ''' <summary>
        ''' IHHVERSetNull True keeps IHHVER, and False zeroes it. IHHVEH is set to spaces on every
        ''' call.
        ''' </summary>
        Friend Sub ClearIH0000P1(
                    IHHVERSetNull As Boolean,
                    IHHVEHSetNull As Boolean)

            With Me.parent

                If Not IHHVERSetNull Then
                    If IHHVEHSetNull Then
                    End If
                    .IHHVER = 0
                End If
                If IHHVEHSetNull Then
                End If
                .IHHVEH = "                               " & ""
            End With

        End Sub

    End Class

    ''' <summary>
    ''' A fourteen-field wrapper over IG0002L using record member arw. The IG0003L, IG0004L and
    ''' IG0005L wrappers read and write the same fourteen IG fields on the form, so populateFields
    ''' on one of them overwrites values another left there.
    ''' </summary>
    Private Class IG0002L_f
        Inherits DBFile

        ''' <summary>
        ''' Set by allocateBuffer to the IG0002L buffer whose arw record the populate methods use.
        ''' </summary>
        Dim buffer As a.Urvinnslur_IG0002L
        Dim parent As Urvinnslur

        ''' <summary>
        ''' The key type is nested inside Urvinnslur_IG0002L, so it is a different type from the
        ''' IG0000P1 keys of the other IG wrappers despite the shared name, and the keys cannot be
        ''' swapped between wrappers.
        ''' </summary>
        Public KeyIG0000P1 As a.Urvinnslur_IG0002L.IG0000P1.Key
        Public KezIG0000P1 As a.Urvinnslur_IG0002L.IG0000P1.Key
        ''' <summary>
        ''' Opens under the literal name IG0002L, forwarding all other settings to DBFile unchanged.
        ''' </summary>
        Public Sub New(prog As Urvinnslur, libl As String, format As String, nBuffers As Integer, name As String, recordWaiting As Boolean, lockWaitTime As Integer,
                    dateFormat As String, timeFormat As String, editWord As String, openOptimized As Boolean, commitLock As Boolean, begin As System.Action)
            MyBase.New("IG0002L", libl, format, nBuffers, name, recordWaiting, lockWaitTime, dateFormat, timeFormat,
                       editWord, openOptimized, commitLock, begin)
            parent = prog
        End Sub

        ''' <summary>
        ''' Rebuilds the IG0002L buffer and both keys, so any keys filled before this call are lost
        ''' to this wrapper.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New a.Urvinnslur_IG0002L
            KeyIG0000P1 = New a.Urvinnslur_IG0002L.IG0000P1.Key
            KezIG0000P1 = New a.Urvinnslur_IG0002L.IG0000P1.Key
            Return buffer
        End Function

        ''' <summary>
        ''' Copies all fourteen form fields into arw in one pass. To send only some of them, use
        ''' populateBufferWithFields.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)
            With buffer.arw
                Dim prog As Urvinnslur = Me.parent
                .IGGATA = prog.IGGATA
                .IGGATS = prog.IGGATS
                .IGNUMF = prog.IGNUMF
                .IGNUMT = prog.IGNUMT
                .IGFLOK = prog.IGFLOK
                .IGHVER = prog.IGHVER
                .IGSTGR = prog.IGSTGR
                .IGLEIK = prog.IGLEIK
                .IGSKOL = prog.IGSKOL
                .IGKJOR = prog.IGKJOR
                .IGKOD1 = prog.IGKOD1
                .IGKOD2 = prog.IGKOD2
                .IGKOD3 = prog.IGKOD3
                .IGKOD4 = prog.IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' Each of the fourteen names is tested on its own, so any subset may be given in any
        ''' order. Example: {"igkod2", "IGGATA"} becomes {"IGKOD2", "IGGATA"}, copies those two
        ''' fields and leaves the other twelve arw fields untouched.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal fields() As String)
            With buffer.arw
                Dim prog As Urvinnslur = Me.parent
                Dim i As Integer = 0
                ' The upper-casing loop runs before any name test, so the comparisons below see
                ' only upper-case text.
                Do
                    fields(i) = fields(i).ToUpper()
                    i += 1
                Loop While i < fields.Length

                If Array.IndexOf(fields, "IGGATA") >= 0 Then
                    .IGGATA = prog.IGGATA
                End If

                If Array.IndexOf(fields, "IGGATS") >= 0 Then
                    .IGGATS = prog.IGGATS
                End If

                If Array.IndexOf(fields, "IGNUMF") >= 0 Then
                    .IGNUMF = prog.IGNUMF
                End If

                If Array.IndexOf(fields, "IGNUMT") >= 0 Then
                    .IGNUMT = prog.IGNUMT
                End If

                If Array.IndexOf(fields, "IGFLOK") >= 0 Then
                    .IGFLOK = prog.IGFLOK
                End If

                If Array.IndexOf(fields, "IGHVER") >= 0 Then
                    .IGHVER = prog.IGHVER
                End If

                If Array.IndexOf(fields, "IGSTGR") >= 0 Then
                    .IGSTGR = prog.IGSTGR
                End If

                If Array.IndexOf(fields, "IGLEIK") >= 0 Then
                    .IGLEIK = prog.IGLEIK
                End If

                If Array.IndexOf(fields, "IGSKOL") >= 0 Then
                    .IGSKOL = prog.IGSKOL
                End If

                If Array.IndexOf(fields, "IGKJOR") >= 0 Then
                    .IGKJOR = prog.IGKJOR
                End If

                If Array.IndexOf(fields, "IGKOD1") >= 0 Then
                    .IGKOD1 = prog.IGKOD1
                End If

                If Array.IndexOf(fields, "IGKOD2") >= 0 Then
                    .IGKOD2 = prog.IGKOD2
                End If

                If Array.IndexOf(fields, "IGKOD3") >= 0 Then
                    .IGKOD3 = prog.IGKOD3
                End If

                If Array.IndexOf(fields, "IGKOD4") >= 0 Then
                    .IGKOD4 = prog.IGKOD4
                End If

            End With
        End Sub

        ''' <summary>
        ''' Moves all fourteen arw values onto the form, overwriting anything another IG wrapper
        ''' placed in the same fields.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.arw
                Dim prog As Urvinnslur = Me.parent
                prog.IGGATA = .IGGATA
                prog.IGGATS = .IGGATS
                prog.IGNUMF = .IGNUMF
                prog.IGNUMT = .IGNUMT
                prog.IGFLOK = .IGFLOK
                prog.IGHVER = .IGHVER
                prog.IGSTGR = .IGSTGR
                prog.IGLEIK = .IGLEIK
                prog.IGSKOL = .IGSKOL
                prog.IGKJOR = .IGKJOR
                prog.IGKOD1 = .IGKOD1
                prog.IGKOD2 = .IGKOD2
                prog.IGKOD3 = .IGKOD3
                prog.IGKOD4 = .IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' IGHVER is zeroed only when IGHVERSetNull is False. The other thirteen fields are reset
        ''' on every call, the text ones to spaces and the rest to Decimal.Zero. Example: (True,
        ''' False) keeps IGHVER but still blanks IGGATA and clears the other twelve.
        ''' </summary>
        Friend Sub ClearIG0000P1(
                    IGHVERSetNull As Boolean,
                    IGGATASetNull As Boolean)

            With Me.parent

                If Not IGHVERSetNull Then
                    If IGGATASetNull Then
                    End If
                    .IGHVER = 0
                End If
                If IGGATASetNull Then
                End If
                .IGGATA = "                               " & ""
                ' Each text field gets its own fixed number of spaces; IGFLOK, for instance, gets
                ' a single space.
                .IGGATS = "          " & ""
                .IGNUMF = "    " & ""
                .IGNUMT = "    " & ""
                .IGFLOK = " " & ""
                .IGSTGR = "    " & ""
                ' These seven fields are reset on every call; IGHVER above is the only field that
                ' depends on a flag.
                .IGLEIK = System.Decimal.Zero
                .IGSKOL = System.Decimal.Zero
                .IGKJOR = System.Decimal.Zero
                .IGKOD1 = System.Decimal.Zero
                .IGKOD2 = System.Decimal.Zero
                .IGKOD3 = System.Decimal.Zero
                .IGKOD4 = System.Decimal.Zero
            End With

        End Sub

    End Class

    ''' <summary>
    ''' Shares its fourteen field names with the IG0002L wrapper but is bound to IG0003L through
    ''' record member arx. Its Clear method uses IGSKOL, not IGHVER, as the flag-controlled field.
    ''' </summary>
    Private Class IG0003L_f
        Inherits DBFile

        ''' <summary>
        ''' Holds the IG0003L buffer; it is Nothing before allocateBuffer.
        ''' </summary>
        Dim buffer As a.Urvinnslur_IG0003L
        Dim parent As Urvinnslur

        Public KeyIG0000P1 As a.Urvinnslur_IG0003L.IG0000P1.Key
        Public KezIG0000P1 As a.Urvinnslur_IG0003L.IG0000P1.Key
        ''' <summary>
        ''' Passes the literal IG0003L as the file name and keeps the form for later field copies.
        ''' </summary>
        Public Sub New(prog As Urvinnslur, libl As String, format As String, nBuffers As Integer, name As String, recordWaiting As Boolean, lockWaitTime As Integer,
                    dateFormat As String, timeFormat As String, editWord As String, openOptimized As Boolean, commitLock As Boolean, begin As System.Action)
            MyBase.New("IG0003L", libl, format, nBuffers, name, recordWaiting, lockWaitTime, dateFormat, timeFormat,
                       editWord, openOptimized, commitLock, begin)
            parent = prog
        End Sub

        ''' <summary>
        ''' Creates a new IG0003L buffer and two new IG0000P1 keys of this wrapper's own nested key
        ''' type.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New a.Urvinnslur_IG0003L
            KeyIG0000P1 = New a.Urvinnslur_IG0003L.IG0000P1.Key
            KezIG0000P1 = New a.Urvinnslur_IG0003L.IG0000P1.Key
            Return buffer
        End Function

        ''' <summary>
        ''' Copies every IG field into arx, whatever format is passed.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)
            With buffer.arx
                Dim prog As Urvinnslur = Me.parent
                .IGGATA = prog.IGGATA
                .IGGATS = prog.IGGATS
                .IGNUMF = prog.IGNUMF
                .IGNUMT = prog.IGNUMT
                .IGFLOK = prog.IGFLOK
                .IGHVER = prog.IGHVER
                .IGSTGR = prog.IGSTGR
                .IGLEIK = prog.IGLEIK
                .IGSKOL = prog.IGSKOL
                .IGKJOR = prog.IGKJOR
                .IGKOD1 = prog.IGKOD1
                .IGKOD2 = prog.IGKOD2
                .IGKOD3 = prog.IGKOD3
                .IGKOD4 = prog.IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' Upper-cases fields in place, then copies into arx only the IG names found. Example:
        ''' {"igleik"} copies IGLEIK and leaves the other thirteen arx fields unchanged.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal fields() As String)
            With buffer.arx
                Dim prog As Urvinnslur = Me.parent
                Dim i As Integer = 0
                Do
                    fields(i) = fields(i).ToUpper()
                    i += 1
                Loop While i < fields.Length

                If Array.IndexOf(fields, "IGGATA") >= 0 Then
                    .IGGATA = prog.IGGATA
                End If

                If Array.IndexOf(fields, "IGGATS") >= 0 Then
                    .IGGATS = prog.IGGATS
                End If

                If Array.IndexOf(fields, "IGNUMF") >= 0 Then
                    .IGNUMF = prog.IGNUMF
                End If

                If Array.IndexOf(fields, "IGNUMT") >= 0 Then
                    .IGNUMT = prog.IGNUMT
                End If

                If Array.IndexOf(fields, "IGFLOK") >= 0 Then
                    .IGFLOK = prog.IGFLOK
                End If

                If Array.IndexOf(fields, "IGHVER") >= 0 Then
                    .IGHVER = prog.IGHVER
                End If

                If Array.IndexOf(fields, "IGSTGR") >= 0 Then
                    .IGSTGR = prog.IGSTGR
                End If

                If Array.IndexOf(fields, "IGLEIK") >= 0 Then
                    .IGLEIK = prog.IGLEIK
                End If

                If Array.IndexOf(fields, "IGSKOL") >= 0 Then
                    .IGSKOL = prog.IGSKOL
                End If

                If Array.IndexOf(fields, "IGKJOR") >= 0 Then
                    .IGKJOR = prog.IGKJOR
                End If

                If Array.IndexOf(fields, "IGKOD1") >= 0 Then
                    .IGKOD1 = prog.IGKOD1
                End If

                If Array.IndexOf(fields, "IGKOD2") >= 0 Then
                    .IGKOD2 = prog.IGKOD2
                End If

                If Array.IndexOf(fields, "IGKOD3") >= 0 Then
                    .IGKOD3 = prog.IGKOD3
                End If

                If Array.IndexOf(fields, "IGKOD4") >= 0 Then
                    .IGKOD4 = prog.IGKOD4
                End If

            End With
        End Sub

        ''' <summary>
        ''' Writes all fourteen arx values onto the shared IG fields of the form.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.arx
                Dim prog As Urvinnslur = Me.parent
                prog.IGGATA = .IGGATA
                prog.IGGATS = .IGGATS
                prog.IGNUMF = .IGNUMF
                prog.IGNUMT = .IGNUMT
                prog.IGFLOK = .IGFLOK
                prog.IGHVER = .IGHVER
                prog.IGSTGR = .IGSTGR
                prog.IGLEIK = .IGLEIK
                prog.IGSKOL = .IGSKOL
                prog.IGKJOR = .IGKJOR
                prog.IGKOD1 = .IGKOD1
                prog.IGKOD2 = .IGKOD2
                prog.IGKOD3 = .IGKOD3
                prog.IGKOD4 = .IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' IGSKOL is zeroed only when IGSKOLSetNull is False. Unlike the IG0002L version, IGHVER is
        ''' cleared here on every call, together with the other twelve fields.
        ''' </summary>
        Friend Sub ClearIG0000P1(
                    IGSKOLSetNull As Boolean,
                    IGGATASetNull As Boolean)

            With Me.parent

                If Not IGSKOLSetNull Then
                    If IGGATASetNull Then
                    End If
                    .IGSKOL = System.Decimal.Zero
                End If
                If IGGATASetNull Then
                End If
                .IGGATA = "                               " & ""
                .IGGATS = "          " & ""
                .IGNUMF = "    " & ""
                .IGNUMT = "    " & ""
                .IGFLOK = " " & ""
                ' IGHVER is zeroed on every call in this version, outside any conditional.
                .IGHVER = System.Decimal.Zero
                .IGSTGR = "    " & ""
                .IGLEIK = System.Decimal.Zero
                .IGKJOR = System.Decimal.Zero
                .IGKOD1 = System.Decimal.Zero
                .IGKOD2 = System.Decimal.Zero
                .IGKOD3 = System.Decimal.Zero
                .IGKOD4 = System.Decimal.Zero
            End With

        End Sub

    End Class

    ''' <summary>
    ''' The IG0004L wrapper, using record member ary. Its Clear method makes IGLEIK the
    ''' flag-controlled field and resets the other thirteen every time.
    ''' </summary>
    Private Class IG0004L_f
        Inherits DBFile

        ''' <summary>
        ''' The ary-carrying buffer for IG0004L, created by allocateBuffer.
        ''' </summary>
        Dim buffer As a.Urvinnslur_IG0004L
        Dim parent As Urvinnslur

        Public KeyIG0000P1 As a.Urvinnslur_IG0004L.IG0000P1.Key
        Public KezIG0000P1 As a.Urvinnslur_IG0004L.IG0000P1.Key
        ''' <summary>
        ''' Forwards the literal IG0004L and every setting to DBFile; parent is stored after the
        ''' base constructor.
        ''' </summary>
        Public Sub New(prog As Urvinnslur, libl As String, format As String, nBuffers As Integer, name As String, recordWaiting As Boolean, lockWaitTime As Integer,
                    dateFormat As String, timeFormat As String, editWord As String, openOptimized As Boolean, commitLock As Boolean, begin As System.Action)
            MyBase.New("IG0004L", libl, format, nBuffers, name, recordWaiting, lockWaitTime, dateFormat, timeFormat,
                       editWord, openOptimized, commitLock, begin)
            parent = prog
        End Sub

        ''' <summary>
        ''' Each call replaces the IG0004L buffer and both keys.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New a.Urvinnslur_IG0004L
            KeyIG0000P1 = New a.Urvinnslur_IG0004L.IG0000P1.Key
            KezIG0000P1 = New a.Urvinnslur_IG0004L.IG0000P1.Key
            Return buffer
        End Function

        ''' <summary>
        ''' Sends the form's current values for all fourteen IG fields into ary.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)
            With buffer.ary
                Dim prog As Urvinnslur = Me.parent
                .IGGATA = prog.IGGATA
                .IGGATS = prog.IGGATS
                .IGNUMF = prog.IGNUMF
                .IGNUMT = prog.IGNUMT
                .IGFLOK = prog.IGFLOK
                .IGHVER = prog.IGHVER
                .IGSTGR = prog.IGSTGR
                .IGLEIK = prog.IGLEIK
                .IGSKOL = prog.IGSKOL
                .IGKJOR = prog.IGKJOR
                .IGKOD1 = prog.IGKOD1
                .IGKOD2 = prog.IGKOD2
                .IGKOD3 = prog.IGKOD3
                .IGKOD4 = prog.IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' Copies only the named IG fields into ary. The array must be non-empty and free of
        ''' Nothing entries, and the caller sees it upper-cased afterwards.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal fields() As String)
            With buffer.ary
                Dim prog As Urvinnslur = Me.parent
                Dim i As Integer = 0
                Do
                    fields(i) = fields(i).ToUpper()
                    i += 1
                Loop While i < fields.Length

                If Array.IndexOf(fields, "IGGATA") >= 0 Then
                    .IGGATA = prog.IGGATA
                End If

                If Array.IndexOf(fields, "IGGATS") >= 0 Then
                    .IGGATS = prog.IGGATS
                End If

                If Array.IndexOf(fields, "IGNUMF") >= 0 Then
                    .IGNUMF = prog.IGNUMF
                End If

                If Array.IndexOf(fields, "IGNUMT") >= 0 Then
                    .IGNUMT = prog.IGNUMT
                End If

                If Array.IndexOf(fields, "IGFLOK") >= 0 Then
                    .IGFLOK = prog.IGFLOK
                End If

                If Array.IndexOf(fields, "IGHVER") >= 0 Then
                    .IGHVER = prog.IGHVER
                End If

                If Array.IndexOf(fields, "IGSTGR") >= 0 Then
                    .IGSTGR = prog.IGSTGR
                End If

                If Array.IndexOf(fields, "IGLEIK") >= 0 Then
                    .IGLEIK = prog.IGLEIK
                End If

                If Array.IndexOf(fields, "IGSKOL") >= 0 Then
                    .IGSKOL = prog.IGSKOL
                End If

                If Array.IndexOf(fields, "IGKJOR") >= 0 Then
                    .IGKJOR = prog.IGKJOR
                End If

                If Array.IndexOf(fields, "IGKOD1") >= 0 Then
                    .IGKOD1 = prog.IGKOD1
                End If

                If Array.IndexOf(fields, "IGKOD2") >= 0 Then
                    .IGKOD2 = prog.IGKOD2
                End If

                If Array.IndexOf(fields, "IGKOD3") >= 0 Then
                    .IGKOD3 = prog.IGKOD3
                End If

                If Array.IndexOf(fields, "IGKOD4") >= 0 Then
                    .IGKOD4 = prog.IGKOD4
                End If

            End With
        End Sub

        ''' <summary>
        ''' Writes the ary record back onto the form's IG fields, all fourteen at once.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.ary
                Dim prog As Urvinnslur = Me.parent
                prog.IGGATA = .IGGATA
                prog.IGGATS = .IGGATS
                prog.IGNUMF = .IGNUMF
                prog.IGNUMT = .IGNUMT
                prog.IGFLOK = .IGFLOK
                prog.IGHVER = .IGHVER
                prog.IGSTGR = .IGSTGR
                prog.IGLEIK = .IGLEIK
                prog.IGSKOL = .IGSKOL
                prog.IGKJOR = .IGKJOR
                prog.IGKOD1 = .IGKOD1
                prog.IGKOD2 = .IGKOD2
                prog.IGKOD3 = .IGKOD3
                prog.IGKOD4 = .IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' IGLEIKSetNull True keeps IGLEIK, and False zeroes it. IGGATA and the other twelve fields
        ''' are reset on every call, including both IGHVER and IGSKOL.
        ''' </summary>
        Friend Sub ClearIG0000P1(
                    IGLEIKSetNull As Boolean,
                    IGGATASetNull As Boolean)

            With Me.parent

                If Not IGLEIKSetNull Then
                    If IGGATASetNull Then
                    End If
                    ' The only assignment in this method that a flag controls.
                    .IGLEIK = System.Decimal.Zero
                End If
                If IGGATASetNull Then
                End If
                .IGGATA = "                               " & ""
                .IGGATS = "          " & ""
                .IGNUMF = "    " & ""
                .IGNUMT = "    " & ""
                .IGFLOK = " " & ""
                .IGHVER = System.Decimal.Zero
                .IGSTGR = "    " & ""
                .IGSKOL = System.Decimal.Zero
                .IGKJOR = System.Decimal.Zero
                .IGKOD1 = System.Decimal.Zero
                .IGKOD2 = System.Decimal.Zero
                .IGKOD3 = System.Decimal.Zero
                .IGKOD4 = System.Decimal.Zero
            End With

        End Sub

    End Class

    Partial Private Class IG0005L_f
        Inherits DBFile

        ''' <summary>
        ''' The IG0005L buffer, whose record member arz the populate methods use.
        ''' </summary>
        Dim buffer As a.Urvinnslur_IG0005L
        Dim parent As Urvinnslur

        ''' <summary>
        ''' Separate instances of this wrapper's own IG0000P1 key type, replaced whenever
        ''' allocateBuffer runs.
        ''' </summary>
        Public KeyIG0000P1 As a.Urvinnslur_IG0005L.IG0000P1.Key
        Public KezIG0000P1 As a.Urvinnslur_IG0005L.IG0000P1.Key
        ''' <summary>
        ''' Uses the literal IG0005L as the file name; all other arguments go to DBFile unchanged.
        ''' </summary>
        Public Sub New(prog As Urvinnslur, libl As String, format As String, nBuffers As Integer, name As String, recordWaiting As Boolean, lockWaitTime As Integer,
                    dateFormat As String, timeFormat As String, editWord As String, openOptimized As Boolean, commitLock As Boolean, begin As System.Action)
            MyBase.New("IG0005L", libl, format, nBuffers, name, recordWaiting, lockWaitTime, dateFormat, timeFormat,
                       editWord, openOptimized, commitLock, begin)
            parent = prog
        End Sub

        ''' <summary>
        ''' Builds a new IG0005L buffer and resets both keys to fresh instances.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New a.Urvinnslur_IG0005L
            KeyIG0000P1 = New a.Urvinnslur_IG0005L.IG0000P1.Key
            KezIG0000P1 = New a.Urvinnslur_IG0005L.IG0000P1.Key
            Return buffer
        End Function

        ''' <summary>
        ''' Copies the form's fourteen IG fields into arz in full.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)
            With buffer.arz
                Dim prog As Urvinnslur = Me.parent
                .IGGATA = prog.IGGATA
                .IGGATS = prog.IGGATS
                .IGNUMF = prog.IGNUMF
                .IGNUMT = prog.IGNUMT
                .IGFLOK = prog.IGFLOK
                .IGHVER = prog.IGHVER
                .IGSTGR = prog.IGSTGR
                .IGLEIK = prog.IGLEIK
                .IGSKOL = prog.IGSKOL
                .IGKJOR = prog.IGKJOR
                .IGKOD1 = prog.IGKOD1
                .IGKOD2 = prog.IGKOD2
                .IGKOD3 = prog.IGKOD3
                .IGKOD4 = prog.IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' Copies into arz only the listed IG names and leaves the rest of the record as it was.
        ''' Example: {"IGKOD4", "igkod4"} copies IGKOD4 alone.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal fields() As String)
            With buffer.arz
                Dim prog As Urvinnslur = Me.parent
                Dim i As Integer = 0
                Do
                    fields(i) = fields(i).ToUpper()
                    i += 1
                Loop While i < fields.Length

                If Array.IndexOf(fields, "IGGATA") >= 0 Then
                    .IGGATA = prog.IGGATA
                End If

                If Array.IndexOf(fields, "IGGATS") >= 0 Then
                    .IGGATS = prog.IGGATS
                End If

                If Array.IndexOf(fields, "IGNUMF") >= 0 Then
                    .IGNUMF = prog.IGNUMF
                End If

                If Array.IndexOf(fields, "IGNUMT") >= 0 Then
                    .IGNUMT = prog.IGNUMT
                End If

                If Array.IndexOf(fields, "IGFLOK") >= 0 Then
                    .IGFLOK = prog.IGFLOK
                End If

                If Array.IndexOf(fields, "IGHVER") >= 0 Then
                    .IGHVER = prog.IGHVER
                End If

                If Array.IndexOf(fields, "IGSTGR") >= 0 Then
                    .IGSTGR = prog.IGSTGR
                End If

                If Array.IndexOf(fields, "IGLEIK") >= 0 Then
                    .IGLEIK = prog.IGLEIK
                End If

                If Array.IndexOf(fields, "IGSKOL") >= 0 Then
                    .IGSKOL = prog.IGSKOL
                End If

                If Array.IndexOf(fields, "IGKJOR") >= 0 Then
                    .IGKJOR = prog.IGKJOR
                End If

                If Array.IndexOf(fields, "IGKOD1") >= 0 Then
                    .IGKOD1 = prog.IGKOD1
                End If

                If Array.IndexOf(fields, "IGKOD2") >= 0 Then
                    .IGKOD2 = prog.IGKOD2
                End If

                If Array.IndexOf(fields, "IGKOD3") >= 0 Then
                    .IGKOD3 = prog.IGKOD3
                End If

                If Array.IndexOf(fields, "IGKOD4") >= 0 Then
                    .IGKOD4 = prog.IGKOD4
                End If

            End With
        End Sub

    End Class

End Class
End Namespace
