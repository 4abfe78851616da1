' Stand-in for the ASNA DataGate client's common enums, field attributes and program-call
' parameters (not the real product): written from this program's callers.
' The files spell one field type several ways; each spelling is kept, with one value per kind:
' the datasets cast 1 for character fields, 3 for zoned ones and 2 (taken as packed) for others.

Namespace ASNA.DataGate.Common

    Public Enum DataTypes
        Unknown = 0
        [Char] = 1
        Character = 1
        Chars = 1
        [String] = 1
        Str = 1
        Packed = 2
        FixedDecimal = 2
        [Decimal] = 2
        Zoned = 3
        ZonedDecimal = 3
    End Enum

    <Flags()> Public Enum AccessMode
        Read = 128
        RWCD = 204
    End Enum

    Public Enum ServerCursors
        [Default] = 0
        Unspecified = 1
        None = 2
    End Enum

    ''' <summary>Parameter direction: Output Or Input is 6, the value the datasets pass to
    ''' DirectionAttribute.</summary>
    <Flags()> Public Enum Direction
        Input = 2
        Output = 4
    End Enum

End Namespace

Namespace ASNA.DataGate.Client

    ' Field attributes: they only describe the field.
    Public Class FieldTypeAttribute
        Inherits Attribute
        Public ReadOnly Property Type As ASNA.DataGate.Common.DataTypes
        Public Sub New(type As ASNA.DataGate.Common.DataTypes)
            Me.Type = type
        End Sub
    End Class

    Public Class DirectionAttribute
        Inherits Attribute
        Public ReadOnly Property Direction As Integer
        Public Sub New(direction As Integer)
            Me.Direction = direction
        End Sub
    End Class

    Public Class VectorLengthAttribute
        Inherits Attribute
        Public ReadOnly Property Length As Integer
        Public Sub New(length As Integer)
            Me.Length = length
        End Sub
    End Class

    Public Class FixedDecimalAttribute
        Inherits Attribute
        Public ReadOnly Property Precision As Integer
        Public ReadOnly Property Scale As Integer
        Public Sub New(precision As Integer, scale As Integer)
            Me.Precision = precision
            Me.Scale = scale
        End Sub
    End Class

    ''' <summary>A program call's parameters, kept here by name and array indexes. There is no
    ''' server to call: a value set with ObjectToParm is what ParmToObject gives back.</summary>
    Public Class As400Program
        Private ReadOnly mParms As New Dictionary(Of String, Object)

        Private Shared Function KeyOf(name As String, indexes As Integer()) As String
            If indexes Is Nothing OrElse indexes.Length = 0 Then Return name
            Return name & "(" & String.Join(",", indexes) & ")"
        End Function

        Public Sub ObjectToParm(value As Object, name As String, indexes As Integer())
            mParms(KeyOf(name, indexes)) = value
        End Sub

        ''' <summary>The value kept under name and indexes as type; a value never set comes back
        ''' as the type's blank: "" for String, 0 for numbers.</summary>
        Public Function ParmToObject(type As Type, name As String, indexes As Integer()) As Object
            Dim value As Object = Nothing
            If Not mParms.TryGetValue(KeyOf(name, indexes), value) OrElse value Is Nothing Then
                If type Is GetType(String) Then Return ""
                If type.IsValueType Then Return Activator.CreateInstance(type)
                Return Nothing
            End If
            If type.IsInstanceOfType(value) Then Return value
            Return Convert.ChangeType(value, type, Globalization.CultureInfo.InvariantCulture)
        End Function
    End Class

End Namespace
