Namespace DiskBuffers

    <Serializable()> _
    <System.ComponentModel.ToolboxItem(False)> _
    Public Class UrvinnslurFRH_IV0000P
        Inherits ASNA.DataGate.Client.AdgDataSet

        Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/ibfil%2Fiv0000p.xsd"" xmlns:mstns=""http://www.tempuri.org/ibfil%2Fiv0000p.xsd"" xmlns=""http://www.tempuri.org/ibfil%2Fiv0000p.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "        <xs:element name=""IV0000P1"" msprop:formatID=""Bi83dBQj5uHyKM3nuFpeNo5bkTY="" msprop:iFormat=""0"" msprop:key=""" & _
            "&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;" & _
            "&lt;xs:schema id=&quot;IV0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;" & _
            "  &lt;xs:element name=&quot;IV0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;" & _
            "    &lt;xs:complexType&gt;&#xD;&#xA;" & _
            "      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;" & _
            "        &lt;xs:element name=&quot;IV0000P1_key&quot; msprop:formatID=&quot;Bi83dBQj5uHyKM3nuFpeNo5bkTY=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IV0000P1&quot;&gt;&#xD;&#xA;" & _
            "          &lt;xs:complexType&gt;&#xD;&#xA;" & _
            "            &lt;xs:sequence&gt;&#xD;&#xA;" & _
            "              &lt;xs:element name=&quot;IVHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;" & _
            "              &lt;xs:element name=&quot;IVGATA&quot; msprop:length=&quot;31&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;                               &quot;&gt;&#xD;&#xA;" & _
            "                &lt;xs:simpleType&gt;&#xD;&#xA;" & _
            "                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;" & _
            "                    &lt;xs:maxLength value=&quot;31&quot; /&gt;&#xD;&#xA;" & _
            "                  &lt;/xs:restriction&gt;&#xD;&#xA;" & _
            "                &lt;/xs:simpleType&gt;&#xD;&#xA;" & _
            "              &lt;/xs:element&gt;&#xD;&#xA;" & _
            "              &lt;xs:element name=&quot;IVFART&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;" & _
            "              &lt;xs:element name=&quot;IVFJOL&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;" & _
            "            &lt;/xs:sequence&gt;&#xD;&#xA;" & _
            "          &lt;/xs:complexType&gt;&#xD;&#xA;" & _
            "        &lt;/xs:element&gt;&#xD;&#xA;" & _
            "      &lt;/xs:choice&gt;&#xD;&#xA;" & _
            "    &lt;/xs:complexType&gt;&#xD;&#xA;" & _
            "  &lt;/xs:element&gt;&#xD;&#xA;" & _
            "&lt;/xs:schema&gt;"" msprop:format=""IV0000P1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "            <xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              <xs:element name=""IVADG"" msprop:length=""3"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""   "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                    <xs:maxLength value=""3"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              <xs:element name=""IVHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              <xs:element name=""IVFJOL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              <xs:element name=""IVSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                    <xs:maxLength value=""4"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              <xs:element name=""IVGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                    <xs:maxLength value=""31"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              <xs:element name=""IVFART"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              <xs:element name=""IVKTAL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              <xs:element name=""IVNAFN"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                    <xs:maxLength value=""31"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              <xs:element name=""IVHEIM"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                    <xs:maxLength value=""21"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              <xs:element name=""IVIBUD"" msprop:length=""7"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""       "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                    <xs:maxLength value=""7"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              <xs:element name=""IVKYN"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                    <xs:maxLength value=""1"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "              <xs:element name=""IVFJOLSK"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "            </xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "          </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "        </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "      </xs:choice>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "    </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "  </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "</xs:schema>"

        Public RecIV0000P1 As UrvinnslurFRH_IV0000P.IV0000P1

        Public Sub New()
            MyBase.New("UrvinnslurFRH_IV0000P")
        End Sub

        Protected Sub New(ByVal e As System.Runtime.Serialization.SerializationInfo, ByVal i As System.Runtime.Serialization.StreamingContext)
            MyBase.New(e, i)
        End Sub

        Public Overrides Sub InitializeFormats()
            Me.RecIV0000P1 = New UrvinnslurFRH_IV0000P.IV0000P1(MyBase.Tables("IV0000P1"), Me)
        End Sub

        Public Overrides Sub Initialize()
            Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
            InitializeFormats()

        End Sub


        <Serializable()> _
        Public Class IV0000P1
            Inherits ASNA.DataGate.Client.AdgTable

            Public Sub New(ByVal e As System.Data.DataTable, ByVal i As ASNA.DataGate.Client.AdgDataSet)
                MyBase.New(e, i)
            End Sub

            <ASNA.DataGate.Client.DirectionAttribute(6), _
            ASNA.DataGate.Client.VectorLengthAttribute(3), _
            ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Character)> _
            Public Property IVADG() As String
                Get
                    Return DirectCast(Me.Row.Item(0), String)

                End Get
                Set(ByVal v As String)
                    Me.Row.Item(0) = v
                End Set
            End Property

            <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.FixedDecimal), _
            ASNA.DataGate.Client.FixedDecimalAttribute(4, 0), _
            ASNA.DataGate.Client.DirectionAttribute(6)> _
            Public Property IVHVER() As Decimal
                Get
                    Return DirectCast(Me.Row.Item(1), Decimal)

                End Get
                Set(ByVal v As Decimal)
                    Me.Row.Item(1) = v
                End Set
            End Property

            <ASNA.DataGate.Client.FixedDecimalAttribute(4, 0), _
            ASNA.DataGate.Client.DirectionAttribute(6), _
            ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.FixedDecimal)> _
            Public Property IVFJOL() As Decimal
                Get
                    Return DirectCast(Me.Row.Item(2), Decimal)

                End Get
                Set(ByVal v As Decimal)
                    Me.Row.Item(2) = v
                End Set
            End Property

            <ASNA.DataGate.Client.VectorLengthAttribute(4), _
            ASNA.DataGate.Client.DirectionAttribute(6), _
            ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Character)> _
            Public Property IVSTGR() As String
                Get
                    Return DirectCast(Me.Row.Item(3), String)

                End Get
                Set(ByVal v As String)
                    Me.Row.Item(3) = v
                End Set
            End Property

            <ASNA.DataGate.Client.DirectionAttribute(6), _
            ASNA.DataGate.Client.VectorLengthAttribute(31), _
            ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Character)> _
            Public Property IVGATA() As String
                Get
                    Return DirectCast(Me.Row.Item(4), String)

                End Get
                Set(ByVal v As String)
                    Me.Row.Item(4) = v
                End Set
            End Property

            <ASNA.DataGate.Client.DirectionAttribute(6), _
            ASNA.DataGate.Client.FixedDecimalAttribute(4, 0), _
            ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.FixedDecimal)> _
            Public Property IVFART() As Decimal
                Get
                    Return DirectCast(Me.Row.Item(5), Decimal)

                End Get
                Set(ByVal v As Decimal)
                    Me.Row.Item(5) = v
                End Set
            End Property

            <ASNA.DataGate.Client.FixedDecimalAttribute(10, 0), _
            ASNA.DataGate.Client.DirectionAttribute(6), _
            ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.FixedDecimal)> _
            Public Property IVKTAL() As Decimal
                Get
                    Return DirectCast(Me.Row.Item(6), Decimal)

                End Get
                Set(ByVal v As Decimal)
                    Me.Row.Item(6) = v
                End Set
            End Property

            <ASNA.DataGate.Client.VectorLengthAttribute(31), _
            ASNA.DataGate.Client.DirectionAttribute(6), _
            ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Character)> _
            Public Property IVNAFN() As String
                Get
                    Return DirectCast(Me.Row.Item(7), String)

                End Get
                Set(ByVal v As String)
                    Me.Row.Item(7) = v
                End Set
            End Property

            <ASNA.DataGate.Client.DirectionAttribute(6), _
            ASNA.DataGate.Client.VectorLengthAttribute(21), _
            ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Character)> _
            Public Property IVHEIM() As String
                Get
                    Return DirectCast(Me.Row.Item(8), String)

                End Get
                Set(ByVal v As String)
                    Me.Row.Item(8) = v
                End Set
            End Property

            <ASNA.DataGate.Client.VectorLengthAttribute(7), _
            ASNA.DataGate.Client.DirectionAttribute(6), _
            ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Character)> _
            Public Property IVIBUD() As String
                Get
                    Return DirectCast(Me.Row.Item(9), String)

                End Get
                Set(ByVal v As String)
                    Me.Row.Item(9) = v
                End Set
            End Property

            <ASNA.DataGate.Client.VectorLengthAttribute(1), _
            ASNA.DataGate.Client.DirectionAttribute(6), _
            ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Character)> _
            Public Property IVKYN() As String
                Get
                    Return DirectCast(Me.Row.Item(10), String)

                End Get
                Set(ByVal v As String)
                    Me.Row.Item(10) = v
                End Set
            End Property

            <ASNA.DataGate.Client.DirectionAttribute(6), _
            ASNA.DataGate.Client.FixedDecimalAttribute(10, 0), _
            ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Packed)> _
            Public Property IVFJOLSK() As Decimal
                Get
                    Return DirectCast(Me.Row.Item(11), Decimal)

                End Get
                Set(ByVal v As Decimal)
                    Me.Row.Item(11) = v
                End Set
            End Property

            <Serializable()> _
            Public Class Key
                Inherits ASNA.DataGate.Client.AdgKeyTable

                Private Shared keyFormat As System.Data.DataTable

                Shared Sub New()

                    Dim dsK As New System.Data.DataSet("IV0000P1_key")
                    dsK.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "<xs:schema id=""IV0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "  <xs:element name=""IV0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "        <xs:element name=""IV0000P1_key"" msprop:formatID=""Bi83dBQj5uHyKM3nuFpeNo5bkTY="" msprop:iFormat=""0"" msprop:format=""IV0000P1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "            <xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "              <xs:element name=""IVHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "              <xs:element name=""IVGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "                    <xs:maxLength value=""31"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "              <xs:element name=""IVFART"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "              <xs:element name=""IVFJOL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "            </xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "          </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "        </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "      </xs:choice>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "    </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "  </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "</xs:schema>"))

                    keyFormat = dsK.Tables(0)

                End Sub

                Public Sub New()
                    MyBase.New(keyFormat)
                End Sub

                <ASNA.DataGate.Client.FixedDecimalAttribute(4, 0), _
                ASNA.DataGate.Client.DirectionAttribute(6), _
                ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.FixedDecimal)> _
                Public Property IVHVER() As Decimal
                    Get
                        Return DirectCast(Me.Row.Item(0), Decimal)

                    End Get
                    Set(ByVal v As Decimal)
                        Me.Row.Item(0) = v
                    End Set
                End Property


                <ASNA.DataGate.Client.VectorLengthAttribute(31), _
                ASNA.DataGate.Client.DirectionAttribute(6), _
                ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Character)> _
                Public Property IVGATA() As String
                    Get
                        Return DirectCast(Me.Row.Item(1), String)

                    End Get
                    Set(ByVal v As String)
                        Me.Row.Item(1) = v
                    End Set
                End Property

                <ASNA.DataGate.Client.DirectionAttribute(6), _
                ASNA.DataGate.Client.FixedDecimalAttribute(4, 0), _
                ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.FixedDecimal)> _
                Public Property IVFART() As Decimal
                    Get
                        Return DirectCast(Me.Row.Item(2), Decimal)

                    End Get
                    Set(ByVal v As Decimal)
                        Me.Row.Item(2) = v
                    End Set
                End Property


                <ASNA.DataGate.Client.DirectionAttribute(6), _
                ASNA.DataGate.Client.FixedDecimalAttribute(4, 0), _
                ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.FixedDecimal)> _
                Public Property IVFJOL() As Decimal
                    Get
                        Return DirectCast(Me.Row.Item(3), Decimal)

                    End Get
                    Set(ByVal v As Decimal)
                        Me.Row.Item(3) = v
                    End Set
                End Property


            End Class

        End Class


    End Class


End Namespace
