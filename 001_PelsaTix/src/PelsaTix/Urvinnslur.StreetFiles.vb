' Binds several database files to the fields of the Urvinnslur form. Each IG nested class is a
' DBFile subclass that owns a typed record buffer and two key objects, and it moves the same
' fourteen IG-prefixed values between that buffer's record and the parent form. Data goes from
' form to buffer through populateBuffer (all fields) or populateBufferWithFields (a named subset),
' and from buffer to form through populateFields; ClearIG0000P1 resets the form's copies to blanks
' and zeros. Each IG class reads and writes the same fields on one parent, so a record loaded
' through one file overwrites whatever another file last placed there. allocateBuffer must run
' before the copy methods, because it creates the buffer they dereference.
Imports ASNA.VisualRPG.Runtime

Namespace PelsaTix
Partial Public Class Urvinnslur
    Inherits System.Windows.Forms.Form

    Partial Private Class IG0005L_f
        Inherits DBFile

        ''' <summary>
        ''' Copies all fourteen values from the buffer's arz record onto the parent form. It
        ''' replaces each form value outright, so anything the form held before the read is lost,
        ''' even when the record's copy is blank or zero.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.arz
                parent.IGGATA = .IGGATA
                parent.IGGATS = .IGGATS
                parent.IGNUMF = .IGNUMF
                parent.IGNUMT = .IGNUMT
                parent.IGFLOK = .IGFLOK
                parent.IGHVER = .IGHVER
                parent.IGSTGR = .IGSTGR
                parent.IGLEIK = .IGLEIK
                parent.IGSKOL = .IGSKOL
                parent.IGKJOR = .IGKJOR
                parent.IGKOD1 = .IGKOD1
                parent.IGKOD2 = .IGKOD2
                parent.IGKOD3 = .IGKOD3
                parent.IGKOD4 = .IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' Resets the parent's record fields to space-filled strings and zeros. Only IGKJOR depends
        ''' on bClearKeys: it is zeroed when bClearKeys is False and kept when True. IGGATA is
        ''' blanked in both cases here, unlike the classes below. Example: with IGKJOR = 12,
        ''' ClearIG0000P1(True, False) leaves 12 in place, while ClearIG0000P1(False, False) sets it
        ''' to 0.
        ''' </summary>
        Friend Sub ClearIG0000P1(ByVal bClearKeys As Boolean, ByVal bOnlyUseDefaults As Boolean)
            With parent
                If bClearKeys = False Then
                    If bOnlyUseDefaults Then
                    End If
                    .IGKJOR = 0
                End If
                If bOnlyUseDefaults Then
                End If
                ' String fields are set to runs of spaces rather than empty strings, and numeric
                ' fields to 0, so a cleared form still holds values of the field's usual shape.
                .IGGATA = "                               "
                .IGGATS = "          "
                .IGNUMF = "    "
                .IGNUMT = "    "
                ' IGFLOK is cleared to a single space, not to an empty string.
                .IGFLOK = " "
                .IGHVER = 0
                .IGSTGR = "    "
                .IGLEIK = 0
                .IGSKOL = 0
                .IGKOD1 = 0
                .IGKOD2 = 0
                .IGKOD3 = 0
                .IGKOD4 = 0
            End With
        End Sub
    End Class

    ''' <summary>
    ''' Record wrapper for the file named IG0006L. It keeps its buffer private and exposes two key
    ''' objects of the IG0000P1 key type, which allocateBuffer creates.
    ''' </summary>
    Private Class IG0006L_f
        Inherits DBFile

        ''' <summary>
        ''' Typed buffer that every populate method dereferences. It is Nothing until allocateBuffer
        ''' runs, so calling those methods before allocation fails with a null reference.
        ''' </summary>
        Dim buffer As DataBuffers.Urvinnslur_IG0006L
        ''' <summary>
        ''' Form whose fields the copy and clear methods read and write. It is set once, in the
        ''' constructor.
        ''' </summary>
        Dim parent As Urvinnslur
        ''' <summary>
        ''' Both key fields are replaced with fresh objects each time allocateBuffer runs. A
        ''' reference kept from an earlier allocation then no longer points at the object this class
        ''' holds.
        ''' </summary>
        Public KeyIG0000P1 As DataBuffers.Urvinnslur_IG0006L.IG0000P1.Key
        Public KezIG0000P1 As DataBuffers.Urvinnslur_IG0006L.IG0000P1.Key

        ''' <summary>
        ''' Hands the fixed name IG0006L to the DBFile base, together with every caller-supplied
        ''' setting unchanged, then records the parent. parent is assigned only after MyBase.New
        ''' returns. Any override the base constructor might call would therefore still see parent
        ''' as Nothing.
        ''' </summary>
        Sub New(ByVal parent As Urvinnslur, ByVal fileName As String, ByVal format As String, ByVal destinationArea As Integer, ByVal recordLockWaitKeywordValue As String, ByVal isBlockingOn As Boolean, ByVal destinationLine As Integer, ByVal keyValue As String, ByVal rangeOperator As String, ByVal rangeValue As String, ByVal doOverlay As Boolean, ByVal doAllowInsert As Boolean, ByVal invokeAfter As Action)
            MyBase.New("IG0006L", fileName, format, destinationArea, recordLockWaitKeywordValue, isBlockingOn, destinationLine, keyValue, rangeOperator, rangeValue, doOverlay, doAllowInsert, invokeAfter)
            Me.parent = parent
        End Sub

        ''' <summary>
        ''' Creates a new buffer and two new key objects and returns the buffer to the base as its
        ''' dataset. Calling it again discards the previous buffer and keys, along with any values
        ''' they held.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New DataBuffers.Urvinnslur_IG0006L
            KeyIG0000P1 = New DataBuffers.Urvinnslur_IG0006L.IG0000P1.Key
            KezIG0000P1 = New DataBuffers.Urvinnslur_IG0006L.IG0000P1.Key
            Return buffer
        End Function

        ''' <summary>
        ''' Writes every form value into the IG0000P1 record, overwriting all fourteen buffer
        ''' fields. A change made on the form reaches the buffer only once this or
        ''' populateBufferWithFields runs.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)
            With buffer.IG0000P1Record
                .IGGATA = parent.IGGATA
                .IGGATS = parent.IGGATS
                .IGNUMF = parent.IGNUMF
                .IGNUMT = parent.IGNUMT
                .IGFLOK = parent.IGFLOK
                .IGHVER = parent.IGHVER
                .IGSTGR = parent.IGSTGR
                .IGLEIK = parent.IGLEIK
                .IGSKOL = parent.IGSKOL
                .IGKJOR = parent.IGKJOR
                .IGKOD1 = parent.IGKOD1
                .IGKOD2 = parent.IGKOD2
                .IGKOD3 = parent.IGKOD3
                .IGKOD4 = parent.IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' Copies only the fields named in fieldNames and leaves the rest of the record as it was.
        ''' Names match regardless of case, because they are upper-cased first, but the match is
        ''' otherwise exact: a padded or unknown name copies nothing, and a duplicate only repeats a
        ''' check. Example: {"igGata", "IGkod2"} becomes {"IGGATA", "IGKOD2"}, so those two fields
        ''' are copied and the other twelve keep their buffer values.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal fieldNames() As String)
            With buffer.IG0000P1Record
                ' The array must hold at least one entry, because the Do...Loop While body reads
                ' element 0 before comparing with the length. A Nothing entry fails on ToUpper.
                ' The upper-cased names are written back into the caller's own array, so the
                ' caller sees them changed afterwards.
                Dim i As Integer = 0
                Do
                    fieldNames(i) = fieldNames(i).ToUpper
                    i += 1
                Loop While i < fieldNames.Length
                ' Each test below searches the whole array on its own, so the order of names in
                ' fieldNames has no effect on the result.
                If Array.IndexOf(fieldNames, "IGGATA") >= 0 Then
                    .IGGATA = parent.IGGATA
                End If
                If Array.IndexOf(fieldNames, "IGGATS") >= 0 Then
                    .IGGATS = parent.IGGATS
                End If
                If Array.IndexOf(fieldNames, "IGNUMF") >= 0 Then
                    .IGNUMF = parent.IGNUMF
                End If
                If Array.IndexOf(fieldNames, "IGNUMT") >= 0 Then
                    .IGNUMT = parent.IGNUMT
                End If
                If Array.IndexOf(fieldNames, "IGFLOK") >= 0 Then
                    .IGFLOK = parent.IGFLOK
                End If
                If Array.IndexOf(fieldNames, "IGHVER") >= 0 Then
                    .IGHVER = parent.IGHVER
                End If
                If Array.IndexOf(fieldNames, "IGSTGR") >= 0 Then
                    .IGSTGR = parent.IGSTGR
                End If
                If Array.IndexOf(fieldNames, "IGLEIK") >= 0 Then
                    .IGLEIK = parent.IGLEIK
                End If
                If Array.IndexOf(fieldNames, "IGSKOL") >= 0 Then
                    .IGSKOL = parent.IGSKOL
                End If
                If Array.IndexOf(fieldNames, "IGKJOR") >= 0 Then
                    .IGKJOR = parent.IGKJOR
                End If
                If Array.IndexOf(fieldNames, "IGKOD1") >= 0 Then
                    .IGKOD1 = parent.IGKOD1
                End If
                If Array.IndexOf(fieldNames, "IGKOD2") >= 0 Then
                    .IGKOD2 = parent.IGKOD2
                End If
                If Array.IndexOf(fieldNames, "IGKOD3") >= 0 Then
                    .IGKOD3 = parent.IGKOD3
                End If
                If Array.IndexOf(fieldNames, "IGKOD4") >= 0 Then
                    .IGKOD4 = parent.IGKOD4
                End If
            End With
        End Sub

        ''' <summary>
        ''' Reverse of populateBuffer: moves every record value onto the form. This replaces
        ''' whatever another file object last left in those shared fields.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.IG0000P1Record
                parent.IGGATA = .IGGATA
                parent.IGGATS = .IGGATS
                parent.IGNUMF = .IGNUMF
                parent.IGNUMT = .IGNUMT
                parent.IGFLOK = .IGFLOK
                parent.IGHVER = .IGHVER
                parent.IGSTGR = .IGSTGR
                parent.IGLEIK = .IGLEIK
                parent.IGSKOL = .IGSKOL
                parent.IGKJOR = .IGKJOR
                parent.IGKOD1 = .IGKOD1
                parent.IGKOD2 = .IGKOD2
                parent.IGKOD3 = .IGKOD3
                parent.IGKOD4 = .IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' Blanks and zeroes the form fields for this format. IGHVER and IGGATA are reset only when
        ''' bClearKeys is False; when it is True, they keep their values. Example: with IGHVER = 3
        ''' and IGGATA holding text, ClearIG0000P1(True, False) keeps both and clears the other
        ''' twelve fields.
        ''' </summary>
        Friend Sub ClearIG0000P1(ByVal bClearKeys As Boolean, ByVal bOnlyUseDefaults As Boolean)
            With parent
                If bClearKeys = False Then
                    If bOnlyUseDefaults Then
                    End If
                    .IGHVER = 0
                    .IGGATA = "                               "
                End If
                If bOnlyUseDefaults Then
                End If
                ' The remaining assignments run whatever the arguments are, so these twelve fields
                ' always end up blank or zero.
                .IGGATS = "          "
                .IGNUMF = "    "
                .IGNUMT = "    "
                .IGFLOK = " "
                .IGSTGR = "    "
                .IGLEIK = 0
                .IGSKOL = 0
                .IGKJOR = 0
                .IGKOD1 = 0
                .IGKOD2 = 0
                .IGKOD3 = 0
                .IGKOD4 = 0
            End With
        End Sub

    End Class

    ''' <summary>
    ''' Same structure as IG0006L_f, bound to the name IG0007L and its own buffer type. Apart from
    ''' the type names, only the pair of fields ClearIG0000P1 spares is different.
    ''' </summary>
    Private Class IG0007L_f
        Inherits DBFile

        ''' <summary>
        ''' Stays Nothing until allocateBuffer assigns it, just as in the previous class.
        ''' </summary>
        Dim buffer As DataBuffers.Urvinnslur_IG0007L
        Dim parent As Urvinnslur
        Public KeyIG0000P1 As DataBuffers.Urvinnslur_IG0007L.IG0000P1.Key
        Public KezIG0000P1 As DataBuffers.Urvinnslur_IG0007L.IG0000P1.Key

        Sub New(ByVal parent As Urvinnslur, ByVal fileName As String, ByVal format As String, ByVal destinationArea As Integer, ByVal recordLockWaitKeywordValue As String, ByVal isBlockingOn As Boolean, ByVal destinationLine As Integer, ByVal keyValue As String, ByVal rangeOperator As String, ByVal rangeValue As String, ByVal doOverlay As Boolean, ByVal doAllowInsert As Boolean, ByVal invokeAfter As Action)
            ' Differs from the IG0006L_f constructor only in the name passed to the base.
            MyBase.New("IG0007L", fileName, format, destinationArea, recordLockWaitKeywordValue, isBlockingOn, destinationLine, keyValue, rangeOperator, rangeValue, doOverlay, doAllowInsert, invokeAfter)
            Me.parent = parent
        End Sub

        ''' <summary>
        ''' Each call replaces the buffer and both keys, so values set on the old key objects are
        ''' not carried over.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New DataBuffers.Urvinnslur_IG0007L
            KeyIG0000P1 = New DataBuffers.Urvinnslur_IG0007L.IG0000P1.Key
            KezIG0000P1 = New DataBuffers.Urvinnslur_IG0007L.IG0000P1.Key
            Return buffer
        End Function

        ''' <summary>
        ''' Full copy from form to record; it overwrites all fourteen buffer fields.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)
            With buffer.IG0000P1Record
                .IGGATA = parent.IGGATA
                .IGGATS = parent.IGGATS
                .IGNUMF = parent.IGNUMF
                .IGNUMT = parent.IGNUMT
                .IGFLOK = parent.IGFLOK
                .IGHVER = parent.IGHVER
                .IGSTGR = parent.IGSTGR
                .IGLEIK = parent.IGLEIK
                .IGSKOL = parent.IGSKOL
                .IGKJOR = parent.IGKJOR
                .IGKOD1 = parent.IGKOD1
                .IGKOD2 = parent.IGKOD2
                .IGKOD3 = parent.IGKOD3
                .IGKOD4 = parent.IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' Same selection rules as IG0006L_f: the names are upper-cased in place, then each listed
        ''' field is copied. An empty array fails at the first index, and unknown names are ignored.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal fieldNames() As String)
            With buffer.IG0000P1Record
                Dim i As Integer = 0
                Do
                    fieldNames(i) = fieldNames(i).ToUpper
                    i += 1
                Loop While i < fieldNames.Length
                If Array.IndexOf(fieldNames, "IGGATA") >= 0 Then
                    .IGGATA = parent.IGGATA
                End If
                If Array.IndexOf(fieldNames, "IGGATS") >= 0 Then
                    .IGGATS = parent.IGGATS
                End If
                If Array.IndexOf(fieldNames, "IGNUMF") >= 0 Then
                    .IGNUMF = parent.IGNUMF
                End If
                If Array.IndexOf(fieldNames, "IGNUMT") >= 0 Then
                    .IGNUMT = parent.IGNUMT
                End If
                If Array.IndexOf(fieldNames, "IGFLOK") >= 0 Then
                    .IGFLOK = parent.IGFLOK
                End If
                If Array.IndexOf(fieldNames, "IGHVER") >= 0 Then
                    .IGHVER = parent.IGHVER
                End If
                If Array.IndexOf(fieldNames, "IGSTGR") >= 0 Then
                    .IGSTGR = parent.IGSTGR
                End If
                If Array.IndexOf(fieldNames, "IGLEIK") >= 0 Then
                    .IGLEIK = parent.IGLEIK
                End If
                If Array.IndexOf(fieldNames, "IGSKOL") >= 0 Then
                    .IGSKOL = parent.IGSKOL
                End If
                If Array.IndexOf(fieldNames, "IGKJOR") >= 0 Then
                    .IGKJOR = parent.IGKJOR
                End If
                If Array.IndexOf(fieldNames, "IGKOD1") >= 0 Then
                    .IGKOD1 = parent.IGKOD1
                End If
                If Array.IndexOf(fieldNames, "IGKOD2") >= 0 Then
                    .IGKOD2 = parent.IGKOD2
                End If
                If Array.IndexOf(fieldNames, "IGKOD3") >= 0 Then
                    .IGKOD3 = parent.IGKOD3
                End If
                If Array.IndexOf(fieldNames, "IGKOD4") >= 0 Then
                    .IGKOD4 = parent.IGKOD4
                End If
            End With
        End Sub

        ''' <summary>
        ''' Overwrites all fourteen shared form fields from this file's record.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.IG0000P1Record
                parent.IGGATA = .IGGATA
                parent.IGGATS = .IGGATS
                parent.IGNUMF = .IGNUMF
                parent.IGNUMT = .IGNUMT
                parent.IGFLOK = .IGFLOK
                parent.IGHVER = .IGHVER
                parent.IGSTGR = .IGSTGR
                parent.IGLEIK = .IGLEIK
                parent.IGSKOL = .IGSKOL
                parent.IGKJOR = .IGKJOR
                parent.IGKOD1 = .IGKOD1
                parent.IGKOD2 = .IGKOD2
                parent.IGKOD3 = .IGKOD3
                parent.IGKOD4 = .IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' In this class, IGSKOL and IGGATA are the fields kept when bClearKeys is True; with
        ''' False, both are reset along with the rest.
        ''' </summary>
        Friend Sub ClearIG0000P1(ByVal bClearKeys As Boolean, ByVal bOnlyUseDefaults As Boolean)
            With parent
                If bClearKeys = False Then
                    If bOnlyUseDefaults Then
                    End If
                    .IGSKOL = 0
                    .IGGATA = "                               "
                End If
                If bOnlyUseDefaults Then
                End If
                .IGGATS = "          "
                .IGNUMF = "    "
                .IGNUMT = "    "
                .IGFLOK = " "
                ' This class always clears IGHVER, whereas IG0006L_f keeps it when bClearKeys is
                ' True.
                .IGHVER = 0
                .IGSTGR = "    "
                .IGLEIK = 0
                .IGKJOR = 0
                .IGKOD1 = 0
                .IGKOD2 = 0
                .IGKOD3 = 0
                .IGKOD4 = 0
            End With
        End Sub

    End Class

    ''' <summary>
    ''' Wrapper for the name IG0008L, with its own buffer and key types. Its copy logic matches the
    ''' other IG classes.
    ''' </summary>
    Private Class IG0008L_f
        Inherits DBFile

        Dim buffer As DataBuffers.Urvinnslur_IG0008L
        Dim parent As Urvinnslur
        Public KeyIG0000P1 As DataBuffers.Urvinnslur_IG0008L.IG0000P1.Key
        Public KezIG0000P1 As DataBuffers.Urvinnslur_IG0008L.IG0000P1.Key

        Sub New(ByVal parent As Urvinnslur, ByVal fileName As String, ByVal format As String, ByVal destinationArea As Integer, ByVal recordLockWaitKeywordValue As String, ByVal isBlockingOn As Boolean, ByVal destinationLine As Integer, ByVal keyValue As String, ByVal rangeOperator As String, ByVal rangeValue As String, ByVal doOverlay As Boolean, ByVal doAllowInsert As Boolean, ByVal invokeAfter As Action)
            ' The name IG0008L is passed unchanged to the base along with the caller's arguments;
            ' parent is stored afterwards.
            MyBase.New("IG0008L", fileName, format, destinationArea, recordLockWaitKeywordValue, isBlockingOn, destinationLine, keyValue, rangeOperator, rangeValue, doOverlay, doAllowInsert, invokeAfter)
            Me.parent = parent
        End Sub

        ''' <summary>
        ''' Creates the buffer that every populate method below needs; until this runs, buffer is
        ''' Nothing.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New DataBuffers.Urvinnslur_IG0008L
            KeyIG0000P1 = New DataBuffers.Urvinnslur_IG0008L.IG0000P1.Key
            KezIG0000P1 = New DataBuffers.Urvinnslur_IG0008L.IG0000P1.Key
            Return buffer
        End Function

        ''' <summary>
        ''' Copies every form value into the record, field for field, with no conversion in between.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal format As String)
            With buffer.IG0000P1Record
                .IGGATA = parent.IGGATA
                .IGGATS = parent.IGGATS
                .IGNUMF = parent.IGNUMF
                .IGNUMT = parent.IGNUMT
                .IGFLOK = parent.IGFLOK
                .IGHVER = parent.IGHVER
                .IGSTGR = parent.IGSTGR
                .IGLEIK = parent.IGLEIK
                .IGSKOL = parent.IGSKOL
                .IGKJOR = parent.IGKJOR
                .IGKOD1 = parent.IGKOD1
                .IGKOD2 = parent.IGKOD2
                .IGKOD3 = parent.IGKOD3
                .IGKOD4 = parent.IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' Copies only the named fields. The names are upper-cased in the caller's array, and the
        ''' array must not be empty.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal fieldNames() As String)
            With buffer.IG0000P1Record
                Dim i As Integer = 0
                Do
                    fieldNames(i) = fieldNames(i).ToUpper
                    i += 1
                Loop While i < fieldNames.Length
                If Array.IndexOf(fieldNames, "IGGATA") >= 0 Then
                    .IGGATA = parent.IGGATA
                End If
                If Array.IndexOf(fieldNames, "IGGATS") >= 0 Then
                    .IGGATS = parent.IGGATS
                End If
                If Array.IndexOf(fieldNames, "IGNUMF") >= 0 Then
                    .IGNUMF = parent.IGNUMF
                End If
                If Array.IndexOf(fieldNames, "IGNUMT") >= 0 Then
                    .IGNUMT = parent.IGNUMT
                End If
                If Array.IndexOf(fieldNames, "IGFLOK") >= 0 Then
                    .IGFLOK = parent.IGFLOK
                End If
                If Array.IndexOf(fieldNames, "IGHVER") >= 0 Then
                    .IGHVER = parent.IGHVER
                End If
                If Array.IndexOf(fieldNames, "IGSTGR") >= 0 Then
                    .IGSTGR = parent.IGSTGR
                End If
                If Array.IndexOf(fieldNames, "IGLEIK") >= 0 Then
                    .IGLEIK = parent.IGLEIK
                End If
                If Array.IndexOf(fieldNames, "IGSKOL") >= 0 Then
                    .IGSKOL = parent.IGSKOL
                End If
                If Array.IndexOf(fieldNames, "IGKJOR") >= 0 Then
                    .IGKJOR = parent.IGKJOR
                End If
                If Array.IndexOf(fieldNames, "IGKOD1") >= 0 Then
                    .IGKOD1 = parent.IGKOD1
                End If
                If Array.IndexOf(fieldNames, "IGKOD2") >= 0 Then
                    .IGKOD2 = parent.IGKOD2
                End If
                If Array.IndexOf(fieldNames, "IGKOD3") >= 0 Then
                    .IGKOD3 = parent.IGKOD3
                End If
                If Array.IndexOf(fieldNames, "IGKOD4") >= 0 Then
                    .IGKOD4 = parent.IGKOD4
                End If
            End With
        End Sub

        ''' <summary>
        ''' Loads all fourteen record values onto the form, replacing the previous contents.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.IG0000P1Record
                parent.IGGATA = .IGGATA
                parent.IGGATS = .IGGATS
                parent.IGNUMF = .IGNUMF
                parent.IGNUMT = .IGNUMT
                parent.IGFLOK = .IGFLOK
                parent.IGHVER = .IGHVER
                parent.IGSTGR = .IGSTGR
                parent.IGLEIK = .IGLEIK
                parent.IGSKOL = .IGSKOL
                parent.IGKJOR = .IGKJOR
                parent.IGKOD1 = .IGKOD1
                parent.IGKOD2 = .IGKOD2
                parent.IGKOD3 = .IGKOD3
                parent.IGKOD4 = .IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' Keeps IGLEIK and IGGATA when bClearKeys is True. Example: with IGLEIK = 5, a call with
        ''' True leaves 5, and a call with False sets it to 0 and blanks IGGATA.
        ''' </summary>
        Friend Sub ClearIG0000P1(ByVal bClearKeys As Boolean, ByVal bOnlyUseDefaults As Boolean)
            With parent
                If bClearKeys = False Then
                    If bOnlyUseDefaults Then
                    End If
                    .IGLEIK = 0
                    .IGGATA = "                               "
                End If
                If bOnlyUseDefaults Then
                End If
                .IGGATS = "          "
                .IGNUMF = "    "
                .IGNUMT = "    "
                .IGFLOK = " "
                .IGHVER = 0
                .IGSTGR = "    "
                ' IGSKOL, which IG0007L_f protects, is always cleared in this class.
                .IGSKOL = 0
                .IGKJOR = 0
                .IGKOD1 = 0
                .IGKOD2 = 0
                .IGKOD3 = 0
                .IGKOD4 = 0
            End With
        End Sub

    End Class

    ''' <summary>
    ''' Wrapper for the name IG0009L. It follows the same pattern, with its own buffer and key
    ''' types.
    ''' </summary>
    Private Class IG0009L_f
        Inherits DBFile

        Dim buffer As DataBuffers.Urvinnslur_IG0009L
        Dim parent As Urvinnslur
        Public KeyIG0000P1 As DataBuffers.Urvinnslur_IG0009L.IG0000P1.Key
        Public KezIG0000P1 As DataBuffers.Urvinnslur_IG0009L.IG0000P1.Key

        Sub New(ByVal parent As Urvinnslur, ByVal fileName As String, ByVal format As String, ByVal destinationArea As Integer, ByVal recordLockWaitKeywordValue As String, ByVal isBlockingOn As Boolean, ByVal destinationLine As Integer, ByVal keyValue As String, ByVal rangeOperator As String, ByVal rangeValue As String, ByVal doOverlay As Boolean, ByVal doAllowInsert As Boolean, ByVal invokeAfter As Action)
            ' Only the name passed to the base differs from the sibling constructors.
            MyBase.New("IG0009L", fileName, format, destinationArea, recordLockWaitKeywordValue, isBlockingOn, destinationLine, keyValue, rangeOperator, rangeValue, doOverlay, doAllowInsert, invokeAfter)
            Me.parent = parent
        End Sub

        ''' <summary>
        ''' Replaces the buffer and both key objects on each call.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New DataBuffers.Urvinnslur_IG0009L
            KeyIG0000P1 = New DataBuffers.Urvinnslur_IG0009L.IG0000P1.Key
            KezIG0000P1 = New DataBuffers.Urvinnslur_IG0009L.IG0000P1.Key
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(ByVal format As String)
            With buffer.IG0000P1Record
                .IGGATA = parent.IGGATA
                .IGGATS = parent.IGGATS
                .IGNUMF = parent.IGNUMF
                .IGNUMT = parent.IGNUMT
                .IGFLOK = parent.IGFLOK
                .IGHVER = parent.IGHVER
                .IGSTGR = parent.IGSTGR
                .IGLEIK = parent.IGLEIK
                .IGSKOL = parent.IGSKOL
                .IGKJOR = parent.IGKJOR
                .IGKOD1 = parent.IGKOD1
                .IGKOD2 = parent.IGKOD2
                .IGKOD3 = parent.IGKOD3
                .IGKOD4 = parent.IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' Same subset copy as the other classes; a name not found in the array leaves that buffer
        ''' field untouched.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal fieldNames() As String)
            With buffer.IG0000P1Record
                Dim i As Integer = 0
                Do
                    fieldNames(i) = fieldNames(i).ToUpper
                    i += 1
                Loop While i < fieldNames.Length
                If Array.IndexOf(fieldNames, "IGGATA") >= 0 Then
                    .IGGATA = parent.IGGATA
                End If
                If Array.IndexOf(fieldNames, "IGGATS") >= 0 Then
                    .IGGATS = parent.IGGATS
                End If
                If Array.IndexOf(fieldNames, "IGNUMF") >= 0 Then
                    .IGNUMF = parent.IGNUMF
                End If
                If Array.IndexOf(fieldNames, "IGNUMT") >= 0 Then
                    .IGNUMT = parent.IGNUMT
                End If
                If Array.IndexOf(fieldNames, "IGFLOK") >= 0 Then
                    .IGFLOK = parent.IGFLOK
                End If
                If Array.IndexOf(fieldNames, "IGHVER") >= 0 Then
                    .IGHVER = parent.IGHVER
                End If
                If Array.IndexOf(fieldNames, "IGSTGR") >= 0 Then
                    .IGSTGR = parent.IGSTGR
                End If
                If Array.IndexOf(fieldNames, "IGLEIK") >= 0 Then
                    .IGLEIK = parent.IGLEIK
                End If
                If Array.IndexOf(fieldNames, "IGSKOL") >= 0 Then
                    .IGSKOL = parent.IGSKOL
                End If
                If Array.IndexOf(fieldNames, "IGKJOR") >= 0 Then
                    .IGKJOR = parent.IGKJOR
                End If
                If Array.IndexOf(fieldNames, "IGKOD1") >= 0 Then
                    .IGKOD1 = parent.IGKOD1
                End If
                If Array.IndexOf(fieldNames, "IGKOD2") >= 0 Then
                    .IGKOD2 = parent.IGKOD2
                End If
                If Array.IndexOf(fieldNames, "IGKOD3") >= 0 Then
                    .IGKOD3 = parent.IGKOD3
                End If
                If Array.IndexOf(fieldNames, "IGKOD4") >= 0 Then
                    .IGKOD4 = parent.IGKOD4
                End If
            End With
        End Sub

        ''' <summary>
        ''' Overwrites the form's shared fields with this record's values.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.IG0000P1Record
                parent.IGGATA = .IGGATA
                parent.IGGATS = .IGGATS
                parent.IGNUMF = .IGNUMF
                parent.IGNUMT = .IGNUMT
                parent.IGFLOK = .IGFLOK
                parent.IGHVER = .IGHVER
                parent.IGSTGR = .IGSTGR
                parent.IGLEIK = .IGLEIK
                parent.IGSKOL = .IGSKOL
                parent.IGKJOR = .IGKJOR
                parent.IGKOD1 = .IGKOD1
                parent.IGKOD2 = .IGKOD2
                parent.IGKOD3 = .IGKOD3
                parent.IGKOD4 = .IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' Keeps IGKJOR and IGGATA when bClearKeys is True. IG0005L_f keeps IGKJOR the same way,
        ''' but it blanks IGGATA in either case.
        ''' </summary>
        Friend Sub ClearIG0000P1(ByVal bClearKeys As Boolean, ByVal bOnlyUseDefaults As Boolean)
            With parent
                If bClearKeys = False Then
                    If bOnlyUseDefaults Then
                    End If
                    .IGKJOR = 0
                    .IGGATA = "                               "
                End If
                If bOnlyUseDefaults Then
                End If
                .IGGATS = "          "
                .IGNUMF = "    "
                .IGNUMT = "    "
                .IGFLOK = " "
                ' IGHVER is zeroed regardless of bClearKeys here.
                .IGHVER = 0
                .IGSTGR = "    "
                .IGLEIK = 0
                .IGSKOL = 0
                .IGKOD1 = 0
                .IGKOD2 = 0
                .IGKOD3 = 0
                .IGKOD4 = 0
            End With
        End Sub

    End Class

    ''' <summary>
    ''' Wrapper for the name IG0010L, with its own buffer and key types; it otherwise mirrors the
    ''' classes above.
    ''' </summary>
    Private Class IG0010L_f
        Inherits DBFile

        Dim buffer As DataBuffers.Urvinnslur_IG0010L
        Dim parent As Urvinnslur
        Public KeyIG0000P1 As DataBuffers.Urvinnslur_IG0010L.IG0000P1.Key
        Public KezIG0000P1 As DataBuffers.Urvinnslur_IG0010L.IG0000P1.Key

        Sub New(ByVal parent As Urvinnslur, ByVal fileName As String, ByVal format As String, ByVal destinationArea As Integer, ByVal recordLockWaitKeywordValue As String, ByVal isBlockingOn As Boolean, ByVal destinationLine As Integer, ByVal keyValue As String, ByVal rangeOperator As String, ByVal rangeValue As String, ByVal doOverlay As Boolean, ByVal doAllowInsert As Boolean, ByVal invokeAfter As Action)
            ' Passes IG0010L and the caller's settings unchanged to the base.
            MyBase.New("IG0010L", fileName, format, destinationArea, recordLockWaitKeywordValue, isBlockingOn, destinationLine, keyValue, rangeOperator, rangeValue, doOverlay, doAllowInsert, invokeAfter)
            Me.parent = parent
        End Sub

        ''' <summary>
        ''' Builds a new buffer and new key objects each time it is called.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New DataBuffers.Urvinnslur_IG0010L
            KeyIG0000P1 = New DataBuffers.Urvinnslur_IG0010L.IG0000P1.Key
            KezIG0000P1 = New DataBuffers.Urvinnslur_IG0010L.IG0000P1.Key
            Return buffer
        End Function

        Protected Overrides Sub populateBuffer(ByVal format As String)
            With buffer.IG0000P1Record
                .IGGATA = parent.IGGATA
                .IGGATS = parent.IGGATS
                .IGNUMF = parent.IGNUMF
                .IGNUMT = parent.IGNUMT
                .IGFLOK = parent.IGFLOK
                .IGHVER = parent.IGHVER
                .IGSTGR = parent.IGSTGR
                .IGLEIK = parent.IGLEIK
                .IGSKOL = parent.IGSKOL
                .IGKJOR = parent.IGKJOR
                .IGKOD1 = parent.IGKOD1
                .IGKOD2 = parent.IGKOD2
                .IGKOD3 = parent.IGKOD3
                .IGKOD4 = parent.IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' Copies only the listed fields after upper-casing the names in place. The array needs at
        ''' least one non-Nothing entry.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal format As String, ByVal fieldNames() As String)
            With buffer.IG0000P1Record
                Dim i As Integer = 0
                Do
                    fieldNames(i) = fieldNames(i).ToUpper
                    i += 1
                Loop While i < fieldNames.Length
                If Array.IndexOf(fieldNames, "IGGATA") >= 0 Then
                    .IGGATA = parent.IGGATA
                End If
                If Array.IndexOf(fieldNames, "IGGATS") >= 0 Then
                    .IGGATS = parent.IGGATS
                End If
                If Array.IndexOf(fieldNames, "IGNUMF") >= 0 Then
                    .IGNUMF = parent.IGNUMF
                End If
                If Array.IndexOf(fieldNames, "IGNUMT") >= 0 Then
                    .IGNUMT = parent.IGNUMT
                End If
                If Array.IndexOf(fieldNames, "IGFLOK") >= 0 Then
                    .IGFLOK = parent.IGFLOK
                End If
                If Array.IndexOf(fieldNames, "IGHVER") >= 0 Then
                    .IGHVER = parent.IGHVER
                End If
                If Array.IndexOf(fieldNames, "IGSTGR") >= 0 Then
                    .IGSTGR = parent.IGSTGR
                End If
                If Array.IndexOf(fieldNames, "IGLEIK") >= 0 Then
                    .IGLEIK = parent.IGLEIK
                End If
                If Array.IndexOf(fieldNames, "IGSKOL") >= 0 Then
                    .IGSKOL = parent.IGSKOL
                End If
                If Array.IndexOf(fieldNames, "IGKJOR") >= 0 Then
                    .IGKJOR = parent.IGKJOR
                End If
                If Array.IndexOf(fieldNames, "IGKOD1") >= 0 Then
                    .IGKOD1 = parent.IGKOD1
                End If
                If Array.IndexOf(fieldNames, "IGKOD2") >= 0 Then
                    .IGKOD2 = parent.IGKOD2
                End If
                If Array.IndexOf(fieldNames, "IGKOD3") >= 0 Then
                    .IGKOD3 = parent.IGKOD3
                End If
                If Array.IndexOf(fieldNames, "IGKOD4") >= 0 Then
                    .IGKOD4 = parent.IGKOD4
                End If
            End With
        End Sub

        ''' <summary>
        ''' Brings all fourteen record values onto the form.
        ''' </summary>
        Protected Overrides Sub populateFields()
            With buffer.IG0000P1Record
                parent.IGGATA = .IGGATA
                parent.IGGATS = .IGGATS
                parent.IGNUMF = .IGNUMF
                parent.IGNUMT = .IGNUMT
                parent.IGFLOK = .IGFLOK
                parent.IGHVER = .IGHVER
                parent.IGSTGR = .IGSTGR
                parent.IGLEIK = .IGLEIK
                parent.IGSKOL = .IGSKOL
                parent.IGKJOR = .IGKJOR
                parent.IGKOD1 = .IGKOD1
                parent.IGKOD2 = .IGKOD2
                parent.IGKOD3 = .IGKOD3
                parent.IGKOD4 = .IGKOD4
            End With
        End Sub

        ''' <summary>
        ''' Keeps IGKOD1 and IGGATA when bClearKeys is True. Example: with IGKOD1 = 9, a call with
        ''' True leaves 9, and a call with False sets it to 0 and blanks IGGATA.
        ''' </summary>
        Friend Sub ClearIG0000P1(ByVal bClearKeys As Boolean, ByVal bOnlyUseDefaults As Boolean)
            With parent
                If bClearKeys = False Then
                    If bOnlyUseDefaults Then
                    End If
                    .IGKOD1 = 0
                    .IGGATA = "                               "
                End If
                If bOnlyUseDefaults Then
                End If
                .IGGATS = "          "
                .IGNUMF = "    "
                .IGNUMT = "    "
                .IGFLOK = " "
                .IGHVER = 0
                .IGSTGR = "    "
                .IGLEIK = 0
                .IGSKOL = 0
                .IGKJOR = 0
                ' IGKOD2 through IGKOD4 are cleared every time; of the four IGKOD fields, only
                ' IGKOD1 depends on bClearKeys.
                .IGKOD2 = 0
                .IGKOD3 = 0
                .IGKOD4 = 0
            End With
        End Sub

    End Class

    Partial Private Class IV0000P_f
        Inherits DBFile

        ''' <summary>
        ''' Buffer typed as a.Urvinnslur_IV0000P, unlike the DataBuffers types used by the IG
        ''' classes.
        ''' </summary>
        Dim buffer As a.Urvinnslur_IV0000P
        ''' <summary>
        ''' Form reference for this file, declared the same way as in the other classes.
        ''' </summary>
        Dim parent As Urvinnslur
        ''' <summary>
        ''' Key pair typed by IV0000P1 rather than IG0000P1, so these keys cannot be exchanged with
        ''' the IG classes' keys.
        ''' </summary>
        Public KeyIV0000P1 As a.Urvinnslur_IV0000P.IV0000P1.Key
        Public KezIV0000P1 As a.Urvinnslur_IV0000P.IV0000P1.Key

    End Class

End Class
End Namespace
