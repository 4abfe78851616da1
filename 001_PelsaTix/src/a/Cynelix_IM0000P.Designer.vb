Option Strict Off
Option Explicit On

Namespace a
'''<summary>
'''IM0000P
'''</summary>
<Serializable(), _
 System.ComponentModel.ToolboxItem(False)> _
Public Class Cynelix_IM0000P
    Inherits ASNA.DataGate.Client.AdgDataSet

    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/ibfil%2FIM0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/ibfil%2FIM0000P.xsd"" xmlns=""http://www.tempuri.org/ibfil%2FIM0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "        <xs:element name=""IM0000P1"" msprop:formatID=""OXTFl4xTfDd5mcWH4jwE2A6OwU0="" msprop:iFormat=""0"" msprop:key=""" & _
        "&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;" & _
        "&lt;xs:schema id=&quot;IM0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;" & _
        "  &lt;xs:element name=&quot;IM0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;" & _
        "    &lt;xs:complexType&gt;&#xD;&#xA;" & _
        "      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;" & _
        "        &lt;xs:element name=&quot;IM0000P1_key&quot; msprop:formatID=&quot;OXTFl4xTfDd5mcWH4jwE2A6OwU0=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IM0000P1&quot;&gt;&#xD;&#xA;" & _
        "          &lt;xs:complexType&gt;&#xD;&#xA;" & _
        "            &lt;xs:sequence&gt;&#xD;&#xA;" & _
        "              &lt;xs:element name=&quot;IMTEG&quot; msprop:length=&quot;3&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;   &quot;&gt;&#xD;&#xA;" & _
        "                &lt;xs:simpleType&gt;&#xD;&#xA;" & _
        "                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;" & _
        "                    &lt;xs:maxLength value=&quot;3&quot; /&gt;&#xD;&#xA;" & _
        "                  &lt;/xs:restriction&gt;&#xD;&#xA;" & _
        "                &lt;/xs:simpleType&gt;&#xD;&#xA;" & _
        "              &lt;/xs:element&gt;&#xD;&#xA;" & _
        "              &lt;xs:element name=&quot;IMNUMER&quot; msprop:dgtype=&quot;Packed&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Packed&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;2&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;" & _
        "            &lt;/xs:sequence&gt;&#xD;&#xA;" & _
        "          &lt;/xs:complexType&gt;&#xD;&#xA;" & _
        "        &lt;/xs:element&gt;&#xD;&#xA;" & _
        "      &lt;/xs:choice&gt;&#xD;&#xA;" & _
        "    &lt;/xs:complexType&gt;&#xD;&#xA;" & _
        "  &lt;/xs:element&gt;&#xD;&#xA;" & _
        "&lt;/xs:schema&gt;"" msprop:format=""IM0000P1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "            <xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "              <xs:element name=""IMTEG"" msprop:length=""3"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""   "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                    <xs:maxLength value=""3"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "              <xs:element name=""IMNUMER"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "              <xs:element name=""IMSKYR"" msprop:length=""30"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""" & Space(30) & """>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                    <xs:maxLength value=""30"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "              <xs:element name=""IMSLOD"" msprop:length=""150"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""" & Space(150) & """>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                    <xs:maxLength value=""150"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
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

    Public FormatIM0000P1 As IM0000P1

    Public Sub New()
        MyBase.New("Cynelix_IM0000P")
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

    Public Overrides Sub InitializeFormats()
        FormatIM0000P1 = New IM0000P1(Tables("IM0000P1"), Me)
    End Sub

    Public Overrides Sub Initialize()
        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub


    <Serializable()> _
    Public Class IM0000P1
        Inherits ASNA.DataGate.Client.AdgTable

        Public Sub New(ByVal table As System.Data.DataTable, ByVal dataSet As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(table, dataSet)
        End Sub

        <ASNA.DataGate.Client.VectorLengthAttribute(3),  _
         ASNA.DataGate.Client.FieldTypeAttribute(CType(1, ASNA.DataGate.Common.DataTypes)),  _
         ASNA.DataGate.Client.DirectionAttribute(6)>  _
        Public Property IMTEG() As String
            Get 
                Return CType(Me.Row(0),String)
            End Get
            Set
                Me.Row(0) = value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(CType(2, ASNA.DataGate.Common.DataTypes)),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(2, 0)>  _
        Public Property IMNUMER() As Decimal
            Get 
                Return CType(Me.Row(1),Decimal)
            End Get
            Set
                Me.Row(1) = value
            End Set
        End Property

        <ASNA.DataGate.Client.VectorLengthAttribute(30),  _
         ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.FieldTypeAttribute(CType(1, ASNA.DataGate.Common.DataTypes))>  _
        Public Property IMSKYR() As String
            Get 
                Return CType(Me.Row(2),String)
            End Get
            Set
                Me.Row(2) = value
            End Set
        End Property

        <ASNA.DataGate.Client.VectorLengthAttribute(150),  _
         ASNA.DataGate.Client.FieldTypeAttribute(CType(1, ASNA.DataGate.Common.DataTypes)),  _
         ASNA.DataGate.Client.DirectionAttribute(6)>  _
        Public Property IMSLOD() As String
            Get 
                Return CType(Me.Row(3),String)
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
                Dim tmpDataSet As New System.Data.DataSet("IM0000P1_key")
                tmpDataSet.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "<xs:schema id=""IM0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "  <xs:element name=""IM0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "        <xs:element name=""IM0000P1_key"" msprop:formatID=""OXTFl4xTfDd5mcWH4jwE2A6OwU0="" msprop:iFormat=""0"" msprop:format=""IM0000P1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "            <xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "              <xs:element name=""IMTEG"" msprop:length=""3"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""   "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "                    <xs:maxLength value=""3"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "              <xs:element name=""IMNUMER"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "            </xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "          </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "        </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "      </xs:choice>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "    </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "  </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "</xs:schema>"))
                keyFormat = tmpDataSet.Tables(0)
            End Sub

            Public Sub New()
                MyBase.New(keyFormat)
            End Sub


            <ASNA.DataGate.Client.FieldTypeAttribute(CType(1, ASNA.DataGate.Common.DataTypes)),  _
             ASNA.DataGate.Client.DirectionAttribute(6),  _
             ASNA.DataGate.Client.VectorLengthAttribute(3)>  _
            Public Property IMTEG() As String
                Get 
                    Return CType(Me.Row(0),String)
                End Get
                Set
                    Me.Row(0) = value
                End Set
            End Property

            <ASNA.DataGate.Client.DirectionAttribute(6),  _
             ASNA.DataGate.Client.FieldTypeAttribute(CType(2, ASNA.DataGate.Common.DataTypes)),  _
             ASNA.DataGate.Client.FixedDecimalAttribute(2, 0)>  _
            Public Property IMNUMER() As Decimal
                Get 
                    Return CType(Me.Row(1),Decimal)
                End Get
                Set
                    Me.Row(1) = value
                End Set
            End Property

        End Class

    End Class

End Class

End Namespace
