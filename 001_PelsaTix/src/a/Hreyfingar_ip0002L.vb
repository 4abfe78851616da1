' Typed buffer over one DataGate record format, IP0000P1, with thirteen fields, plus a separate
' four-field key buffer for the same format. Initialize reads the embedded XML schema into the
' data set and then InitializeFormats wraps the resulting IP0000P1 table in an IP0000P1 object
' held in lx. That order matters, because the table exists only after the schema is read. Each
' property reads or writes one cell of the wrapper's Row by a fixed ordinal, so column positions
' in the schema and in the properties must stay in step. Key parses its own single-table schema
' once and shares the result with every Key instance.
Option Strict Off
Option Explicit On

Imports System.Data
Imports ASNA.DataGate.Common
Imports ASNA.DataGate.Client

Namespace PelsaTix.FileBuffers
''' <summary>
''' The Serializable attribute goes with the protected deserialization constructor below;
''' ToolboxItem(false) keeps the class out of the designer toolbox.
''' </summary>
<System.SerializableAttribute(), _
System.ComponentModel.ToolboxItem(false)> _
Public Class Hreyfingar_ip0002L
   Inherits AdgDataSet

   ''' <summary>
   ''' Stays Nothing until InitializeFormats runs; each later call to InitializeFormats builds a new
   ''' wrapper and replaces the old one.
   ''' </summary>
   Public lx As Hreyfingar_ip0002L.IP0000P1

   Public Sub New()
      ' Nothing here reads the schema or sets lx; Initialize does both.
      MyBase.New("Hreyfingar_ip0002L")
   End Sub

   ''' <summary>
   ''' The runtime uses this constructor to restore a Serializable object from SerializationInfo.
   ''' Both arguments go unchanged to the base, which does the restoring, and no field of this
   ''' class, lx included, is set here.
   ''' </summary>
   Protected Sub New(ByVal e As System.Runtime.Serialization.SerializationInfo, ByVal i As System.Runtime.Serialization.StreamingContext)
      MyBase.New(e, i)
   End Sub

   ''' <summary>
   ''' Looks the table up by name, so the schema must already be loaded; otherwise there is no
   ''' IP0000P1 table for the wrapper to bind to.
   ''' </summary>
   Public Overrides Sub InitializeFormats()
      '
      ' The table initialization code
      '
      lx = New IP0000P1(Tables("IP0000P1"), Me)
   End Sub

   Public Overrides Sub Initialize()
      ' Schema first: swapping these two calls would make InitializeFormats look for a table that
      ' does not exist yet.
      ReadXmlSchema(New IO.StringReader(xmlStr))
      InitializeFormats()
   End Sub

#Region "Format content XML string"
   ''' <summary>
   ''' Defines one table, IP0000P1, with thirteen columns in the order IPKTAL, IPHEIM, IPPONR,
   ''' IPSVFE, IPSVFV, IPSTGR, IPBRAA, IPBRMM, IPBRDD, IPTEGU, IPSTAA, IPSTMM, IPSTDD. That order
   ''' gives the ordinals 0 to 12 used by the IP0000P1 properties. Char columns default to spaces
   ''' filling their length and carry a matching maxLength, and Zoned columns default to 0. The
   ''' msprop:key attribute embeds, XML-escaped, the same four-column key schema that Key reads.
   ''' </summary>
   Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>
<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/ibfil%2Fip0002L.xsd"" xmlns:mstns=""http://www.tempuri.org/ibfil%2Fip0002L.xsd"" xmlns=""http://www.tempuri.org/ibfil%2Fip0002L.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">
  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">
    <xs:complexType>
      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">
        <xs:element name=""IP0000P1"" msprop:formatID=""ChuYJmsLT8oDP7RE+rGflEuvb6k="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IP0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IP0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IP0000P1_key&quot; msprop:formatID=&quot;ChuYJmsLT8oDP7RE+rGflEuvb6k=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IP0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPBRAA&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPBRMM&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;2&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPBRDD&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;2&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPKTAL&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;10&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IP0000P1"">
          <xs:complexType>
            <xs:sequence>
              <xs:element name=""IPKTAL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""IPHEIM"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""21"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""IPPONR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""3"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""IPSVFE"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""4"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""IPSVFV"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""4"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""IPSTGR"" msprop:length=""8"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""        "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""8"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""IPBRAA"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""IPBRMM"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""IPBRDD"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""IPTEGU"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""1"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""IPSTAA"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""IPSTMM"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""IPSTDD"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />
            </xs:sequence>
          </xs:complexType>
        </xs:element>
      </xs:choice>
    </xs:complexType>
  </xs:element>
