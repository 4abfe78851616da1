Namespace a
<System.ComponentModel.ToolboxItem(False)> _
<Global.System.SerializableAttribute()> _
Public Class Cynelix_AM0018P
    Inherits Global.ASNA.DataGate.Client.AdgDataSet

    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/AMFIL%2FAM0018P.xsd"" xmlns:mstns=""http://www.tempuri.org/AMFIL%2FAM0018P.xsd"" xmlns=""http://www.tempuri.org/AMFIL%2FAM0018P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "        <xs:element name=""AM0018P1"" msprop:formatID=""twzClu2rwCO82yAfqO61AukEZcw="" msprop:iFormat=""0"" msprop:key=""" & _
        "&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;" & _
        "&lt;xs:schema id=&quot;AM0018P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;" & _
        "  &lt;xs:element name=&quot;AM0018P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;" & _
        "    &lt;xs:complexType&gt;&#xD;&#xA;" & _
        "      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;" & _
        "        &lt;xs:element name=&quot;AM0018P1_key&quot; msprop:formatID=&quot;twzClu2rwCO82yAfqO61AukEZcw=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;AM0018P1&quot;&gt;&#xD;&#xA;" & _
        "          &lt;xs:complexType&gt;&#xD;&#xA;" & _
        "            &lt;xs:sequence&gt;&#xD;&#xA;" & _
        "              &lt;xs:element name=&quot;AMARTAL&quot; msprop:dgtype=&quot;Packed&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Packed&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;" & _
        "              &lt;xs:element name=&quot;AMDAGS&quot; msprop:dgtype=&quot;Packed&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Packed&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;8&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;" & _
        "              &lt;xs:element name=&quot;AMTIMI&quot; msprop:dgtype=&quot;Packed&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Packed&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;6&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;" & _
        "            &lt;/xs:sequence&gt;&#xD;&#xA;" & _
        "          &lt;/xs:complexType&gt;&#xD;&#xA;" & _
        "        &lt;/xs:element&gt;&#xD;&#xA;" & _
        "      &lt;/xs:choice&gt;&#xD;&#xA;" & _
        "    &lt;/xs:complexType&gt;&#xD;&#xA;" & _
        "  &lt;/xs:element&gt;&#xD;&#xA;" & _
        "&lt;/xs:schema&gt;"" msprop:format=""AM0018P1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "            <xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "              <xs:element name=""AMARTAL"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "              <xs:element name=""AMDAGS"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""8"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "              <xs:element name=""AMTIMI"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""6"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "              <xs:element name=""AMDAGSC"" msprop:length=""10"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""" & Space(10) & """>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                    <xs:maxLength value=""10"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "              <xs:element name=""AMFJOLDI"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""7"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "              <xs:element name=""AMSKRA"" msprop:length=""10"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""" & Space(10) & """>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                    <xs:maxLength value=""10"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "            </xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "          </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "        </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "      </xs:choice>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "    </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "  </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "</xs:schema>"

    Public AM0018P1Format As Cynelix_AM0018P.AM0018P1

    Public Sub New()
        MyBase.New("Cynelix_AM0018P")
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

    Public Overrides Sub InitializeFormats()
        Me.AM0018P1Format = New Cynelix_AM0018P.AM0018P1(MyBase.Tables("AM0018P1"), Me)
    End Sub

    Public Overrides Sub Initialize()
        Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))

        InitializeFormats()
    End Sub


    <Global.System.SerializableAttribute()> _
    Public Class AM0018P1
        Inherits Global.ASNA.DataGate.Client.AdgTable

        Public Sub New(ByVal table As System.Data.DataTable, ByVal ds As Global.ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(table, ds)
        End Sub

        <Global.ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)> _
        <Global.ASNA.DataGate.Client.DirectionAttribute(6)> _
        <Global.ASNA.DataGate.Client.FieldTypeAttribute(Global.ASNA.DataGate.Common.DataTypes.Packed)> _
        Public Property AMARTAL() As Decimal
            Get
                Return CType(Me.Row(0), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Me.Row(0) = Value
            End Set
        End Property

        <Global.ASNA.DataGate.Client.FixedDecimalAttribute(8, 0)> _
        <Global.ASNA.DataGate.Client.FieldTypeAttribute(Global.ASNA.DataGate.Common.DataTypes.Packed)> _
        <Global.ASNA.DataGate.Client.DirectionAttribute(6)> _
        Public Property AMDAGS() As Decimal
            Get
                Return CType(Me.Row(1), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Me.Row(1) = Value
            End Set
        End Property

        <Global.ASNA.DataGate.Client.FixedDecimalAttribute(6, 0)> _
        <Global.ASNA.DataGate.Client.FieldTypeAttribute(Global.ASNA.DataGate.Common.DataTypes.Packed)> _
        <Global.ASNA.DataGate.Client.DirectionAttribute(6)> _
        Public Property AMTIMI() As Decimal
            Get
                Return CType(Me.Row(2), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Me.Row(2) = Value
            End Set
        End Property

        <Global.ASNA.DataGate.Client.VectorLengthAttribute(10)> _
        <Global.ASNA.DataGate.Client.FieldTypeAttribute(Global.ASNA.DataGate.Common.DataTypes.Character)> _
        <Global.ASNA.DataGate.Client.DirectionAttribute(6)> _
        Public Property AMDAGSC() As String
            Get
                Return CType(Me.Row(3), String)
            End Get
            Set(ByVal Value As String)
                Me.Row(3) = Value
            End Set
        End Property

        <Global.ASNA.DataGate.Client.FixedDecimalAttribute(7, 0)> _
        <Global.ASNA.DataGate.Client.FieldTypeAttribute(Global.ASNA.DataGate.Common.DataTypes.Packed)> _
        <Global.ASNA.DataGate.Client.DirectionAttribute(6)> _
        Public Property AMFJOLDI() As Decimal
            Get
                Return CType(Me.Row(4), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Me.Row(4) = Value
            End Set
        End Property

        <Global.ASNA.DataGate.Client.VectorLengthAttribute(10)> _
        <Global.ASNA.DataGate.Client.FieldTypeAttribute(Global.ASNA.DataGate.Common.DataTypes.Character)> _
        <Global.ASNA.DataGate.Client.DirectionAttribute(6)> _
        Public Property AMSKRA() As String
            Get
                Return CType(Me.Row(5), String)
            End Get
            Set(ByVal Value As String)
                Me.Row(5) = Value
            End Set
        End Property

        <Global.System.SerializableAttribute()> _
        Public Class Key
            Inherits Global.ASNA.DataGate.Client.AdgKeyTable

            Private Shared keyFormat As System.Data.DataTable

            Shared Sub New()
                Dim keySet As System.Data.DataSet = New System.Data.DataSet("AM0018P1_key")
                keySet.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                    "<xs:schema id=""AM0018P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                    "  <xs:element name=""AM0018P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                    "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                    "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                    "        <xs:element name=""AM0018P1_key"" msprop:formatID=""twzClu2rwCO82yAfqO61AukEZcw="" msprop:iFormat=""0"" msprop:format=""AM0018P1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                    "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                    "            <xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                    "              <xs:element name=""AMARTAL"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                    "              <xs:element name=""AMDAGS"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""8"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                    "              <xs:element name=""AMTIMI"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""6"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                    "            </xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                    "          </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                    "        </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                    "      </xs:choice>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                    "    </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                    "  </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                    "</xs:schema>"))
                keyFormat = keySet.Tables(0)
            End Sub

            Public Sub New()
                MyBase.New(keyFormat)
            End Sub

            <Global.ASNA.DataGate.Client.FieldTypeAttribute(Global.ASNA.DataGate.Common.DataTypes.Packed)> _
            <Global.ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)> _
            <Global.ASNA.DataGate.Client.DirectionAttribute(6)> _
            Public Property AMARTAL() As Decimal
                Get
                    Return CType(Me.Row(0), Decimal)
                End Get
                Set(ByVal Value As Decimal)
                    Me.Row(0) = Value
                End Set
            End Property

            <Global.ASNA.DataGate.Client.DirectionAttribute(6)> _
            <Global.ASNA.DataGate.Client.FieldTypeAttribute(Global.ASNA.DataGate.Common.DataTypes.Packed)> _
            <Global.ASNA.DataGate.Client.FixedDecimalAttribute(8, 0)> _
            Public Property AMDAGS() As Decimal
                Get
                    Return CType(Me.Row(1), Decimal)
                End Get
                Set(ByVal Value As Decimal)
                    Me.Row(1) = Value
                End Set
            End Property

            <Global.ASNA.DataGate.Client.FixedDecimalAttribute(6, 0)> _
            <Global.ASNA.DataGate.Client.DirectionAttribute(6)> _
            <Global.ASNA.DataGate.Client.FieldTypeAttribute(Global.ASNA.DataGate.Common.DataTypes.Packed)> _
            Public Property AMTIMI() As Decimal
                Get
                    Return CType(Me.Row(2), Decimal)
                End Get
                Set(ByVal Value As Decimal)
                    Me.Row(2) = Value
                End Set
            End Property

        End Class

    End Class

End Class
End Namespace
