Option Strict Off
Imports System
Imports ASNA.DataGate.Common
Imports ASNA.DataGate.Client

Namespace FileData
<Serializable(), System.ComponentModel.ToolboxItem(False)> _
Public Class Gotuskra_IG0000P
   Inherits AdgDataSet

   Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIG0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIG0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIG0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IG0000P1"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IG0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IG0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IG0000P1_key&quot; msprop:formatID=&quot;WgLg+P4/UQIQGv83/0nhPO3mTXA=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IG0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IGGATA&quot; msprop:length=&quot;31&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;                               &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;31&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IGNUMF&quot; msprop:length=&quot;4&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;    &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;4&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IG0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""IGGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""31"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IGGATS"" msprop:length=""10"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""          "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""10"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IGNUMF"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""4"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IGNUMT"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""4"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IGFLOK"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""1"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IGHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IGSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""4"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IGLEIK"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IGSKOL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IGKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IGKOD1"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IGKOD2"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IGKOD3"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IGKOD4"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"

   Public Record As IG0000P1

   Public Sub New()
      MyBase.New("Gotuskra_IG0000P")
   End Sub

   Protected Sub New(ByVal e As System.Runtime.Serialization.SerializationInfo, ByVal i As System.Runtime.Serialization.StreamingContext)
      MyBase.New(e, i)
   End Sub

   Public Overrides Sub InitializeFormats()
      Record = New IG0000P1(Tables("IG0000P1"), Me)
   End Sub

   Public Overrides Sub Initialize()
      ReadXmlSchema(New System.IO.StringReader(xmlStr))
      InitializeFormats()
   End Sub

   <Serializable()> _
   Public Class IG0000P1
      Inherits AdgTable

      Public Sub New(ByVal e As System.Data.DataTable, ByVal i As AdgDataSet)
         MyBase.New(e, i)
      End Sub

      <VectorLength(31), Direction(6), FieldType(DataTypes.Char)> _
      Public Property IGGATA() As String
         Get
            Return CType(Row(0), String)
         End Get
         Set(ByVal value As String)
            Row(0) = value
         End Set
      End Property

      <VectorLength(10), Direction(6), FieldType(DataTypes.Char)> _
      Public Property IGGATS() As String
         Get
            Return CType(Row(1), String)
         End Get
         Set(ByVal value As String)
            Row(1) = value
         End Set
      End Property

      <VectorLength(4), Direction(6), FieldType(DataTypes.Char)> _
      Public Property IGNUMF() As String
         Get
            Return CType(Row(2), String)
         End Get
         Set(ByVal value As String)
            Row(2) = value
         End Set
      End Property

      <VectorLength(4), Direction(6), FieldType(DataTypes.Char)> _
      Public Property IGNUMT() As String
         Get
            Return CType(Row(3), String)
         End Get
         Set(ByVal value As String)
            Row(3) = value
         End Set
      End Property

      <VectorLength(1), Direction(6), FieldType(DataTypes.Char)> _
      Public Property IGFLOK() As String
         Get
            Return CType(Row(4), String)
         End Get
         Set(ByVal value As String)
            Row(4) = value
         End Set
      End Property

      <FixedDecimal(4, 0), Direction(6), FieldType(DataTypes.Zoned)> _
      Public Property IGHVER() As Decimal
         Get
            Return CType(Row(5), Decimal)
         End Get
         Set(ByVal value As Decimal)
            Row(5) = value
         End Set
      End Property

      <VectorLength(4), Direction(6), FieldType(DataTypes.Char)> _
      Public Property IGSTGR() As String
         Get
            Return CType(Row(6), String)
         End Get
         Set(ByVal value As String)
            Row(6) = value
         End Set
      End Property

      <FixedDecimal(4, 0), Direction(6), FieldType(DataTypes.Zoned)> _
      Public Property IGLEIK() As Decimal
         Get
            Return CType(Row(7), Decimal)
         End Get
         Set(ByVal value As Decimal)
            Row(7) = value
         End Set
      End Property

      <FixedDecimal(4, 0), Direction(6), FieldType(DataTypes.Zoned)> _
      Public Property IGSKOL() As Decimal
         Get
            Return CType(Row(8), Decimal)
         End Get
         Set(ByVal value As Decimal)
            Row(8) = value
         End Set
      End Property

      <FixedDecimal(4, 0), Direction(6), FieldType(DataTypes.Zoned)> _
      Public Property IGKJOR() As Decimal
         Get
            Return CType(Row(9), Decimal)
         End Get
         Set(ByVal value As Decimal)
            Row(9) = value
         End Set
      End Property

      <FixedDecimal(4, 0), Direction(6), FieldType(DataTypes.Zoned)> _
      Public Property IGKOD1() As Decimal
         Get
            Return CType(Row(10), Decimal)
         End Get
         Set(ByVal value As Decimal)
            Row(10) = value
         End Set
      End Property

      <FixedDecimal(4, 0), Direction(6), FieldType(DataTypes.Zoned)> _
      Public Property IGKOD2() As Decimal
         Get
            Return CType(Row(11), Decimal)
         End Get
         Set(ByVal value As Decimal)
            Row(11) = value
         End Set
      End Property

      <FixedDecimal(4, 0), Direction(6), FieldType(DataTypes.Zoned)> _
      Public Property IGKOD3() As Decimal
         Get
            Return CType(Row(12), Decimal)
         End Get
         Set(ByVal value As Decimal)
            Row(12) = value
         End Set
      End Property

      <FixedDecimal(4, 0), Direction(6), FieldType(DataTypes.Zoned)> _
      Public Property IGKOD4() As Decimal
         Get
            Return CType(Row(13), Decimal)
         End Get
         Set(ByVal value As Decimal)
            Row(13) = value
         End Set
      End Property

      <Serializable()> _
      Public Class Key
         Inherits AdgKeyTable

         Private Shared keyFormat As DataTable

         Shared Sub New()
            Dim ds As DataSet = New DataSet("IG0000P1_key")
            ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""IG0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & "  <xs:element name=""IG0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IG0000P1_key"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:format=""IG0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""IGGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""31"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IGNUMF"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""4"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"))
            keyFormat = ds.Tables(0)
         End Sub

         Public Sub New()
            MyBase.New(keyFormat)
         End Sub

         <VectorLength(31), Direction(6), FieldType(DataTypes.Char)> _
         Public Property IGGATA() As String
            Get
               Return CType(Row(0), String)
            End Get
            Set(ByVal value As String)
               Row(0) = value
            End Set
         End Property

         <VectorLength(4), Direction(6), FieldType(DataTypes.Char)> _
         Public Property IGNUMF() As String
            Get
               Return CType(Row(1), String)
            End Get
            Set(ByVal value As String)
               Row(1) = value
            End Set
         End Property

      End Class

   End Class

