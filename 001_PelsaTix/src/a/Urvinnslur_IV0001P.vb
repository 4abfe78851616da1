' Defines a typed ASNA DataGate data set for one record format, IV0001P1, whose layout is carried
' as an XML schema string. Initialize loads that schema into the data set and then calls
' InitializeFormats, which wraps the resulting IV0001P1 table in the nested IV0001P1 class and
' stores it in asg. Callers read and write the twelve fields through that wrapper's properties,
' each bound to a fixed column position. They build lookups with the nested Key class, whose two
' fields mirror the key schema embedded in the format.
Imports System.ComponentModel
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace a
''' <summary>
''' Serializable lets the data set travel through .NET serialization, and ToolboxItem(False) keeps
''' it out of the designer toolbox.
''' </summary>
<Serializable(), ToolboxItem(False)> Public Class Urvinnslur_IV0001P : Inherits AdgDataSet

    ''' <summary>
    ''' Element order in this schema fixes the column ordinals that the wrapper properties use, so
    ''' reordering elements means renumbering every Row.Item index. Char fields default to blanks
    ''' filling their full length, for example 31 spaces for IVGATA, and decimals default to 0. The
    ''' escaped msprop:key attribute holds the same two-field key schema that Key parses.
    ''' </summary>
    Public Shared ReadOnly xmlStr As String =
"<?xml version=""1.0"" encoding=""utf-16""?>
<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIV0001P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIV0001P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIV0001P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">
  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">
    <xs:complexType>
      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">
        <xs:element name=""IV0001P1"" msprop:formatID=""Bi83dBQj5uHyKM3nuFpeNo5bkTY="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IV0001P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IV0001P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IV0001P1_key&quot; msprop:formatID=&quot;Bi83dBQj5uHyKM3nuFpeNo5bkTY=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IV0001P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IVSTGR&quot; msprop:length=&quot;4&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;    &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;4&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IVFART&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IV0001P1"">
          <xs:complexType>
            <xs:sequence>
              <xs:element name=""IVADG"" msprop:length=""3"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""   "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""3"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""IVHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""IVFJOL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""IVSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""4"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""IVGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""31"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""IVFART"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""IVKTAL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""IVNAFN"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""31"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""IVHEIM"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""21"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""IVIBUD"" msprop:length=""7"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""       "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""7"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""IVKYN"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""1"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""IVFJOLSK"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />
            </xs:sequence>
          </xs:complexType>
        </xs:element>
      </xs:choice>
    </xs:complexType>
  </xs:element>
