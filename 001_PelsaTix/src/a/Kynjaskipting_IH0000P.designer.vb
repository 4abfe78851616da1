Option Strict Off
Option Explicit On
Namespace DiskFileData
<System.Serializable(), System.ComponentModel.ToolboxItem(False)> Public Class Kynjaskipting_IH0000P
    Inherits ASNA.DataGate.Client.AdgDataSet

    <CodeAnalysis.SuppressMessage("Microsoft.Design", "CA1008")> _
    <System.Serializable()> Public Class IH0000P1
        Inherits ASNA.DataGate.Client.AdgTable

        Public Sub New(table As System.Data.DataTable, dataSet As ASNA.DataGate.Client.AdgDataSet)
            MyBase.new(table, dataSet)
        End Sub


        <ASNA.DataGate.Client.Direction(6), ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Zoned), ASNA.DataGate.Client.FixedDecimal(4, 0)> Public Property IHHVER As Decimal
            Get

                Return CType(Row(0), Decimal)
            End Get
            Set

                Row(0) = Value
            End Set
        End Property

        <ASNA.DataGate.Client.Direction(6), ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Char), ASNA.DataGate.Client.VectorLength(31)> Public Property IHHVEH As String
            Get

                Return CType(Row(1), String)
            End Get
            Set

                Row(1) = Value
            End Set
        End Property

        <System.Serializable()> Public Class Key
            Inherits ASNA.DataGate.Client.AdgKeyTable

            Private Shared keyFormat As System.Data.DataTable

            Shared Sub New()
                Dim keySet As System.Data.DataSet = New System.Data.DataSet("IH0000P1_key")
                keySet.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""IH0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & "  <xs:element name=""IH0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IH0000P1_key"" msprop:formatID=""fBeEHuYBiGnfsnaWMevnM2m9LrY="" msprop:iFormat=""0"" msprop:format=""IH0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""IHHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"))
                keyFormat = keySet.Tables(0)
            End Sub

            Public Sub New()
                MyBase.New(keyFormat)
            End Sub

            <ASNA.DataGate.Client.Direction(6), ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Zoned), ASNA.DataGate.Client.FixedDecimal(4, 0)> Public Property IHHVER As Decimal
                Get
                    Return CType(Row(0), Decimal)
                End Get
                Set
                    Row(0) = Value
                End Set
            End Property

        End Class
    End Class
    Public Shared Shadows ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIH0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIH0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIH0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IH0000P1"" msprop:formatID=""fBeEHuYBiGnfsnaWMevnM2m9LrY="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IH0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IH0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IH0000P1_key&quot; msprop:formatID=&quot;fBeEHuYBiGnfsnaWMevnM2m9LrY=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IH0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IHHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IH0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""IHHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IHHVEH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""31"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"

    Public Record As IH0000P1
    Public Sub New()
        MyBase.New("Kynjaskipting_IH0000P")
    End Sub

    Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

    Public Overrides Sub InitializeFormats()

        Record = New IH0000P1(MyBase.Tables("IH0000P1"), Me)

    End Sub

    Public Overrides Sub Initialize()

        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()

    End Sub

End Class
End Namespace