End Class

<Serializable(), System.ComponentModel.ToolboxItem(False)> _
Public Class Gotuskra_IH0000P
   Inherits AdgDataSet

   Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIH0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIH0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIH0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IH0000P1"" msprop:formatID=""fBeEHuYBiGnfsnaWMevnM2m9LrY="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IH0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IH0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IH0000P1_key&quot; msprop:formatID=&quot;fBeEHuYBiGnfsnaWMevnM2m9LrY=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IH0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IHHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IH0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""IHHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IHHVEH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""31"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"

   Public Record As IH0000P1

   Public Sub New()
      MyBase.New("Gotuskra_IH0000P")
   End Sub

   Protected Sub New(ByVal e As System.Runtime.Serialization.SerializationInfo, ByVal i As System.Runtime.Serialization.StreamingContext)
      MyBase.New(e, i)
   End Sub

   Public Overrides Sub InitializeFormats()
      Record = New IH0000P1(Tables("IH0000P1"), Me)
   End Sub

   Public Overrides Sub Initialize()
      ReadXmlSchema(New System.IO.StringReader(xmlStr))
      InitializeFormats()
   End Sub

   <Serializable()> _
   Public Class IH0000P1
      Inherits AdgTable

      Public Sub New(ByVal e As System.Data.DataTable, ByVal i As AdgDataSet)
         MyBase.New(e, i)
      End Sub

      <FixedDecimal(4, 0), Direction(6), FieldType(DataTypes.Zoned)> _
      Public Property IHHVER() As Decimal
         Get
            Return CType(Row(0), Decimal)
         End Get
         Set(ByVal value As Decimal)
            Row(0) = value
         End Set
      End Property

      <VectorLength(31), Direction(6), FieldType(DataTypes.Char)> _
      Public Property IHHVEH() As String
         Get
            Return CType(Row(1), String)
         End Get
         Set(ByVal value As String)
            Row(1) = value
         End Set
      End Property

      <Serializable()> _
      Public Class Key
         Inherits AdgKeyTable

         Private Shared keyFormat As DataTable

         Shared Sub New()
            Dim ds As DataSet = New DataSet("IH0000P1_key")
            ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""IH0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & "  <xs:element name=""IH0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IH0000P1_key"" msprop:formatID=""fBeEHuYBiGnfsnaWMevnM2m9LrY="" msprop:iFormat=""0"" msprop:format=""IH0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""IHHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"))
            keyFormat = ds.Tables(0)
         End Sub

         Public Sub New()
            MyBase.New(keyFormat)
         End Sub

         <FixedDecimal(4, 0), Direction(6), FieldType(DataTypes.Zoned)> _
         Public Property IHHVER() As Decimal
            Get
               Return CType(Row(0), Decimal)
            End Get
            Set(ByVal value As Decimal)
               Row(0) = value
            End Set
         End Property

      End Class

   End Class

End Class
End Namespace
