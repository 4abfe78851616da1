Imports ASNA.DataGate.Common
Imports ASNA.DataGate.Client
Imports System.Runtime.Serialization
Imports System.ComponentModel
Imports System.IO

Namespace DbFormats

<Serializable(), ToolboxItem(False)>
Public Class Gaggo_IQ0000P
    Inherits AdgDataSet

    Public Shared ReadOnly xmlStr As String = _
        "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
        "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIQ0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIQ0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIQ0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & _
        "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & _
        "    <xs:complexType>" & vbCrLf & _
        "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
        "        <xs:element name=""IQ0000P1"" msprop:formatID=""TOcB3hc2FN907Sp4jC2Elob4QYo="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IQ0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IQ0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IQ0000P1_key&quot; msprop:formatID=&quot;TOcB3hc2FN907Sp4jC2Elob4QYo=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IQ0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IQHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IQ0000P1"">" & vbCrLf & _
        "          <xs:complexType>" & vbCrLf & _
        "            <xs:sequence>" & vbCrLf & _
        "              <xs:element name=""IQHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
        "              <xs:element name=""IQHVEH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & _
        "                <xs:simpleType>" & vbCrLf & _
        "                  <xs:restriction base=""xs:string"">" & vbCrLf & _
        "                    <xs:maxLength value=""31"" />" & vbCrLf & _
        "                  </xs:restriction>" & vbCrLf & _
        "                </xs:simpleType>" & vbCrLf & _
        "              </xs:element>" & vbCrLf & _
        "            </xs:sequence>" & vbCrLf & _
        "          </xs:complexType>" & vbCrLf & _
        "        </xs:element>" & vbCrLf & _
        "      </xs:choice>" & vbCrLf & _
        "    </xs:complexType>" & vbCrLf & _
        "  </xs:element>" & vbCrLf & _
        "</xs:schema>"
    Public IQ0000P1Record As Gaggo_IQ0000P.IQ0000P1

    Public Sub New()
        MyBase.New("Gaggo_IQ0000P")
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context)
    End Sub

    Public Overrides Sub InitializeFormats()
        Me.IQ0000P1Record = New Gaggo_IQ0000P.IQ0000P1(Me.Tables("IQ0000P1"), Me)
    End Sub

    Public Overrides Sub Initialize()
        Me.ReadXmlSchema(New StringReader(xmlStr))
        Me.InitializeFormats()
    End Sub

    <Serializable()> _
    Public Class IQ0000P1
        Inherits AdgTable

        Public Sub New(ByVal dt As DataTable, ByVal ds As AdgDataSet)
            MyBase.New(dt, ds)
        End Sub

        <FieldType(DataTypes.Zoned), FixedDecimal(4, 0), Direction(6)> _
        Public Property IQHVER() As Decimal
            Get
                Return DirectCast(MyBase.Row.Item(0), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.Row.Item(0) = Value
            End Set
        End Property

        <VectorLength(31), FieldType(DataTypes.Char), Direction(6)> _
        Public Property IQHVEH() As String
            Get
                Return DirectCast(MyBase.Row.Item(1), String)
            End Get
            Set(ByVal Value As String)
                MyBase.Row.Item(1) = Value
            End Set
        End Property

        <Serializable()> _
        Public Class Key
            Inherits AdgKeyTable

            Private Shared keyFormat As DataTable

            Shared Sub New()
                Dim ds As New DataSet("IQ0000P1_key")
                ds.ReadXmlSchema(New StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
 "<xs:schema id=""IQ0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & _
 "  <xs:element name=""IQ0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & _
 "    <xs:complexType>" & vbCrLf & _
 "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
 "        <xs:element name=""IQ0000P1_key"" msprop:formatID=""TOcB3hc2FN907Sp4jC2Elob4QYo="" msprop:iFormat=""0"" msprop:format=""IQ0000P1"">" & vbCrLf & _
 "          <xs:complexType>" & vbCrLf & _
 "            <xs:sequence>" & vbCrLf & _
 "              <xs:element name=""IQHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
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

            <FieldType(DataTypes.Zoned), FixedDecimal(4, 0), Direction(6)> _
            Public Property IQHVER() As Decimal
                Get
                    Return DirectCast(MyBase.Row.Item(0), Decimal)
                End Get
                Set(ByVal Value As Decimal)
                    MyBase.Row.Item(0) = Value
                End Set
            End Property

        End Class

    End Class

End Class

End Namespace
