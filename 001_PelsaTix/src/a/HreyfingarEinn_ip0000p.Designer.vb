Namespace ColNameWrk
<System.Serializable(), _
 System.ComponentModel.ToolboxItem(false)> _
Public Class HreyfingarEinn_ip0000p
    Inherits ASNA.DataGate.Client.AdgDataSet

    Public Shared ReadOnly xmlStr As String = _
        "<?xml version=""1.0"" encoding=""utf-16""?>" & ControlChars.NewLine & _
        "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/ibfil%2Fip0000p.xsd"" xmlns:mstns=""http://www.tempuri.org/ibfil%2Fip0000p.xsd"" xmlns=""http://www.tempuri.org/ibfil%2Fip0000p.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & ControlChars.NewLine & _
        "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & ControlChars.NewLine & _
        "    <xs:complexType>" & ControlChars.NewLine & _
        "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & ControlChars.NewLine & _
        "        <xs:element name=""IP0000P1"" msprop:formatID=""ChuYJmsLT8oDP7RE+rGflEuvb6k="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IP0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IP0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IP0000P1_key&quot; msprop:formatID=&quot;ChuYJmsLT8oDP7RE+rGflEuvb6k=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IP0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPKTAL&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;10&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPBRAA&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPBRMM&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;2&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPBRDD&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;2&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IPHEIM&quot; msprop:length=&quot;21&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;                     &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;21&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IP0000P1"">" & ControlChars.NewLine & _
        "          <xs:complexType>" & ControlChars.NewLine & _
        "            <xs:sequence>" & ControlChars.NewLine & _
        "              <xs:element name=""IPKTAL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & ControlChars.NewLine & _
        "              <xs:element name=""IPHEIM"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">" & ControlChars.NewLine & _
        "                <xs:simpleType>" & ControlChars.NewLine & _
        "                  <xs:restriction base=""xs:string"">" & ControlChars.NewLine & _
        "                    <xs:maxLength value=""21"" />" & ControlChars.NewLine & _
        "                  </xs:restriction>" & ControlChars.NewLine & _
        "                </xs:simpleType>" & ControlChars.NewLine & _
        "              </xs:element>" & ControlChars.NewLine & _
        "              <xs:element name=""IPPONR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""3"" type=""xs:decimal"" default=""0"" />" & ControlChars.NewLine & _
        "              <xs:element name=""IPSVFE"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & ControlChars.NewLine & _
        "                <xs:simpleType>" & ControlChars.NewLine & _
        "                  <xs:restriction base=""xs:string"">" & ControlChars.NewLine & _
        "                    <xs:maxLength value=""4"" />" & ControlChars.NewLine & _
        "                  </xs:restriction>" & ControlChars.NewLine & _
        "                </xs:simpleType>" & ControlChars.NewLine & _
        "              </xs:element>" & ControlChars.NewLine & _
        "              <xs:element name=""IPSVFV"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & ControlChars.NewLine & _
        "                <xs:simpleType>" & ControlChars.NewLine & _
        "                  <xs:restriction base=""xs:string"">" & ControlChars.NewLine & _
        "                    <xs:maxLength value=""4"" />" & ControlChars.NewLine & _
        "                  </xs:restriction>" & ControlChars.NewLine & _
        "                </xs:simpleType>" & ControlChars.NewLine & _
        "              </xs:element>" & ControlChars.NewLine & _
        "              <xs:element name=""IPSTGR"" msprop:length=""8"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""        "">" & ControlChars.NewLine & _
        "                <xs:simpleType>" & ControlChars.NewLine & _
        "                  <xs:restriction base=""xs:string"">" & ControlChars.NewLine & _
        "                    <xs:maxLength value=""8"" />" & ControlChars.NewLine & _
        "                  </xs:restriction>" & ControlChars.NewLine & _
        "                </xs:simpleType>" & ControlChars.NewLine & _
        "              </xs:element>" & ControlChars.NewLine & _
        "              <xs:element name=""IPBRAA"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & ControlChars.NewLine & _
        "              <xs:element name=""IPBRMM"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & ControlChars.NewLine & _
        "              <xs:element name=""IPBRDD"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & ControlChars.NewLine & _
        "              <xs:element name=""IPTEGU"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & ControlChars.NewLine & _
        "                <xs:simpleType>" & ControlChars.NewLine & _
        "                  <xs:restriction base=""xs:string"">" & ControlChars.NewLine & _
        "                    <xs:maxLength value=""1"" />" & ControlChars.NewLine & _
        "                  </xs:restriction>" & ControlChars.NewLine & _
        "                </xs:simpleType>" & ControlChars.NewLine & _
        "              </xs:element>" & ControlChars.NewLine & _
        "              <xs:element name=""IPSTAA"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & ControlChars.NewLine & _
        "              <xs:element name=""IPSTMM"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & ControlChars.NewLine & _
        "              <xs:element name=""IPSTDD"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & ControlChars.NewLine & _
        "            </xs:sequence>" & ControlChars.NewLine & _
        "          </xs:complexType>" & ControlChars.NewLine & _
        "        </xs:element>" & ControlChars.NewLine & _
        "      </xs:choice>" & ControlChars.NewLine & _
        "    </xs:complexType>" & ControlChars.NewLine & _
        "  </xs:element>" & ControlChars.NewLine & _
        "</xs:schema>"

    Public RecIP0000P1 As IP0000P1

    Public Sub New()
        MyBase.New("HreyfingarEinn_ip0000p")
    End Sub

    Protected Sub New( _
        ByVal e As System.Runtime.Serialization.SerializationInfo, _
        ByVal i As System.Runtime.Serialization.StreamingContext _
    )
        MyBase.New(e, i)
    End Sub

    Public Overrides Sub InitializeFormats()
        RecIP0000P1 = New IP0000P1(Me.Tables("IP0000P1"), Me)
    End Sub

    Public Overrides Sub Initialize()
        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub

    <Serializable()> _
    Public Class IP0000P1
        Inherits ASNA.DataGate.Client.AdgTable

        Public Sub New(ByVal e As System.Data.DataTable, ByVal i As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(e, i)
        End Sub

        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
         ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FixedDecimalAttribute(10, 0)> _
        Public Property IPKTAL() As Decimal
            Get
                Return CType(Row(0), Decimal)
            End Get
            Set(ByVal e As Decimal)
                Row(0) = e
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Str), _
         ASNA.DataGate.Client.VectorLengthAttribute(21)> _
        Public Property IPHEIM() As String
            Get
                Return CType(Row(1), String)
            End Get
            Set(ByVal e As String)
                Row(1) = e
            End Set
        End Property

        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
         ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FixedDecimalAttribute(3, 0)> _
        Public Property IPPONR() As Decimal
            Get
                Return CType(Row(2), Decimal)
            End Get
            Set(ByVal e As Decimal)
                Row(2) = e
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Str), _
         ASNA.DataGate.Client.VectorLengthAttribute(4)> _
        Public Property IPSVFE() As String
            Get
                Return CType(Row(3), String)
            End Get
            Set(ByVal e As String)
                Row(3) = e
            End Set
        End Property

        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Str), _
         ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.VectorLengthAttribute(4)> _
        Public Property IPSVFV() As String
            Get
                Return CType(Row(4), String)
            End Get
            Set(ByVal e As String)
                Row(4) = e
            End Set
        End Property

        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Str), _
         ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.VectorLengthAttribute(8)> _
        Public Property IPSTGR() As String
            Get
                Return CType(Row(5), String)
            End Get
            Set(ByVal e As String)
                Row(5) = e
            End Set
        End Property

        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
         ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)> _
        Public Property IPBRAA() As Decimal
            Get
                Return CType(Row(6), Decimal)
            End Get
            Set(ByVal e As Decimal)
                Row(6) = e
            End Set
        End Property

        <ASNA.DataGate.Client.FixedDecimalAttribute(2, 0), _
         ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)> _
        Public Property IPBRMM() As Decimal
            Get
                Return CType(Row(7), Decimal)
            End Get
            Set(ByVal e As Decimal)
                Row(7) = e
            End Set
        End Property

        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
         ASNA.DataGate.Client.FixedDecimalAttribute(2, 0), _
         ASNA.DataGate.Client.DirectionAttribute(6)> _
        Public Property IPBRDD() As Decimal
            Get
                Return CType(Row(8), Decimal)
            End Get
            Set(ByVal e As Decimal)
                Row(8) = e
            End Set
        End Property

        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Str), _
         ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.VectorLengthAttribute(1)> _
        Public Property IPTEGU() As String
            Get
                Return CType(Row(9), String)
            End Get
            Set(ByVal e As String)
                Row(9) = e
            End Set
        End Property

        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
         ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)> _
        Public Property IPSTAA() As Decimal
            Get
                Return CType(Row(10), Decimal)
            End Get
            Set(ByVal e As Decimal)
                Row(10) = e
            End Set
        End Property

        <ASNA.DataGate.Client.FixedDecimalAttribute(2, 0), _
         ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
         ASNA.DataGate.Client.DirectionAttribute(6)> _
        Public Property IPSTMM() As Decimal
            Get
                Return CType(Row(11), Decimal)
            End Get
            Set(ByVal e As Decimal)
                Row(11) = e
            End Set
        End Property

        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
         ASNA.DataGate.Client.DirectionAttribute(6), _
         ASNA.DataGate.Client.FixedDecimalAttribute(2, 0)> _
        Public Property IPSTDD() As Decimal
            Get
                Return CType(Row(12), Decimal)
            End Get
            Set(ByVal e As Decimal)
                Row(12) = e
            End Set
        End Property


        <Serializable()> _
            Public Class Key
                Inherits ASNA.DataGate.Client.AdgKeyTable
                Private Shared keyFormat As System.Data.DataTable

                Shared Sub New()
                    Dim s As New System.Data.DataSet("IP0000P1_key")
                    s.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & ControlChars.NewLine & _
