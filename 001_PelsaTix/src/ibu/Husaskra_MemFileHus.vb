' Defines an in-memory record set with one record format of four fields: three fixed-length
' character fields and a seven-digit zoned whole number. Initialize loads the shared schema text
' into the set and then calls InitializeFormats. InitializeFormats wraps the table that the schema
' defines in a MemFileFmt1 object and stores it in RecordFormat. The wrapper's properties read and
' write the Row exposed by the AdgTable base by fixed column position, so their indexes depend on
' the attribute order in the schema. RecordFormat is Nothing until InitializeFormats has run.
Option Explicit On

Namespace MemData
<System.Serializable()> _
<System.ComponentModel.ToolboxItem(False)> _
Public Class Husaskra_MemFileHus
    Inherits ASNA.DataGate.Client.AdgDataSet

    ''' <summary>
    ''' Schema read by Initialize, with its lines joined by CR LF from ChrW(13) and ChrW(10). Its
    ''' attribute order fixes the column positions the properties use: 0 is mHeim (at most 21
    ''' characters), 1 is mLogk (12), 2 is mPonr (3), and 3 is mRRN1 (decimal, precision 7, scale
    ''' 0). All four are marked required. The element name MemFileFmt1 must match the table name
    ''' that InitializeFormats looks up.
    ''' </summary>
    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<xs:schema id=""MemFileHus"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml" & _
        "-msprop"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  <xs:element name=""MemFileHus"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" " & _
        "msprop:cFormats=""1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      <xs:choice minOccurs=""0"" maxO" & _
        "ccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        <xs:element name=""MemFileFmt1"" msprop:format=""MemFileFmt1"" msprop:iFo" & _
        "rmat=""0"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute name=""mHeim"" msprop:direction=""6"" ms" & _
        "prop:length=""21"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength value=""21"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:" & _
        "attribute name=""mLogk"" msprop:direction=""6"" msprop:length=""12"" msprop:fieldType=""Char"" use" & _
        "=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength value=""12"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute name=""mPonr"" msprop:direction=""6"" msprop:le" & _
        "ngth=""3"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength value=""3"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute name" & _
        "=""mRRN1"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""7"" type=""xs:decimal"" use=""required"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      </xs:choice>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</xs:schema>"

    ''' <summary>
    ''' Typed wrapper for the single table. It is Nothing until InitializeFormats runs, and each
    ''' call to InitializeFormats replaces it with a new wrapper.
    ''' </summary>
    Public RecordFormat As MemFileFmt1

    Public Sub New()
        MyBase.New("Husaskra_MemFileHus")
        Return
    End Sub 'New

    ''' <summary>
    ''' Deserialization constructor for this Serializable class. It hands the state to the base and
    ''' assigns nothing itself, so RecordFormat stays Nothing here unless InitializeFormats is run.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
        Return
    End Sub 'New

    Public Overrides Sub InitializeFormats()
        ' The lookup uses the element name from xmlStr, so renaming the element or this string
        ' alone breaks the match. It only finds the table once the schema has been loaded.
        RecordFormat = New MemFileFmt1(Tables("MemFileFmt1"), Me)
        Return
    End Sub 'InitializeFormats

    Public Overrides Sub Initialize()
        ' The schema must be read first so that the MemFileFmt1 table exists before
        ' InitializeFormats looks it up. Swapping these two calls would leave nothing to wrap.
        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        Me.InitializeFormats()
        Return
    End Sub 'Initialize

    ''' <summary>
    ''' Typed view over one record of the table, in which each property is bound to a fixed column
    ''' index rather than a column name.
    ''' </summary>
    <System.Serializable()> _
    Public Class MemFileFmt1
        Inherits ASNA.DataGate.Client.AdgTable

        Public Sub New(ByVal dataTable As System.Data.DataTable, ByVal dataSet As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(dataTable, dataSet)
            Return
        End Sub 'New

        ''' <summary>
        ''' Column 0. The getter uses DirectCast, so the stored value must already be a String or
        ''' the cast throws InvalidCastException. The setter does not check the value against the
        ''' 21-character limit given here and in the schema.
        ''' </summary>
        <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> <ASNA.DataGate.Client.VectorLengthAttribute(21)> Public Property mHeim() As String
            Get
                Return DirectCast(Row(0), String)
            End Get
            Set(ByVal value As String)
                Row(0) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' Column 1, limited to 12 characters by the attribute and schema. It uses the same strict
        ''' cast, and the setter performs no length check.
        ''' </summary>
        <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> <ASNA.DataGate.Client.VectorLengthAttribute(12)> Public Property mLogk() As String
            Get
                Return DirectCast(Row(1), String)
            End Get
            Set(ByVal value As String)
                Row(1) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' Column 2, limited to 3 characters. Moving this column in the schema without changing
        ''' index 2 would make this property read another field.
        ''' </summary>
        <ASNA.DataGate.Client.VectorLengthAttribute(3)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> Public Property mPonr() As String
            Get
                Return DirectCast(Row(2), String)
            End Get
            Set(ByVal value As String)
                Row(2) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' Column 3, a zoned number with precision 7 and scale 0, so the widest value described is
        ''' a seven-digit whole number such as 1234567. DirectCast needs a boxed Decimal in the row;
        ''' a boxed Integer there would make the getter throw.
        ''' </summary>
        <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)> <ASNA.DataGate.Client.FixedDecimalAttribute(7, 0)> Public Property mRRN1() As Decimal
            Get
                Return DirectCast(Row(3), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(3) = value
                Return
            End Set
        End Property
    End Class 'MemFileFmt1
End Class 'Husaskra_MemFileHus
End Namespace
