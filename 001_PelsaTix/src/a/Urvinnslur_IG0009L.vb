' Defines a typed DataGate dataset for one record format, IG0000P1, whose fourteen fields are
' exposed as typed properties over a data row. Initialize parses the embedded XML schema into this
' dataset's tables, then calls InitializeFormats, which wraps the resulting IG0000P1 table in the
' IG0000P1Record accessor, so the schema must be read before that wrapper is built. Each property
' reads or writes a fixed column ordinal that must match the field order in the schema string. A
' nested Key class describes a two-field key, IGKJOR then IGGATA, built from its own schema, which
' is parsed once and shared by all key instances.
Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports System.IO
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace DataBuffers
''' <summary>
''' Marked Serializable so the dataset can pass through .NET serialization; the protected
''' constructor below is the matching entry point for rebuilding it. The ToolboxItem attribute keeps
''' it out of the designer toolbox.
''' </summary>
<System.Serializable()>
<ToolboxItem(False)>
Public Class Urvinnslur_IG0009L
  Inherits AdgDataSet

  ''' <summary>
  ''' Schema for the whole dataset, declaring one table, IG0000P1, with columns in the order the
  ''' properties index them, from IGGATA at 0 to IGKOD4 at 13. Char fields carry a maxLength and a
  ''' blank default of full width, for example 31 spaces for IGGATA. Zoned fields are xs:decimal
  ''' with precision 4, scale 0 and default 0. The msprop:key attribute holds the key schema as
  ''' escaped XML, the same text the Key class parses. Changing a field's position here without
  ''' moving the matching Row.Item ordinal breaks the property mapping.
  ''' </summary>
  Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf + "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIG0009L.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIG0009L.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIG0009L.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf + "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf + "    <xs:complexType>" & vbCrLf + "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf + "        <xs:element name=""IG0000P1"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IG0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IG0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IG0000P1_key&quot; msprop:formatID=&quot;WgLg+P4/UQIQGv83/0nhPO3mTXA=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IG0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IGKJOR&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IGGATA&quot; msprop:length=&quot;31&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;                               &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;31&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IG0000P1"">" & vbCrLf + "          <xs:complexType>" & vbCrLf + "            <xs:sequence>" & vbCrLf + "              <xs:element name=""IGGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf + "                <xs:simpleType>" & vbCrLf + "                  <xs:restriction base=""xs:string"">" & vbCrLf + "                    <xs:maxLength value=""31"" />" & vbCrLf + "                  </xs:restriction>" & vbCrLf + "                </xs:simpleType>" & vbCrLf + "              </xs:element>" & vbCrLf + "              <xs:element name=""IGGATS"" msprop:length=""10"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""          "">" & vbCrLf + "                <xs:simpleType>" & vbCrLf + "                  <xs:restriction base=""xs:string"">" & vbCrLf + "                    <xs:maxLength value=""10"" />" & vbCrLf + "                  </xs:restriction>" & vbCrLf + "                </xs:simpleType>" & vbCrLf + "              </xs:element>" & vbCrLf + "              <xs:element name=""IGNUMF"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf + "                <xs:simpleType>" & vbCrLf + "                  <xs:restriction base=""xs:string"">" & vbCrLf + "                    <xs:maxLength value=""4"" />" & vbCrLf + "                  </xs:restriction>" & vbCrLf + "                </xs:simpleType>" & vbCrLf + "              </xs:element>" & vbCrLf + "              <xs:element name=""IGNUMT"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf + "                <xs:simpleType>" & vbCrLf + "                  <xs:restriction base=""xs:string"">" & vbCrLf + "                    <xs:maxLength value=""4"" />" & vbCrLf + "                  </xs:restriction>" & vbCrLf + "                </xs:simpleType>" & vbCrLf + "              </xs:element>" & vbCrLf + "              <xs:element name=""IGFLOK"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & vbCrLf + "                <xs:simpleType>" & vbCrLf + "                  <xs:restriction base=""xs:string"">" & vbCrLf + "                    <xs:maxLength value=""1"" />" & vbCrLf + "                  </xs:restriction>" & vbCrLf + "                </xs:simpleType>" & vbCrLf + "              </xs:element>" & vbCrLf + "              <xs:element name=""IGHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf + "              <xs:element name=""IGSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf + "                <xs:simpleType>" & vbCrLf + "                  <xs:restriction base=""xs:string"">" & vbCrLf + "                    <xs:maxLength value=""4"" />" & vbCrLf + "                  </xs:restriction>" & vbCrLf + "                </xs:simpleType>" & vbCrLf + "              </xs:element>" & vbCrLf + "              <xs:element name=""IGLEIK"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf + "              <xs:element name=""IGSKOL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf + "              <xs:element name=""IGKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf + "              <xs:element name=""IGKOD1"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf + "              <xs:element name=""IGKOD2"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf + "              <xs:element name=""IGKOD3"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf + "              <xs:element name=""IGKOD4"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf + "            </xs:sequence>" & vbCrLf + "          </xs:complexType>" & vbCrLf + "        </xs:element>" & vbCrLf + "      </xs:choice>" & vbCrLf + "    </xs:complexType>" & vbCrLf + "  </xs:element>" & vbCrLf + "</xs:schema>"

  ''' <summary>
  ''' Accessor for the IG0000P1 table, assigned only by InitializeFormats, so it stays Nothing until
  ''' that method has run.
  ''' </summary>
  Public IG0000P1Record As Urvinnslur_IG0009L.IG0000P1

  Public Sub New()
    ' Only names the dataset; no schema or tables exist yet, since the schema is loaded in
    ' Initialize.
    MyBase.New("Urvinnslur_IG0009L")
  End Sub

  ''' <summary>
  ''' Deserialization constructor that DataSet's ISerializable contract requires on a Serializable
  ''' subclass; without it, rebuilding a serialized instance fails because no matching constructor
  ''' is found.
  ''' </summary>
  Protected Sub New(e As System.Runtime.Serialization.SerializationInfo, i As System.Runtime.Serialization.StreamingContext)
    MyBase.New(e, i)
  End Sub

  Public Overrides Sub InitializeFormats()
    ' Looks up the table by the name declared in xmlStr. If the schema has not been read, the
    ' Tables lookup by name returns Nothing, and the wrapper is built over no table.
    IG0000P1Record = New IG0000P1(Me.Tables("IG0000P1"), Me)
  End Sub

  Public Overrides Sub Initialize()
    ' The schema text comes from the in-memory string, so loading it involves no file or network
    ' access.
    Dim sr = New System.IO.StringReader(xmlStr)
    ' Must come before InitializeFormats, which depends on the IG0000P1 table that this call
    ' creates.
    ReadXmlSchema(sr)
    InitializeFormats()
  End Sub

  ''' <summary>
  ''' Typed view of one IG0000P1 record. Every property is a thin cast over Row.Item at a fixed
  ''' ordinal, so reads and writes go straight to the Row supplied by the AdgTable base.
  ''' </summary>
  <System.Serializable()>
  Public Class IG0000P1
    Inherits AdgTable

    ''' <summary>
    ''' Receives the table and owning dataset in the form InitializeFormats passes them.
    ''' </summary>
    Public Sub New(e As System.Data.DataTable, i As AdgDataSet)
      MyBase.New(e, i)
    End Sub

    ''' <summary>
    ''' Column 0, up to 31 characters. The getter's CType throws InvalidCastException if the cell
    ''' holds DBNull. The schema default of 31 blanks keeps new rows from starting null.
    ''' </summary>
    <ASNA.DataGate.Client.DirectionAttribute(6)>
    <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)>
    <ASNA.DataGate.Client.VectorLengthAttribute(31)>
    Public Property IGGATA() As String
      Get
        Return CType(Row.Item(0),String)
      End Get
      Set
        ' A string longer than the column's MaxLength of 31, taken from the schema's maxLength, is
        ' rejected by the DataRow with an ArgumentException. Shorter strings are stored as given,
        ' without padding to 31.
        Row.Item(0) = value
      End Set
    End Property

    ''' <summary>
    ''' Column 1, up to 10 characters. Its attributes are listed in a different order from the other
    ''' fields, which has no effect.
    ''' </summary>
    <ASNA.DataGate.Client.VectorLengthAttribute(10)>
    <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)>
    <ASNA.DataGate.Client.DirectionAttribute(6)>
    Public Property IGGATS() As String
      Get
        Return CType(Row.Item(1),String)
      End Get
      Set
        Row.Item(1) = value
      End Set
    End Property

    ''' <summary>
    ''' Column 2, up to 4 characters, defaulting to four blanks.
    ''' </summary>
    <ASNA.DataGate.Client.DirectionAttribute(6)>
    <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)>
    <ASNA.DataGate.Client.VectorLengthAttribute(4)>
    Public Property IGNUMF() As String
      Get
        Return CType(Row.Item(2),String)
      End Get
      Set
        Row.Item(2) = value
      End Set
    End Property

    ''' <summary>
    ''' Column 3, up to 4 characters, defaulting to four blanks.
    ''' </summary>
    <ASNA.DataGate.Client.DirectionAttribute(6)>
    <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)>
    <ASNA.DataGate.Client.VectorLengthAttribute(4)>
    Public Property IGNUMT() As String
      Get
        Return CType(Row.Item(3),String)
      End Get
      Set
        Row.Item(3) = value
      End Set
    End Property

    ''' <summary>
    ''' Column 4, a single character whose default is one blank. An empty string is still accepted
    ''' by the cell.
    ''' </summary>
    <ASNA.DataGate.Client.DirectionAttribute(6)>
    <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)>
    <ASNA.DataGate.Client.VectorLengthAttribute(1)>
    Public Property IGFLOK() As String
      Get
        Return CType(Row.Item(4),String)
      End Get
      Set
        Row.Item(4) = value
      End Set
    End Property

    ''' <summary>
    ''' Column 5, a zoned number with 4 digits and scale 0, so it holds whole values such as 1234.
    ''' The default is 0, and the getter converts the stored cell with CType.
    ''' </summary>
    <ASNA.DataGate.Client.DirectionAttribute(6)>
    <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)>
    <ASNA.DataGate.Client.FixedDecimalAttribute(4,0)>
    Public Property IGHVER() As Decimal
      Get
        Return CType(Row.Item(5),Decimal)
      End Get
      Set
        ' The cell accepts any Decimal. The 4,0 format is declared through the attributes and
        ' schema properties for the DataGate layer, so a value such as 12345 or 1.5 does not fit
        ' that declared format.
        Row.Item(5) = value
      End Set
    End Property

    ''' <summary>
    ''' Column 6, up to 4 characters. It sits between zoned fields, which is why the ordinals do not
    ''' group by type.
    ''' </summary>
    <ASNA.DataGate.Client.DirectionAttribute(6)>
    <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)>
    <ASNA.DataGate.Client.VectorLengthAttribute(4)>
    Public Property IGSTGR() As String
      Get
        Return CType(Row.Item(6),String)
      End Get
      Set
        Row.Item(6) = value
      End Set
    End Property

    ''' <summary>
    ''' Column 7, a zoned 4,0 number with default 0.
    ''' </summary>
    <ASNA.DataGate.Client.DirectionAttribute(6)>
    <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)>
    <ASNA.DataGate.Client.FixedDecimalAttribute(4,0)>
    Public Property IGLEIK() As Decimal
      Get
        Return CType(Row.Item(7),Decimal)
      End Get
      Set
        Row.Item(7) = value
      End Set
    End Property

    ''' <summary>
    ''' Column 8, a zoned 4,0 number with default 0.
    ''' </summary>
    <ASNA.DataGate.Client.DirectionAttribute(6)>
    <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)>
    <ASNA.DataGate.Client.FixedDecimalAttribute(4,0)>
    Public Property IGSKOL() As Decimal
      Get
        Return CType(Row.Item(8),Decimal)
      End Get
      Set
        Row.Item(8) = value
      End Set
    End Property

    ''' <summary>
    ''' Column 9 in the record but column 0 in Key, where it is the leading key field.
    ''' </summary>
    <ASNA.DataGate.Client.DirectionAttribute(6)>
    <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)>
    <ASNA.DataGate.Client.FixedDecimalAttribute(4,0)>
    Public Property IGKJOR() As Decimal
      Get
        Return CType(Row.Item(9),Decimal)
      End Get
      Set
        Row.Item(9) = value
      End Set
    End Property

    ''' <summary>
    ''' Column 10, first of four consecutive zoned 4,0 fields that run through ordinal 13.
    ''' </summary>
    <ASNA.DataGate.Client.DirectionAttribute(6)>
    <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)>
    <ASNA.DataGate.Client.FixedDecimalAttribute(4,0)>
    Public Property IGKOD1() As Decimal
      Get
        Return CType(Row.Item(10),Decimal)
      End Get
      Set
        Row.Item(10) = value
      End Set
    End Property

    ''' <summary>
    ''' Column 11, a zoned 4,0 number with default 0.
    ''' </summary>
    <ASNA.DataGate.Client.DirectionAttribute(6)>
    <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)>
    <ASNA.DataGate.Client.FixedDecimalAttribute(4,0)>
    Public Property IGKOD2() As Decimal
      Get
        Return CType(Row.Item(11),Decimal)
      End Get
      Set
        Row.Item(11) = value
      End Set
    End Property

    ''' <summary>
    ''' Column 12, a zoned 4,0 number with default 0.
    ''' </summary>
    <ASNA.DataGate.Client.DirectionAttribute(6)>
    <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)>
    <ASNA.DataGate.Client.FixedDecimalAttribute(4,0)>
    Public Property IGKOD3() As Decimal
      Get
        Return CType(Row.Item(12),Decimal)
      End Get
      Set
        Row.Item(12) = value
      End Set
    End Property

    ''' <summary>
    ''' Column 13, the last column. A new field would go after it, in both the schema and the
    ''' ordinals.
    ''' </summary>
    <ASNA.DataGate.Client.DirectionAttribute(6)>
    <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)>
    <ASNA.DataGate.Client.FixedDecimalAttribute(4,0)>
    Public Property IGKOD4() As Decimal
      Get
        Return CType(Row.Item(13),Decimal)
      End Get
      Set
        Row.Item(13) = value
      End Set
    End Property

    ''' <summary>
    ''' Key row for IG0000P1, with IGKJOR first and IGGATA second. Its ordinals differ from the
    ''' record's, with IGGATA at 1 here but 0 in the record, so values must be copied between them
    ''' by property name, not by index.
    ''' </summary>
    <System.Serializable()>
    Public Class Key
      Inherits AdgKeyTable

      ''' <summary>
      ''' Shared by every Key instance. The shared constructor fills it once, and the only instance
      ''' constructor passes this same table to the base.
      ''' </summary>
      Private Shared keyFormat As System.Data.DataTable

      ''' <summary>
      ''' Runs once, before the first Key is created or keyFormat is used, so the key schema text is
      ''' parsed only once per application domain.
      ''' </summary>
      Shared Sub New()
        Dim keyDS = New System.Data.DataSet("IG0000P1_key")
        ' Same key schema as the escaped msprop:key text in xmlStr, so the two must be changed
        ' together to stay consistent.
        keyDS.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf + "<xs:schema id=""IG0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf + "  <xs:element name=""IG0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf + "    <xs:complexType>" & vbCrLf + "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf + "        <xs:element name=""IG0000P1_key"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:format=""IG0000P1"">" & vbCrLf + "          <xs:complexType>" & vbCrLf + "            <xs:sequence>" & vbCrLf + "              <xs:element name=""IGKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf + "              <xs:element name=""IGGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf + "                <xs:simpleType>" & vbCrLf + "                  <xs:restriction base=""xs:string"">" & vbCrLf + "                    <xs:maxLength value=""31"" />" & vbCrLf + "                  </xs:restriction>" & vbCrLf + "                </xs:simpleType>" & vbCrLf + "              </xs:element>" & vbCrLf + "            </xs:sequence>" & vbCrLf + "          </xs:complexType>" & vbCrLf + "        </xs:element>" & vbCrLf + "      </xs:choice>" & vbCrLf + "    </xs:complexType>" & vbCrLf + "  </xs:element>" & vbCrLf + "</xs:schema>"))
        ' Tables(0) is the single table, IG0000P1_key, that this schema declares.
        keyFormat = keyDS.Tables(0)
      End Sub

      Public Sub New()
        ' Builds each key on the shared keyFormat table, which holds IGKJOR before IGGATA.
        MyBase.New(keyFormat)
      End Sub

      ''' <summary>
      ''' Key column 0, a zoned 4,0 number with default 0.
      ''' </summary>
      <ASNA.DataGate.Client.DirectionAttribute(6)>
      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)>
      <ASNA.DataGate.Client.FixedDecimalAttribute(4,0)>
      Public Property IGKJOR() As Decimal
        Get
          Return CType(Row.Item(0),Decimal)
        End Get
        Set
          Row.Item(0) = value
        End Set
      End Property

      ''' <summary>
      ''' Key column 1, up to 31 characters and defaulting to 31 blanks. A longer string is rejected
      ''' just as in the record's IGGATA.
      ''' </summary>
      <ASNA.DataGate.Client.DirectionAttribute(6)>
      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)>
      <ASNA.DataGate.Client.VectorLengthAttribute(31)>
      Public Property IGGATA() As String
        Get
          Return CType(Row.Item(1),String)
        End Get
        Set
          Row.Item(1) = value
        End Set
      End Property

    End Class

  End Class

End Class
End Namespace
