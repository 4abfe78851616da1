Imports System.Xml
Imports System.ComponentModel
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace a

<Serializable()>
<ToolboxItem(False)>
Public Class Urvinnslur_IG0005L
    Inherits AdgDataSet
    Public Shared ReadOnly xmlStr As String = 
            "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf &
            "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIG0005L.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIG0005L.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIG0005L.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf &
            "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf &
            "    <xs:complexType>" & vbCrLf &
            "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf &
            "        <xs:element name=""IG0000P1"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IG0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IG0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IG0000P1_key&quot; msprop:formatID=&quot;WgLg+P4/UQIQGv83/0nhPO3mTXA=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IG0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IGKJOR&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IG0000P1"">" & vbCrLf &
            "          <xs:complexType>" & vbCrLf &
            "            <xs:sequence>" & vbCrLf &
            "              <xs:element name=""IGGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf &
            "                <xs:simpleType>" & vbCrLf &
            "                  <xs:restriction base=""xs:string"">" & vbCrLf &
            "                    <xs:maxLength value=""31"" />" & vbCrLf &
            "                  </xs:restriction>" & vbCrLf &
            "                </xs:simpleType>" & vbCrLf &
            "              </xs:element>" & vbCrLf &
            "              <xs:element name=""IGGATS"" msprop:length=""10"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""          "">" & vbCrLf &
            "                <xs:simpleType>" & vbCrLf &
            "                  <xs:restriction base=""xs:string"">" & vbCrLf &
            "                    <xs:maxLength value=""10"" />" & vbCrLf &
            "                  </xs:restriction>" & vbCrLf &
            "                </xs:simpleType>" & vbCrLf &
            "              </xs:element>" & vbCrLf &
            "              <xs:element name=""IGNUMF"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf &
            "                <xs:simpleType>" & vbCrLf &
            "                  <xs:restriction base=""xs:string"">" & vbCrLf &
            "                    <xs:maxLength value=""4"" />" & vbCrLf &
            "                  </xs:restriction>" & vbCrLf &
            "                </xs:simpleType>" & vbCrLf &
            "              </xs:element>" & vbCrLf &
            "              <xs:element name=""IGNUMT"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf &
            "                <xs:simpleType>" & vbCrLf &
            "                  <xs:restriction base=""xs:string"">" & vbCrLf &
            "                    <xs:maxLength value=""4"" />" & vbCrLf &
            "                  </xs:restriction>" & vbCrLf &
            "                </xs:simpleType>" & vbCrLf &
            "              </xs:element>" & vbCrLf &
            "              <xs:element name=""IGFLOK"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & vbCrLf &
            "                <xs:simpleType>" & vbCrLf &
            "                  <xs:restriction base=""xs:string"">" & vbCrLf &
            "                    <xs:maxLength value=""1"" />" & vbCrLf &
            "                  </xs:restriction>" & vbCrLf &
            "                </xs:simpleType>" & vbCrLf &
            "              </xs:element>" & vbCrLf &
            "              <xs:element name=""IGHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
            "              <xs:element name=""IGSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf &
            "                <xs:simpleType>" & vbCrLf &
            "                  <xs:restriction base=""xs:string"">" & vbCrLf &
            "                    <xs:maxLength value=""4"" />" & vbCrLf &
            "                  </xs:restriction>" & vbCrLf &
            "                </xs:simpleType>" & vbCrLf &
            "              </xs:element>" & vbCrLf &
            "              <xs:element name=""IGLEIK"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
            "              <xs:element name=""IGSKOL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
            "              <xs:element name=""IGKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
            "              <xs:element name=""IGKOD1"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
            "              <xs:element name=""IGKOD2"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
            "              <xs:element name=""IGKOD3"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
            "              <xs:element name=""IGKOD4"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
            "            </xs:sequence>" & vbCrLf &
            "          </xs:complexType>" & vbCrLf &
            "        </xs:element>" & vbCrLf &
            "      </xs:choice>" & vbCrLf &
            "    </xs:complexType>" & vbCrLf &
            "  </xs:element>" & vbCrLf &
            "</xs:schema>"

    Public Sub New()
        MyBase.New("Urvinnslur_IG0005L")
    End Sub

    Protected Sub New(e As System.Runtime.Serialization.SerializationInfo, i As System.Runtime.Serialization.StreamingContext)
        MyBase.New(e, i)
    End Sub

    Public arz As IG0000P1

    Public Overrides Sub InitializeFormats()
        arz = New IG0000P1(Me.Tables("IG0000P1"), Me)
    End Sub

    Public Overrides Sub Initialize()
        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub
    <Serializable()>
    Public Class IG0000P1
        Inherits AdgTable

        Public Sub New(e As System.Data.DataTable, i As AdgDataSet)
            MyBase.New(e, i)
        End Sub


        <VectorLength(31)>
        <FieldType(CType(1, DataTypes))> <Direction(6)>
        Public Property IGGATA As String
            Get
                Return DirectCast(Me.Row(0), String)
            End Get
            Set(value As String)
                Me.Row(0) = value
            End Set
        End Property

        <VectorLength(10)>
        <FieldType(CType(1, DataTypes))> <Direction(6)>
        Public Property IGGATS As String
            Get
                Return DirectCast(Me.Row(1), String)
            End Get
            Set(value As String)
                Me.Row(1) = value
            End Set
        End Property

        <VectorLength(4)>
        <FieldType(CType(1, DataTypes))> <Direction(6)>
        Public Property IGNUMF As String
            Get
                Return DirectCast(Me.Row(2), String)
            End Get
            Set(value As String)
                Me.Row(2) = value
            End Set
        End Property

        <VectorLength(4)>
        <FieldType(CType(1, DataTypes))> <Direction(6)>
        Public Property IGNUMT As String
            Get
                Return DirectCast(Me.Row(3), String)
            End Get
            Set(value As String)
                Me.Row(3) = value
            End Set
        End Property

        <VectorLength(1)>
        <FieldType(CType(1, DataTypes))> <Direction(6)>
        Public Property IGFLOK As String
            Get
                Return DirectCast(Me.Row(4), String)
            End Get
            Set(value As String)
                Me.Row(4) = value
            End Set
        End Property

        <FixedDecimal(4, 0)>
        <FieldType(CType(3, DataTypes))> <Direction(6)>
        Public Property IGHVER As Decimal
            Get
                Return DirectCast(Me.Row(5), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(5) = value
            End Set
        End Property

        <VectorLength(4)>
        <FieldType(CType(1, DataTypes))> <Direction(6)>
        Public Property IGSTGR As String
            Get
                Return DirectCast(Me.Row(6), String)
            End Get
            Set(value As String)
                Me.Row(6) = value
            End Set
        End Property

        <FixedDecimal(4, 0)>
        <FieldType(CType(3, DataTypes))> <Direction(6)>
        Public Property IGLEIK As Decimal
            Get
                Return DirectCast(Me.Row(7), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(7) = value
            End Set
        End Property

        <FixedDecimal(4, 0)>
        <FieldType(CType(3, DataTypes))> <Direction(6)>
        Public Property IGSKOL As Decimal
            Get
                Return DirectCast(Me.Row(8), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(8) = value
            End Set
        End Property

        <FixedDecimal(4, 0)>
        <FieldType(CType(3, DataTypes))> <Direction(6)>
        Public Property IGKJOR As Decimal
            Get
                Return DirectCast(Me.Row(9), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(9) = value
            End Set
        End Property

        <FixedDecimal(4, 0)>
        <FieldType(CType(3, DataTypes))> <Direction(6)>
        Public Property IGKOD1 As Decimal
            Get
                Return DirectCast(Me.Row(10), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(10) = value
            End Set
        End Property

        <FixedDecimal(4, 0)>
        <FieldType(CType(3, DataTypes))> <Direction(6)>
        Public Property IGKOD2 As Decimal
            Get
                Return DirectCast(Me.Row(11), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(11) = value
            End Set
        End Property

        <FixedDecimal(4, 0)>
        <FieldType(CType(3, DataTypes))> <Direction(6)>
        Public Property IGKOD3 As Decimal
            Get
                Return DirectCast(Me.Row(12), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(12) = value
            End Set
        End Property

        <FixedDecimal(4, 0)>
        <FieldType(CType(3, DataTypes))> <Direction(6)>
        Public Property IGKOD4 As Decimal
            Get
                Return DirectCast(Me.Row(13), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(13) = value
            End Set
        End Property
        <Serializable()>
        Public Class Key
            Inherits AdgKeyTable

            Private Shared keyFormat As System.Data.DataTable

            Shared Sub New()
                Dim ds As New DataSet("IG0000P1_key")
                ds.ReadXmlSchema(New System.IO.StringReader(
                    "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf &
                    "<xs:schema id=""IG0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf &
                    "  <xs:element name=""IG0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf &
                    "    <xs:complexType>" & vbCrLf &
                    "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf &
                    "        <xs:element name=""IG0000P1_key"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:format=""IG0000P1"">" & vbCrLf &
                    "          <xs:complexType>" & vbCrLf &
                    "            <xs:sequence>" & vbCrLf &
                    "              <xs:element name=""IGKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf &
                    "            </xs:sequence>" & vbCrLf &
                    "          </xs:complexType>" & vbCrLf &
                    "        </xs:element>" & vbCrLf &
                    "      </xs:choice>" & vbCrLf &
                    "    </xs:complexType>" & vbCrLf &
                    "  </xs:element>" & vbCrLf &
                    "</xs:schema>"))

                keyFormat = ds.Tables(0)
            End Sub

            Public Sub New()
                MyBase.New(keyFormat)
            End Sub

            <FieldType(CType(3, DataTypes))> <Direction(6)>
            <FixedDecimal(4, 0)> Public Property IGKJOR As Decimal
                Get
                    Return DirectCast(Row.Item(0), Decimal)
                End Get
                Set(value As Decimal)
                    Row.Item(0) = value
                End Set
            End Property
        End Class
    End Class
End Class

End Namespace
