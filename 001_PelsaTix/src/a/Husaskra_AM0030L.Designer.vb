Imports ASNA.DataGate.Client ' Runtime support

Namespace FileData

    <Serializable(), _
     System.ComponentModel.ToolboxItem(False)> _
    Public Class Husaskra_AM0030L
        Inherits ASNA.DataGate.Client.AdgDataSet

        Public Shared ReadOnly xmlStr As String = _
            "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
            "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/AMFIL%2FAM0030L.xsd"" xmlns:mstns=""http://www.tempuri.org/AMFIL%2FAM0030L.xsd"" xmlns=""http://www.tempuri.org/AMFIL%2FAM0030L.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & _
            "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & _
            "    <xs:complexType>" & vbCrLf & _
            "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
            "        <xs:element name=""AM0030P1"" msprop:formatID=""K2VXpwguJkAoIeTj8ehaVbAq0xw="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;AM0030P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;AM0030P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;AM0030P1_key&quot; msprop:formatID=&quot;K2VXpwguJkAoIeTj8ehaVbAq0xw=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;AM0030P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;AHSVFE&quot; msprop:length=&quot;4&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;    &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;4&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;              &lt;xs:element name=&quot;AHHEIM&quot; msprop:length=&quot;21&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;                     &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;21&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""AM0030P1"">" & vbCrLf & _
            "          <xs:complexType>" & vbCrLf & _
            "            <xs:sequence>" & vbCrLf & _
            "              <xs:element name=""AHLOGK"" msprop:length=""12"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""            "">" & vbCrLf & _
            "                <xs:simpleType>" & vbCrLf & _
            "                  <xs:restriction base=""xs:string"">" & vbCrLf & _
            "                    <xs:maxLength value=""12"" />" & vbCrLf & _
            "                  </xs:restriction>" & vbCrLf & _
            "                </xs:simpleType>" & vbCrLf & _
            "              </xs:element>" & vbCrLf & _
            "              <xs:element name=""AHHEIM"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">" & vbCrLf & _
            "                <xs:simpleType>" & vbCrLf & _
            "                  <xs:restriction base=""xs:string"">" & vbCrLf & _
            "                    <xs:maxLength value=""21"" />" & vbCrLf & _
            "                  </xs:restriction>" & vbCrLf & _
            "                </xs:simpleType>" & vbCrLf & _
            "              </xs:element>" & vbCrLf & _
            "              <xs:element name=""AHSVFE"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & _
            "                <xs:simpleType>" & vbCrLf & _
            "                  <xs:restriction base=""xs:string"">" & vbCrLf & _
            "                    <xs:maxLength value=""4"" />" & vbCrLf & _
            "                  </xs:restriction>" & vbCrLf & _
            "                </xs:simpleType>" & vbCrLf & _
            "              </xs:element>" & vbCrLf & _
            "              <xs:element name=""AHPONR"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""3"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
            "            </xs:sequence>" & vbCrLf & _
            "          </xs:complexType>" & vbCrLf & _
            "        </xs:element>" & vbCrLf & _
            "      </xs:choice>" & vbCrLf & _
            "    </xs:complexType>" & vbCrLf & _
            "  </xs:element>" & vbCrLf & _
            "</xs:schema>"

        Public RecordFormat As AM0030P1

        Public Sub New()
            MyBase.New("Husaskra_AM0030L")
        End Sub

        Protected Sub New(ByVal e As System.Runtime.Serialization.SerializationInfo, _
                ByVal i As System.Runtime.Serialization.StreamingContext)
            MyBase.New(e, i)
            ' NOTE: Table instances are created by InitializeFormats pointing to DataTable's in the base DataSet.
            ' No need to create them here.
        End Sub

        Public Overrides Sub InitializeFormats()
            RecordFormat = New AM0030P1(Me.Tables("AM0030P1"), Me)
        End Sub

        Public Overrides Sub Initialize()
            Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
            InitializeFormats()
        End Sub

