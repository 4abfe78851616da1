Imports ASNA.DataGate.Client

Namespace a
<System.Serializable()>
<System.ComponentModel.ToolboxItem(False)>
Public Class [Cynelix_IC0000P]
Inherits ASNA.DataGate.Client.AdgDataSet

Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIC0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIC0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIC0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IC0000P1"" msprop:formatID=""DK6B2uGwjd3ap8IPWtJa+mvnn10="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IC0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IC0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IC0000P1_key&quot; msprop:formatID=&quot;DK6B2uGwjd3ap8IPWtJa+mvnn10=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IC0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ICKENN&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;10&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IC0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""ICKENN"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""ICNAFN"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""31"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""ICHEIM"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""21"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""ICPONR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""3"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""ICSVFE"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""4"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"

Public IC0000P1Format As IC0000P1

Public Sub New()
MyBase.New("Cynelix_IC0000P")
End Sub

Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
MyBase.New(info, context)
End Sub

Public Overrides Sub InitializeFormats()
Me.IC0000P1Format = New IC0000P1(Me.Tables("IC0000P1"), Me)
End Sub

Public Overrides Sub Initialize()
Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
InitializeFormats()
End Sub

<System.Serializable()> _
Public Class IC0000P1
Inherits ASNA.DataGate.Client.AdgTable

Public Sub New(table As System.Data.DataTable, dataSet As ASNA.DataGate.Client.AdgDataSet)
MyBase.New(table, dataSet)
End Sub

<FixedDecimal(10, 0), Direction(6), FieldType(ASNA.DataGate.Common.DataTypes.Zoned)> _
Public Property ICKENN As Decimal
Get
  Return DirectCast(Me.Row(0), Decimal)
End Get
Set
  Me.Row(0) = Value
End Set
End Property

<FieldType(ASNA.DataGate.Common.DataTypes.Char), VectorLength(31), Direction(6)> _
Public Property ICNAFN As String
Get
  Return DirectCast(Me.Row(1), String)
End Get
Set
  Me.Row(1) = Value
End Set
End Property

<Direction(6), FieldType(ASNA.DataGate.Common.DataTypes.Char), VectorLength(21)> _
Public Property ICHEIM As String
Get
  Return DirectCast(Me.Row(2), String)
End Get
Set
  Me.Row(2) = Value
End Set
End Property

<FixedDecimal(3, 0), Direction(6), FieldType(ASNA.DataGate.Common.DataTypes.Zoned)> _
Public Property ICPONR As Decimal
Get
  Return DirectCast(Me.Row(3), Decimal)
End Get
Set
  Me.Row(3) = Value
End Set
End Property

<FieldType(ASNA.DataGate.Common.DataTypes.Char), VectorLength(4), Direction(6)> _
Public Property ICSVFE As String
Get
  Return DirectCast(Me.Row(4), String)
End Get
Set
  Me.Row(4) = Value
End Set
End Property

<System.Serializable()> _
Public Class Key
Inherits ASNA.DataGate.Client.AdgKeyTable

Private Shared keyFormat As System.Data.DataTable

Shared Sub New()
Dim keyDS As New System.Data.DataSet("IC0000P1_key")
keyDS.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""IC0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & "  <xs:element name=""IC0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IC0000P1_key"" msprop:formatID=""DK6B2uGwjd3ap8IPWtJa+mvnn10="" msprop:iFormat=""0"" msprop:format=""IC0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""ICKENN"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"))
keyFormat = keyDS.Tables(0)
End Sub

Public Sub New()
MyBase.New(keyFormat)
End Sub

<Direction(6), FixedDecimal(10, 0), FieldType(ASNA.DataGate.Common.DataTypes.Zoned)> _
Public Property ICKENN As Decimal
Get
  Return DirectCast(Me.Row(0), Decimal)
End Get
Set
  Me.Row(0) = Value
End Set
End Property

End Class
End Class
End Class
End Namespace
