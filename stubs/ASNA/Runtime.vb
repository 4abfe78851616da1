' Stand-in for the ASNA Visual RPG runtime's value helpers (not the real product): written from this program's callers.
' Values follow RPG rules: character fields are fixed-width blank-padded strings, numbers are
' Decimals with a fixed count of digits and decimals, and a number's "memory units" are its zoned
' digits as a string. A negative zoned number keeps its sign in the last digit, written as one of
' "pqrstuvwxy" for 0 to 9; every reader below takes that back as a minus sign.
Imports System.Globalization

Namespace ASNA.VisualRPG.Runtime

    ''' <summary>Zoned digits shared by HelperFunctions and MemUnit.</summary>
    Friend NotInheritable Class Zoned
        Private Sub New()
        End Sub

        ''' <summary>The prec low digits of value with scale decimals, truncated, zero-padded.</summary>
        Friend Shared Function ToDigits(value As Decimal, prec As Integer, scale As Integer, signed As Boolean) As String
            Dim n As Decimal = Decimal.Truncate(Math.Abs(value) * Pow10(scale))
            If prec < 28 Then n = n Mod Pow10(prec)
            Dim s As String = n.ToString("0", CultureInfo.InvariantCulture).PadLeft(prec, "0"c)
            If signed AndAlso value < 0D AndAlso n <> 0D AndAlso s.Length > 0 Then
                s = s.Substring(0, s.Length - 1) & ChrW(AscW("p"c) + AscW(s(s.Length - 1)) - AscW("0"c))
            End If
            Return s
        End Function

        ''' <summary>Reads zoned digits back: a digit is itself, any other character 0; a last
        ''' character in "p".."y" is that digit and makes the number negative.</summary>
        Friend Shared Function FromDigits(s As String, scale As Integer) As Decimal
            Dim n As Decimal = 0D
            Dim negative As Boolean = False
            For i As Integer = 0 To s.Length - 1
                Dim c As Char = s(i)
                Dim d As Integer = 0
                If c >= "0"c AndAlso c <= "9"c Then
                    d = AscW(c) - AscW("0"c)
                ElseIf i = s.Length - 1 AndAlso c >= "p"c AndAlso c <= "y"c Then
                    d = AscW(c) - AscW("p"c)
                    negative = True
                End If
                n = n * 10D + d
            Next
            n = n / Pow10(scale)
            Return If(negative, -n, n)
        End Function

        Friend Shared Function Pow10(n As Integer) As Decimal
            Dim p As Decimal = 1D
            For i As Integer = 1 To n
                p *= 10D
            Next
            Return p
        End Function
    End Class

    Public NotInheritable Class HelperFunctions
        Private Sub New()
        End Sub

        ''' <summary>RPG comparison: the shorter string is padded with blanks; ordinal; -1, 0 or 1.</summary>
        Public Shared Function CompareStrings(a As String, b As String) As Integer
            If a Is Nothing Then a = ""
            If b Is Nothing Then b = ""
            Dim n As Integer = Math.Max(a.Length, b.Length)
            Return Math.Sign(String.CompareOrdinal(a.PadRight(n), b.PadRight(n)))
        End Function

        ''' <summary>%SUBST: 1-based start; a length past the end stops at the end.</summary>
        Public Shared Function DoBuiltInSubSt(s As String, start As Integer, length As Integer) As String
            If s Is Nothing Then s = ""
            Dim i As Integer = Math.Max(start - 1, 0)
            If i >= s.Length OrElse length <= 0 Then Return ""
            Return s.Substring(i, Math.Min(length, s.Length - i))
        End Function

        ''' <summary>%SUBST(target:start:length) = value: the slice is replaced by value blank-padded
        ''' or cut to length; the result keeps target's length.</summary>
        Public Shared Function DoBuiltInSubStAssign(target As String, start As Integer, length As Integer, value As String, varying As Boolean) As String
            If target Is Nothing Then target = ""
            Dim chars As Char() = target.ToCharArray()
            Dim v As String = FixedString.AdjustRightLength(value, length)
            For k As Integer = 0 To length - 1
                Dim i As Integer = start - 1 + k
                If i >= 0 AndAlso i < chars.Length Then chars(i) = v(k)
            Next
            Return New String(chars)
        End Function

        ''' <summary>Writes value as prec zoned digits (scale of them decimals) at offset in buf.</summary>
        Public Shared Sub GetZoned(value As Decimal, buf As Char(), offset As Integer, prec As Integer, scale As Integer)
            Zoned.ToDigits(value, prec, scale, True).CopyTo(0, buf, offset, prec)
        End Sub

        ''' <summary>Reads prec zoned digits (scale of them decimals) at offset in buf.</summary>
        Public Shared Function GetDecimalFromZoned(buf As Char(), offset As Integer, prec As Integer, scale As Integer) As Decimal
            Return Zoned.FromDigits(New String(buf, offset, prec), scale)
        End Function

        ''' <summary>The first character, or a blank for an empty string.</summary>
        Public Shared Function ToChar(s As String) As Char
            If String.IsNullOrEmpty(s) Then Return " "c
            Return s(0)
        End Function
    End Class

    ''' <summary>RPG MOVE and MOVEL over values seen as strings of memory units (characters, or the
    ''' zoned digits of a number).</summary>
    Public NotInheritable Class MemUnit
        Private Sub New()
        End Sub

        ''' <summary>MOVE: src right-aligned into tgt; tgt's left part that src does not cover stays.</summary>
        Public Shared Function MergeRight(src As String, tgt As String) As String
            If src Is Nothing Then src = ""
            If tgt Is Nothing Then tgt = ""
            If src.Length >= tgt.Length Then Return src.Substring(src.Length - tgt.Length)
            Return tgt.Substring(0, tgt.Length - src.Length) & src
        End Function

        ''' <summary>MOVEL: src left-aligned into tgt; tgt's right part that src does not cover stays.</summary>
        Public Shared Function MergeLeft(src As String, tgt As String) As String
            If src Is Nothing Then src = ""
            If tgt Is Nothing Then tgt = ""
            If src.Length >= tgt.Length Then Return src.Substring(0, tgt.Length)
            Return src & tgt.Substring(src.Length)
        End Function

        ''' <summary>The prec zoned digits of value, zero-padded, no sign, no decimal point.</summary>
        Public Shared Function DecimalToMemUnits(value As Decimal, prec As Integer, scale As Integer) As String
            Return Zoned.ToDigits(value, prec, scale, False)
        End Function

        ''' <summary>As DecimalToMemUnits, a negative value marked in its last digit.</summary>
        Public Shared Function DecimalToMemUnitsSigned(value As Decimal, prec As Integer, scale As Integer) As String
            Return Zoned.ToDigits(value, prec, scale, True)
        End Function

        ''' <summary>Characters as they land in a numeric field: digits stay, anything else is 0.</summary>
        Public Shared Function CharToMemUnitsSigned(s As String) As String
            If s Is Nothing Then Return ""
            Dim chars As Char() = s.ToCharArray()
            For i As Integer = 0 To chars.Length - 1
                If chars(i) < "0"c OrElse chars(i) > "9"c Then chars(i) = "0"c
            Next
            Return New String(chars)
        End Function

        ''' <summary>A 4-byte integer's 10 zoned digits.</summary>
        Public Shared Function Int4ToMemUnits(value As Integer) As String
            Return Zoned.ToDigits(value, 10, 0, True)
        End Function

        ''' <summary>Reads the rightmost prec zoned digits (scale of them decimals) as a number.</summary>
        Public Shared Function MemUnitsToDecimal(s As String, prec As Integer, scale As Integer) As Decimal
            If s Is Nothing Then s = ""
            If s.Length > prec Then s = s.Substring(s.Length - prec)
            Return Zoned.FromDigits(s.PadLeft(prec, "0"c), scale)
        End Function
    End Class

    Public NotInheritable Class FixedDecimal
        Private Sub New()
        End Sub

        ''' <summary>Keeps the low prec digits with scale decimals: the decimals past scale are cut
        ''' (rounded half away from zero when halfAdjust), the high digits dropped. Sign kept.</summary>
        Public Shared Function Truncate(value As Decimal, prec As Integer, scale As Integer, halfAdjust As Boolean) As Decimal
            Dim p As Decimal = Zoned.Pow10(scale)
            Dim n As Decimal
            If halfAdjust Then
                n = Math.Round(value * p, MidpointRounding.AwayFromZero)
            Else
                n = Decimal.Truncate(value * p)
            End If
            If prec < 28 Then n = n Mod Zoned.Pow10(prec)
            Return n / p
        End Function

        ''' <summary>%CHAR of a number: no leading zeros, a minus sign when negative, a decimal point
        ''' and scale decimals when scale > 0 (0.5 with scale 2 gives ".50").</summary>
        Public Shared Function ConvertToString(value As Decimal, prec As Integer, scale As Integer, flag As Boolean) As String
            Dim digits As String = Zoned.ToDigits(value, prec, scale, False)
            Dim intPart As String = digits.Substring(0, prec - scale).TrimStart("0"c)
            Dim s As String
            If scale > 0 Then
                s = intPart & "." & digits.Substring(prec - scale)
            Else
                s = If(intPart = "", "0", intPart)
            End If
            If value < 0D AndAlso digits.Trim("0"c) <> "" Then s = "-" & s
            Return s
        End Function

        ''' <summary>DIV with MVR: the quotient with scale decimals (truncated, or rounded when
        ''' halfAdjust); remainder = a - quotient * b (15 / 2 gives 7, remainder 1).</summary>
        Public Shared Function Divide(a As Decimal, b As Decimal, ByRef remainder As Decimal, scale As Integer, halfAdjust As Boolean, flag As Boolean) As Decimal
            Dim p As Decimal = Zoned.Pow10(scale)
            Dim q As Decimal
            If halfAdjust Then
                q = Math.Round(a / b * p, MidpointRounding.AwayFromZero) / p
            Else
                q = Decimal.Truncate(a / b * p) / p
            End If
            remainder = a - q * b
            Return q
        End Function
    End Class

    Public NotInheritable Class FixedString
        Private Sub New()
        End Sub

        ''' <summary>Pads s on the right with blanks, or cuts it, to length n.</summary>
        Public Shared Function AdjustRightLength(s As String, n As Integer) As String
            If s Is Nothing Then s = ""
            If s.Length >= n Then Return s.Substring(0, n)
            Return s.PadRight(n)
        End Function

        ''' <summary>Copies field into buf at offset as a blank-padded field of length characters.</summary>
        Public Shared Sub GetChars(field As String, buf As Char(), offset As Integer, length As Integer)
            AdjustRightLength(field, length).CopyTo(0, buf, offset, length)
        End Sub

        ''' <summary>The field made of buf's length characters at offset.</summary>
        Public Shared Function SetChars(field As String, buf As Char(), offset As Integer, length As Integer) As String
            Return New String(buf, offset, length)
        End Function
    End Class

    ''' <summary>%INT and %DEC: strings are trimmed and blank is 0; other values convert as numbers.</summary>
    Public NotInheritable Class AVRConvert
        Private Sub New()
        End Sub

        Public Shared Function ToDecimal(value As Object) As Decimal
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return 0D
            If TypeOf value Is String OrElse TypeOf value Is Char Then
                Dim s As String = value.ToString().Trim()
                If s = "" Then Return 0D
                If s.IndexOf("."c) < 0 Then s = s.Replace(","c, "."c)
                Return Decimal.Parse(s, NumberStyles.Number, CultureInfo.InvariantCulture)
            End If
            Return Convert.ToDecimal(value, CultureInfo.InvariantCulture)
        End Function

        Public Shared Function ToInt32(value As Object) As Integer
            Return Decimal.ToInt32(Decimal.Truncate(ToDecimal(value)))
        End Function
    End Class

    Public NotInheritable Class EditCode
        Private Sub New()
        End Sub

        ''' <summary>%EDITC for a number of precision digits, scale of them decimals. "Z": no sign, no
        ''' decimal point, leading zeros as blanks (zero is all blanks), width precision. "X": the
        ''' digits with their zeros. A currency symbol floats left of the first digit shown.</summary>
        Public Shared Function Apply(value As Decimal, scale As Integer, precision As Integer, code As String, currency As String) As String
            Dim digits As String = Zoned.ToDigits(value, precision, scale, False)
            Dim s As String
            Select Case UCase(code)
                Case "Z"
                    Dim t As String = digits.TrimStart("0"c)
                    s = t.PadLeft(precision)
                Case "X"
                    s = digits
                Case Else
                    Throw New NotSupportedException("Edit code " & code & " is not in this stand-in.")
            End Select
            If Not String.IsNullOrEmpty(currency) AndAlso s.Trim() <> "" Then
                Dim i As Integer = s.Length - s.TrimStart().Length
                s = s.Substring(0, i) & currency & s.Substring(i)
            End If
            Return s
        End Function
    End Class

    ''' <summary>The RPG date helpers; call it by its full name beside System.DateTime.</summary>
    Public NotInheritable Class DateTime
        Private Sub New()
        End Sub

        Public Shared Function GetCommonYearAsDecimal4() As Decimal
            Return System.DateTime.Now.Year
        End Function

        Public Shared Function ConvertStampToDate(stamp As System.DateTime) As Date
            Return stamp.Date
        End Function
    End Class

    ' Field attributes: they only describe the field.
    Public Class CharTypeAttribute
        Inherits Attribute
        Public ReadOnly Property Length As Integer
        Public Sub New(length As Integer)
            Me.Length = length
        End Sub
    End Class

    Public Class FixedDecimalType2Attribute
        Inherits Attribute
        Public Enum DecimalKind
            Zoned = 1
            Packed = 2
        End Enum
        Public ReadOnly Property Precision As Integer
        Public ReadOnly Property Scale As Integer
        Public ReadOnly Property Kind As DecimalKind
        Public Sub New(precision As Integer, scale As Integer, kind As DecimalKind)
            Me.Precision = precision
            Me.Scale = scale
            Me.Kind = kind
        End Sub
    End Class

    Public Class IndicatorTypeAttribute
        Inherits Attribute
    End Class

    Public Class DimArrayTypeAttribute
        Inherits Attribute
        Public ReadOnly Property Dims As Integer()
        Public Sub New(dims As Integer())
            Me.Dims = dims
        End Sub
    End Class

    Public Class DateTimeTypeAttribute2
        Inherits Attribute
        Public ReadOnly Property Values As Integer()
        Public Sub New(a As Integer, b As Integer, c As Integer)
            Values = New Integer() {a, b, c}
        End Sub
    End Class

    Public Class DSLengthAttribute
        Inherits Attribute
        Public ReadOnly Property Length As Integer
        Public Sub New(length As Integer)
            Me.Length = length
        End Sub
    End Class

    Public Class DSBufferLengthAttribute
        Inherits Attribute
        Public ReadOnly Property Length As Integer
        Public Sub New(length As Integer)
            Me.Length = length
        End Sub
    End Class

    ''' <summary>An RPG data structure: its fields laid out in one fixed-width string.</summary>
    Public Interface IDS
        Sub Clear()
        Function Dump() As String
        Function DumpToBuffer() As String
        ReadOnly Property Length As Integer
        ReadOnly Property BufferLength As Integer
        Sub Load(s As String)
        Sub LoadFromBuffer(s As String)
        Sub initFields()
        Sub ParmToObject(pgm As ASNA.DataGate.Client.As400Program, indexes As Integer(), index As Integer)
        Sub ObjectToParm(pgm As ASNA.DataGate.Client.As400Program, indexes As Integer(), index As Integer)
        Function ToString() As String
    End Interface

    Public Interface IDS2
        Inherits IDS
    End Interface

    Public Class DataGateException
        Inherits Exception
        Public Sub New()
        End Sub
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
        Public Sub New(message As String, inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

    ''' <summary>Thrown by a data structure's Load when the source is shorter than the structure.</summary>
    Public Class InvalidSourceLengthException
        Inherits Exception
        Public Sub New()
            MyBase.New("The source is shorter than the data structure.")
        End Sub
    End Class

    Public Enum VirtualTerminal
        [Default]
    End Enum

    Public Enum OpenAccessDspF
        [Default]
    End Enum

End Namespace
