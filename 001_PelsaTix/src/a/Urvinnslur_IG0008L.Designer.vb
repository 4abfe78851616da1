Option Explicit On
Option Strict On

Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common
Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.IO
Imports System.ComponentModel

Namespace DataBuffers
<Serializable(), _
  ToolboxItem(False)> _
Public Class Urvinnslur_IG0008L
    Inherits AdgDataSet
    Public Shared ReadOnly xmlStr As String

    Shared Sub New()
        Dim sb As New System.Text.StringBuilder
        sb.AppendLine("<?xml version=""1.0"" encoding=""utf-16""?>")
        sb.AppendLine("<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIG0008L.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIG0008L.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIG0008L.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">")
        sb.AppendLine("  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">")
        sb.AppendLine("    <xs:complexType>")
        sb.AppendLine("      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">")
        sb.AppendLine("        <xs:element name=""IG0000P1"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IG0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IG0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IG0000P1_key&quot; msprop:formatID=&quot;WgLg+P4/UQIQGv83/0nhPO3mTXA=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IG0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IGLEIK&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IGGATA&quot; msprop:length=&quot;31&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;                               &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;31&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IG0000P1"">")
        sb.AppendLine("          <xs:complexType>")
        sb.AppendLine("            <xs:sequence>")
        sb.AppendLine("              <xs:element name=""IGGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">")
        sb.AppendLine("                <xs:simpleType>")
        sb.AppendLine("                  <xs:restriction base=""xs:string"">")
        sb.AppendLine("                    <xs:maxLength value=""31"" />")
        sb.AppendLine("                  </xs:restriction>")
        sb.AppendLine("                </xs:simpleType>")
        sb.AppendLine("              </xs:element>")
        sb.AppendLine("              <xs:element name=""IGGATS"" msprop:length=""10"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""          "">")
        sb.AppendLine("                <xs:simpleType>")
        sb.AppendLine("                  <xs:restriction base=""xs:string"">")
        sb.AppendLine("                    <xs:maxLength value=""10"" />")
        sb.AppendLine("                  </xs:restriction>")
        sb.AppendLine("                </xs:simpleType>")
        sb.AppendLine("              </xs:element>")
        sb.AppendLine("              <xs:element name=""IGNUMF"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">")
        sb.AppendLine("                <xs:simpleType>")
        sb.AppendLine("                  <xs:restriction base=""xs:string"">")
        sb.AppendLine("                    <xs:maxLength value=""4"" />")
        sb.AppendLine("                  </xs:restriction>")
        sb.AppendLine("                </xs:simpleType>")
        sb.AppendLine("              </xs:element>")
        sb.AppendLine("              <xs:element name=""IGNUMT"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">")
        sb.AppendLine("                <xs:simpleType>")
        sb.AppendLine("                  <xs:restriction base=""xs:string"">")
        sb.AppendLine("                    <xs:maxLength value=""4"" />")
        sb.AppendLine("                  </xs:restriction>")
        sb.AppendLine("                </xs:simpleType>")
        sb.AppendLine("              </xs:element>")
        sb.AppendLine("              <xs:element name=""IGFLOK"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">")
        sb.AppendLine("                <xs:simpleType>")
        sb.AppendLine("                  <xs:restriction base=""xs:string"">")
        sb.AppendLine("                    <xs:maxLength value=""1"" />")
        sb.AppendLine("                  </xs:restriction>")
        sb.AppendLine("                </xs:simpleType>")
        sb.AppendLine("              </xs:element>")
        sb.AppendLine("              <xs:element name=""IGHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />")
        sb.AppendLine("              <xs:element name=""IGSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">")
        sb.AppendLine("                <xs:simpleType>")
        sb.AppendLine("                  <xs:restriction base=""xs:string"">")
        sb.AppendLine("                    <xs:maxLength value=""4"" />")
        sb.AppendLine("                  </xs:restriction>")
        sb.AppendLine("                </xs:simpleType>")
        sb.AppendLine("              </xs:element>")
        sb.AppendLine("              <xs:element name=""IGLEIK"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />")
        sb.AppendLine("              <xs:element name=""IGSKOL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />")
        sb.AppendLine("              <xs:element name=""IGKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />")
        sb.AppendLine("              <xs:element name=""IGKOD1"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />")
        sb.AppendLine("              <xs:element name=""IGKOD2"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />")
        sb.AppendLine("              <xs:element name=""IGKOD3"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />")
        sb.AppendLine("              <xs:element name=""IGKOD4"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />")
        sb.AppendLine("            </xs:sequence>")
        sb.AppendLine("          </xs:complexType>")
        sb.AppendLine("        </xs:element>")
        sb.AppendLine("      </xs:choice>")
        sb.AppendLine("    </xs:complexType>")
        sb.AppendLine("  </xs:element>")
        sb.Append("</xs:schema>")
        xmlStr = sb.ToString()
    End Sub
    Public Sub New()
        MyBase.New("Urvinnslur_IG0008L")
    End Sub
    Protected Sub New(e As SerializationInfo, i As StreamingContext)
        MyBase.New(e, i)
    End Sub
    Public Overrides Sub InitializeFormats()
        IG0000P1Record = New IG0000P1(Me.Tables("IG0000P1"), Me)

    End Sub
    Public Overrides Sub Initialize()
        MyBase.ReadXmlSchema(New StringReader(xmlStr))
        InitializeFormats()
    End Sub

    Public IG0000P1Record As IG0000P1
#Region "Sub-DataSets"

    <Serializable()> _
    Public Class IG0000P1
        Inherits AdgTable

        Public Sub New(t As DataTable, s As AdgDataSet)
            MyBase.New(t, s)
        End Sub

        <FieldType(DataTypes.Char), VectorLength(31), Direction(6)>
        Public Property IGGATA As String
            Get
                Return DirectCast(Me.Row(0), String)
            End Get
            Set(value As String)
                Me.Row(0) = value
            End Set
        End Property
        <FieldType(DataTypes.Char), VectorLength(10), Direction(6)>
        Public Property IGGATS As String
            Get
                Return DirectCast(Me.Row(1), String)
            End Get
            Set(value As String)
                Me.Row(1) = value
            End Set
        End Property
        <FieldType(DataTypes.Char), VectorLength(4), Direction(6)>
        Public Property IGNUMF As String
            Get
                Return DirectCast(Me.Row(2), String)
            End Get
            Set(value As String)
                Me.Row(2) = value
            End Set
        End Property
        <FieldType(DataTypes.Char), VectorLength(4), Direction(6)>
        Public Property IGNUMT As String
            Get
                Return DirectCast(Me.Row(3), String)
            End Get
            Set(value As String)
                Me.Row(3) = value
            End Set
        End Property
        <FieldType(DataTypes.Char), VectorLength(1), Direction(6)>
        Public Property IGFLOK As String
            Get
                Return DirectCast(Me.Row(4), String)
            End Get
            Set(value As String)
                Me.Row(4) = value
            End Set
        End Property
        <FieldType(DataTypes.Zoned), Direction(6), FixedDecimal(4, 0)>
        Public Property IGHVER As Decimal
            Get
                Return DirectCast(Me.Row(5), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(5) = value
            End Set
        End Property
        <FieldType(DataTypes.Char), VectorLength(4), Direction(6)>
        Public Property IGSTGR As String
            Get
                Return DirectCast(Me.Row(6), String)
            End Get
            Set(value As String)
                Me.Row(6) = value
            End Set
        End Property
        <FieldType(DataTypes.Zoned), Direction(6), FixedDecimal(4, 0)>
        Public Property IGLEIK As Decimal
            Get
                Return DirectCast(Me.Row(7), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(7) = value
            End Set
        End Property
        <FieldType(DataTypes.Zoned), Direction(6), FixedDecimal(4, 0)>
        Public Property IGSKOL As Decimal
            Get
                Return DirectCast(Me.Row(8), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(8) = value
            End Set
        End Property
        <FieldType(DataTypes.Zoned), Direction(6), FixedDecimal(4, 0)>
        Public Property IGKJOR As Decimal
            Get
                Return DirectCast(Me.Row(9), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(9) = value
            End Set
        End Property
        <FieldType(DataTypes.Zoned), Direction(6), FixedDecimal(4, 0)>
        Public Property IGKOD1 As Decimal
            Get
                Return DirectCast(Me.Row(10), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(10) = value
            End Set
        End Property
        <FieldType(DataTypes.Zoned), Direction(6), FixedDecimal(4, 0)>
        Public Property IGKOD2 As Decimal
            Get
                Return DirectCast(Me.Row(11), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(11) = value
            End Set
        End Property
        <FieldType(DataTypes.Zoned), Direction(6), FixedDecimal(4, 0)>
        Public Property IGKOD3 As Decimal
            Get
                Return DirectCast(Me.Row(12), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(12) = value
            End Set
        End Property
        <FieldType(DataTypes.Zoned), Direction(6), FixedDecimal(4, 0)>
        Public Property IGKOD4 As Decimal
            Get
                Return DirectCast(Me.Row(13), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(13) = value
            End Set
        End Property

        <Serializable()> _
        Public Class Key
            Inherits AdgKeyTable
            Private Shared keyFormat As DataTable
            Shared Sub New()
                Dim sb As New System.Text.StringBuilder
                sb.AppendLine("<?xml version=""1.0"" encoding=""utf-16""?>")
                sb.AppendLine("<xs:schema id=""IG0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">")
                sb.AppendLine("  <xs:element name=""IG0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">")
                sb.AppendLine("    <xs:complexType>")
                sb.AppendLine("      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">")
                sb.AppendLine("        <xs:element name=""IG0000P1_key"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:format=""IG0000P1"">")
                sb.AppendLine("          <xs:complexType>")
                sb.AppendLine("            <xs:sequence>")
                sb.AppendLine("              <xs:element name=""IGLEIK"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />")
                sb.AppendLine("              <xs:element name=""IGGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">")
                sb.AppendLine("                <xs:simpleType>")
                sb.AppendLine("                  <xs:restriction base=""xs:string"">")
                sb.AppendLine("                    <xs:maxLength value=""31"" />")
                sb.AppendLine("                  </xs:restriction>")
                sb.AppendLine("                </xs:simpleType>")
                sb.AppendLine("              </xs:element>")
                sb.AppendLine("            </xs:sequence>")
                sb.AppendLine("          </xs:complexType>")
                sb.AppendLine("        </xs:element>")
                sb.AppendLine("      </xs:choice>")
                sb.AppendLine("    </xs:complexType>")
                sb.AppendLine("  </xs:element>")
                sb.Append("</xs:schema>")
                Dim ds As New DataSet("IG0000P1_key")
                ds.ReadXmlSchema(New StringReader(sb.ToString()))
                keyFormat = ds.Tables(0)
            End Sub
            Public Sub New()
                MyBase.New(keyFormat)
            End Sub
            <FieldType(DataTypes.Zoned), Direction(6), FixedDecimal(4, 0)>
            Public Property IGLEIK As Decimal
                Get
                    Return DirectCast(Me.Row(0), Decimal)
                End Get
                Set(value As Decimal)
                    Me.Row(0) = value
                End Set
            End Property
            <FieldType(DataTypes.Char), VectorLength(31), Direction(6)>
            Public Property IGGATA As String
                Get
                    Return DirectCast(Me.Row(1), String)
                End Get
                Set(value As String)
                    Me.Row(1) = value
                End Set
            End Property
        End Class

    End Class

#End Region

End Class
End Namespace
