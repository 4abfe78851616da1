Imports System.ComponentModel
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace a
<Serializable()>
<ToolboxItem(False)>
Public Class Urvinnslur_IV0000P
	Inherits AdgDataSet

	Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf &
	"<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIV0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIV0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIV0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf &
	"  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf &
	"    <xs:complexType>" & vbCrLf &
	"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf &
	"        <xs:element name=""IV0000P1"" msprop:formatID=""Bi83dBQj5uHyKM3nuFpeNo5bkTY="" msprop:iFormat=""0"" msprop:key=""" &
	"&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;" &
	"&lt;xs:schema id=&quot;IV0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;" &
	"  &lt;xs:element name=&quot;IV0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;" &
	"    &lt;xs:complexType&gt;&#xD;&#xA;" &
	"      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;" &
	"        &lt;xs:element name=&quot;IV0000P1_key&quot; msprop:formatID=&quot;Bi83dBQj5uHyKM3nuFpeNo5bkTY=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IV0000P1&quot;&gt;&#xD;&#xA;" &
	"          &lt;xs:complexType&gt;&#xD;&#xA;" &
	"            &lt;xs:sequence&gt;&#xD;&#xA;" &
	"              &lt;xs:element name=&quot;IVHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;" &
	"              &lt;xs:element name=&quot;IVGATA&quot; msprop:length=&quot;31&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;                               &quot;&gt;&#xD;&#xA;" &
	"                &lt;xs:simpleType&gt;&#xD;&#xA;" &
	"                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;" &
	"                    &lt;xs:maxLength value=&quot;31&quot; /&gt;&#xD;&#xA;" &
	"                  &lt;/xs:restriction&gt;&#xD;&#xA;" &
	"                &lt;/xs:simpleType&gt;&#xD;&#xA;" &
	"              &lt;/xs:element&gt;&#xD;&#xA;" &
	"              &lt;xs:element name=&quot;IVFART&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;" &
	"              &lt;xs:element name=&quot;IVFJOL&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;" &
	"            &lt;/xs:sequence&gt;&#xD;&#xA;" &
	"          &lt;/xs:complexType&gt;&#xD;&#xA;" &
	"        &lt;/xs:element&gt;&#xD;&#xA;" &
	"      &lt;/xs:choice&gt;&#xD;&#xA;" &
	"    &lt;/xs:complexType&gt;&#xD;&#xA;" &
	"  &lt;/xs:element&gt;&#xD;&#xA;" &
	"&lt;/xs:schema&gt;"" msprop:format=""IV0000P1"">" & vbCrLf &
	"          <xs:complexType>" & vbCrLf &
	"            <xs:sequence>" & vbCrLf &
	"              <xs:element name=""IVADG"" msprop:length=""3"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""   "">" & vbCrLf &
	"                <xs:simpleType>" & vbCrLf &
	"                  <xs:restriction base=""xs:string"">" & vbCrLf &
	"                    <xs:maxLength value=""3"" />" & vbCrLf &
	"                  </xs:restriction>" & vbCrLf &
	"                </xs:simpleType>" & vbCrLf &
	"              </xs:element>" & vbCrLf &
	"              <xs:element name=""IVHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
	"              <xs:element name=""IVFJOL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
	"              <xs:element name=""IVSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf &
	"                <xs:simpleType>" & vbCrLf &
	"                  <xs:restriction base=""xs:string"">" & vbCrLf &
	"                    <xs:maxLength value=""4"" />" & vbCrLf &
	"                  </xs:restriction>" & vbCrLf &
	"                </xs:simpleType>" & vbCrLf &
	"              </xs:element>" & vbCrLf &
	"              <xs:element name=""IVGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf &
	"                <xs:simpleType>" & vbCrLf &
	"                  <xs:restriction base=""xs:string"">" & vbCrLf &
	"                    <xs:maxLength value=""31"" />" & vbCrLf &
	"                  </xs:restriction>" & vbCrLf &
	"                </xs:simpleType>" & vbCrLf &
	"              </xs:element>" & vbCrLf &
	"              <xs:element name=""IVFART"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
	"              <xs:element name=""IVKTAL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
	"              <xs:element name=""IVNAFN"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf &
	"                <xs:simpleType>" & vbCrLf &
	"                  <xs:restriction base=""xs:string"">" & vbCrLf &
	"                    <xs:maxLength value=""31"" />" & vbCrLf &
	"                  </xs:restriction>" & vbCrLf &
	"                </xs:simpleType>" & vbCrLf &
	"              </xs:element>" & vbCrLf &
	"              <xs:element name=""IVHEIM"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">" & vbCrLf &
	"                <xs:simpleType>" & vbCrLf &
	"                  <xs:restriction base=""xs:string"">" & vbCrLf &
	"                    <xs:maxLength value=""21"" />" & vbCrLf &
	"                  </xs:restriction>" & vbCrLf &
	"                </xs:simpleType>" & vbCrLf &
	"              </xs:element>" & vbCrLf &
	"              <xs:element name=""IVIBUD"" msprop:length=""7"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""       "">" & vbCrLf &
	"                <xs:simpleType>" & vbCrLf &
	"                  <xs:restriction base=""xs:string"">" & vbCrLf &
	"                    <xs:maxLength value=""7"" />" & vbCrLf &
	"                  </xs:restriction>" & vbCrLf &
	"                </xs:simpleType>" & vbCrLf &
	"              </xs:element>" & vbCrLf &
	"              <xs:element name=""IVKYN"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & vbCrLf &
	"                <xs:simpleType>" & vbCrLf &
	"                  <xs:restriction base=""xs:string"">" & vbCrLf &
	"                    <xs:maxLength value=""1"" />" & vbCrLf &
	"                  </xs:restriction>" & vbCrLf &
	"                </xs:simpleType>" & vbCrLf &
	"              </xs:element>" & vbCrLf &
	"              <xs:element name=""IVFJOLSK"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
	"            </xs:sequence>" & vbCrLf &
	"          </xs:complexType>" & vbCrLf &
	"        </xs:element>" & vbCrLf &
	"      </xs:choice>" & vbCrLf &
	"    </xs:complexType>" & vbCrLf &
	"  </xs:element>" & vbCrLf &
	"</xs:schema>"

	Public Sub New()
		MyBase.New("Urvinnslur_IV0000P")
	End Sub

	Protected Sub New(ByVal e As System.Runtime.Serialization.SerializationInfo, ByVal i As System.Runtime.Serialization.StreamingContext)
		MyBase.New(e, i)
	End Sub

	Public asf As IV0000P1

	Public Overrides Sub InitializeFormats()
		asf = New IV0000P1(Me.Tables("IV0000P1"), Me)
	End Sub

	Public Overrides Sub Initialize()
		Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
		Me.InitializeFormats()
	End Sub

	<Serializable()>
	Public Class IV0000P1
		Inherits AdgTable

		Public Sub New(ByVal e As System.Data.DataTable, ByVal i As AdgDataSet)
			MyBase.New(e, i)
		End Sub

		<FieldTypeAttribute(DataTypes.Char)>
		<DirectionAttribute(6)>
		<VectorLengthAttribute(3)>
		Public Property IVADG() As String
			Get
				Return DirectCast(Me.Row(0), String)
			End Get
			Set
				Me.Row(0) = Value
			End Set
		End Property

		<FixedDecimalAttribute(4, 0)>
		<DirectionAttribute(6)>
		<FieldTypeAttribute(DataTypes.Zoned)>
		Public Property IVHVER() As Decimal
			Get
				Return DirectCast(Me.Row(1), Decimal)
			End Get
			Set
				Me.Row(1) = Value
			End Set
		End Property

		<DirectionAttribute(6)>
		<FieldTypeAttribute(DataTypes.Zoned)>
		<FixedDecimalAttribute(4, 0)>
		Public Property IVFJOL() As Decimal
			Get
				Return DirectCast(Me.Row(2), Decimal)
			End Get
			Set
				Me.Row(2) = Value
			End Set
		End Property

		<DirectionAttribute(6)>
		<VectorLengthAttribute(4)>
		<FieldTypeAttribute(DataTypes.Char)>
		Public Property IVSTGR() As String
			Get
				Return DirectCast(Me.Row(3), String)
			End Get
			Set
				Me.Row(3) = Value
			End Set
		End Property

		<DirectionAttribute(6)>
		<VectorLengthAttribute(31)>
		<FieldTypeAttribute(DataTypes.Char)>
		Public Property IVGATA() As String
			Get
				Return DirectCast(Me.Row(4), String)
			End Get
			Set
				Me.Row(4) = Value
			End Set
		End Property

		<FixedDecimalAttribute(4, 0)>
		<DirectionAttribute(6)>
		<FieldTypeAttribute(DataTypes.Zoned)>
		Public Property IVFART() As Decimal
			Get
				Return DirectCast(Me.Row(5), Decimal)
			End Get
			Set
				Me.Row(5) = Value
			End Set
		End Property

		<FixedDecimalAttribute(10, 0)>
		<DirectionAttribute(6)>
		<FieldTypeAttribute(DataTypes.Zoned)>
		Public Property IVKTAL() As Decimal
			Get
				Return DirectCast(Me.Row(6), Decimal)
			End Get
			Set
				Me.Row(6) = Value
			End Set
		End Property

		<FieldTypeAttribute(DataTypes.Char)>
		<VectorLengthAttribute(31)>
		<DirectionAttribute(6)>
		Public Property IVNAFN() As String
			Get
				Return DirectCast(Me.Row(7), String)
			End Get
			Set
				Me.Row(7) = Value
			End Set
		End Property

		<DirectionAttribute(6)>
		<VectorLengthAttribute(21)>
		<FieldTypeAttribute(DataTypes.Char)>
		Public Property IVHEIM() As String
			Get
				Return DirectCast(Me.Row(8), String)
			End Get
			Set
				Me.Row(8) = Value
			End Set
		End Property

		<FieldTypeAttribute(DataTypes.Char)>
		<DirectionAttribute(6)>
		<VectorLengthAttribute(7)>
		Public Property IVIBUD() As String
			Get
				Return DirectCast(Me.Row(9), String)
			End Get
			Set
				Me.Row(9) = Value
			End Set
		End Property

		<VectorLengthAttribute(1)>
		<DirectionAttribute(6)>
		<FieldTypeAttribute(DataTypes.Char)>
		Public Property IVKYN() As String
			Get
				Return DirectCast(Me.Row(10), String)
			End Get
			Set
				Me.Row(10) = Value
			End Set
		End Property

		<FixedDecimalAttribute(10, 0)>
		<DirectionAttribute(6)>
		<FieldTypeAttribute(DataTypes.Packed)>
		Public Property IVFJOLSK() As Decimal
			Get
				Return DirectCast(Me.Row(11), Decimal)
			End Get
			Set
				Me.Row(11) = Value
			End Set
		End Property

		<Serializable()>
		Public Class Key
			Inherits AdgKeyTable
			Private Shared keyFormat As DataTable
			Shared Sub New()
				Dim ds As New DataSet("IV0000P1_key")
				ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf &
	"<xs:schema id=""IV0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf &
	"  <xs:element name=""IV0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf &
	"    <xs:complexType>" & vbCrLf &
	"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf &
	"        <xs:element name=""IV0000P1_key"" msprop:formatID=""Bi83dBQj5uHyKM3nuFpeNo5bkTY="" msprop:iFormat=""0"" msprop:format=""IV0000P1"">" & vbCrLf &
	"          <xs:complexType>" & vbCrLf &
	"            <xs:sequence>" & vbCrLf &
	"              <xs:element name=""IVHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
	"              <xs:element name=""IVGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf &
	"                <xs:simpleType>" & vbCrLf &
	"                  <xs:restriction base=""xs:string"">" & vbCrLf &
	"                    <xs:maxLength value=""31"" />" & vbCrLf &
	"                  </xs:restriction>" & vbCrLf &
	"                </xs:simpleType>" & vbCrLf &
	"              </xs:element>" & vbCrLf &
	"              <xs:element name=""IVFART"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
	"              <xs:element name=""IVFJOL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
	"            </xs:sequence>" & vbCrLf &
	"          </xs:complexType>" & vbCrLf &
	"        </xs:element>" & vbCrLf &
	"      </xs:choice>" & vbCrLf &
	"    </xs:complexType>" & vbCrLf &
	"  </xs:element>" & vbCrLf &
	"</xs:schema>"))

				keyFormat = ds.Tables(0)
			End Sub

			Public Sub New()
				MyBase.New(keyFormat)
			End Sub

			<DirectionAttribute(6)>
			<FieldTypeAttribute(DataTypes.Zoned)>
			<FixedDecimalAttribute(4, 0)>
			Public Property IVHVER() As Decimal
				Get
					Return DirectCast(Me.Row(0), Decimal)
				End Get
				Set
					Me.Row(0) = Value
				End Set
			End Property

			<FieldTypeAttribute(DataTypes.Char)>
			<DirectionAttribute(6)>
			<VectorLengthAttribute(31)>
			Public Property IVGATA() As String
				Get
					Return DirectCast(Me.Row(1), String)
				End Get
				Set
					Me.Row(1) = Value
				End Set
			End Property

			<FieldTypeAttribute(DataTypes.Zoned)>
			<FixedDecimalAttribute(4, 0)>
			<DirectionAttribute(6)>
			Public Property IVFART() As Decimal
				Get
					Return DirectCast(Me.Row(2), Decimal)
				End Get
				Set
					Me.Row(2) = Value
				End Set
			End Property

			<FieldTypeAttribute(DataTypes.Zoned)>
			<FixedDecimalAttribute(4, 0)>
			<DirectionAttribute(6)>
			Public Property IVFJOL() As Decimal
				Get
					Return DirectCast(Me.Row(3), Decimal)
				End Get
				Set
					Me.Row(3) = Value
				End Set
			End Property
		End Class

	End Class

End Class
End Namespace
