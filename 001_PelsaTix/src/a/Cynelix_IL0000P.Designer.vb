Option Strict Off
Option Explicit On

Namespace a
'''<summary>
'''IL0000P
'''</summary>
<Serializable(), _
 System.ComponentModel.ToolboxItem(False)> _
Public Class Cynelix_IL0000P
    Inherits ASNA.DataGate.Client.AdgDataSet

    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/ibfil%2FIL0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/ibfil%2FIL0000P.xsd"" xmlns=""http://www.tempuri.org/ibfil%2FIL0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "        <xs:element name=""IL0000P1"" msprop:formatID=""m9ML/x13D0iQ8dnpR0oJu7Zuras="" msprop:iFormat=""0"" msprop:key=""" & _
        "&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;" & _
        "&lt;xs:schema id=&quot;IL0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;" & _
        "  &lt;xs:element name=&quot;IL0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;" & _
        "    &lt;xs:complexType&gt;&#xD;&#xA;" & _
        "      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;" & _
        "        &lt;xs:element name=&quot;IL0000P1_key&quot; msprop:formatID=&quot;m9ML/x13D0iQ8dnpR0oJu7Zuras=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IL0000P1&quot;&gt;&#xD;&#xA;" & _
        "          &lt;xs:complexType&gt;&#xD;&#xA;" & _
        "            &lt;xs:sequence&gt;&#xD;&#xA;" & _
        "              &lt;xs:element name=&quot;ILHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;" & _
        "            &lt;/xs:sequence&gt;&#xD;&#xA;" & _
        "          &lt;/xs:complexType&gt;&#xD;&#xA;" & _
        "        &lt;/xs:element&gt;&#xD;&#xA;" & _
        "      &lt;/xs:choice&gt;&#xD;&#xA;" & _
        "    &lt;/xs:complexType&gt;&#xD;&#xA;" & _
        "  &lt;/xs:element&gt;&#xD;&#xA;" & _
        "&lt;/xs:schema&gt;"" msprop:format=""IL0000P1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "            <xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "              <xs:element name=""ILHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "              <xs:element name=""ILHVEH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""" & Space(31) & """>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "                    <xs:maxLength value=""31"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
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

    Public FormatIL0000P1 As IL0000P1

    Public Sub New()
        MyBase.New("Cynelix_IL0000P")
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

    Public Overrides Sub InitializeFormats()
        FormatIL0000P1 = New IL0000P1(Tables("IL0000P1"), Me)
    End Sub

    Public Overrides Sub Initialize()
        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub


    <Serializable()> _
    Public Class IL0000P1
        Inherits ASNA.DataGate.Client.AdgTable

        Public Sub New(ByVal table As System.Data.DataTable, ByVal dataSet As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(table, dataSet)
        End Sub

        <ASNA.DataGate.Client.FieldTypeAttribute(CType(3, ASNA.DataGate.Common.DataTypes)),  _
         ASNA.DataGate.Client.FixedDecimalAttribute(4, 0),  _
         ASNA.DataGate.Client.DirectionAttribute(6)>  _
        Public Property ILHVER() As Decimal
            Get 
                Return CType(Me.Row(0),Decimal)
            End Get
            Set
                Me.Row(0) = value
            End Set
        End Property

        <ASNA.DataGate.Client.FieldTypeAttribute(CType(1, ASNA.DataGate.Common.DataTypes)),  _
         ASNA.DataGate.Client.DirectionAttribute(6),  _
         ASNA.DataGate.Client.VectorLengthAttribute(31)>  _
        Public Property ILHVEH() As String
            Get 
                Return CType(Me.Row(1),String)
            End Get
            Set
                Me.Row(1) = value
            End Set
        End Property


        <Serializable()>  _
        Public Class Key
            Inherits ASNA.DataGate.Client.AdgKeyTable

            Private Shared keyFormat As System.Data.DataTable
            Shared Sub New()
                Dim tmpDataSet As New System.Data.DataSet("IL0000P1_key")
                tmpDataSet.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "<xs:schema id=""IL0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "  <xs:element name=""IL0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "        <xs:element name=""IL0000P1_key"" msprop:formatID=""m9ML/x13D0iQ8dnpR0oJu7Zuras="" msprop:iFormat=""0"" msprop:format=""IL0000P1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "            <xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                        "              <xs:element name=""ILHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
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


            <ASNA.DataGate.Client.FieldTypeAttribute(CType(3, ASNA.DataGate.Common.DataTypes)),  _
             ASNA.DataGate.Client.FixedDecimalAttribute(4, 0),  _
             ASNA.DataGate.Client.DirectionAttribute(6)>  _
            Public Property ILHVER() As Decimal
                Get 
                    Return CType(Me.Row(0),Decimal)
                End Get
                Set
                    Me.Row(0) = value
                End Set
            End Property

        End Class

    End Class

End Class

End Namespace
