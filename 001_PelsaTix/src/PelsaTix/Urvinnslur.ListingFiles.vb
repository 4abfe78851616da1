' Moves records of two database files, IV0000P and IV0001P, to and from one set of fields on the
' Urvinnslur form. Each nested class is a DBFile subclass that the runtime drives through
' overrides: allocateBuffer makes the record buffer and key objects, populateBuffer copies form
' fields into the record before output, and populateFields copies a read record back onto the
' form. Both classes read and write the same twelve form fields, so a read from either file
' overwrites whatever the other file last put there. The Clear methods reset those shared fields
' to blanks and zeros.
Namespace PelsaTix
Partial Public Class Urvinnslur

    Inherits System.Windows.Forms.Form

    Partial Private Class IV0000P_f

        Inherits ASNA.VisualRPG.Runtime.DBFile

        ''' <summary>
        ''' Passes every argument straight to DBFile, adding only the fixed name "IV0000P" as the
        ''' first argument; parent_ is kept so the overrides below can reach the form's fields.
        ''' </summary>
        Public Sub New(ByVal parent_ As Urvinnslur, ByVal fileName_ As String, ByVal recFm_ As String, ByVal rcdLen_ As Integer, ByVal ftype_ As String, ByVal keyed_ As Boolean, ByVal keyLen_ As Integer, ByVal dir_ As String, ByVal accType_ As String, ByVal addPath_ As String, ByVal isExtern_ As Boolean, ByVal isSpooled_ As Boolean, ByVal writer_ As System.Action)
            MyBase.New("IV0000P", fileName_, recFm_, rcdLen_, ftype_, keyed_, keyLen_, dir_, accType_, addPath_, isExtern_, isSpooled_, writer_)

            Me.parent = parent_

        End Sub

        ''' <summary>
        ''' Builds a fresh record buffer and returns it to the base class; the runtime is expected
        ''' to call this before any populate method uses buffer.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet

            buffer = New a.Urvinnslur_IV0000P()

            ' The two key objects are created together with the buffer, so each reallocation
            ' replaces both and drops any key values set before.
            KeyIV0000P1 = New a.Urvinnslur_IV0000P.IV0000P1.Key()
            KezIV0000P1 = New a.Urvinnslur_IV0000P.IV0000P1.Key()
            Return buffer

        End Function

        ''' <summary>
        ''' Copies all twelve form fields into the record, whatever the fileName argument is; values
        ''' go over exactly as the form holds them.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal fileName As String)

            With buffer.asf
                .IVADG = parent.IVADG
                .IVHVER = parent.IVHVER
                .IVFJOL = parent.IVFJOL
                .IVSTGR = parent.IVSTGR
                .IVGATA = parent.IVGATA
                .IVFART = parent.IVFART
                .IVKTAL = parent.IVKTAL
                .IVNAFN = parent.IVNAFN
                .IVHEIM = parent.IVHEIM
                .IVIBUD = parent.IVIBUD
                .IVKYN = parent.IVKYN
                .IVFJOLSK = parent.IVFJOLSK
            End With

        End Sub

        ''' <summary>
        ''' Copies only the fields whose names appear in fields, so columns not listed keep whatever
        ''' value the buffer already held.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal fileName As String, ByVal fields As String())

            With buffer.asf

                ' Upper-cases the caller's array in place, so "ivadg" and "IVADG" both match;
                ' names must otherwise match exactly, since no spaces are trimmed. The test comes
                ' after the body, so an empty array fails at fields(0) instead of copying nothing.
                Dim i As Integer = 0
                Do
                    fields(i) = fields(i).ToUpper()
                    i += 1
                Loop While i < fields.Length

                ' Each check is independent, so repeated or unknown names in fields have no
                ' further effect.
                If Array.IndexOf(fields, "IVADG") >= 0 Then
                    .IVADG = parent.IVADG
                End If
                If Array.IndexOf(fields, "IVHVER") >= 0 Then
                    .IVHVER = parent.IVHVER
                End If
                If Array.IndexOf(fields, "IVFJOL") >= 0 Then
                    .IVFJOL = parent.IVFJOL
                End If
                If Array.IndexOf(fields, "IVSTGR") >= 0 Then
                    .IVSTGR = parent.IVSTGR
                End If
                If Array.IndexOf(fields, "IVGATA") >= 0 Then
                    .IVGATA = parent.IVGATA
                End If
                If Array.IndexOf(fields, "IVFART") >= 0 Then
                    .IVFART = parent.IVFART
                End If
                If Array.IndexOf(fields, "IVKTAL") >= 0 Then
                    .IVKTAL = parent.IVKTAL
                End If
                If Array.IndexOf(fields, "IVNAFN") >= 0 Then
                    .IVNAFN = parent.IVNAFN
                End If
                If Array.IndexOf(fields, "IVHEIM") >= 0 Then
                    .IVHEIM = parent.IVHEIM
                End If
                If Array.IndexOf(fields, "IVIBUD") >= 0 Then
                    .IVIBUD = parent.IVIBUD
                End If
                If Array.IndexOf(fields, "IVKYN") >= 0 Then
                    .IVKYN = parent.IVKYN
                End If
                If Array.IndexOf(fields, "IVFJOLSK") >= 0 Then
                    .IVFJOLSK = parent.IVFJOLSK
                End If
            End With

        End Sub

        ''' <summary>
        ''' Opposite direction to populateBuffer: every column of the current record overwrites its
        ''' form field, including fields that other code set before the read.
        ''' </summary>
        Protected Overrides Sub populateFields()

            Dim record As a.Urvinnslur_IV0000P.IV0000P1 = buffer.asf
            With parent
                .IVADG = record.IVADG
                .IVHVER = record.IVHVER
                .IVFJOL = record.IVFJOL
                .IVSTGR = record.IVSTGR
                .IVGATA = record.IVGATA
                .IVFART = record.IVFART
                .IVKTAL = record.IVKTAL
                .IVNAFN = record.IVNAFN
                .IVHEIM = record.IVHEIM
                .IVIBUD = record.IVIBUD
                .IVKYN = record.IVKYN
                .IVFJOLSK = record.IVFJOLSK
            End With

        End Sub


        ''' <summary>
        ''' With isClearLike false, all twelve form fields are reset; with it true, IVHVER, IVGATA,
        ''' IVFART and IVFJOL keep their values. isClearAll has no effect on the result.
        ''' </summary>
        Friend Sub ClearIV0000P1(ByVal isClearLike As Boolean, ByVal isClearAll As Boolean)


            With parent
                If Not isClearLike Then
                    ' Numeric fields are set to decimal zero and text fields to runs of spaces,
                    ' not to empty strings.
                    .IVHVER = 0D
                    .IVGATA = "                               "
                    .IVFART = 0D
                    .IVFJOL = 0D
                End If

                ' These eight fields are cleared in both modes; the blank runs have set lengths,
                ' for example 3 for IVADG, 21 for IVHEIM and 1 for IVKYN.
                .IVADG = "   "
                .IVSTGR = "    "
                .IVKTAL = 0D
                .IVNAFN = "                               "
                .IVHEIM = "                     "
                .IVIBUD = "       "
                .IVKYN = " "
                .IVFJOLSK = 0D
            End With
        End Sub

    End Class

    ''' <summary>
    ''' Same pattern as IV0000P_f for the file IV0001P, using record member asg in place of asf;
    ''' only the split in its Clear method differs.
    ''' </summary>
    Private Class IV0001P_f

        Inherits ASNA.VisualRPG.Runtime.DBFile

        ''' <summary>
        ''' The typed record buffer that allocateBuffer replaces and every populate method reads or
        ''' fills.
        ''' </summary>
        Private buffer As a.Urvinnslur_IV0001P
        ''' <summary>
        ''' The form whose fields act as this file's field storage; it is set once in the
        ''' constructor.
        ''' </summary>
        Private parent As Urvinnslur

        ''' <summary>
        ''' Two separate key objects for the IV0001P1 record format, both created anew in
        ''' allocateBuffer.
        ''' </summary>
        Public KeyIV0001P1 As a.Urvinnslur_IV0001P.IV0001P1.Key
        Public KezIV0001P1 As a.Urvinnslur_IV0001P.IV0001P1.Key

        Public Sub New(ByVal parent_ As Urvinnslur, ByVal fileName_ As String, ByVal recFm_ As String, ByVal rcdLen_ As Integer, ByVal ftype_ As String, ByVal keyed_ As Boolean, ByVal keyLen_ As Integer, ByVal dir_ As String, ByVal accType_ As String, ByVal addPath_ As String, ByVal isExtern_ As Boolean, ByVal isSpooled_ As Boolean, ByVal writer_ As System.Action)
            MyBase.New("IV0001P", fileName_, recFm_, rcdLen_, ftype_, keyed_, keyLen_, dir_, accType_, addPath_, isExtern_, isSpooled_, writer_)

            Me.parent = parent_

        End Sub

        ''' <summary>
        ''' Replaces buffer and both key objects on each call, so a reference to an earlier buffer
        ''' is no longer the one the populate methods use.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet

            buffer = New a.Urvinnslur_IV0001P()

            KeyIV0001P1 = New a.Urvinnslur_IV0001P.IV0001P1.Key()
            KezIV0001P1 = New a.Urvinnslur_IV0001P.IV0001P1.Key()
            Return buffer

        End Function

        ''' <summary>
        ''' Full copy from form to record; fileName is not consulted.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal fileName As String)

            With buffer.asg
                .IVADG = parent.IVADG
                .IVHVER = parent.IVHVER
                .IVFJOL = parent.IVFJOL
                .IVSTGR = parent.IVSTGR
                .IVGATA = parent.IVGATA
                .IVFART = parent.IVFART
                .IVKTAL = parent.IVKTAL
                .IVNAFN = parent.IVNAFN
                .IVHEIM = parent.IVHEIM
                .IVIBUD = parent.IVIBUD
                .IVKYN = parent.IVKYN
                .IVFJOLSK = parent.IVFJOLSK
            End With

        End Sub

        ''' <summary>
        ''' Selective copy; the caller's names are upper-cased in place first, and an empty array
        ''' fails on fields(0).
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal fileName As String, ByVal fields As String())

            With buffer.asg

                Dim i As Integer = 0
                Do
                    fields(i) = fields(i).ToUpper()
                    i += 1
                Loop While i < fields.Length

                If Array.IndexOf(fields, "IVADG") >= 0 Then
                    .IVADG = parent.IVADG
                End If
                If Array.IndexOf(fields, "IVHVER") >= 0 Then
                    .IVHVER = parent.IVHVER
                End If
                If Array.IndexOf(fields, "IVFJOL") >= 0 Then
                    .IVFJOL = parent.IVFJOL
                End If
                If Array.IndexOf(fields, "IVSTGR") >= 0 Then
                    .IVSTGR = parent.IVSTGR
                End If
                If Array.IndexOf(fields, "IVGATA") >= 0 Then
                    .IVGATA = parent.IVGATA
                End If
                If Array.IndexOf(fields, "IVFART") >= 0 Then
                    .IVFART = parent.IVFART
                End If
                If Array.IndexOf(fields, "IVKTAL") >= 0 Then
                    .IVKTAL = parent.IVKTAL
                End If
                If Array.IndexOf(fields, "IVNAFN") >= 0 Then
                    .IVNAFN = parent.IVNAFN
                End If
                If Array.IndexOf(fields, "IVHEIM") >= 0 Then
                    .IVHEIM = parent.IVHEIM
                End If
                If Array.IndexOf(fields, "IVIBUD") >= 0 Then
                    .IVIBUD = parent.IVIBUD
                End If
                If Array.IndexOf(fields, "IVKYN") >= 0 Then
                    .IVKYN = parent.IVKYN
                End If
                If Array.IndexOf(fields, "IVFJOLSK") >= 0 Then
                    .IVFJOLSK = parent.IVFJOLSK
                End If
            End With

        End Sub

        ''' <summary>
        ''' Writes all twelve record columns onto the form, so reading IV0001P replaces values just
        ''' read from IV0000P.
        ''' </summary>
        Protected Overrides Sub populateFields()

            Dim record As a.Urvinnslur_IV0001P.IV0001P1 = buffer.asg
            With parent
                .IVADG = record.IVADG
                .IVHVER = record.IVHVER
                .IVFJOL = record.IVFJOL
                .IVSTGR = record.IVSTGR
                .IVGATA = record.IVGATA
                .IVFART = record.IVFART
                .IVKTAL = record.IVKTAL
                .IVNAFN = record.IVNAFN
                .IVHEIM = record.IVHEIM
                .IVIBUD = record.IVIBUD
                .IVKYN = record.IVKYN
                .IVFJOLSK = record.IVFJOLSK
            End With

        End Sub


        ''' <summary>
        ''' The split differs from ClearIV0000P1: here only IVSTGR and IVFART are kept when
        ''' isClearLike is true, and IVHVER, IVFJOL and IVGATA are always cleared.
        ''' </summary>
        Friend Sub ClearIV0001P1(ByVal isClearLike As Boolean, ByVal isClearAll As Boolean)


            With parent
                If Not isClearLike Then
                    .IVSTGR = "    "
                    .IVFART = 0D
                End If

                ' Cleared in both modes; IVGATA and IVNAFN get 31 spaces and IVIBUD gets 7.
                .IVADG = "   "
                .IVHVER = 0D
                .IVFJOL = 0D
                .IVGATA = "                               "
                .IVKTAL = 0D
                .IVNAFN = "                               "
                .IVHEIM = "                     "
                .IVIBUD = "       "
                .IVKYN = " "
                .IVFJOLSK = 0D
            End With
        End Sub

    End Class

End Class
End Namespace
