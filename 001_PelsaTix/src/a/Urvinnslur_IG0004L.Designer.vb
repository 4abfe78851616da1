Imports System.ComponentModel
Imports ASNA.DataGate.Common
Imports ASNA.DataGate.Client

Namespace a
<ToolboxItem(False)>
<Serializable>
Public Class Urvinnslur_IG0004L
	Inherits AdgDataSet
	Public Sub New()
		MyBase.New("Urvinnslur_IG0004L")
	End Sub

	Protected Sub New(ByVal e As System.Runtime.Serialization.SerializationInfo, ByVal i As System.Runtime.Serialization.StreamingContext)
		MyBase.New(e, i)
	End Sub

	Public Overrides Sub InitializeFormats()
		ary = New IG0000P1(Me.Tables("IG0000P1"), Me)
	End Sub

	Public Overrides Sub Initialize()
		Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
		Me.InitializeFormats()
	End Sub

	Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
		"<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIG0004L.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIG0004L.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIG0004L.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & _
		"  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & _
		"    <xs:complexType>" & vbCrLf & _
		"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
		"        <xs:element name=""IG0000P1"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IG0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;" & _
		"  &lt;xs:element name=&quot;IG0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;" & _
		"        &lt;xs:element name=&quot;IG0000P1_key&quot; msprop:formatID=&quot;WgLg+P4/UQIQGv83/0nhPO3mTXA=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IG0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;" & _
		"              &lt;xs:element name=&quot;IGLEIK&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;" & _
		"            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IG0000P1"">" & vbCrLf & _
		"          <xs:complexType>" & vbCrLf & _
		"            <xs:sequence>" & vbCrLf & _
		"              <xs:element name=""IGGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""" & Space(31) & """>" & vbCrLf & _
		"                <xs:simpleType>" & vbCrLf & _
		"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
		"                    <xs:maxLength value=""31"" />" & vbCrLf & _
		"                  </xs:restriction>" & vbCrLf & _
		"                </xs:simpleType>" & vbCrLf & _
		"              </xs:element>" & vbCrLf & _
		"              <xs:element name=""IGGATS"" msprop:length=""10"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""" & Space(10) & """>" & vbCrLf & _
		"                <xs:simpleType>" & vbCrLf & _
		"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
		"                    <xs:maxLength value=""10"" />" & vbCrLf & _
		"                  </xs:restriction>" & vbCrLf & _
		"                </xs:simpleType>" & vbCrLf & _
		"              </xs:element>" & vbCrLf & _
		"              <xs:element name=""IGNUMF"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""" & Space(4) & """>" & vbCrLf & _
		"                <xs:simpleType>" & vbCrLf & _
		"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
		"                    <xs:maxLength value=""4"" />" & vbCrLf & _
		"                  </xs:restriction>" & vbCrLf & _
		"                </xs:simpleType>" & vbCrLf & _
		"              </xs:element>" & vbCrLf & _
		"              <xs:element name=""IGNUMT"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""" & Space(4) & """>" & vbCrLf & _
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
		"              <xs:element name=""IGSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""" & Space(4) & """>" & vbCrLf & _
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

	Public ary As IG0000P1

	<Serializable()> _
	Public Class IG0000P1
		Inherits AdgTable

		<Serializable()> _
		Public Class Key
			Inherits AdgKeyTable

			Private Shared keyFormat As DataTable

			Shared Sub New()
				Dim ds As New DataSet("IG0000P1_key")
				ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" + vbCrLf + _
					  "<xs:schema id=""IG0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" x" + _
					  "mlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft" + _
					  "-com:xml-msprop"">" + vbCrLf + "  <xs:element name=""IG0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurr" + _
					  "entLocale=""true"">" + vbCrLf + "    <xs:complexType>" + vbCrLf + "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" + vbCrLf + _
					  "        <xs:element name=""IG0000P1_key"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFor" + _
					  "mat=""0"" msprop:format=""IG0000P1"">" + vbCrLf + "          <xs:complexType>" + vbCrLf + "            <xs:sequence>" + _
					  vbCrLf + "              <xs:element name=""IGLEIK"" msprop:dgtype=""Zoned"" msprop:direction=""6"" ms" + _
					  "prop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""" + _
					  "0"" />" + vbCrLf + "            </xs:sequence>" + vbCrLf + "          </xs:complexType>" + vbCrLf + "        </xs:e" + _
					  "lement>" + vbCrLf + "      </xs:choice>" + vbCrLf + "    </xs:complexType>" + vbCrLf + "  </xs:element>" + vbCrLf + _
					  "</xs:schema>"))
				keyFormat = ds.Tables(0)
			End Sub

			Public Sub New()
				MyBase.New(keyFormat)
			End Sub

			<DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
			Public Property IGLEIK() As Decimal
				Get
					Return CType(Me.Row(0), Decimal)
				End Get
				Set(ByVal value As Decimal)
					Me.Row(0) = value
				End Set
			End Property

		End Class

		Public Sub New(ByVal t As DataTable, ByVal ds As AdgDataSet)
			MyBase.New(t, ds)
		End Sub

		<DirectionAttribute(6), VectorLengthAttribute(31), FieldTypeAttribute(DataTypes.Char)> _
		Public Property IGGATA() As String
			Get
				Return CType(Me.Row(0), String)
			End Get
			Set(ByVal value As String)
				Me.Row(0) = value
			End Set
		End Property

		<DirectionAttribute(6), VectorLengthAttribute(10), FieldTypeAttribute(DataTypes.Char)> _
		Public Property IGGATS() As String
			Get
				Return CType(Me.Row(1), String)
			End Get
			Set(ByVal value As String)
				Me.Row(1) = value
			End Set
		End Property

		<DirectionAttribute(6), VectorLengthAttribute(4), FieldTypeAttribute(DataTypes.Char)> _
		Public Property IGNUMF() As String
			Get
				Return CType(Me.Row(2), String)
			End Get
			Set(ByVal value As String)
				Me.Row(2) = value
			End Set
		End Property

		<DirectionAttribute(6), VectorLengthAttribute(4), FieldTypeAttribute(DataTypes.Char)> _
		Public Property IGNUMT() As String
			Get
				Return CType(Me.Row(3), String)
			End Get
			Set(ByVal value As String)
				Me.Row(3) = value
			End Set
		End Property

		<DirectionAttribute(6), VectorLengthAttribute(1), FieldTypeAttribute(DataTypes.Char)> _
		Public Property IGFLOK() As String
			Get
				Return CType(Me.Row(4), String)
			End Get
			Set(ByVal value As String)
				Me.Row(4) = value
			End Set
		End Property

		<DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
		Public Property IGHVER() As Decimal
			Get
				Return CType(Me.Row(5), Decimal)
			End Get
			Set(ByVal value As Decimal)
				Me.Row(5) = value
			End Set
		End Property

		<DirectionAttribute(6), VectorLengthAttribute(4), FieldTypeAttribute(DataTypes.Char)> _
		Public Property IGSTGR() As String
			Get
				Return CType(Me.Row(6), String)
			End Get
			Set(ByVal value As String)
				Me.Row(6) = value
			End Set
		End Property

		<DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
		Public Property IGLEIK() As Decimal
			Get
				Return CType(Me.Row(7), Decimal)
			End Get
			Set(ByVal value As Decimal)
				Me.Row(7) = value
			End Set
		End Property

		<DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
		Public Property IGSKOL() As Decimal
			Get
				Return CType(Me.Row(8), Decimal)
			End Get
			Set(ByVal value As Decimal)
				Me.Row(8) = value
			End Set
		End Property

		<DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
		Public Property IGKJOR() As Decimal
			Get
				Return CType(Me.Row(9), Decimal)
			End Get
			Set(ByVal value As Decimal)
				Me.Row(9) = value
			End Set
		End Property

		<DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
		Public Property IGKOD1() As Decimal
			Get
				Return CType(Me.Row(10), Decimal)
			End Get
			Set(ByVal value As Decimal)
				Me.Row(10) = value
			End Set
		End Property

		<DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
		Public Property IGKOD2() As Decimal
			Get
				Return CType(Me.Row(11), Decimal)
			End Get
			Set(ByVal value As Decimal)
				Me.Row(11) = value
			End Set
		End Property

		<DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
		Public Property IGKOD3() As Decimal
			Get
				Return CType(Me.Row(12), Decimal)
			End Get
			Set(ByVal value As Decimal)
				Me.Row(12) = value
			End Set
		End Property

		<DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
		Public Property IGKOD4() As Decimal
			Get
				Return CType(Me.Row(13), Decimal)
			End Get
			Set(ByVal value As Decimal)
				Me.Row(13) = value
			End Set
		End Property


	End Class
End Class
End Namespace
