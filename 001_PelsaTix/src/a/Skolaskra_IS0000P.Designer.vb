Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.IO
Imports ASNA.DataGate.Common
Imports ASNA.DataGate.Client

Namespace DbFileFormats

<ToolboxItem(False)> <Serializable()> _
Public Class Skolaskra_IS0000P
    Inherits ASNA.DataGate.Client.AdgDataSet

    Public Shared ReadOnly xmlStr As String

    Public IS0000P1Record as IS0000P1

    Shared Sub New()
        xmlStr = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf &
            "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIS0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIS0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIS0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf &
            "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf &
            "    <xs:complexType>" & vbCrLf &
            "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf &
            "        <xs:element name=""IS0000P1"" msprop:formatID=""sLEm8PwcSVVAqyBvpYYaGyMlWVI="" msprop:iFormat=""0"" msprop:key=""" &
            "&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;" &
            "&lt;xs:schema id=&quot;IS0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;" &
            "  &lt;xs:element name=&quot;IS0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;" &
            "    &lt;xs:complexType&gt;&#xD;&#xA;" &
            "      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;" &
            "        &lt;xs:element name=&quot;IS0000P1_key&quot; msprop:formatID=&quot;sLEm8PwcSVVAqyBvpYYaGyMlWVI=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IS0000P1&quot;&gt;&#xD;&#xA;" &
            "          &lt;xs:complexType&gt;&#xD;&#xA;" &
            "            &lt;xs:sequence&gt;&#xD;&#xA;" &
            "              &lt;xs:element name=&quot;ISHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;" &
            "            &lt;/xs:sequence&gt;&#xD;&#xA;" &
            "          &lt;/xs:complexType&gt;&#xD;&#xA;" &
            "        &lt;/xs:element&gt;&#xD;&#xA;" &
            "      &lt;/xs:choice&gt;&#xD;&#xA;" &
            "    &lt;/xs:complexType&gt;&#xD;&#xA;" &
            "  &lt;/xs:element&gt;&#xD;&#xA;" &
            "&lt;/xs:schema&gt;"" msprop:format=""IS0000P1"">" & vbCrLf &
            "          <xs:complexType>" & vbCrLf &
            "            <xs:sequence>" & vbCrLf &
            "              <xs:element name=""ISHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
            "              <xs:element name=""ISHVEH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf &
            "                <xs:simpleType>" & vbCrLf &
            "                  <xs:restriction base=""xs:string"">" & vbCrLf &
            "                    <xs:maxLength value=""31"" />" & vbCrLf &
            "                  </xs:restriction>" & vbCrLf &
            "                </xs:simpleType>" & vbCrLf &
            "              </xs:element>" & vbCrLf &
            "            </xs:sequence>" & vbCrLf &
            "          </xs:complexType>" & vbCrLf &
            "        </xs:element>" & vbCrLf &
            "      </xs:choice>" & vbCrLf &
            "    </xs:complexType>" & vbCrLf &
            "  </xs:element>" & vbCrLf &
            "</xs:schema>"
    End Sub
    
    Public Sub New()
        MyBase.New("Skolaskra_IS0000P")
    End Sub

    protected Sub New(byval e As System.Runtime.Serialization.SerializationInfo, byval i As System.Runtime.Serialization.StreamingContext)
        MyBase.New(e, i)
    End Sub

    Public Overrides Sub InitializeFormats()
        IS0000P1Record = new IS0000P1(Me.Tables("IS0000P1"), me)
    End Sub

    public Overrides Sub Initialize()
        ReadXmlSchema(New StringReader(xmlStr))
        InitializeFormats()
    End Sub

    <Serializable()> Public Class IS0000P1
        Inherits ASNA.DataGate.Client.AdgTable

        public Sub New(e As DataTable, i as adgDataSet)
            MyBase.New(e, i)
        End Sub

        <FixedDecimal(4,0) ,FieldType(ASNA.DataGate.Common.DataTypes.Zoned) ,Direction(6)>  Public Property ISHVER as Decimal
            Get
                Return DirectCast(Me.Row.Item(0), Decimal)
            End Get
            Set(Value as Decimal)
                Me.Row.Item(0) = Value
            End Set
        End Property    

        <Direction(6) ,FieldType(ASNA.DataGate.Common.DataTypes.Character) ,VectorLength(31)>  Public Property ISHVEH as String
            Get
                Return DirectCast(Me.Row.Item(1), String)
            End Get
            Set(Value as String)
                Me.Row.Item(1) = Value
            End Set
        End Property    

        <Serializable()> Public Class Key
            Inherits ASNA.DataGate.Client.AdgKeyTable

            Public Sub New()
                MyBase.New(Skolaskra_IS0000P.IS0000P1.Key.keyFormat)
            End Sub

            Private Shared keyFormat As DataTable

            Shared Sub New()
                Dim ds As DataSet = New DataSet("IS0000P1_key")
                ds.ReadXmlSchema(New StringReader(
                    "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf &
                    "<xs:schema id=""IS0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf &
                    "  <xs:element name=""IS0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf &
                    "    <xs:complexType>" & vbCrLf &
                    "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf &
                    "        <xs:element name=""IS0000P1_key"" msprop:formatID=""sLEm8PwcSVVAqyBvpYYaGyMlWVI="" msprop:iFormat=""0"" msprop:format=""IS0000P1"">" & vbCrLf &
                    "          <xs:complexType>" & vbCrLf &
                    "            <xs:sequence>" & vbCrLf &
                    "              <xs:element name=""ISHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
                    "            </xs:sequence>" & vbCrLf &
                    "          </xs:complexType>" & vbCrLf &
                    "        </xs:element>" & vbCrLf &
                    "      </xs:choice>" & vbCrLf &
                    "    </xs:complexType>" & vbCrLf &
                    "  </xs:element>" & vbCrLf &
                    "</xs:schema>"))
                keyFormat = ds.Tables(0)
            End Sub
    
            <FixedDecimal(4,0) ,Direction(6) ,FieldType(ASNA.DataGate.Common.DataTypes.Zoned)>  Public Property ISHVER as Decimal
                Get
                    Return DirectCast(Me.Row.Item(0), Decimal)
                End Get
                Set(Value as Decimal)
                    Me.Row.Item(0) = Value
                End Set
            End Property    

        End Class

    End Class

End Class

End Namespace
