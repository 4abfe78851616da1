Imports ASNA.DataGate.Client
Imports System.ComponentModel

Namespace FileDefinitions
	
	<Serializable(), ToolboxItem(False)>  _
	Public Class Adsetur_AM0030P
		Inherits ASNA.DataGate.Client.AdgDataSet
		
		Public Shared ReadOnly xmlStr As String
		
		Public aq As AM0030P1
		
		Shared Sub New()
			xmlStr = "<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/AMFil%2FAM0030P.xsd"" xmlns:mstns=""http://www.tempuri.org/AMFil%2FAM0030P.xsd"" xmlns=""http://www.tempuri.org/AMFil%2FAM0030P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        <xs:element name=""AM0030P1"" msprop:formatID=""K2VXpwguJkAoIeTj8ehaVbAq0xw="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;AM0030P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;AM0030P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;AM0030P1_key&quot; msprop:formatID=&quot;K2VXpwguJkAoIeTj8ehaVbAq0xw=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;AM0030P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;AHLOGK&quot; msprop:length=&quot;12&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;            &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;12&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""AM0030P1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:element name=""AHLOGK"" msprop:length=""12"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""            "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <xs:maxLength value=""12"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:element name=""AHHEIM"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <xs:maxLength value=""21"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:element name=""AHSVFE"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <xs:maxLength value=""4"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:element name=""AHPONR"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""3"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      </xs:choice>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</xs:schema>"
		End Sub
		
		Public Sub New()
			MyBase.New("Adsetur_AM0030P")
		End Sub
		
		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
		
		Public Overrides Sub InitializeFormats()
			Me.aq = New AM0030P1(MyBase.Tables("AM0030P1"), Me)
		End Sub
		
		Public Overrides Sub Initialize()
			Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
			Me.InitializeFormats()
		End Sub
		
		<Serializable()>  _
		Public Class AM0030P1
			Inherits ASNA.DataGate.Client.AdgTable
			
			Public Sub New(ByVal dataTable As System.Data.DataTable, ByVal dataSet As AdgDataSet)
				MyBase.New(dataTable, dataSet)
			End Sub
			
			<Direction(6),  _
			 FieldType(ASNA.DataGate.Common.DataTypes.Char),  _
			 VectorLength(12)>  _
			Public Property AHLOGK() As String
				Get
					Return CType(Me.Row(0),String)
				End Get
				Set
					Me.Row(0) = value
				End Set
			End Property
			
			<VectorLength(21),  _
			 FieldType(ASNA.DataGate.Common.DataTypes.Char),  _
			 Direction(6)>  _
			Public Property AHHEIM() As String
				Get
					Return CType(Me.Row(1),String)
				End Get
				Set
					Me.Row(1) = value
				End Set
			End Property
			
			<FieldType(ASNA.DataGate.Common.DataTypes.Char),  _
			 VectorLength(4),  _
			 Direction(6)>  _
			Public Property AHSVFE() As String
				Get
					Return CType(Me.Row(2),String)
				End Get
				Set
					Me.Row(2) = value
				End Set
			End Property
			
			<Direction(6),  _
			 FieldType(ASNA.DataGate.Common.DataTypes.Packed),  _
			 FixedDecimal(3, 0)>  _
			Public Property AHPONR() As Decimal
				Get
					Return CType(Me.Row(3),Decimal)
				End Get
				Set
					Me.Row(3) = value
				End Set
			End Property
			
			<Serializable()>  _
			Public Class Key
				Inherits ASNA.DataGate.Client.AdgKeyTable
				
				Private Shared keyFormat As System.Data.DataTable
				
				Shared Sub New()
					Dim keyDataSet As System.Data.DataSet = New System.Data.DataSet("AM0030P1_key")
					keyDataSet.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<xs:schema id=""AM0030P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  <xs:element name=""AM0030P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        <xs:element name=""AM0030P1_key"" msprop:formatID=""K2VXpwguJkAoIeTj8ehaVbAq0xw="" msprop:iFormat=""0"" msprop:format=""AM0030P1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:element name=""AHLOGK"" msprop:length=""12"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""            "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    <xs:maxLength value=""12"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      </xs:choice>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</xs:schema>"))
					keyFormat = keyDataSet.Tables(0)
				End Sub
				
				Public Sub New()
					MyBase.New(keyFormat)
				End Sub
				
				<Direction(6),  _
				 VectorLength(12),  _
				 FieldType(ASNA.DataGate.Common.DataTypes.Char)>  _
				Public Property AHLOGK() As String
					Get
						Return CType(Me.Row(0),String)
					End Get
					Set
						Me.Row(0) = value
					End Set
				End Property
			End Class
		End Class
	End Class
End Namespace