#Region "Support for strongly typed formats"
        <Serializable()> _
        Public Class AM0030P1 : Inherits ASNA.DataGate.Client.AdgTable

            Public Sub New(ByVal dt As System.Data.DataTable, ByVal ds As ASNA.DataGate.Client.AdgDataSet)
                MyBase.New(dt, ds)
            End Sub

            <ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Character), _
             ASNA.DataGate.Client.Direction(6), _
             ASNA.DataGate.Client.VectorLength(12)> _
            Public Property AHLOGK() As String
                Get
                    Return CType(Row(0), String)
                End Get
                Set(ByVal value As String)
                    Row(0) = value
                End Set
            End Property

            <ASNA.DataGate.Client.VectorLength(21), _
             ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Character), _
             ASNA.DataGate.Client.Direction(6)> _
            Public Property AHHEIM() As String
                Get
                    Return CType(Row(1), String)
                End Get
                Set(ByVal value As String)
                    Row(1) = value
                End Set
            End Property

            <ASNA.DataGate.Client.Direction(6), _
             ASNA.DataGate.Client.VectorLength(4), _
             ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Character)> _
            Public Property AHSVFE() As String
                Get
                    Return CType(Row(2), String)
                End Get
                Set(ByVal value As String)
                    Row(2) = value
                End Set
            End Property

            ''' <summary>
            ''' (AHPONR).
            ''' </summary>
            <ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Packed), _
             ASNA.DataGate.Client.Direction(6), _
             ASNA.DataGate.Client.FixedDecimal(3, 0)> _
            Public Property AHPONR() As Decimal
                Get
                    Return CType(Row(3), Decimal)
                End Get
                Set(ByVal value As Decimal)
                    Row(3) = value
                End Set
            End Property

            <System.Serializable()> _
            Public Class Key
                Inherits ASNA.DataGate.Client.AdgKeyTable

                Private Shared keyFormat As System.Data.DataTable

                Shared Sub New()
                    Dim ds As New DataSet("AM0030P1_key")
                    ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
                      "<xs:schema id=""AM0030P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & _
                      "  <xs:element name=""AM0030P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & _
                      "    <xs:complexType>" & vbCrLf & _
                      "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
                      "        <xs:element name=""AM0030P1_key"" msprop:formatID=""K2VXpwguJkAoIeTj8ehaVbAq0xw="" msprop:iFormat=""0"" msprop:format=""AM0030P1"">" & vbCrLf & _
                      "          <xs:complexType>" & vbCrLf & _
                      "            <xs:sequence>" & vbCrLf & _
                      "              <xs:element name=""AHSVFE"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & _
                      "                <xs:simpleType>" & vbCrLf & _
                      "                  <xs:restriction base=""xs:string"">" & vbCrLf & _
                      "                    <xs:maxLength value=""4"" />" & vbCrLf & _
                      "                  </xs:restriction>" & vbCrLf & _
                      "                </xs:simpleType>" & vbCrLf & _
                      "              </xs:element>" & vbCrLf & _
                      "              <xs:element name=""AHHEIM"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">" & vbCrLf & _
                      "                <xs:simpleType>" & vbCrLf & _
                      "                  <xs:restriction base=""xs:string"">" & vbCrLf & _
                      "                    <xs:maxLength value=""21"" />" & vbCrLf & _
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
                    keyFormat = ds.Tables(0)
                End Sub

                Public Sub New()
                    MyBase.New(keyFormat)
                End Sub

                <ASNA.DataGate.Client.Direction(6), _
                 ASNA.DataGate.Client.VectorLength(4), _
                 ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Character)> _
                Public Property AHSVFE() As String
                    Get
                        Return CType(Me.Row(0), String)
                    End Get
                    Set(ByVal value As String)
                        Me.Row(0) = value
                    End Set
                End Property

                <ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Character), _
                 ASNA.DataGate.Client.Direction(6), _
                 ASNA.DataGate.Client.VectorLength(21)> _
                Public Property AHHEIM() As String
                    Get
                        Return CType(Me.Row(1), String)
                    End Get
                    Set(ByVal value As String)
                        Me.Row(1) = value
                    End Set
                End Property
            End Class
        End Class
#End Region
    End Class
End Namespace
