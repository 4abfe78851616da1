' Defines a typed data set for the record format IP0000P1, built on DataGate's AdgDataSet.
' Initialize reads the embedded schema in xmlStr to create the IP0000P1 table, then calls
' InitializeFormats, which wraps that table in the typed IP0000P1 class and stores the wrapper in
' aba. Each typed property reads or writes one column of the wrapper's Row by a fixed index, so
' the indices depend on the order of elements in the schema. The nested Key class builds a
' separate five-column key table once, from its own schema, and orders its fields differently from
' the record. Option Strict Off allows implicit narrowing and late binding, though the accessors
' below convert explicitly with CDec and CStr.
Option Strict Off
Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports ASNA.DataGate.Common
Imports ASNA.DataGate.Client

Namespace a
''' <summary>
''' Hidden from the designer toolbox and marked serializable. This class adds only the schema text,
''' the typed table field and the start-up wiring; everything else comes from AdgDataSet.
''' </summary>
<System.ComponentModel.ToolboxItem(false)> _
<Serializable()> _
Public Class Cynelix_IP0000P
    Inherits AdgDataSet

    ' This string is used by the Initialize method to initialize the data set.
    Public Shared ReadOnly xmlStr As String = _
"<?xml version=""1.0"" encoding=""utf-16""?>" & Chr(13) & Chr(10) & _
"<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIP0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIP0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIP0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & Chr(13) & Chr(10) & _
"  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & Chr(13) & Chr(10) & _
"    <xs:complexType>" & Chr(13) & Chr(10) & _
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & Chr(13) & Chr(10) & _
"        <xs:element name=""IP0000P1"" msprop:formatID=""ChuYJmsLT8oDP7RE+rGflEuvb6k="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IP0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IP0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IP0000P1_key&quot; msprop:formatID=&quot;ChuYJmsLT8oDP7RE+rGflEuvb6k=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IP0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPKTAL&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;10&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPBRAA&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPBRMM&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;2&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPBRDD&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;2&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPHEIM&quot; msprop:length=&quot;21&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;                     &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;21&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IP0000P1"">" & Chr(13) & Chr(10) & _
"          <xs:complexType>" & Chr(13) & Chr(10) & _
"            <xs:sequence>" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPKTAL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPHEIM"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">" & Chr(13) & Chr(10) & _
"                <xs:simpleType>" & Chr(13) & Chr(10) & _
"                  <xs:restriction base=""xs:string"">" & Chr(13) & Chr(10) & _
"                    <xs:maxLength value=""21"" />" & Chr(13) & Chr(10) & _
"                  </xs:restriction>" & Chr(13) & Chr(10) & _
"                </xs:simpleType>" & Chr(13) & Chr(10) & _
"              </xs:element>" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPPONR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""3"" type=""xs:decimal"" default=""0"" />" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPSVFE"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & Chr(13) & Chr(10) & _
"                <xs:simpleType>" & Chr(13) & Chr(10) & _
"                  <xs:restriction base=""xs:string"">" & Chr(13) & Chr(10) & _
"                    <xs:maxLength value=""4"" />" & Chr(13) & Chr(10) & _
"                  </xs:restriction>" & Chr(13) & Chr(10) & _
"                </xs:simpleType>" & Chr(13) & Chr(10) & _
"              </xs:element>" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPSVFV"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & Chr(13) & Chr(10) & _
"                <xs:simpleType>" & Chr(13) & Chr(10) & _
"                  <xs:restriction base=""xs:string"">" & Chr(13) & Chr(10) & _
"                    <xs:maxLength value=""4"" />" & Chr(13) & Chr(10) & _
"                  </xs:restriction>" & Chr(13) & Chr(10) & _
"                </xs:simpleType>" & Chr(13) & Chr(10) & _
"              </xs:element>" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPSTGR"" msprop:length=""8"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""        "">" & Chr(13) & Chr(10) & _
"                <xs:simpleType>" & Chr(13) & Chr(10) & _
"                  <xs:restriction base=""xs:string"">" & Chr(13) & Chr(10) & _
"                    <xs:maxLength value=""8"" />" & Chr(13) & Chr(10) & _
"                  </xs:restriction>" & Chr(13) & Chr(10) & _
"                </xs:simpleType>" & Chr(13) & Chr(10) & _
"              </xs:element>" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPBRAA"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPBRMM"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPBRDD"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPTEGU"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & Chr(13) & Chr(10) & _
"                <xs:simpleType>" & Chr(13) & Chr(10) & _
"                  <xs:restriction base=""xs:string"">" & Chr(13) & Chr(10) & _
"                    <xs:maxLength value=""1"" />" & Chr(13) & Chr(10) & _
"                  </xs:restriction>" & Chr(13) & Chr(10) & _
"                </xs:simpleType>" & Chr(13) & Chr(10) & _
"              </xs:element>" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPSTAA"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPSTMM"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPSTDD"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & Chr(13) & Chr(10) & _
"            </xs:sequence>" & Chr(13) & Chr(10) & _
"          </xs:complexType>" & Chr(13) & Chr(10) & _
"        </xs:element>" & Chr(13) & Chr(10) & _
"      </xs:choice>" & Chr(13) & Chr(10) & _
"    </xs:complexType>" & Chr(13) & Chr(10) & _
"  </xs:element>" & Chr(13) & Chr(10) & _
"</xs:schema>"

    ''' <summary>
    ''' Typed view of the IP0000P1 table. It is Nothing until InitializeFormats runs, and each later
    ''' call replaces it with a new wrapper, so references taken earlier keep pointing at the old
    ''' one.
    ''' </summary>
    Public aba As IP0000P1

    ' Keep this constructor public
    Public Sub New()
        ' The name handed to the base is a string literal, so renaming the class does not change
        ' the data set name.
        MyBase.New("Cynelix_IP0000P")
    End Sub

    ' Keep this, too
    Protected Sub New(info As SerializationInfo, context As StreamingContext)
        ' Deserialization constructor. Because the class is marked serializable, the formatter
        ' uses this signature, and info and context are passed to the base unchanged.
        MyBase.New(info, context)
    End Sub

    ''' <summary>
    ''' Tables("IP0000P1") finds the table by the schema element's name. This method only works once
    ''' ReadXmlSchema has created that table.
    ''' </summary>
    Public Overrides Sub InitializeFormats()
        ' Both the DataTable and this data set are passed, so the wrapper is tied to its owning
        ' data set.
        aba = New IP0000P1(Me.Tables("IP0000P1"), Me)
    End Sub

    ' This is called by the base class to determine the data set's definition.
    Public Overrides Sub Initialize()
        ' Set up the data set schema
        Dim stringReader As New System.IO.StringReader(xmlStr)
        ' Creates table IP0000P1 with 13 columns in element order: IPKTAL, IPHEIM, IPPONR, IPSVFE,
        ' IPSVFV, IPSTGR, IPBRAA, IPBRMM, IPBRDD, IPTEGU, IPSTAA, IPSTMM, IPSTDD. That order fixes
        ' every index used below. The msprop attributes become extended properties, and maxLength
        ' restrictions become column MaxLength limits.
        Me.ReadXmlSchema(stringReader)
        ' Must stay after ReadXmlSchema. If these two lines were swapped, the table lookup in
        ' InitializeFormats would find no table to wrap.
        Me.InitializeFormats()
    End Sub

    ''' <summary>
    ''' Typed wrapper over one DataTable of the data set. Each property maps one field to a fixed
    ''' column index of Row. Its attributes restate the type, size and direction given by the msprop
    ''' values in xmlStr and must stay in step with them.
    ''' </summary>
    <Serializable()> _
    Public Class IP0000P1
        Inherits ASNA.DataGate.Client.AdgTable

        ''' <summary>
        ''' No columns are added here, so the table passed in must already hold the 13 schema
        ''' columns in schema order.
        ''' </summary>
        Public Sub New(t As DataTable, containingDataSet As AdgDataSet)
            MyBase.New(t, containingDataSet)
        End Sub

        <FieldType(DataTypes.Zoned)> _
        <FixedDecimal(10, 0)> _
        <Direction(6)> _
        Public Property IPKTAL() As Decimal
            Get
                ' Column 0, the first schema element. New rows start at the schema default of 0. A
                ' DBNull stored in the column would make CDec throw instead of returning 0.
                Return CDec(Row.Item(0))
            End Get
            Set(Value As Decimal)
                ' The decimal is stored as given. Neither this setter nor the Decimal column
                ' checks precision 10 or scale 0, so the row accepts values such as 12345678901 or
                ' 1.5.
                Row.Item(0) = Value
            End Set
        End Property

        <FieldType(DataTypes.Char)> _
        <VectorLength(21)> _
        <Direction(6)> _
        Public Property IPHEIM() As String
            Get
                ' Column 1. New rows get the schema default of 21 spaces, so an untouched field
                ' reads back as blanks, not as an empty string.
                Return CStr(Row.Item(1))
            End Get
            Set(Value As String)
                ' The column's MaxLength of 21, taken from the schema, makes the DataTable reject
                ' a 22-character string with an exception. Shorter strings are stored as they are,
                ' without padding to 21.
                Row.Item(1) = Value
            End Set
        End Property

        <FieldType(DataTypes.Zoned)> _
        <FixedDecimal(3, 0)> _
        <Direction(6)> _
        Public Property IPPONR() As Decimal
            Get
                ' Column 2. Precision 3 and scale 0 describe whole numbers of at most three
                ' digits, such as 999.
                Return CDec(Row.Item(2))
            End Get
            Set(Value As Decimal)
                Row.Item(2) = Value
            End Set
        End Property

        <FieldType(DataTypes.Char)> _
        <VectorLength(4)> _
        <Direction(6)> _
        Public Property IPSVFE() As String
            Get
                ' Column 3. Limited to 4 characters, and it starts as four spaces.
                Return CStr(Row.Item(3))
            End Get
            Set(Value As String)
                Row.Item(3) = Value
            End Set
        End Property

        <FieldType(DataTypes.Char)> _
        <VectorLength(4)> _
        <Direction(6)> _
        Public Property IPSVFV() As String
            Get
                ' Column 4, the second four-character field. It has the same MaxLength of 4 and
                ' the same default of four spaces as column 3.
                Return CStr(Row.Item(4))
            End Get
            Set(Value As String)
                Row.Item(4) = Value
            End Set
        End Property

        <FieldType(DataTypes.Char)> _
        <VectorLength(8)> _
        <Direction(6)> _
        Public Property IPSTGR() As String
            Get
                ' Column 5. Limited to 8 characters, and it starts as eight spaces.
                Return CStr(Row.Item(5))
            End Get
            Set(Value As String)
                Row.Item(5) = Value
            End Set
        End Property

        <FieldType(DataTypes.Zoned)> _
        <FixedDecimal(4, 0)> _
        <Direction(6)> _
        Public Property IPBRAA() As Decimal
            Get
                ' Record column 6, but column 1 in Key, because the key schema lists its fields in
                ' a different order. Precision 4, scale 0.
                Return CDec(Row.Item(6))
            End Get
            Set(Value As Decimal)
                Row.Item(6) = Value
            End Set
        End Property

        <FieldType(DataTypes.Zoned)> _
        <FixedDecimal(2, 0)> _
        <Direction(6)> _
        Public Property IPBRMM() As Decimal
            Get
                ' Record column 7, but column 2 in Key. Precision 2, scale 0.
                Return CDec(Row.Item(7))
            End Get
            Set(Value As Decimal)
                Row.Item(7) = Value
            End Set
        End Property

        <FieldType(DataTypes.Zoned)> _
        <FixedDecimal(2, 0)> _
        <Direction(6)> _
        Public Property IPBRDD() As Decimal
            Get
                ' Record column 8, but column 3 in Key. Precision 2, scale 0.
                Return CDec(Row.Item(8))
            End Get
            Set(Value As Decimal)
                Row.Item(8) = Value
            End Set
        End Property

        <FieldType(DataTypes.Char)> _
        <VectorLength(1)> _
        <Direction(6)> _
        Public Property IPTEGU() As String
            Get
                ' Column 9. A single character with MaxLength 1, and it starts as one space.
                Return CStr(Row.Item(9))
            End Get
            Set(Value As String)
                Row.Item(9) = Value
            End Set
        End Property

        <FieldType(DataTypes.Zoned)> _
        <FixedDecimal(4, 0)> _
        <Direction(6)> _
        Public Property IPSTAA() As Decimal
            Get
                ' Column 10. Precision 4, scale 0, the same size as IPBRAA.
                Return CDec(Row.Item(10))
            End Get
            Set(Value As Decimal)
                Row.Item(10) = Value
            End Set
        End Property

        <FieldType(DataTypes.Zoned)> _
        <FixedDecimal(2, 0)> _
        <Direction(6)> _
        Public Property IPSTMM() As Decimal
            Get
                ' Column 11. Precision 2, scale 0.
                Return CDec(Row.Item(11))
            End Get
            Set(Value As Decimal)
                Row.Item(11) = Value
            End Set
        End Property

        <FieldType(DataTypes.Zoned)> _
        <FixedDecimal(2, 0)> _
        <Direction(6)> _
        Public Property IPSTDD() As Decimal
            Get
                ' Column 12, the last schema element. A field added after it in the schema would
                ' take index 13.
                Return CDec(Row.Item(12))
            End Get
            Set(Value As Decimal)
                Row.Item(12) = Value
            End Set
        End Property

        ''' <summary>
        ''' Key holder for IP0000P1, built on AdgKeyTable, with five fields in the order IPKTAL,
        ''' IPBRAA, IPBRMM, IPBRDD, IPHEIM. The same layout, with the same formatID, is embedded in
        ''' escaped form in the msprop:key attribute of xmlStr, so a change to the key has to be
        ''' made in both places.
        ''' </summary>
        <Serializable()> _
        Public Class Key
            Inherits ASNA.DataGate.Client.AdgKeyTable

            ''' <summary>
            ''' Filled once by the shared constructor. The same DataTable object is then passed to
            ''' the base constructor of every Key instance.
            ''' </summary>
            Private Shared keyFormat As DataTable

            ''' <summary>
            ''' Runs once per application domain, before the first Key is created, so keyFormat is
            ''' set before any New call. If the schema text failed to parse, the error would surface
            ''' as a TypeInitializationException, and every later attempt to use Key would fail too.
            ''' </summary>
            Shared Sub New()
                ' Set up the key format table
                Dim keyDataSet As New DataSet("IP0000P1_key")
                ' Same key layout as the escaped copy inside xmlStr, written here without
                ' escaping.
                Dim stringReader As New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & Chr(13) & Chr(10) & _
"<xs:schema id=""IP0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & Chr(13) & Chr(10) & _
"  <xs:element name=""IP0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & Chr(13) & Chr(10) & _
"    <xs:complexType>" & Chr(13) & Chr(10) & _
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & Chr(13) & Chr(10) & _
"        <xs:element name=""IP0000P1_key"" msprop:formatID=""ChuYJmsLT8oDP7RE+rGflEuvb6k="" msprop:iFormat=""0"" msprop:format=""IP0000P1"">" & Chr(13) & Chr(10) & _
"          <xs:complexType>" & Chr(13) & Chr(10) & _
"            <xs:sequence>" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPKTAL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPBRAA"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPBRMM"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPBRDD"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & Chr(13) & Chr(10) & _
"              <xs:element name=""IPHEIM"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">" & Chr(13) & Chr(10) & _
"                <xs:simpleType>" & Chr(13) & Chr(10) & _
"                  <xs:restriction base=""xs:string"">" & Chr(13) & Chr(10) & _
"                    <xs:maxLength value=""21"" />" & Chr(13) & Chr(10) & _
"                  </xs:restriction>" & Chr(13) & Chr(10) & _
"                </xs:simpleType>" & Chr(13) & Chr(10) & _
"              </xs:element>" & Chr(13) & Chr(10) & _
"            </xs:sequence>" & Chr(13) & Chr(10) & _
"          </xs:complexType>" & Chr(13) & Chr(10) & _
"        </xs:element>" & Chr(13) & Chr(10) & _
"      </xs:choice>" & Chr(13) & Chr(10) & _
"    </xs:complexType>" & Chr(13) & Chr(10) & _
"  </xs:element>" & Chr(13) & Chr(10) & _
"</xs:schema>")
                ' Builds a single table named IP0000P1_key from the one element inside the choice.
                keyDataSet.ReadXmlSchema(stringReader)
                ' Index 0 picks that table, because this schema defines exactly one.
                keyFormat = keyDataSet.Tables(0)
            End Sub

            Public Sub New()
                ' Every new key starts from the shared layout, whose defaults are 0 for the four
                ' zoned fields and 21 spaces for IPHEIM.
                MyBase.New(keyFormat)
            End Sub

            <FieldType(DataTypes.Zoned)> _
            <FixedDecimal(10, 0)> _
            <Direction(6)> _
            Public Property IPKTAL() As Decimal
                Get
                    ' Column 0 here and in the record, the only field at the same index in both
                    ' layouts.
                    Return CDec(Row.Item(0))
                End Get
                Set(Value As Decimal)
                    Row.Item(0) = Value
                End Set
            End Property

            <FieldType(DataTypes.Zoned)> _
            <FixedDecimal(4, 0)> _
            <Direction(6)> _
            Public Property IPBRAA() As Decimal
                Get
                    ' Key column 1, against record column 6.
                    Return CDec(Row.Item(1))
                End Get
                Set(Value As Decimal)
                    Row.Item(1) = Value
                End Set
            End Property

            <FieldType(DataTypes.Zoned)> _
            <FixedDecimal(2, 0)> _
            <Direction(6)> _
            Public Property IPBRMM() As Decimal
                Get
                    ' Key column 2, against record column 7.
                    Return CDec(Row.Item(2))
                End Get
                Set(Value As Decimal)
                    Row.Item(2) = Value
                End Set
            End Property

            <FieldType(DataTypes.Zoned)> _
            <FixedDecimal(2, 0)> _
            <Direction(6)> _
            Public Property IPBRDD() As Decimal
                Get
                    ' Key column 3, against record column 8.
                    Return CDec(Row.Item(3))
                End Get
                Set(Value As Decimal)
                    Row.Item(3) = Value
                End Set
            End Property

            <FieldType(DataTypes.Char)> _
            <VectorLength(21)> _
            <Direction(6)> _
            Public Property IPHEIM() As String
                Get
                    ' Key column 4, against record column 1. Because the positions differ, copying
                    ' values between a record and a key has to go by property name, not by column
                    ' index.
                    Return CStr(Row.Item(4))
                End Get
                Set(Value As String)
                    ' The 21-character MaxLength from the key schema applies here as well, so a
                    ' longer string is rejected by the key's DataTable.
                    Row.Item(4) = Value
                End Set
            End Property

        End Class

    End Class

End Class
End Namespace
