' Gives typed, named access to records of one ASNA DataGate format, IG0000P1, by layering
' properties over a DataGate data set whose shape comes from an embedded XML schema. Initialize
' parses the schema string into the data set's tables, then InitializeFormats wraps the resulting
' IG0000P1 table in the nested typed class and keeps it in arw. Each property of that class reads
' or writes one column of the base table's Row by a fixed ordinal, so property order and the
' schema's element order must agree. The nested Key class builds its own one-column IGHVER table
' once, in a shared constructor, and hands that same table to every key instance.
Option Strict Off
Option Explicit On

Namespace a
''' <summary>
''' Serializable works together with the protected constructor below so the data set can pass
''' through .NET serialization; ToolboxItem(False) keeps the class out of the designer toolbox. The
''' schema in xmlStr declares one table, IG0000P1, with fourteen columns in a fixed sequence; its
''' msprop annotations carry field lengths, zoned precision and scale, and an escaped copy of the
''' same one-field key schema that Key parses from its own literal.
''' </summary>
<System.Serializable(),  _
 System.ComponentModel.ToolboxItem(False)>  _
Public Class Urvinnslur_IG0002L
    Inherits ASNA.DataGate.Client.AdgDataSet

    ''' <summary>
    ''' Typed wrapper over the IG0000P1 table. It is Nothing until InitializeFormats runs, so it
    ''' cannot be used straight after construction.
    ''' </summary>
    Public arw As IG0000P1

    ' XML Schema definition
    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" &
        vbcrlf & "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIG0002L.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIG0002L.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIG0002L.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" &
        vbcrlf & "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" &
        vbcrlf & "    <xs:complexType>" &
        vbcrlf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" &
        vbcrlf & "        <xs:element name=""IG0000P1"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IG0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IG0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IG0000P1_key&quot; msprop:formatID=&quot;WgLg+P4/UQIQGv83/0nhPO3mTXA=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IG0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IGHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IG0000P1"">" &
        vbcrlf & "          <xs:complexType>" &
        vbcrlf & "            <xs:sequence>" &
        vbcrlf & "              <xs:element name=""IGGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" &
        vbcrlf & "                <xs:simpleType>" &
        vbcrlf & "                  <xs:restriction base=""xs:string"">" &
        vbcrlf & "                    <xs:maxLength value=""31"" />" &
        vbcrlf & "                  </xs:restriction>" &
        vbcrlf & "                </xs:simpleType>" &
        vbcrlf & "              </xs:element>" &
        vbcrlf & "              <xs:element name=""IGGATS"" msprop:length=""10"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""          "">" &
        vbcrlf & "                <xs:simpleType>" &
        vbcrlf & "                  <xs:restriction base=""xs:string"">" &
        vbcrlf & "                    <xs:maxLength value=""10"" />" &
        vbcrlf & "                  </xs:restriction>" &
        vbcrlf & "                </xs:simpleType>" &
        vbcrlf & "              </xs:element>" &
        vbcrlf & "              <xs:element name=""IGNUMF"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" &
        vbcrlf & "                <xs:simpleType>" &
        vbcrlf & "                  <xs:restriction base=""xs:string"">" &
        vbcrlf & "                    <xs:maxLength value=""4"" />" &
        vbcrlf & "                  </xs:restriction>" &
        vbcrlf & "                </xs:simpleType>" &
        vbcrlf & "              </xs:element>" &
        vbcrlf & "              <xs:element name=""IGNUMT"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" &
        vbcrlf & "                <xs:simpleType>" &
        vbcrlf & "                  <xs:restriction base=""xs:string"">" &
        vbcrlf & "                    <xs:maxLength value=""4"" />" &
        vbcrlf & "                  </xs:restriction>" &
        vbcrlf & "                </xs:simpleType>" &
        vbcrlf & "              </xs:element>" &
        vbcrlf & "              <xs:element name=""IGFLOK"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" &
        vbcrlf & "                <xs:simpleType>" &
        vbcrlf & "                  <xs:restriction base=""xs:string"">" &
        vbcrlf & "                    <xs:maxLength value=""1"" />" &
        vbcrlf & "                  </xs:restriction>" &
        vbcrlf & "                </xs:simpleType>" &
        vbcrlf & "              </xs:element>" &
        vbcrlf & "              <xs:element name=""IGHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" &
        vbcrlf & "              <xs:element name=""IGSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" &
        vbcrlf & "                <xs:simpleType>" &
        vbcrlf & "                  <xs:restriction base=""xs:string"">" &
        vbcrlf & "                    <xs:maxLength value=""4"" />" &
        vbcrlf & "                  </xs:restriction>" &
        vbcrlf & "                </xs:simpleType>" &
        vbcrlf & "              </xs:element>" &
        vbcrlf & "              <xs:element name=""IGLEIK"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" &
        vbcrlf & "              <xs:element name=""IGSKOL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" &
        vbcrlf & "              <xs:element name=""IGKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" &
        vbcrlf & "              <xs:element name=""IGKOD1"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" &
        vbcrlf & "              <xs:element name=""IGKOD2"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" &
        vbcrlf & "              <xs:element name=""IGKOD3"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" &
        vbcrlf & "              <xs:element name=""IGKOD4"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" &
        vbcrlf & "            </xs:sequence>" &
        vbcrlf & "          </xs:complexType>" &
        vbcrlf & "        </xs:element>" &
        vbcrlf & "      </xs:choice>" &
        vbcrlf & "    </xs:complexType>" &
        vbcrlf & "  </xs:element>" &
        vbcrlf & "</xs:schema>"

    Public Sub New()
        ' The name goes to the base class; nothing in this constructor loads the schema, which
        ' happens in Initialize.
        MyBase.New("Urvinnslur_IG0002L")
    End Sub

    ''' <summary>
    ''' Deserialization constructor for the ISerializable pattern: the serialized state goes
    ''' straight to the base class, and this constructor itself does not set arw.
    ''' </summary>
    Protected Sub New(ByVal e As System.Runtime.Serialization.SerializationInfo, ByVal i As System.Runtime.Serialization.StreamingContext)
        MyBase.New(e, i)
    End Sub

    Public Overrides Sub InitializeFormats()
        ' Looks the table up by the element name declared in xmlStr; before ReadXmlSchema has run
        ' there is no such table and the lookup yields Nothing, and renaming the element in the
        ' schema without changing this string breaks the link the same way.
        arw = New IG0000P1(MyBase.Tables("IG0000P1"), Me)
    End Sub

    Public Overrides Sub Initialize()
        ' The schema must be loaded first because InitializeFormats looks up a table that exists
        ' only once xmlStr has been parsed; swapping these two calls would hand the wrapper no
        ' table. StringReader lets ReadXmlSchema read the in-memory string without a file.
        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub

    ''' <summary>
    ''' Typed view of one IG0000P1 record. Every property casts Row(n) with DirectCast, which needs
    ''' the stored value to be exactly a String or a Decimal; a DBNull cell raises
    ''' InvalidCastException instead of giving Nothing or zero. The schema defaults (blanks for
    ''' character fields, 0 for zoned ones) fill rows created through the table, which keeps cells
    ''' from starting out empty.
    ''' </summary>
    <System.Serializable()>
    Public Class IG0000P1
        Inherits ASNA.DataGate.Client.AdgTable

        ''' <summary>
        ''' Wraps an existing DataTable and its owning data set; the table has to be the
        ''' schema-built IG0000P1 table, since the column ordinals used below are hard-coded.
        ''' </summary>
        Public Sub New(ByVal e As System.Data.DataTable, ByVal i As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(e, i)
        End Sub

        ''' <summary>
        ''' These attributes repeat the schema's msprop values for this column (direction, a
        ''' 31-character length, Char type); when either side changes, the other must be changed to
        ''' match.
        ''' </summary>
        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.VectorLengthAttribute(31),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])>  _
        Public Property IGGATA() As String
            Get
                ' Ordinal 0 is the first element of the schema sequence, IGGATA; each later
                ' property takes the next ordinal in the same order, ending at 13 for IGKOD4.
                Return DirectCast(Row(0), String)
            End Get
            Set(ByVal Value As String)
                ' The value is stored as given, with no padding to 31 characters; the schema's
                ' default is 31 blanks, and its maxLength of 31 becomes the column's length limit.
                Row(0) = Value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.VectorLengthAttribute(10),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])>  _
        Public Property IGGATS() As String
            Get
                ' Ordinal 1, the second element of the sequence; its schema limit and default are
                ' 10 characters.
                Return DirectCast(Row(1), String)
            End Get
            Set(ByVal Value As String)
                Row(1) = Value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.VectorLengthAttribute(4),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])>  _
        Public Property IGNUMF() As String
            Get
                ' IGNUMF and IGNUMT occupy ordinals 2 and 3, both 4-character Char fields.
                Return DirectCast(Row(2), String)
            End Get
            Set(ByVal Value As String)
                Row(2) = Value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.VectorLengthAttribute(4),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])>  _
        Public Property IGNUMT() As String
            Get
                Return DirectCast(Row(3), String)
            End Get
            Set(ByVal Value As String)
                Row(3) = Value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.VectorLengthAttribute(1),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])>  _
        Public Property IGFLOK() As String
            Get
                ' Ordinal 4 holds a single character, defaulting to one blank.
                Return DirectCast(Row(4), String)
            End Get
            Set(ByVal Value As String)
                Row(4) = Value
            End Set
        End Property

        ''' <summary>
        ''' First zoned field and also the only key field. FixedDecimal(4, 0) matches the schema's
        ''' precision 4 and scale 0: four whole digits and no fraction, so 1234 fits while 12345
        ''' needs five digits and 12.5 has a fraction the format does not hold.
        ''' </summary>
        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)>  _
        Public Property IGHVER() As Decimal
            Get
                ' The schema types this column as xs:decimal, so the cell holds a Decimal and the
                ' cast matches; its default is 0.
                Return DirectCast(Row(5), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Row(5) = Value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.VectorLengthAttribute(4),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])>  _
        Public Property IGSTGR() As String
            Get
                ' Ordinal 6 is a Char field again, between two zoned fields, so ordinal order does
                ' not follow type.
                Return DirectCast(Row(6), String)
            End Get
            Set(ByVal Value As String)
                Row(6) = Value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)>  _
        Public Property IGLEIK() As Decimal
            Get
                ' IGLEIK, IGSKOL and IGKJOR take ordinals 7, 8 and 9 with the same 4-digit,
                ' scale-0 zoned layout as IGHVER.
                Return DirectCast(Row(7), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Row(7) = Value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)>  _
        Public Property IGSKOL() As Decimal
            Get
                Return DirectCast(Row(8), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Row(8) = Value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)>  _
        Public Property IGKJOR() As Decimal
            Get
                Return DirectCast(Row(9), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Row(9) = Value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)>  _
        Public Property IGKOD1() As Decimal
            Get
                ' IGKOD1 to IGKOD4 use the four consecutive ordinals 10 to 13, each zoned with
                ' precision 4 and scale 0.
                Return DirectCast(Row(10), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Row(10) = Value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)>  _
        Public Property IGKOD2() As Decimal
            Get
                Return DirectCast(Row(11), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Row(11) = Value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)>  _
        Public Property IGKOD3() As Decimal
            Get
                Return DirectCast(Row(12), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Row(12) = Value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)>  _
        Public Property IGKOD4() As Decimal
            Get
                ' Ordinal 13 is the last column; a new field added to the schema sequence would
                ' need its own property at ordinal 14.
                Return DirectCast(Row(13), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Row(13) = Value
            End Set
        End Property


        ''' <summary>
        ''' Holds the key fields of IG0000P1, here only IGHVER, matching the msprop:key annotation
        ''' embedded in xmlStr.
        ''' </summary>
        <System.Serializable()>
        Public Class Key
            Inherits ASNA.DataGate.Client.AdgKeyTable

            ''' <summary>
            ''' Shared by every Key instance and set once by the shared constructor, so all keys
            ''' start from the same column layout.
            ''' </summary>
            Private Shared keyFormat As System.Data.DataTable

            ''' <summary>
            ''' Runs once, before the first Key is created, which guarantees keyFormat is filled
            ''' before the instance constructor passes it to the base.
            ''' </summary>
            Shared Sub New()
                Dim keyDataSet As System.Data.DataSet = New System.Data.DataSet("IG0000P1_key")
                ' The inline schema matches the escaped msprop:key text in xmlStr: one element,
                ' IG0000P1_key, whose only field is IGHVER, zoned with precision 4 and scale 0.
                keyDataSet.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" &
                    vbcrlf & "<xs:schema id=""IG0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" &
                    vbcrlf & "  <xs:element name=""IG0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" &
                    vbcrlf & "    <xs:complexType>" &
                    vbcrlf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" &
                    vbcrlf & "        <xs:element name=""IG0000P1_key"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:format=""IG0000P1"">" &
                    vbcrlf & "          <xs:complexType>" &
                    vbcrlf & "            <xs:sequence>" &
                    vbcrlf & "              <xs:element name=""IGHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" &
                    vbcrlf & "            </xs:sequence>" &
                    vbcrlf & "          </xs:complexType>" &
                    vbcrlf & "        </xs:element>" &
                    vbcrlf & "      </xs:choice>" &
                    vbcrlf & "    </xs:complexType>" &
                    vbcrlf & "  </xs:element>" &
                    vbcrlf & "</xs:schema>"))
                ' Tables(0) is the only table the key schema declares, IG0000P1_key.
                keyFormat = keyDataSet.Tables(0)
            End Sub

            Public Sub New()
                ' Every instance receives the same shared table as its format.
                MyBase.New(keyFormat)
            End Sub

            <ASNA.DataGate.Client.DirectionAttribute(6),  _
             ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned),  _
             ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)>  _
            Public Property IGHVER() As Decimal
                Get
                    ' Inside the key table IGHVER sits at ordinal 0, unlike ordinal 5 in the
                    ' record, because the key schema declares only this one field.
                    Return DirectCast(Row(0), Decimal)
                End Get
                Set(ByVal Value As Decimal)
                    ' The same 4-digit, scale-0 layout as the record's IGHVER applies, so a value
                    ' that fits the record field fits the key.
                    Row(0) = Value
                End Set
            End Property

        End Class
    End Class
End Class
End Namespace
