Option Explicit On
Option Strict On

Imports System.Data
Imports System.Runtime.Serialization


Namespace FileDataSets
  <Serializable(), System.ComponentModel.ToolboxItem(False)>
  Public Class AllirIGotuskra_IG0001L
    Inherits ASNA.DataGate.Client.AdgDataSet

    ' Default constructor
    Public Sub New()
      MyBase.New("AllirIGotuskra_IG0001L")
    End Sub

    ' Used when deserializing DataSet
    Protected Sub New(ByVal e As SerializationInfo, ByVal i As StreamingContext)
      MyBase.new(e, i)
    End Sub

    Public Overrides Sub InitializeFormats()
      RecordIG0000P1 = New IG0000P1(Me.Tables("IG0000P1"), Me)


    End Sub
    Public Readonly Shared xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf &
"<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIG0001L.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIG0001L.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIG0001L.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf &
"  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf &
"    <xs:complexType>" & vbCrLf &
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf &
"        <xs:element name=""IG0000P1"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IG0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IG0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IG0000P1_key&quot; msprop:formatID=&quot;WgLg+P4/UQIQGv83/0nhPO3mTXA=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IG0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IGSTGR&quot; msprop:length=&quot;4&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;    &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;4&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IG0000P1"">" & vbCrLf &
"          <xs:complexType>" & vbCrLf &
"            <xs:sequence>" & vbCrLf &
"              <xs:element name=""IGGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf &
"                <xs:simpleType>" & vbCrLf &
"                  <xs:restriction base=""xs:string"">" & vbCrLf &
"                    <xs:maxLength value=""31"" />" & vbCrLf &
"                  </xs:restriction>" & vbCrLf &
"                </xs:simpleType>" & vbCrLf &
"              </xs:element>" & vbCrLf &
"              <xs:element name=""IGGATS"" msprop:length=""10"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""          "">" & vbCrLf &
"                <xs:simpleType>" & vbCrLf &
"                  <xs:restriction base=""xs:string"">" & vbCrLf &
"                    <xs:maxLength value=""10"" />" & vbCrLf &
"                  </xs:restriction>" & vbCrLf &
"                </xs:simpleType>" & vbCrLf &
"              </xs:element>" & vbCrLf &
"              <xs:element name=""IGNUMF"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf &
"                <xs:simpleType>" & vbCrLf &
"                  <xs:restriction base=""xs:string"">" & vbCrLf &
"                    <xs:maxLength value=""4"" />" & vbCrLf &
"                  </xs:restriction>" & vbCrLf &
"                </xs:simpleType>" & vbCrLf &
"              </xs:element>" & vbCrLf &
"              <xs:element name=""IGNUMT"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf &
"                <xs:simpleType>" & vbCrLf &
"                  <xs:restriction base=""xs:string"">" & vbCrLf &
"                    <xs:maxLength value=""4"" />" & vbCrLf &
"                  </xs:restriction>" & vbCrLf &
"                </xs:simpleType>" & vbCrLf &
"              </xs:element>" & vbCrLf &
"              <xs:element name=""IGFLOK"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & vbCrLf &
"                <xs:simpleType>" & vbCrLf &
"                  <xs:restriction base=""xs:string"">" & vbCrLf &
"                    <xs:maxLength value=""1"" />" & vbCrLf &
"                  </xs:restriction>" & vbCrLf &
"                </xs:simpleType>" & vbCrLf &
"              </xs:element>" & vbCrLf &
"              <xs:element name=""IGHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
"              <xs:element name=""IGSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf &
"                <xs:simpleType>" & vbCrLf &
"                  <xs:restriction base=""xs:string"">" & vbCrLf &
"                    <xs:maxLength value=""4"" />" & vbCrLf &
"                  </xs:restriction>" & vbCrLf &
"                </xs:simpleType>" & vbCrLf &
"              </xs:element>" & vbCrLf &
"              <xs:element name=""IGLEIK"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
"              <xs:element name=""IGSKOL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
"              <xs:element name=""IGKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
"              <xs:element name=""IGKOD1"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
"              <xs:element name=""IGKOD2"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
"              <xs:element name=""IGKOD3"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
"              <xs:element name=""IGKOD4"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
"            </xs:sequence>" & vbCrLf &
"          </xs:complexType>" & vbCrLf &
"        </xs:element>" & vbCrLf &
"      </xs:choice>" & vbCrLf &
"    </xs:complexType>" & vbCrLf &
"  </xs:element>" & vbCrLf &
"</xs:schema>"
    Public Overrides Sub Initialize()
      Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
      Me.InitializeFormats()
    End Sub


    <Serializable()>
    Public Class IG0000P1
      Inherits ASNA.DataGate.Client.AdgTable

      Public Sub New(ByVal table As DataTable, ByVal ds As ASNA.DataGate.Client.AdgDataSet)
        MyBase.New(table, ds)
      End Sub

      ' Column: IGGATA
      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.String)>
      <ASNA.DataGate.Client.VectorLengthAttribute(31)>
      <ASNA.DataGate.Client.DirectionAttribute(6)>
      Public Property IGGATA As String
        Get
          Return DirectCast(Me.Row(0), String)
        End Get
        Set(ByVal value As String)
          Me.Row(0) = value
        End Set
      End Property

      ' Column: IGGATS
      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.String)>
      <ASNA.DataGate.Client.VectorLengthAttribute(10)>
      <ASNA.DataGate.Client.DirectionAttribute(6)>
      Public Property IGGATS As String
        Get
          Return DirectCast(Me.Row(1), String)
        End Get
        Set(ByVal value As String)
          Me.Row(1) = value
        End Set
      End Property

      ' Column: IGNUMF
      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.String)>
      <ASNA.DataGate.Client.VectorLengthAttribute(4)>
      <ASNA.DataGate.Client.DirectionAttribute(6)>
      Public Property IGNUMF As String
        Get
          Return DirectCast(Me.Row(2), String)
        End Get
        Set(ByVal value As String)
          Me.Row(2) = value
        End Set
      End Property

      ' Column: IGNUMT
      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.String)>
      <ASNA.DataGate.Client.VectorLengthAttribute(4)>
      <ASNA.DataGate.Client.DirectionAttribute(6)>
      Public Property IGNUMT As String
        Get
          Return DirectCast(Me.Row(3), String)
        End Get
        Set(ByVal value As String)
          Me.Row(3) = value
        End Set
      End Property

      ' Column: IGFLOK
      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.String)>
      <ASNA.DataGate.Client.VectorLengthAttribute(1)>
      <ASNA.DataGate.Client.DirectionAttribute(6)>
      Public Property IGFLOK As String
        Get
          Return DirectCast(Me.Row(4), String)
        End Get
        Set(ByVal value As String)
          Me.Row(4) = value
        End Set
      End Property

      ' Column: IGHVER
      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Decimal)>
      <ASNA.DataGate.Client.FixedDecimal(4, 0)>
      <ASNA.DataGate.Client.DirectionAttribute(6)>
      Public Property IGHVER As Decimal
        Get
          Return DirectCast(Me.Row(5), Decimal)
        End Get
        Set(ByVal value As Decimal)
          Me.Row(5) = value
        End Set
      End Property

      ' Column: IGSTGR
      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.String)>
      <ASNA.DataGate.Client.VectorLengthAttribute(4)>
      <ASNA.DataGate.Client.DirectionAttribute(6)>
      Public Property IGSTGR As String
        Get
          Return DirectCast(Me.Row(6), String)
        End Get
        Set(ByVal value As String)
          Me.Row(6) = value
        End Set
      End Property

      ' Column: IGLEIK
      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Decimal)>
      <ASNA.DataGate.Client.FixedDecimal(4, 0)>
      <ASNA.DataGate.Client.DirectionAttribute(6)>
      Public Property IGLEIK As Decimal
        Get
          Return DirectCast(Me.Row(7), Decimal)
        End Get
        Set(ByVal value As Decimal)
          Me.Row(7) = value
        End Set
      End Property

      ' Column: IGSKOL
      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Decimal)>
      <ASNA.DataGate.Client.FixedDecimal(4, 0)>
      <ASNA.DataGate.Client.DirectionAttribute(6)>
      Public Property IGSKOL As Decimal
        Get
          Return DirectCast(Me.Row(8), Decimal)
        End Get
        Set(ByVal value As Decimal)
          Me.Row(8) = value
        End Set
      End Property

      ' Column: IGKJOR
      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Decimal)>
      <ASNA.DataGate.Client.FixedDecimal(4, 0)>
      <ASNA.DataGate.Client.DirectionAttribute(6)>
      Public Property IGKJOR As Decimal
        Get
          Return DirectCast(Me.Row(9), Decimal)
        End Get
        Set(ByVal value As Decimal)
          Me.Row(9) = value
        End Set
      End Property

      ' Column: IGKOD1
      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Decimal)>
      <ASNA.DataGate.Client.FixedDecimal(4, 0)>
      <ASNA.DataGate.Client.DirectionAttribute(6)>
      Public Property IGKOD1 As Decimal
        Get
          Return DirectCast(Me.Row(10), Decimal)
        End Get
        Set(ByVal value As Decimal)
          Me.Row(10) = value
        End Set
      End Property

      ' Column: IGKOD2
      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Decimal)>
      <ASNA.DataGate.Client.FixedDecimal(4, 0)>
      <ASNA.DataGate.Client.DirectionAttribute(6)>
      Public Property IGKOD2 As Decimal
        Get
          Return DirectCast(Me.Row(11), Decimal)
        End Get
        Set(ByVal value As Decimal)
          Me.Row(11) = value
        End Set
      End Property

      ' Column: IGKOD3
      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Decimal)>
      <ASNA.DataGate.Client.FixedDecimal(4, 0)>
      <ASNA.DataGate.Client.DirectionAttribute(6)>
      Public Property IGKOD3 As Decimal
        Get
          Return DirectCast(Me.Row(12), Decimal)
        End Get
        Set(ByVal value As Decimal)
          Me.Row(12) = value
        End Set
      End Property

      ' Column: IGKOD4
      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Decimal)>
      <ASNA.DataGate.Client.FixedDecimal(4, 0)>
      <ASNA.DataGate.Client.DirectionAttribute(6)>
      Public Property IGKOD4 As Decimal
        Get
          Return DirectCast(Me.Row(13), Decimal)
        End Get
        Set(ByVal value As Decimal)
          Me.Row(13) = value
        End Set
      End Property


      <Serializable()>
      Public Class [Key]
        Inherits ASNA.DataGate.Client.AdgKeyTable


        Private Shared keyFormat As DataTable

        Shared Sub New()
          Dim keySet As New DataSet("IG0000P1_key")
          keySet.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
                                                           "<xs:schema id=""IG0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & _
                                                           "  <xs:element name=""IG0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & _
                                                           "    <xs:complexType>" & vbCrLf & _
                                                           "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
                                                           "        <xs:element name=""IG0000P1_key"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:format=""IG0000P1"">" & vbCrLf & _
                                                           "          <xs:complexType>" & vbCrLf & _
                                                           "            <xs:sequence>" & vbCrLf & _
                                                           "              <xs:element name=""IGSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & _
                                                           "                <xs:simpleType>" & vbCrLf & _
                                                           "                  <xs:restriction base=""xs:string"">" & vbCrLf & _
                                                           "                    <xs:maxLength value=""4"" />" & vbCrLf & _
                                                           "                  </xs:restriction>" & vbCrLf & _
                                                           "                </xs:simpleType>" & vbCrLf & _
                                                           "              </xs:element>" & vbCrLf & _
                                                           "            </xs:sequence>" & vbCrLf & _
                                                           "          </xs:complexType>" & vbCrLf & _
                                                           "        </xs:element>" & vbCrLf & _
                                                           "      </xs:choice>" & vbCrLf & _
                                                           "    </xs:complexType>" & vbCrLf & _
                                                           "  </xs:element>" & vbCrLf & _
                                                           "</xs:schema>"))

          keyFormat = keySet.Tables(0)
        End Sub

        Public Sub New()
          MyBase.New(keyFormat)
        End Sub
        ' Column: IGSTGR
        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.String)>
        <ASNA.DataGate.Client.VectorLengthAttribute(4)>
        <ASNA.DataGate.Client.DirectionAttribute(6)>
        Public Property IGSTGR As String
          Get
            Return DirectCast(Me.Row(0), String)
          End Get
          Set(ByVal value As String)
            Me.Row(0) = value
          End Set
        End Property

      End Class


    End Class

    Public RecordIG0000P1 As IG0000P1

  End Class


End Namespace