</xs:schema>"


    ''' <summary>
    ''' Passes the data set's fixed name to the base class.
    ''' </summary>
    Public Sub New()
        MyBase.New("Urvinnslur_IV0001P")
    End Sub

    ''' <summary>
    ''' Deserialization path; it only forwards the stored serialization data to the base class.
    ''' </summary>
    Protected Sub New(ByVal e As Runtime.Serialization.SerializationInfo, ByVal i As Runtime.Serialization.StreamingContext)
        MyBase.New(e, i)
    End Sub

    ''' <summary>
    ''' Needs the schema already loaded: the DataTableCollection name indexer returns Nothing for an
    ''' unknown table, so calling this first would wrap Nothing.
    ''' </summary>
    Public Overrides Sub InitializeFormats()
        asg = New IV0001P1(MyBase.Tables("IV0001P1"), Me)
    End Sub

    Public Overrides Sub Initialize()
        ' The schema must be read before InitializeFormats so that the IV0001P1 table exists when
        ' it is looked up by name.
        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        ' Each call builds a new wrapper and replaces whatever asg held before.
        InitializeFormats()
    End Sub

    ''' <summary>
    ''' Typed view over one row of the IV0001P1 table: every property reads or writes the base
    ''' class's current Row by ordinal, 0 through 11, in schema order.
    ''' </summary>
    <Serializable()> Public Class IV0001P1 : Inherits AdgTable

        ''' <summary>
        ''' Wraps an existing DataTable together with the data set that owns it.
        ''' </summary>
        Public Sub New(ByVal e As DataTable, ByVal i As AdgDataSet)
            MyBase.New(e, i)
        End Sub

        ''' <summary>
        ''' Column 0, three characters; VectorLength repeats the schema's length of 3.
        ''' </summary>
        <  VectorLength(3), FieldType(DataTypes.Char),
  Direction(6)> Public Property IVADG As String
            Get
                ' DirectCast needs the stored value to be a String, so a DBNull in the column
                ' raises InvalidCastException.
                Return DirectCast(Me.Row.Item(0), String)
            End Get
            Set
                ' ReadXmlSchema turns maxLength into the column's MaxLength, so a string longer
                ' than 3 characters is rejected by the DataTable with an exception.
                Me.Row.Item(0) = Value
            End Set
        End Property

        ''' <summary>
        ''' Zoned with precision 4 and scale 0 holds whole numbers of at most four digits, so
        ''' magnitudes up to 9999.
        ''' </summary>
        <  Direction(6),
  FixedDecimal(4, 0),
  FieldType(DataTypes.Zoned)> Public Property IVHVER As Decimal
            Get
                ' Same cast rule as the string fields: only a stored Decimal passes, and DBNull
                ' throws.
                Return DirectCast(Me.Row.Item(1), Decimal)
            End Get
            Set
                Me.Row.Item(1) = Value
            End Set
        End Property

        <  FixedDecimal(4, 0),
  Direction(6),
  FieldType(DataTypes.Zoned)> Public Property IVFJOL As Decimal
            Get
                Return DirectCast(Me.Row.Item(2), Decimal)
            End Get
            Set
                Me.Row.Item(2) = Value
            End Set
        End Property

        ''' <summary>
        ''' Column 3 in the row, but column 0 in Key, where it is the first key field.
        ''' </summary>
        <  Direction(6),
  VectorLength(4),
  FieldType(DataTypes.Char)> Public Property IVSTGR As String
            Get
                Return DirectCast(Me.Row.Item(3), String)
            End Get
            Set
                ' Limited to 4 characters by the column's MaxLength.
                Me.Row.Item(3) = Value
            End Set
        End Property

        ''' <summary>
        ''' Column 4, up to 31 characters, with a default of 31 blanks.
        ''' </summary>
        <  FieldType(DataTypes.Char),
  Direction(6),
  VectorLength(31)> Public Property IVGATA As String
            Get
                Return DirectCast(Me.Row.Item(4), String)
            End Get
            Set
                Me.Row.Item(4) = Value
            End Set
        End Property

        ''' <summary>
        ''' Column 5 in the row and the second key field, column 1, in Key.
        ''' </summary>
        <  FixedDecimal(4, 0),
  Direction(6),
  FieldType(DataTypes.Zoned)> Public Property IVFART As Decimal
            Get
                Return DirectCast(Me.Row.Item(5), Decimal)
            End Get
            Set
                Me.Row.Item(5) = Value
            End Set
        End Property

        ''' <summary>
        ''' Precision 10 with scale 0 allows whole numbers up to 9,999,999,999 in magnitude.
        ''' </summary>
        <  FixedDecimal(10, 0),
  Direction(6),
  FieldType(DataTypes.Zoned)> Public Property IVKTAL As Decimal
            Get
                Return DirectCast(Me.Row.Item(6), Decimal)
            End Get
            Set
                Me.Row.Item(6) = Value
            End Set
        End Property

        ''' <summary>
        ''' Column 7, up to 31 characters.
        ''' </summary>
        <  FieldType(DataTypes.Char),
  VectorLength(31),
  Direction(6)> Public Property IVNAFN As String
            Get
                Return DirectCast(Me.Row.Item(7), String)
            End Get
            Set
                Me.Row.Item(7) = Value
            End Set
        End Property

        ''' <summary>
        ''' Column 8, up to 21 characters.
        ''' </summary>
        <  FieldType(DataTypes.Char),
  Direction(6),
  VectorLength(21)> Public Property IVHEIM As String
            Get
                Return DirectCast(Me.Row.Item(8), String)
            End Get
            Set
                Me.Row.Item(8) = Value
            End Set
        End Property

        ''' <summary>
        ''' Column 9, up to 7 characters.
        ''' </summary>
        <  Direction(6),
  VectorLength(7),
  FieldType(DataTypes.Char)> Public Property IVIBUD As String
            Get
                Return DirectCast(Me.Row.Item(9), String)
            End Get
            Set
                Me.Row.Item(9) = Value
            End Set
        End Property

        ''' <summary>
        ''' Column 10, a single character whose default is one blank.
        ''' </summary>
        <  Direction(6),
  FieldType(DataTypes.Char),
  VectorLength(1)> Public Property IVKYN As String
            Get
                Return DirectCast(Me.Row.Item(10), String)
            End Get
            Set
                Me.Row.Item(10) = Value
            End Set
        End Property

        ''' <summary>
        ''' Packed decimal of 10 digits: ten digit nibbles plus one sign nibble make 11, which round
        ''' up to 6 bytes. The Zoned fields above take one byte per digit.
        ''' </summary>
        <  FixedDecimal(10, 0),
  Direction(6),
  FieldType(DataTypes.Packed)> Public Property IVFJOLSK As Decimal
            Get
                Return DirectCast(Me.Row.Item(11), Decimal)
            End Get
            Set
                Me.Row.Item(11) = Value
            End Set
        End Property

        ''' <summary>
        ''' Key record used for keyed access to IV0001P1, holding only IVSTGR and IVFART in that
        ''' order, as in the key schema inside xmlStr.
        ''' </summary>
        <Serializable()> Public Class Key : Inherits AdgKeyTable

            ''' <summary>
            ''' One DataTable shared by every Key instance and filled once by the shared
            ''' constructor.
            ''' </summary>
            Private Shared keyFormat As DataTable

            ''' <summary>
            ''' Runs once, before the first Key is created. It parses the key schema into a
            ''' throwaway DataSet and keeps its table.
            ''' </summary>
            Shared Sub New()
                Dim e As New DataSet("IV0001P1_key")
                e.ReadXmlSchema(New System.IO.StringReader(
"<?xml version=""1.0"" encoding=""utf-16""?>
<xs:schema id=""IV0001P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">
  <xs:element name=""IV0001P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">
    <xs:complexType>
      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">
        <xs:element name=""IV0001P1_key"" msprop:formatID=""Bi83dBQj5uHyKM3nuFpeNo5bkTY="" msprop:iFormat=""0"" msprop:format=""IV0001P1"">
          <xs:complexType>
            <xs:sequence>
              <xs:element name=""IVSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""4"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""IVFART"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />
            </xs:sequence>
          </xs:complexType>
        </xs:element>
      </xs:choice>
    </xs:complexType>
  </xs:element>
</xs:schema>"))
                ' The key schema defines a single table, so index 0 is IV0001P1_key.
                keyFormat = e.Tables(0)
            End Sub

            ''' <summary>
            ''' Every instance hands the same shared key layout to the base class.
            ''' </summary>
            Public Sub New()
                MyBase.New(keyFormat)
            End Sub

            ''' <summary>
            ''' Column 0 here, while the same field sits at column 3 in the full row. Key ordinals
            ''' follow the key schema, not the record schema.
            ''' </summary>
            <  FieldType(DataTypes.Char),
      Direction(6),
      VectorLength(4)> Public Property IVSTGR As String
                Get
                    ' Same cast rule as the row properties: DBNull throws InvalidCastException.
                    Return DirectCast(Me.Row.Item(0), String)
                End Get
                Set
                    Me.Row.Item(0) = Value
                End Set
            End Property

            ''' <summary>
            ''' Column 1 here versus column 5 in the full row; Zoned with four whole digits.
            ''' </summary>
            <  FixedDecimal(4, 0),
      FieldType(DataTypes.Zoned),
      Direction(6)> Public Property IVFART As Decimal
                Get
                    Return DirectCast(Me.Row.Item(1), Decimal)
                End Get
                Set
                    ' Writes into the key's own row, not into the table row.
                    Me.Row.Item(1) = Value
                End Set
            End Property

        End Class

    End Class

    ''' <summary>
    ''' Holds the wrapper for the IV0001P1 table. It stays Nothing until InitializeFormats runs,
    ''' either directly or through Initialize.
    ''' </summary>
    Public asg As IV0001P1
End Class
End Namespace
