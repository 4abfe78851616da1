' Defines a typed DataGate data set for one record format, IG0000P1, whose layout comes from the
' XML schema held in xmlStr. Initialize reads that schema into the data set, which creates the
' IG0000P1 table. It then calls InitializeFormats, which wraps that table in an IG0000P1 object
' kept in arx. Each property of IG0000P1 reads or writes one column of Row by position, in the
' same order as the fields in the schema. The nested Key class describes a one-field key on
' IGSKOL, built once from its own schema and shared by every key instance.
Option Strict On

Imports System.IO
Imports System.Runtime.Serialization
Imports System.Text
Imports System.Xml
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace a
''' <summary>
''' Serializable so the data set can travel through .NET serialization; the protected constructor
''' taking SerializationInfo serves that path.
''' </summary>
<Serializable(), System.ComponentModel.ToolboxItem(False)> _
Public Class Urvinnslur_IG0003L
    Inherits AdgDataSet

    ''' <summary>
    ''' Hands the stored state straight to AdgDataSet and does not touch arx. Within this class arx
    ''' is assigned only in InitializeFormats.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context)
    End Sub

    Public Sub New()
        ' The name given to the base is the data set's own class name, not the record format name
        ' IG0000P1.
        MyBase.New("Urvinnslur_IG0003L")
    End Sub

    ''' <summary>
    ''' Needs the IG0000P1 table to exist already, which is why Initialize reads the schema first.
    ''' The name looked up here must match the element name in xmlStr.
    ''' </summary>
    Public Overrides Sub InitializeFormats()
        arx = New IG0000P1(Tables("IG0000P1"), Me)
    End Sub

    Public Overrides Sub Initialize()
        ' Builds the table, its columns, their defaults and their length limits from xmlStr.
        ' Swapping these two calls would make InitializeFormats look up a table that has not been
        ' created yet.
        ReadXmlSchema(New StringReader(xmlStr))
        InitializeFormats()
    End Sub

    ''' <summary>
    ''' Typed view over the single record format. Each property maps to a fixed column index that
    ''' must stay in step with the order of the xs:element entries in xmlStr, so inserting a field
    ''' into the schema shifts every later index.
    ''' </summary>
    <Serializable()> _
    Public Class IG0000P1
        Inherits AdgTable

        ''' <summary>
        ''' Takes the table produced from the schema and the owning data set, and passes both
        ''' unchanged to AdgTable.
        ''' </summary>
        Public Sub New(ByVal t As DataTable, ByVal ds As AdgDataSet)
            MyBase.New(t, ds)
        End Sub


        ''' <summary>
        ''' Char field of 31 positions at column 0. The schema gives it a default of 31 blanks and a
        ''' maxLength of 31. The getter's DirectCast requires the stored value to be a String.
        ''' </summary>
        <VectorLength(31), FieldType(DataTypes.Char), DirectionAttribute(6)> _
        Public Property IGGATA() As String
            Get
                Return DirectCast(Me.Row(0), String)
            End Get
            Set(ByVal value As String)
                Me.Row(0) = value
            End Set
        End Property

        ''' <summary>
        ''' Ten-character field at column 1. Like every Char field here, its default is blanks
        ''' padded to the full length.
        ''' </summary>
        <VectorLength(10), FieldType(DataTypes.Char), DirectionAttribute(6)> _
        Public Property IGGATS() As String
            Get
                Return DirectCast(Me.Row(1), String)
            End Get
            Set(ByVal value As String)
                Me.Row(1) = value
            End Set
        End Property

        ''' <summary>
        ''' IGNUMF and IGNUMT (column 3) are both four-character Char fields, so they are held as
        ''' text rather than numbers and keep any leading blanks or zeros.
        ''' </summary>
        <VectorLength(4), DirectionAttribute(6), FieldType(DataTypes.Char)> _
        Public Property IGNUMF() As String
            Get
                Return DirectCast(Me.Row(2), String)
            End Get
            Set(ByVal value As String)
                Me.Row(2) = value
            End Set
        End Property

        <FieldType(DataTypes.Char), VectorLength(4), DirectionAttribute(6)> _
        Public Property IGNUMT() As String
            Get
                Return DirectCast(Me.Row(3), String)
            End Get
            Set(ByVal value As String)
                Me.Row(3) = value
            End Set
        End Property

        ''' <summary>
        ''' Single-character field at column 4; its default is one blank.
        ''' </summary>
        <DirectionAttribute(6), VectorLength(1), FieldType(DataTypes.Char)> _
        Public Property IGFLOK() As String
            Get
                Return DirectCast(Me.Row(4), String)
            End Get
            Set(ByVal value As String)
                Me.Row(4) = value
            End Set
        End Property

        ''' <summary>
        ''' First zoned numeric field, at column 5. FixedDecimal(4, 0) matches precision 4 and scale
        ''' 0 in the schema, so values are whole numbers of at most four digits: 1234 fits, while
        ''' 12345 or 12.5 do not. DirectCast needs the column to hold a boxed Decimal, which the
        ''' schema's xs:decimal type and default of 0 provide.
        ''' </summary>
        <FixedDecimal(4, 0), DirectionAttribute(6), FieldType(DataTypes.Zoned)> _
        Public Property IGHVER() As Decimal
            Get
                Return DirectCast(Me.Row(5), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me.Row(5) = value
            End Set
        End Property

        ''' <summary>
        ''' Column 6 is Char again, so the zoned fields are not contiguous: IGHVER sits between Char
        ''' fields.
        ''' </summary>
        <VectorLength(4), FieldType(DataTypes.Char), DirectionAttribute(6)> _
        Public Property IGSTGR() As String
            Get
                Return DirectCast(Me.Row(6), String)
            End Get
            Set(ByVal value As String)
                Me.Row(6) = value
            End Set
        End Property

        ''' <summary>
        ''' Columns 7 through 13 are all four-digit zoned fields with a default of 0.
        ''' </summary>
        <FieldType(DataTypes.Zoned), FixedDecimal(4, 0), DirectionAttribute(6)> _
        Public Property IGLEIK() As Decimal
            Get
                Return DirectCast(Me.Row(7), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me.Row(7) = value
            End Set
        End Property

        ''' <summary>
        ''' IGSKOL is the one field that the Key class also carries. Both declarations use identical
        ''' attributes, so a value valid here also fits the key.
        ''' </summary>
        <FieldType(DataTypes.Zoned), DirectionAttribute(6), FixedDecimal(4, 0)> _
        Public Property IGSKOL() As Decimal
            Get
                Return DirectCast(Me.Row(8), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me.Row(8) = value
            End Set
        End Property

        <FieldType(DataTypes.Zoned), DirectionAttribute(6), FixedDecimal(4, 0)> _
        Public Property IGKJOR() As Decimal
            Get
                Return DirectCast(Me.Row(9), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me.Row(9) = value
            End Set
        End Property

        ''' <summary>
        ''' IGKOD1 to IGKOD4 are four parallel fields at columns 10 to 13, each with the same
        ''' four-digit zoned definition.
        ''' </summary>
        <DirectionAttribute(6), FixedDecimal(4, 0), FieldType(DataTypes.Zoned)> _
        Public Property IGKOD1() As Decimal
            Get
                Return DirectCast(Me.Row(10), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me.Row(10) = value
            End Set
        End Property

        <FieldType(DataTypes.Zoned), FixedDecimal(4, 0), DirectionAttribute(6)> _
        Public Property IGKOD2() As Decimal
            Get
                Return DirectCast(Me.Row(11), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me.Row(11) = value
            End Set
        End Property

        <FixedDecimal(4, 0), DirectionAttribute(6), FieldType(DataTypes.Zoned)> _
        Public Property IGKOD3() As Decimal
            Get
                Return DirectCast(Me.Row(12), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me.Row(12) = value
            End Set
        End Property

        <FixedDecimal(4, 0), DirectionAttribute(6), FieldType(DataTypes.Zoned)> _
        Public Property IGKOD4() As Decimal
            Get
                Return DirectCast(Me.Row(13), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me.Row(13) = value
            End Set
        End Property

        ''' <summary>
        ''' Key layout for IG0000P1 with IGSKOL as its only field. Its schema matches the one
        ''' embedded, XML-escaped, in the msprop:key attribute of xmlStr, so changing the key means
        ''' changing both strings.
        ''' </summary>
        <Serializable()> _
        Public Class Key
            Inherits AdgKeyTable

            <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(4, 0)> _
            Public Property IGSKOL() As Decimal
                Get
                    ' Column 0 here is the key table's own column, not column 0 of IG0000P1, which
                    ' is IGGATA.
                    Return DirectCast(Me.Row(0), Decimal)
                End Get
                Set(ByVal value As Decimal)
                    Me.Row(0) = value
                End Set
            End Property

            ''' <summary>
            ''' Every Key instance is built on the same shared keyFormat table.
            ''' </summary>
            Public Sub New()
                MyBase.New(keyFormat)
            End Sub

            ''' <summary>
            ''' Set once by the shared constructor and shared across all Key instances.
            ''' </summary>
            Private Shared keyFormat As DataTable

            ''' <summary>
            ''' Runs once, before Key is first used, so the key schema is parsed only once per
            ''' application domain. If parsing fails here, .NET raises a TypeInitializationException
            ''' and Key stays unusable afterward.
            ''' </summary>
            Shared Sub New()
                Dim dt As DataSet = New DataSet("IG0000P1_key")
                Dim sr As StringReader = New StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
"<xs:schema id=""IG0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & _
"  <xs:element name=""IG0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & _
"    <xs:complexType>" & vbCrLf & _
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
"        <xs:element name=""IG0000P1_key"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:format=""IG0000P1"">" & vbCrLf & _
"          <xs:complexType>" & vbCrLf & _
"            <xs:sequence>" & vbCrLf & _
"              <xs:element name=""IGSKOL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"            </xs:sequence>" & vbCrLf & _
"          </xs:complexType>" & vbCrLf & _
"        </xs:element>" & vbCrLf & _
"      </xs:choice>" & vbCrLf & _
"    </xs:complexType>" & vbCrLf & _
"  </xs:element>" & vbCrLf & _
"</xs:schema>")
                ' Reading the schema creates one table named IG0000P1_key with the IGSKOL column.
                ' The DataSet itself is not kept beyond this constructor.
                dt.ReadXmlSchema(sr)
                ' Tables(0) is that table, since the schema declares only one element inside its
                ' choice.
                keyFormat = dt.Tables(0)
            End Sub

        End Class


    End Class
    ''' <summary>
    ''' Public field set by InitializeFormats; it stays Nothing until that method runs.
    ''' </summary>
    Public arx As IG0000P1

    ''' <summary>
    ''' Full schema for the data set. msprop:cFormats gives one format, and the IG0000P1 element
    ''' lists the fourteen fields in column order. Char fields carry a length, a matching maxLength
    ''' and an all-blank default of that length. Zoned fields carry precision 4, scale 0 and a
    ''' default of 0. The string is shared and read-only, so every instance reads the same text.
    ''' </summary>
    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
"<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIG0003L.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIG0003L.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIG0003L.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & _
"  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & _
"    <xs:complexType>" & vbCrLf & _
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
"        <xs:element name=""IG0000P1"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IG0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IG0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IG0000P1_key&quot; msprop:formatID=&quot;WgLg+P4/UQIQGv83/0nhPO3mTXA=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IG0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IGSKOL&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IG0000P1"">" & vbCrLf & _
"          <xs:complexType>" & vbCrLf & _
"            <xs:sequence>" & vbCrLf & _
"              <xs:element name=""IGGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""31"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""IGGATS"" msprop:length=""10"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""          "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""10"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""IGNUMF"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""4"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""IGNUMT"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""4"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""IGFLOK"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""1"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""IGHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""IGSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""4"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""IGLEIK"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""IGSKOL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""IGKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""IGKOD1"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""IGKOD2"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""IGKOD3"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""IGKOD4"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"            </xs:sequence>" & vbCrLf & _
"          </xs:complexType>" & vbCrLf & _
"        </xs:element>" & vbCrLf & _
"      </xs:choice>" & vbCrLf & _
"    </xs:complexType>" & vbCrLf & _
"  </xs:element>" & vbCrLf & _
"</xs:schema>"
End Class
End Namespace
