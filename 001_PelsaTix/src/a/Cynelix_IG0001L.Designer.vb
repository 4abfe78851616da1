Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace a
<Global.System.Serializable(), _
 Global.System.ComponentModel.ToolboxItem(False)> _
Public Class Cynelix_IG0001L
    Inherits ASNA.DataGate.Client.AdgDataSet

    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/ibfil%2FIG0001L.xsd"" xmlns:mstns=""http://www.tempuri.org/ibfil%2FIG0001L.xsd"" xmlns=""http://www.tempuri.org/ibfil%2FIG0001L.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IG0000P1"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IG0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IG0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IG0000P1_key&quot; msprop:formatID=&quot;WgLg+P4/UQIQGv83/0nhPO3mTXA=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IG0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IGSTGR&quot; msprop:length=&quot;4&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;    &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;4&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IG0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""IGGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""31"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IGGATS"" msprop:length=""10"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""          "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""10"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IGNUMF"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""4"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IGNUMT"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""4"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IGFLOK"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""1"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IGHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IGSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""4"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IGLEIK"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IGSKOL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IGKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IGKOD1"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IGKOD2"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IGKOD3"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IGKOD4"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"
    Public IG0000P1Format As IG0000P1

    Public Sub New()
        MyBase.New("Cynelix_IG0001L")
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
    Public Overrides Sub InitializeFormats()
        IG0000P1Format = New IG0000P1(Tables("IG0000P1"), Me)
    End Sub
    Public Overrides Sub Initialize()
        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub

    <Global.System.Serializable()>
    Public Class IG0000P1
        Inherits ASNA.DataGate.Client.AdgTable
        Public Sub New(table As System.Data.DataTable, dataSet As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(table, dataSet)
        End Sub
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(31)>
        Public Property IGGATA As String
            Get
                Return DirectCast(Row.Item(0), String)
            End Get
            Set
                Row.Item(0) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(10)>
        Public Property IGGATS As String
            Get
                Return DirectCast(Row.Item(1), String)
            End Get
            Set
                Row.Item(1) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(4)>
        Public Property IGNUMF As String
            Get
                Return DirectCast(Row.Item(2), String)
            End Get
            Set
                Row.Item(2) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(4)>
        Public Property IGNUMT As String
            Get
                Return DirectCast(Row.Item(3), String)
            End Get
            Set
                Row.Item(3) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(1)>
        Public Property IGFLOK As String
            Get
                Return DirectCast(Row.Item(4), String)
            End Get
            Set
                Row.Item(4) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(4, 0)>
        Public Property IGHVER As Decimal
            Get
                Return DirectCast(Row.Item(5), Decimal)
            End Get
            Set
                Row.Item(5) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(4)>
        Public Property IGSTGR As String
            Get
                Return DirectCast(Row.Item(6), String)
            End Get
            Set
                Row.Item(6) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(4, 0)>
        Public Property IGLEIK As Decimal
            Get
                Return DirectCast(Row.Item(7), Decimal)
            End Get
            Set
                Row.Item(7) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(4, 0)>
        Public Property IGSKOL As Decimal
            Get
                Return DirectCast(Row.Item(8), Decimal)
            End Get
            Set
                Row.Item(8) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(4, 0)>
        Public Property IGKJOR As Decimal
            Get
                Return DirectCast(Row.Item(9), Decimal)
            End Get
            Set
                Row.Item(9) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(4, 0)>
        Public Property IGKOD1 As Decimal
            Get
                Return DirectCast(Row.Item(10), Decimal)
            End Get
            Set
                Row.Item(10) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(4, 0)>
        Public Property IGKOD2 As Decimal
            Get
                Return DirectCast(Row.Item(11), Decimal)
            End Get
            Set
                Row.Item(11) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(4, 0)>
        Public Property IGKOD3 As Decimal
            Get
                Return DirectCast(Row.Item(12), Decimal)
            End Get
            Set
                Row.Item(12) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(4, 0)>
        Public Property IGKOD4 As Decimal
            Get
                Return DirectCast(Row.Item(13), Decimal)
            End Get
            Set
                Row.Item(13) = value
            End Set
        End Property
        <Global.System.Serializable()>
        Public Class Key
            Inherits ASNA.DataGate.Client.AdgKeyTable

            Private Shared keyFormat As System.Data.DataTable

            Shared Sub New()
                Dim ds As New DataSet("IG0000P1_key")
                ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""IG0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & "  <xs:element name=""IG0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IG0000P1_key"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:format=""IG0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""IGSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""4"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"))
                keyFormat = ds.Tables(0)
            End Sub

            Public Sub New()
                MyBase.New(keyFormat)
            End Sub
            <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(4)>
            Public Property IGSTGR As String
                Get
                    Return DirectCast(Row.Item(0), String)
                End Get
                Set
                    Row.Item(0) = value
                End Set
            End Property
        End Class
    End Class
End Class
End Namespace
