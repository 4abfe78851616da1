' Fixed-length record layouts for the Hreyfingar form. Five data-structure classes each turn their
' public fields into a fixed-width character string and back, and pass those fields to and from an
' As400Program call by dotted name. Three hold three zoned numbers in 4-, 2- and 2-digit slots (8
' characters). One holds five text fields in 10 characters, and one holds three 4-character text
' fields. A nested file class ties the form to the TalnefenStofn file: it allocates an AM0001P
' dataset with two key objects, then copies the form's fields into the record buffer, either all
' of them or only those named in a list.
Imports System.Data.SqlClient
Imports ASNA.VisualRPG
Imports ASNA.VisualRPG.Runtime
Imports ASNA.WinForms


Namespace PelsaTix
Partial Public Class Hreyfingar
    Inherits System.Windows.Forms.Form
    'Data Structures
    <DSBufferLength(8), DSLength(8)> _
    Public NotInheritable Class St_DS
        Implements IDS2
        ''' <summary>
        ''' Four-digit whole number stored in zoned form at offsets 0–3 of the 8-character image.
        ''' The attribute's 4 and 0 are the digit count and decimal places, matching the 4, 0 passed
        ''' to the helper calls below.
        ''' </summary>
        <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> _
        Public WArTil As Decimal
        ''' <summary>
        ''' Two zoned digits at offsets 4–5; the slot stays two characters wide whatever the value,
        ''' so later fields never shift.
        ''' </summary>
        <FixedDecimalType2(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> _
        Public WManTil As Decimal
        ''' <summary>
        ''' Last two characters, offsets 6–7. The slots 4 + 2 + 2 add up to the 8 declared in
        ''' DSLength and DSBufferLength.
        ''' </summary>
        <FixedDecimalType2(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> _
        Public WdagTil As Decimal
        ''' <summary>
        ''' Builds the 8-character image. Each GetZoned call takes the value, the target array, the
        ''' start offset, the width and the decimal places, so 1234, 5 and 7 land in positions 0–3,
        ''' 4–5 and 6–7. Buffer(7) gives 8 slots because Visual Basic array bounds are inclusive.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim Buffer(7) As Char
            HelperFunctions.GetZoned(WArTil, Buffer, 0, 4, 0)
            HelperFunctions.GetZoned(WManTil, Buffer, 4, 2, 0)
            HelperFunctions.GetZoned(WdagTil, Buffer, 6, 2, 0)
            Return New String(Buffer)
        End Function
        ''' <summary>
        ''' String conversion yields the fixed-width record image rather than the type name.
        ''' </summary>
        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function
        ''' <summary>
        ''' Produces exactly the same string as Dump; both interface members must be implemented, so
        ''' callers of either get the same 8 characters.
        ''' </summary>
        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim Buffer(7) As Char
            HelperFunctions.GetZoned(WArTil, Buffer, 0, 4, 0)
            HelperFunctions.GetZoned(WManTil, Buffer, 4, 2, 0)
            HelperFunctions.GetZoned(WdagTil, Buffer, 6, 2, 0)
            Return New String(Buffer)
        End Function
        ''' <summary>
        ''' Only the first 8 characters are read, so a longer source is accepted and its tail
        ''' ignored. A shorter one is rejected before any field changes, leaving the old values in
        ''' place.
        ''' </summary>
        Public Sub Load(ByVal Source As String) Implements IDS2.Load
            If Source.Length < 8 Then Throw New InvalidSourceLengthException
            Dim B(7) As Char
            Source.CopyTo(0, B, 0, 8)
            ' Offsets and widths here must mirror those in Dump exactly; shifting one slot would
            ' misread every field after it.
            WArTil = HelperFunctions.GetDecimalFromZoned(B, 0, 4, 0)
            WManTil = HelperFunctions.GetDecimalFromZoned(B, 4, 2, 0)
            WdagTil = HelperFunctions.GetDecimalFromZoned(B, 6, 2, 0)
        End Sub
        ''' <summary>
        ''' Same as Load, with the same 8-character minimum.
        ''' </summary>
        Public Sub LoadFromBuffer(ByVal Source As String) Implements IDS2.LoadFromBuffer
            If Source.Length < 8 Then Throw New InvalidSourceLengthException
            Dim B(7) As Char
            Source.CopyTo(0, B, 0, 8)
            WArTil = HelperFunctions.GetDecimalFromZoned(B, 0, 4, 0)
            WManTil = HelperFunctions.GetDecimalFromZoned(B, 4, 2, 0)
            WdagTil = HelperFunctions.GetDecimalFromZoned(B, 6, 2, 0)
        End Sub
        ''' <summary>
        ''' Implements both Clear and initFields, since zero is the starting state of every numeric
        ''' field. No constructor is needed because Decimal fields already start at zero.
        ''' </summary>
        Public Sub Clear() Implements IDS2.Clear, IDS2.initFields
            WArTil = 0
            WManTil = 0
            WdagTil = 0
        End Sub
        ''' <summary>
        ''' Length and BufferLength both return 8 and must stay equal to the attribute values and to
        ''' the array sizes used above.
        ''' </summary>
        Public ReadOnly Property Length() As Integer Implements IDS2.Length
            Get
                Return 8
            End Get
        End Property
        Public ReadOnly Property BufferLength() As Integer Implements IDS2.BufferLength
            Get
                Return 8
            End Get
        End Property
        ''' <summary>
        ''' Sends each field to the program call under a dotted name made of the structure name and
        ''' field name. These strings are separate from the .NET field names, so renaming a field
        ''' does not change what is sent.
        ''' </summary>
        Public Sub ObjectToParm(ByVal program As ASNA.DataGate.Client.As400Program, ByVal Index() As Integer, ByVal x As Integer) Implements IDS2.ObjectToParm
            program.ObjectToParm(WArTil, "St.WArTil", Index)
            program.ObjectToParm(WManTil, "St.WManTil", Index)
            program.ObjectToParm(WdagTil, "St.WdagTil", Index)
        End Sub
        ''' <summary>
        ''' Reverse of ObjectToParm: each value is requested as Decimal under the same dotted name
        ''' and converted with Convert.ToDecimal, so the names here must match the ones used when
        ''' sending.
        ''' </summary>
        Public Sub ParmToObject(ByVal program As ASNA.DataGate.Client.As400Program, ByVal Index() As Integer, ByVal x As Integer) Implements IDS2.ParmToObject
            WArTil = Convert.ToDecimal(program.ParmToObject(GetType(Decimal), "St.WArTil", Index))
            WManTil = Convert.ToDecimal(program.ParmToObject(GetType(Decimal), "St.WManTil", Index))
            WdagTil = Convert.ToDecimal(program.ParmToObject(GetType(Decimal), "St.WdagTil", Index))
        End Sub
    End Class
    ''' <summary>
    ''' Same 4 + 2 + 2 zoned layout as St_DS, with its own field names and the St2 prefix in the
    ''' parameter names.
    ''' </summary>
    <DSBufferLength(8), DSLength(8)> _
    Public NotInheritable Class St2_DS
        Implements IDS2
        <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> _
        Public WWArFra As Decimal
        <FixedDecimalType2(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> _
        Public WWManFra As Decimal
        <FixedDecimalType2(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> _
        Public WWdagFra As Decimal
        ''' <summary>
        ''' Writes WWArFra, WWManFra and WWdagFra into positions 0–3, 4–5 and 6–7, the same order
        ''' Load reads them back.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim Buffer(7) As Char
            HelperFunctions.GetZoned(WWArFra, Buffer, 0, 4, 0)
            HelperFunctions.GetZoned(WWManFra, Buffer, 4, 2, 0)
            HelperFunctions.GetZoned(WWdagFra, Buffer, 6, 2, 0)
            Return New String(Buffer)
        End Function
        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function
        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim Buffer(7) As Char
            HelperFunctions.GetZoned(WWArFra, Buffer, 0, 4, 0)
            HelperFunctions.GetZoned(WWManFra, Buffer, 4, 2, 0)
            HelperFunctions.GetZoned(WWdagFra, Buffer, 6, 2, 0)
            Return New String(Buffer)
        End Function
        ''' <summary>
        ''' Rejects sources under 8 characters before touching any field; characters past position 7
        ''' are ignored.
        ''' </summary>
        Public Sub Load(ByVal Source As String) Implements IDS2.Load
            If Source.Length < 8 Then Throw New InvalidSourceLengthException
            Dim B(7) As Char
            Source.CopyTo(0, B, 0, 8)
            WWArFra = HelperFunctions.GetDecimalFromZoned(B, 0, 4, 0)
            WWManFra = HelperFunctions.GetDecimalFromZoned(B, 4, 2, 0)
            WWdagFra = HelperFunctions.GetDecimalFromZoned(B, 6, 2, 0)
        End Sub
        Public Sub LoadFromBuffer(ByVal Source As String) Implements IDS2.LoadFromBuffer
            If Source.Length < 8 Then Throw New InvalidSourceLengthException
            Dim B(7) As Char
            Source.CopyTo(0, B, 0, 8)
            WWArFra = HelperFunctions.GetDecimalFromZoned(B, 0, 4, 0)
            WWManFra = HelperFunctions.GetDecimalFromZoned(B, 4, 2, 0)
            WWdagFra = HelperFunctions.GetDecimalFromZoned(B, 6, 2, 0)
        End Sub
        ''' <summary>
        ''' Zeroes all three fields and also serves as initFields, matching what a fresh instance
        ''' already holds.
        ''' </summary>
        Public Sub Clear() Implements IDS2.Clear, IDS2.initFields
            WWArFra = 0
            WWManFra = 0
            WWdagFra = 0
        End Sub
        Public ReadOnly Property Length() As Integer Implements IDS2.Length
            Get
                Return 8
            End Get
        End Property
        Public ReadOnly Property BufferLength() As Integer Implements IDS2.BufferLength
            Get
                Return 8
            End Get
        End Property
        ''' <summary>
        ''' Parameter names carry the St2 prefix, keeping them distinct from the St names even
        ''' though the layouts match.
        ''' </summary>
        Public Sub ObjectToParm(ByVal program As ASNA.DataGate.Client.As400Program, ByVal Index() As Integer, ByVal x As Integer) Implements IDS2.ObjectToParm
            program.ObjectToParm(WWArFra, "St2.WWArFra", Index)
            program.ObjectToParm(WWManFra, "St2.WWManFra", Index)
            program.ObjectToParm(WWdagFra, "St2.WWdagFra", Index)
        End Sub
        ''' <summary>
        ''' Must use the same St2 names as ObjectToParm so a value sent out is read back into the
        ''' same field.
        ''' </summary>
        Public Sub ParmToObject(ByVal program As ASNA.DataGate.Client.As400Program, ByVal Index() As Integer, ByVal x As Integer) Implements IDS2.ParmToObject
            WWArFra = Convert.ToDecimal(program.ParmToObject(GetType(Decimal), "St2.WWArFra", Index))
            WWManFra = Convert.ToDecimal(program.ParmToObject(GetType(Decimal), "St2.WWManFra", Index))
            WWdagFra = Convert.ToDecimal(program.ParmToObject(GetType(Decimal), "St2.WWdagFra", Index))
        End Sub
    End Class
    ''' <summary>
    ''' Third structure with the 4 + 2 + 2 zoned layout, naming its fields with a trailing 2 and its
    ''' parameters with the Sk prefix.
    ''' </summary>
    <DSBufferLength(8), DSLength(8)> _
    Public NotInheritable Class Sk_DS
        Implements IDS2
        <FixedDecimalType2(4, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> _
        Public WArTil2 As Decimal
        <FixedDecimalType2(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> _
        Public WManTil2 As Decimal
        <FixedDecimalType2(2, 0, FixedDecimalType2Attribute.DecimalKind.Zoned)> _
        Public WdagTil2 As Decimal
        ''' <summary>
        ''' With WArTil2 = 1, WManTil2 = 12 and WdagTil2 = 3, the values still fill four, two and
        ''' two positions, so the result is 8 characters.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim Buffer(7) As Char
            HelperFunctions.GetZoned(WArTil2, Buffer, 0, 4, 0)
            HelperFunctions.GetZoned(WManTil2, Buffer, 4, 2, 0)
            HelperFunctions.GetZoned(WdagTil2, Buffer, 6, 2, 0)
            Return New String(Buffer)
        End Function
        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function
        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim Buffer(7) As Char
            HelperFunctions.GetZoned(WArTil2, Buffer, 0, 4, 0)
            HelperFunctions.GetZoned(WManTil2, Buffer, 4, 2, 0)
            HelperFunctions.GetZoned(WdagTil2, Buffer, 6, 2, 0)
            Return New String(Buffer)
        End Function
        ''' <summary>
        ''' Reads the three slots back from the first 8 characters; the offsets must match Dump.
        ''' </summary>
        Public Sub Load(ByVal Source As String) Implements IDS2.Load
            If Source.Length < 8 Then Throw New InvalidSourceLengthException
            Dim B(7) As Char
            Source.CopyTo(0, B, 0, 8)
            WArTil2 = HelperFunctions.GetDecimalFromZoned(B, 0, 4, 0)
            WManTil2 = HelperFunctions.GetDecimalFromZoned(B, 4, 2, 0)
            WdagTil2 = HelperFunctions.GetDecimalFromZoned(B, 6, 2, 0)
        End Sub
        Public Sub LoadFromBuffer(ByVal Source As String) Implements IDS2.LoadFromBuffer
            If Source.Length < 8 Then Throw New InvalidSourceLengthException
            Dim B(7) As Char
            Source.CopyTo(0, B, 0, 8)
            WArTil2 = HelperFunctions.GetDecimalFromZoned(B, 0, 4, 0)
            WManTil2 = HelperFunctions.GetDecimalFromZoned(B, 4, 2, 0)
            WdagTil2 = HelperFunctions.GetDecimalFromZoned(B, 6, 2, 0)
        End Sub
        ''' <summary>
        ''' Resets to zero; the same method answers initFields.
        ''' </summary>
        Public Sub Clear() Implements IDS2.Clear, IDS2.initFields
            WArTil2 = 0
            WManTil2 = 0
            WdagTil2 = 0
        End Sub
        Public ReadOnly Property Length() As Integer Implements IDS2.Length
            Get
                Return 8
            End Get
        End Property
        Public ReadOnly Property BufferLength() As Integer Implements IDS2.BufferLength
            Get
                Return 8
            End Get
        End Property
        ''' <summary>
        ''' Sends the three fields under Sk-prefixed names, in slot order.
        ''' </summary>
        Public Sub ObjectToParm(ByVal program As ASNA.DataGate.Client.As400Program, ByVal Index() As Integer, ByVal x As Integer) Implements IDS2.ObjectToParm
            program.ObjectToParm(WArTil2, "Sk.WArTil2", Index)
            program.ObjectToParm(WManTil2, "Sk.WManTil2", Index)
            program.ObjectToParm(WdagTil2, "Sk.WdagTil2", Index)
        End Sub
        ''' <summary>
        ''' Reads back under the same Sk names; Convert.ToDecimal turns each returned object into
        ''' the field's Decimal.
        ''' </summary>
        Public Sub ParmToObject(ByVal program As ASNA.DataGate.Client.As400Program, ByVal Index() As Integer, ByVal x As Integer) Implements IDS2.ParmToObject
            WArTil2 = Convert.ToDecimal(program.ParmToObject(GetType(Decimal), "Sk.WArTil2", Index))
            WManTil2 = Convert.ToDecimal(program.ParmToObject(GetType(Decimal), "Sk.WManTil2", Index))
            WdagTil2 = Convert.ToDecimal(program.ParmToObject(GetType(Decimal), "Sk.WdagTil2", Index))
        End Sub
    End Class
    ''' <summary>
    ''' Text layout of 10 characters split 2, 1, 2, 1, 4, so the five fields occupy offsets 0–1, 2,
    ''' 3–4, 5 and 6–9.
    ''' </summary>
    <DSBufferLength(10), DSLength(10)> _
    Public NotInheritable Class dagsDMY_DS
        Implements IDS2
        ''' <summary>
        ''' Each CharType width is the fixed slot length; initFields fills each field with exactly
        ''' that many spaces.
        ''' </summary>
        <CharType(2)> _
        Public Dagdmy As String
        <CharType(1)> _
        Public Strik1dmy As String
        <CharType(2)> _
        Public Mandmy As String
        <CharType(1)> _
        Public Strik2dmy As String
        <CharType(4)> _
        Public Ardmy As String
        ''' <summary>
        ''' Unlike the numeric structures, String fields start as Nothing, so the constructor calls
        ''' initFields to give every field its blank fixed-width value before any Dump.
        ''' </summary>
        Public Sub New()
            initFields()
        End Sub
        ''' <summary>
        ''' Blank fill of 2, 1, 2, 1 and 4 spaces, so a fresh instance dumps as 10 spaces.
        ''' </summary>
        Public Sub initFields() Implements IDS2.initFields
            Dagdmy = "  "
            Strik1dmy = " "
            Mandmy = "  "
            Strik2dmy = " "
            Ardmy = "    "
        End Sub
        ''' <summary>
        ''' Copies each field into its slot with FixedString.GetChars, given the start offset and
        ''' width. Offsets advance by each field's width: 0, 2, 3, 5, 6.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim Buffer(9) As Char
            FixedString.GetChars(Dagdmy, Buffer, 0, 2)
            FixedString.GetChars(Strik1dmy, Buffer, 2, 1)
            FixedString.GetChars(Mandmy, Buffer, 3, 2)
            FixedString.GetChars(Strik2dmy, Buffer, 5, 1)
            FixedString.GetChars(Ardmy, Buffer, 6, 4)
            Return New String(Buffer)
        End Function
        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function
        ''' <summary>
        ''' Same output as Dump.
        ''' </summary>
        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim Buffer(9) As Char
            FixedString.GetChars(Dagdmy, Buffer, 0, 2)
            FixedString.GetChars(Strik1dmy, Buffer, 2, 1)
            FixedString.GetChars(Mandmy, Buffer, 3, 2)
            FixedString.GetChars(Strik2dmy, Buffer, 5, 1)
            FixedString.GetChars(Ardmy, Buffer, 6, 4)
            Return New String(Buffer)
        End Function
        ''' <summary>
        ''' Requires at least 10 characters. Each SetChars call receives the field's current value
        ''' along with the buffer, offset and width, and its result replaces the field.
        ''' </summary>
        Public Sub Load(ByVal Source As String) Implements IDS2.Load
            If Source.Length < 10 Then Throw New InvalidSourceLengthException
            Dim B(9) As Char
            Source.CopyTo(0, B, 0, 10)
            Dagdmy = FixedString.SetChars(Dagdmy, B, 0, 2)
            Strik1dmy = FixedString.SetChars(Strik1dmy, B, 2, 1)
            Mandmy = FixedString.SetChars(Mandmy, B, 3, 2)
            Strik2dmy = FixedString.SetChars(Strik2dmy, B, 5, 1)
            Ardmy = FixedString.SetChars(Ardmy, B, 6, 4)
        End Sub
        ''' <summary>
        ''' Same behaviour as Load.
        ''' </summary>
        Public Sub LoadFromBuffer(ByVal Source As String) Implements IDS2.LoadFromBuffer
            If Source.Length < 10 Then Throw New InvalidSourceLengthException
            Dim B(9) As Char
            Source.CopyTo(0, B, 0, 10)
            Dagdmy = FixedString.SetChars(Dagdmy, B, 0, 2)
            Strik1dmy = FixedString.SetChars(Strik1dmy, B, 2, 1)
            Mandmy = FixedString.SetChars(Mandmy, B, 3, 2)
            Strik2dmy = FixedString.SetChars(Strik2dmy, B, 5, 1)
            Ardmy = FixedString.SetChars(Ardmy, B, 6, 4)
        End Sub
        ''' <summary>
        ''' Clear is a separate method here rather than also serving as initFields, but it writes
        ''' the same blanks, so either leaves the structure in the same state.
        ''' </summary>
        Public Sub Clear() Implements IDS2.Clear
            Dagdmy = "  "
            Strik1dmy = " "
            Mandmy = "  "
            Strik2dmy = " "
            Ardmy = "    "
        End Sub
        ''' <summary>
        ''' 10 = 2 + 1 + 2 + 1 + 4; keep this equal to the attributes and to the Buffer(9) and B(9)
        ''' arrays.
        ''' </summary>
        Public ReadOnly Property Length() As Integer Implements IDS2.Length
            Get
                Return 10
            End Get
        End Property
        Public ReadOnly Property BufferLength() As Integer Implements IDS2.BufferLength
            Get
                Return 10
            End Get
        End Property
        ''' <summary>
        ''' Five string parameters under dagsDMY-prefixed names, in slot order.
        ''' </summary>
        Public Sub ObjectToParm(ByVal program As ASNA.DataGate.Client.As400Program, ByVal Index() As Integer, ByVal x As Integer) Implements IDS2.ObjectToParm
            program.ObjectToParm(Dagdmy, "dagsDMY.Dagdmy", Index)
            program.ObjectToParm(Strik1dmy, "dagsDMY.Strik1dmy", Index)
            program.ObjectToParm(Mandmy, "dagsDMY.Mandmy", Index)
            program.ObjectToParm(Strik2dmy, "dagsDMY.Strik2dmy", Index)
            program.ObjectToParm(Ardmy, "dagsDMY.Ardmy", Index)
        End Sub
        ''' <summary>
        ''' Each value is requested as String and passed through Convert.ToString. The results are
        ''' assigned as returned, without trimming or padding to the slot widths.
        ''' </summary>
        Public Sub ParmToObject(ByVal program As ASNA.DataGate.Client.As400Program, ByVal Index() As Integer, ByVal x As Integer) Implements IDS2.ParmToObject
            Dagdmy = Convert.ToString(program.ParmToObject(GetType(String), "dagsDMY.Dagdmy", Index))
            Strik1dmy = Convert.ToString(program.ParmToObject(GetType(String), "dagsDMY.Strik1dmy", Index))
            Mandmy = Convert.ToString(program.ParmToObject(GetType(String), "dagsDMY.Mandmy", Index))
            Strik2dmy = Convert.ToString(program.ParmToObject(GetType(String), "dagsDMY.Strik2dmy", Index))
            Ardmy = Convert.ToString(program.ParmToObject(GetType(String), "dagsDMY.Ardmy", Index))
        End Sub
    End Class
    ''' <summary>
    ''' Three 4-character text fields laid end to end at offsets 0, 4 and 8, making 12 characters in
    ''' all. The two attributes are listed in the opposite order from the other structures, which
    ''' has no effect.
    ''' </summary>
    <DSLength(12), DSBufferLength(12)> _
    Public NotInheritable Class stadgr_DS
        Implements IDS2
        <CharType(4)> _
        Public stgrsvf As String
        <CharType(4)> _
        Public stgrsta As String
        <CharType(4)> _
        Public stgrhus As String
        ''' <summary>
        ''' As with dagsDMY_DS, the constructor blanks the String fields so none is Nothing when
        ''' dumped.
        ''' </summary>
        Public Sub New()
            initFields()
        End Sub
        Public Sub initFields() Implements IDS2.initFields
            stgrsvf = "    "
            stgrsta = "    "
            stgrhus = "    "
        End Sub
        ''' <summary>
        ''' Concatenates the three 4-character slots into one 12-character string, with slot
        ''' boundaries at 4 and 8.
        ''' </summary>
        Public Function Dump() As String Implements IDS2.Dump
            Dim Buffer(11) As Char
            FixedString.GetChars(stgrsvf, Buffer, 0, 4)
            FixedString.GetChars(stgrsta, Buffer, 4, 4)
            FixedString.GetChars(stgrhus, Buffer, 8, 4)
            Return New String(Buffer)
        End Function
        Public Overrides Function ToString() As String Implements IDS2.ToString
            Return Dump()
        End Function
        Public Function DumpToBuffer() As String Implements IDS2.DumpToBuffer
            Dim Buffer(11) As Char
            FixedString.GetChars(stgrsvf, Buffer, 0, 4)
            FixedString.GetChars(stgrsta, Buffer, 4, 4)
            FixedString.GetChars(stgrhus, Buffer, 8, 4)
            Return New String(Buffer)
        End Function
        ''' <summary>
        ''' Needs 12 characters or more. The check runs before the copy, so a short source leaves
        ''' the fields unchanged.
        ''' </summary>
        Public Sub Load(ByVal Source As String) Implements IDS2.Load
            If Source.Length < 12 Then Throw New InvalidSourceLengthException
            Dim B(11) As Char
            Source.CopyTo(0, B, 0, 12)
            stgrsvf = FixedString.SetChars(stgrsvf, B, 0, 4)
            stgrsta = FixedString.SetChars(stgrsta, B, 4, 4)
            stgrhus = FixedString.SetChars(stgrhus, B, 8, 4)
        End Sub
        Public Sub LoadFromBuffer(ByVal Source As String) Implements IDS2.LoadFromBuffer
            If Source.Length < 12 Then Throw New InvalidSourceLengthException
            Dim B(11) As Char
            Source.CopyTo(0, B, 0, 12)
            stgrsvf = FixedString.SetChars(stgrsvf, B, 0, 4)
            stgrsta = FixedString.SetChars(stgrsta, B, 4, 4)
            stgrhus = FixedString.SetChars(stgrhus, B, 8, 4)
        End Sub
        ''' <summary>
        ''' Writes four spaces into each field, the same state initFields sets.
        ''' </summary>
        Public Sub Clear() Implements IDS2.Clear
            stgrsvf = "    "
            stgrsta = "    "
            stgrhus = "    "
        End Sub
        Public ReadOnly Property Length() As Integer Implements IDS2.Length
            Get
                Return 12
            End Get
        End Property
        Public ReadOnly Property BufferLength() As Integer Implements IDS2.BufferLength
            Get
                Return 12
            End Get
        End Property
        ''' <summary>
        ''' Parameter names use the stadgr prefix followed by the field name.
        ''' </summary>
        Public Sub ObjectToParm(ByVal program As ASNA.DataGate.Client.As400Program, ByVal Index() As Integer, ByVal x As Integer) Implements IDS2.ObjectToParm
            program.ObjectToParm(stgrsvf, "stadgr.stgrsvf", Index)
            program.ObjectToParm(stgrsta, "stadgr.stgrsta", Index)
            program.ObjectToParm(stgrhus, "stadgr.stgrhus", Index)
        End Sub
        ''' <summary>
        ''' Reads back under the same stadgr names, each requested as String.
        ''' </summary>
        Public Sub ParmToObject(ByVal program As ASNA.DataGate.Client.As400Program, ByVal Index() As Integer, ByVal x As Integer) Implements IDS2.ParmToObject
            stgrsvf = Convert.ToString(program.ParmToObject(GetType(String), "stadgr.stgrsvf", Index))
            stgrsta = Convert.ToString(program.ParmToObject(GetType(String), "stadgr.stgrsta", Index))
            stgrhus = Convert.ToString(program.ParmToObject(GetType(String), "stadgr.stgrhus", Index))
        End Sub
    End Class
    'Files
    Private Partial Class TalnefenStofn_f
        Inherits DBFile
        ''' <summary>
        ''' Key objects for the AM0001P1 record format. Both are replaced with fresh instances each
        ''' time allocateBuffer runs, so they belong to the most recent buffer.
        ''' </summary>
        Public KeyAM0001P1 As Global.a.AM0001P.AM0001P1.Key
        Public KezAM0001P1 As Global.a.AM0001P.AM0001P1.Key
        ''' <summary>
        ''' Every argument except parent1 is forwarded to DBFile in the same order, with the fixed
        ''' file name inserted first.
        ''' </summary>
        Public Sub New(ByVal parent1 As Hreyfingar, ByVal deviceName As String, ByVal recordFormat As String, ByVal blockSize As Integer, ByVal helperFunction As String, ByVal readOnly1 As Boolean, ByVal recordLength As Integer, ByVal alias1 As String, ByVal undefined As String, ByVal undefined1 As String, ByVal update As Boolean, ByVal add As Boolean, ByVal delete As System.Action)
            ' The file name "TalnefenStofn" is fixed here, so every instance opens the same file.
            ' Only the device, format and access options vary per caller.
            MyBase.New("TalnefenStofn", deviceName, recordFormat, blockSize, helperFunction, readOnly1, recordLength, alias1, undefined, undefined1, update, add, delete)
            ' The form saved here is the only source of values for both populate methods, so it
            ' must be set before either of them runs.
            parent = parent1
        End Sub
        ''' <summary>
        ''' Creates the AM0001P dataset, stores it in buffer for the populate methods, and returns
        ''' that same object; the two key objects are created alongside it.
        ''' </summary>
        Protected Overrides Function allocateBuffer() As ASNA.DataGate.Client.AdgDataSet
            buffer = New Global.a.AM0001P
            KeyAM0001P1 = New Global.a.AM0001P.AM0001P1.Key
            KezAM0001P1 = New Global.a.AM0001P.AM0001P1.Key
            Return buffer
        End Function
        ''' <summary>
        ''' Copies 39 form fields into the AM0001P1 record by matching name, overwriting the whole
        ''' record whether or not each value changed.
        ''' </summary>
        Protected Overrides Sub populateBuffer(ByVal recordFormat As String)
            With buffer.RecordAM0001P1
                .ATEINK = parent.ATEINK
                .ATKENN = parent.ATKENN
                .ATNAFN = parent.ATNAFN
                .ATRANA = parent.ATRANA
                .ATHEIM = parent.ATHEIM
                .ATHEIT = parent.ATHEIT
                .ATPONR = parent.ATPONR
                .ATFDAG = parent.ATFDAG
                .ATFMAN = parent.ATFMAN
                .ATFART = parent.ATFART
                .ATKYN = parent.ATKYN
                .ATFJSK = parent.ATFJSK
                .ATHJU = parent.ATHJU
                .ATMAKI = parent.ATMAKI
                .ATUMBM = parent.ATUMBM
                .ATSOKN = parent.ATSOKN
                .ATBANN = parent.ATBANN
                .ATKEVI = parent.ATKEVI
                .ATBTIL = parent.ATBTIL
                .ATAFDR = parent.ATAFDR
                .ATDAGS = parent.ATDAGS
                .ATSVFE = parent.ATSVFE
                .ATREKF = parent.ATREKF
                .ATREK2 = parent.ATREK2
                .ATSEMI = parent.ATSEMI
                .ATPOHO = parent.ATPOHO
                .ATPOPO = parent.ATPOPO
                .ATSVF2 = parent.ATSVF2
                .ATSVF3 = parent.ATSVF3
                .ATAVGR = parent.ATAVGR
                .ATISAT = parent.ATISAT
                .ATVASK = parent.ATVASK
                .ATDABR = parent.ATDABR
                .ATADSE = parent.ATADSE
                .ATSILO = parent.ATSILO
                .ATL112 = parent.ATL112
                .ATNYSK = parent.ATNYSK
                .ATNYRA = parent.ATNYRA
                .ATKDAG = parent.ATKDAG
            End With
        End Sub
        ''' <summary>
        ''' Copies only the fields named in actualFields, so record fields not listed keep whatever
        ''' the buffer already held.
        ''' </summary>
        Protected Overrides Sub populateBufferWithFields(ByVal recordFormat As String, ByVal actualFields() As String)
            With buffer.RecordAM0001P1
                Dim p = parent
                ' Upper-cases the list in place, which also changes the caller's array. This is
                ' needed because Array.IndexOf on strings compares case-sensitively and the
                ' literals below are upper case. The loop tests after its body, so the array must
                ' hold at least one name.
                Dim i As Integer = 0
                Do
                    actualFields(i) = actualFields(i).ToUpper() : i += 1
                Loop While i < actualFields.Length
                ' Each line does a linear search of the list. A name listed twice has no extra
                ' effect, and names matching no field here are ignored. For example, atkenn and
                ' ATHEIM become ATKENN and ATHEIM, and only those two record fields are copied.
                If Array.IndexOf(actualFields, "ATEINK") >= 0 Then .ATEINK = p.ATEINK
                If Array.IndexOf(actualFields, "ATKENN") >= 0 Then .ATKENN = p.ATKENN
                If Array.IndexOf(actualFields, "ATNAFN") >= 0 Then .ATNAFN = p.ATNAFN
                If Array.IndexOf(actualFields, "ATRANA") >= 0 Then .ATRANA = p.ATRANA
                If Array.IndexOf(actualFields, "ATHEIM") >= 0 Then .ATHEIM = p.ATHEIM
                If Array.IndexOf(actualFields, "ATHEIT") >= 0 Then .ATHEIT = p.ATHEIT
                If Array.IndexOf(actualFields, "ATPONR") >= 0 Then .ATPONR = p.ATPONR
                If Array.IndexOf(actualFields, "ATFDAG") >= 0 Then .ATFDAG = p.ATFDAG
                If Array.IndexOf(actualFields, "ATFMAN") >= 0 Then .ATFMAN = p.ATFMAN
                If Array.IndexOf(actualFields, "ATFART") >= 0 Then .ATFART = p.ATFART
                If Array.IndexOf(actualFields, "ATKYN") >= 0 Then .ATKYN = p.ATKYN
                If Array.IndexOf(actualFields, "ATFJSK") >= 0 Then .ATFJSK = p.ATFJSK
                If Array.IndexOf(actualFields, "ATHJU") >= 0 Then .ATHJU = p.ATHJU
                If Array.IndexOf(actualFields, "ATMAKI") >= 0 Then .ATMAKI = p.ATMAKI
                If Array.IndexOf(actualFields, "ATUMBM") >= 0 Then .ATUMBM = p.ATUMBM
                If Array.IndexOf(actualFields, "ATSOKN") >= 0 Then .ATSOKN = p.ATSOKN
                If Array.IndexOf(actualFields, "ATBANN") >= 0 Then .ATBANN = p.ATBANN
                If Array.IndexOf(actualFields, "ATKEVI") >= 0 Then .ATKEVI = p.ATKEVI
                If Array.IndexOf(actualFields, "ATBTIL") >= 0 Then .ATBTIL = p.ATBTIL
                If Array.IndexOf(actualFields, "ATAFDR") >= 0 Then .ATAFDR = p.ATAFDR
                If Array.IndexOf(actualFields, "ATDAGS") >= 0 Then .ATDAGS = p.ATDAGS
                If Array.IndexOf(actualFields, "ATSVFE") >= 0 Then .ATSVFE = p.ATSVFE
                If Array.IndexOf(actualFields, "ATREKF") >= 0 Then .ATREKF = p.ATREKF
                If Array.IndexOf(actualFields, "ATREK2") >= 0 Then .ATREK2 = p.ATREK2
                If Array.IndexOf(actualFields, "ATSEMI") >= 0 Then .ATSEMI = p.ATSEMI
                If Array.IndexOf(actualFields, "ATPOHO") >= 0 Then .ATPOHO = p.ATPOHO
                If Array.IndexOf(actualFields, "ATPOPO") >= 0 Then .ATPOPO = p.ATPOPO
                If Array.IndexOf(actualFields, "ATSVF2") >= 0 Then .ATSVF2 = p.ATSVF2
                If Array.IndexOf(actualFields, "ATSVF3") >= 0 Then .ATSVF3 = p.ATSVF3
                If Array.IndexOf(actualFields, "ATAVGR") >= 0 Then .ATAVGR = p.ATAVGR
                If Array.IndexOf(actualFields, "ATISAT") >= 0 Then .ATISAT = p.ATISAT
                If Array.IndexOf(actualFields, "ATVASK") >= 0 Then .ATVASK = p.ATVASK
                If Array.IndexOf(actualFields, "ATDABR") >= 0 Then .ATDABR = p.ATDABR
                If Array.IndexOf(actualFields, "ATADSE") >= 0 Then .ATADSE = p.ATADSE
                If Array.IndexOf(actualFields, "ATSILO") >= 0 Then .ATSILO = p.ATSILO
                If Array.IndexOf(actualFields, "ATL112") >= 0 Then .ATL112 = p.ATL112
                If Array.IndexOf(actualFields, "ATNYSK") >= 0 Then .ATNYSK = p.ATNYSK
                If Array.IndexOf(actualFields, "ATNYRA") >= 0 Then .ATNYRA = p.ATNYRA
                ' A field added to the record needs a line both here and in populateBuffer, or one
                ' of the two copy paths will skip it.
                If Array.IndexOf(actualFields, "ATKDAG") >= 0 Then .ATKDAG = p.ATKDAG
            End With
        End Sub
    End Class
End Class
End Namespace