</xs:schema>"
#End Region

#Region "TableDefinition: IP0000P1"
   ''' <summary>
   ''' Exposes a DataTable of the data set through typed properties on its Row. The attributes on
   ''' each property repeat the type, the length or precision and scale, and the direction given for
   ''' that column in xmlStr.
   ''' </summary>
   <System.SerializableAttribute()>
   Public Class IP0000P1
      Inherits AdgTable

      ''' <summary>
      ''' InitializeFormats passes Tables("IP0000P1") and the owning data set, and both go straight
      ''' to the base.
      ''' </summary>
      Public Sub New(ByVal t As DataTable, ByVal ds As AdgDataSet)
         MyBase.New(t, ds)
      End Sub

      ''' <summary>
      ''' Column 0. Precision 10 and scale 0 mean the declared format holds whole numbers of up to
      ''' ten digits, for example 9999999999. The setter itself neither rounds nor range-checks the
      ''' Decimal it stores.
      ''' </summary>
      <FieldTypeAttribute(DataTypes.Zoned), _
             FixedDecimalAttribute(10, 0), _
             DirectionAttribute(6)> _
      Public Property IPKTAL() As Decimal
         Get
            ' DirectCast needs the cell to already hold a Decimal; a DBNull cell makes it throw
            ' InvalidCastException rather than return 0.
            Return DirectCast(Row.Item(0), System.Decimal)
         End Get
         Set(ByVal value As Decimal)
            Row.Item(0) = value
         End Set
      End Property

      ''' <summary>
      ''' Column 1 holds a 21-character field whose schema default is 21 spaces. This code stores
      ''' and returns values as given, with no padding or trimming.
      ''' </summary>
      <FieldTypeAttribute(DataTypes.Char), _
             VectorLengthAttribute(21), _
             DirectionAttribute(6)> _
      Public Property IPHEIM() As String
         Get
            ' DirectCast to String also throws on a DBNull cell.
            Return DirectCast(Row.Item(1), System.String)
         End Get
         Set(ByVal value As String)
            Row.Item(1) = value
         End Set
      End Property

      ''' <summary>
      ''' Column 2; three digits with scale 0, so the declared format holds values up to 999.
      ''' </summary>
      <FieldTypeAttribute(DataTypes.Zoned), _
             FixedDecimalAttribute(3, 0), _
             DirectionAttribute(6)> _
      Public Property IPPONR() As Decimal
         Get
            Return DirectCast(Row.Item(2), System.Decimal)
         End Get
         Set(ByVal value As Decimal)
            Row.Item(2) = value
         End Set
      End Property

      ''' <summary>
      ''' Column 3, four characters wide, with a default of four spaces.
      ''' </summary>
      <FieldTypeAttribute(DataTypes.Char), _
             VectorLengthAttribute(4), _
             DirectionAttribute(6)> _
      Public Property IPSVFE() As String
         Get
            Return DirectCast(Row.Item(3), System.String)
         End Get
         Set(ByVal value As String)
            Row.Item(3) = value
         End Set
      End Property

      ''' <summary>
      ''' Column 4 has the same width and default as IPSVFE but is a separate cell, so setting one
      ''' leaves the other untouched.
      ''' </summary>
      <FieldTypeAttribute(DataTypes.Char), _
             VectorLengthAttribute(4), _
             DirectionAttribute(6)> _
      Public Property IPSVFV() As String
         Get
            Return DirectCast(Row.Item(4), System.String)
         End Get
         Set(ByVal value As String)
            Row.Item(4) = value
         End Set
      End Property

      ''' <summary>
      ''' Column 5, eight characters, with a default of eight spaces.
      ''' </summary>
      <FieldTypeAttribute(DataTypes.Char), _
             VectorLengthAttribute(8), _
             DirectionAttribute(6)> _
      Public Property IPSTGR() As String
         Get
            Return DirectCast(Row.Item(5), System.String)
         End Get
         Set(ByVal value As String)
            Row.Item(5) = value
         End Set
      End Property

      ''' <summary>
      ''' This field is column 6 here but column 0 in Key. The same field sits at different ordinals
      ''' in the two buffers, so copying between them must go by property name, not by index.
      ''' </summary>
      <FieldTypeAttribute(DataTypes.Zoned), _
             FixedDecimalAttribute(4, 0), _
             DirectionAttribute(6)> _
      Public Property IPBRAA() As Decimal
         Get
            Return DirectCast(Row.Item(6), System.Decimal)
         End Get
         Set(ByVal value As Decimal)
            Row.Item(6) = value
         End Set
      End Property

      ''' <summary>
      ''' Column 7 here, two digits; the same field is ordinal 1 in Key.
      ''' </summary>
      <FieldTypeAttribute(DataTypes.Zoned), _
             FixedDecimalAttribute(2, 0), _
             DirectionAttribute(6)> _
      Public Property IPBRMM() As Decimal
         Get
            Return DirectCast(Row.Item(7), System.Decimal)
         End Get
         Set(ByVal value As Decimal)
            Row.Item(7) = value
         End Set
      End Property

      ''' <summary>
      ''' Column 8 here, two digits; the same field is ordinal 2 in Key. With IPBRAA, IPBRMM and
      ''' IPKTAL it completes the four key fields.
      ''' </summary>
      <FieldTypeAttribute(DataTypes.Zoned), _
             FixedDecimalAttribute(2, 0), _
             DirectionAttribute(6)> _
      Public Property IPBRDD() As Decimal
         Get
            Return DirectCast(Row.Item(8), System.Decimal)
         End Get
         Set(ByVal value As Decimal)
            Row.Item(8) = value
         End Set
      End Property

      ''' <summary>
      ''' Column 9, a single character whose default is one space.
      ''' </summary>
      <FieldTypeAttribute(DataTypes.Char), _
             VectorLengthAttribute(1), _
             DirectionAttribute(6)> _
      Public Property IPTEGU() As String
         Get
            Return DirectCast(Row.Item(9), System.String)
         End Get
         Set(ByVal value As String)
            Row.Item(9) = value
         End Set
      End Property

      ''' <summary>
      ''' Column 10 has four digits and scale 0, the same shape as IPBRAA, but it is not one of the
      ''' key fields.
      ''' </summary>
      <FieldTypeAttribute(DataTypes.Zoned), _
             FixedDecimalAttribute(4, 0), _
             DirectionAttribute(6)> _
      Public Property IPSTAA() As Decimal
         Get
            Return DirectCast(Row.Item(10), System.Decimal)
         End Get
         Set(ByVal value As Decimal)
            Row.Item(10) = value
         End Set
      End Property

      ''' <summary>
      ''' Column 11, two digits with scale 0.
      ''' </summary>
      <FieldTypeAttribute(DataTypes.Zoned), _
             FixedDecimalAttribute(2, 0), _
             DirectionAttribute(6)> _
      Public Property IPSTMM() As Decimal
         Get
            Return DirectCast(Row.Item(11), System.Decimal)
         End Get
         Set(ByVal value As Decimal)
            Row.Item(11) = value
         End Set
      End Property

      ''' <summary>
      ''' Column 12 is the highest ordinal used by any property in this wrapper.
      ''' </summary>
      <FieldTypeAttribute(DataTypes.Zoned), _
             FixedDecimalAttribute(2, 0), _
             DirectionAttribute(6)> _
      Public Property IPSTDD() As Decimal
         Get
            Return DirectCast(Row.Item(12), System.Decimal)
         End Get
         Set(ByVal value As Decimal)
            Row.Item(12) = value
         End Set
      End Property

      ''' <summary>
      ''' Separate buffer for the four key fields, ordered IPBRAA, IPBRMM, IPBRDD, IPKTAL. It is
      ''' built on its own table rather than on one from the data set.
      ''' </summary>
      <System.SerializableAttribute()>
      Public Class Key
         Inherits AdgKeyTable

         ''' <summary>
         ''' Filled once by the shared constructor and then passed to every Key instance, so every
         ''' instance starts from the same DataTable object.
         ''' </summary>
         Private Shared keyFormat As DataTable

         ''' <summary>
         ''' Runs once, before the first Key is created or a shared member is first used, so
         ''' keyFormat is set before any instance constructor reads it.
         ''' </summary>
         Shared Sub New()
            ' The DataSet only serves to parse the schema; the code keeps just its first table.
            Dim ds As New DataSet("IP0000P1_key")
            ds.ReadXmlSchema(New IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>
<xs:schema id=""IP0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">
  <xs:element name=""IP0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">
    <xs:complexType>
      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">
        <xs:element name=""IP0000P1_key"" msprop:formatID=""ChuYJmsLT8oDP7RE+rGflEuvb6k="" msprop:iFormat=""0"" msprop:format=""IP0000P1"">
          <xs:complexType>
            <xs:sequence>
              <xs:element name=""IPBRAA"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""IPBRMM"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""IPBRDD"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""IPKTAL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />
            </xs:sequence>
          </xs:complexType>
        </xs:element>
      </xs:choice>
    </xs:complexType>
  </xs:element>
</xs:schema>"))
            ' Tables(0) is the single table the key schema defines, IP0000P1_key.
            keyFormat = ds.Tables(0)
         End Sub

         Public Sub New()
            ' Passes the shared key table; the base decides how it is used.
            MyBase.New(keyFormat)
         End Sub

         ''' <summary>
         ''' Ordinal 0 in the key versus 6 in the record. For example, copying a record's IPBRAA
         ''' means reading record Row.Item(6) and writing key Row.Item(0).
         ''' </summary>
         <FieldTypeAttribute(DataTypes.Zoned), _
                FixedDecimalAttribute(4, 0), _
                DirectionAttribute(6)> _
         Public Property IPBRAA() As Decimal
            Get
               Return DirectCast(Row.Item(0), System.Decimal)
            End Get
            Set(ByVal value As Decimal)
               Row.Item(0) = value
            End Set
         End Property

         ''' <summary>
         ''' Ordinal 1 in the key, 7 in the record.
         ''' </summary>
         <FieldTypeAttribute(DataTypes.Zoned), _
                FixedDecimalAttribute(2, 0), _
                DirectionAttribute(6)> _
         Public Property IPBRMM() As Decimal
            Get
               Return DirectCast(Row.Item(1), System.Decimal)
            End Get
            Set(ByVal value As Decimal)
               Row.Item(1) = value
            End Set
         End Property

         ''' <summary>
         ''' Ordinal 2 in the key, 8 in the record.
         ''' </summary>
         <FieldTypeAttribute(DataTypes.Zoned), _
                FixedDecimalAttribute(2, 0), _
                DirectionAttribute(6)> _
         Public Property IPBRDD() As Decimal
            Get
               Return DirectCast(Row.Item(2), System.Decimal)
            End Get
            Set(ByVal value As Decimal)
               Row.Item(2) = value
            End Set
         End Property

         ''' <summary>
         ''' IPKTAL comes last in the key, at ordinal 3, although it is first in the record, at
         ''' ordinal 0. The key's field order follows its own schema, not the record's.
         ''' </summary>
         <FieldTypeAttribute(DataTypes.Zoned), _
                FixedDecimalAttribute(10, 0), _
                DirectionAttribute(6)> _
         Public Property IPKTAL() As Decimal
            Get
               ' As in the record buffer, a DBNull cell makes this cast throw
               ' InvalidCastException.
               Return DirectCast(Row.Item(3), System.Decimal)
            End Get
            Set(ByVal value As Decimal)
               Row.Item(3) = value
            End Set
         End Property

      End Class
   End Class
#End Region

End Class
End Namespace