"<xs:schema id=""IP0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & ControlChars.NewLine & _
"  <xs:element name=""IP0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & ControlChars.NewLine & _
"    <xs:complexType>" & ControlChars.NewLine & _
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & ControlChars.NewLine & _
"        <xs:element name=""IP0000P1_key"" msprop:formatID=""ChuYJmsLT8oDP7RE+rGflEuvb6k="" msprop:iFormat=""0"" msprop:format=""IP0000P1"">" & ControlChars.NewLine & _
"          <xs:complexType>" & ControlChars.NewLine & _
"            <xs:sequence>" & ControlChars.NewLine & _
"              <xs:element name=""IPKTAL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & ControlChars.NewLine & _
"              <xs:element name=""IPBRAA"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & ControlChars.NewLine & _
"              <xs:element name=""IPBRMM"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & ControlChars.NewLine & _
"              <xs:element name=""IPBRDD"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & ControlChars.NewLine & _
"              <xs:element name=""IPHEIM"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">" & ControlChars.NewLine & _
"                <xs:simpleType>" & ControlChars.NewLine & _
"                  <xs:restriction base=""xs:string"">" & ControlChars.NewLine & _
"                    <xs:maxLength value=""21"" />" & ControlChars.NewLine & _
"                  </xs:restriction>" & ControlChars.NewLine & _
"                </xs:simpleType>" & ControlChars.NewLine & _
"              </xs:element>" & ControlChars.NewLine & _
"            </xs:sequence>" & ControlChars.NewLine & _
"          </xs:complexType>" & ControlChars.NewLine & _
"        </xs:element>" & ControlChars.NewLine & _
"      </xs:choice>" & ControlChars.NewLine & _
"    </xs:complexType>" & ControlChars.NewLine & _
"  </xs:element>" & ControlChars.NewLine & _
"</xs:schema>"))
                    keyFormat = s.Tables(0)
                End Sub

                Public Sub New()
                    MyBase.New(keyFormat)
                End Sub

                <ASNA.DataGate.Client.DirectionAttribute(6), _
                 ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
                 ASNA.DataGate.Client.FixedDecimalAttribute(10, 0)> _
                Public Property IPKTAL() As Decimal
                    Get
                        Return CType(Row(0), Decimal)
                    End Get
                    Set(ByVal e As Decimal)
                        Row(0) = e
                    End Set
                End Property

                <ASNA.DataGate.Client.DirectionAttribute(6), _
                 ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
                 ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)> _
                Public Property IPBRAA() As Decimal
                    Get
                        Return CType(Row(1), Decimal)
                    End Get
                    Set(ByVal e As Decimal)
                        Row(1) = e
                    End Set
                End Property

                <ASNA.DataGate.Client.DirectionAttribute(6), _
                 ASNA.DataGate.Client.FixedDecimalAttribute(2, 0), _
                 ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)> _
                Public Property IPBRMM() As Decimal
                    Get
                        Return CType(Row(2), Decimal)
                    End Get
                    Set(ByVal e As Decimal)
                        Row(2) = e
                    End Set
                End Property

                <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
                 ASNA.DataGate.Client.DirectionAttribute(6), _
                 ASNA.DataGate.Client.FixedDecimalAttribute(2, 0)> _
                Public Property IPBRDD() As Decimal
                    Get
                        Return CType(Row(3), Decimal)
                    End Get
                    Set(ByVal e As Decimal)
                        Row(3) = e
                    End Set
                End Property

                <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Str), _
                 ASNA.DataGate.Client.VectorLengthAttribute(21), _
                 ASNA.DataGate.Client.DirectionAttribute(6)> _
                Public Property IPHEIM() As String
                    Get
                        Return CType(Row(4), String)
                    End Get
                    Set(ByVal e As String)
                        Row(4) = e
                    End Set
                End Property

            End Class

        End Class

End Class
End Namespace
