Option Strict Off
Option Explicit On

Imports ASNA.DataGate.Common
Imports ASNA.DataGate.Client
Imports System.IO

Namespace a
  <Serializable(), System.ComponentModel.ToolboxItem(false)> _
  Public Class Cynelix_IT0000P
    Inherits AdgDataSet

    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
                "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%" & _
                "2FIT0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIT0000P.xsd"" xmlns=""http" & _
                "://www.tempuri.org/IBFIL%2FIT0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema" & _
                """ xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-micro" & _
                "soft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualifie" & _
                "d"">" & vbCrLf & _
                "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLoc" & _
                "ale=""true"" msprop:cFormats=""1"">" & vbCrLf & _
                "    <xs:complexType>" & vbCrLf & _
                "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
                "        <xs:element name=""IT0000P1"" msprop:formatID=""gezQwi6U8l+gbIN9GZdg6fqAyEk="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schem" & _
                "a id=&quot;IT0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; x" & _
                "mlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-" & _
                "microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IT0000P1_key&quot; " & _
                "msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:com" & _
                "plexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA" & _
                ";        &lt;xs:element name=&quot;IT0000P1_key&quot; msprop:formatID=&quot;gezQwi6U8l+gbIN9GZdg6" & _
                "fqAyEk=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IT0000P1&quot;&gt;&#xD;&#xA;          &lt;x" & _
                "s:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&q" & _
                "uot;ITARTAL&quot; msprop:dgtype=&quot;Packed&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Pa" & _
                "cked&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0" & _
                "&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ITDAGS&quot; msprop:dgtype=&quot;Packed&quot; msprop:" & _
                "direction=&quot;6&quot; msprop:fieldType=&quot;Packed&quot; msprop:scale=&quot;0&quot; msprop:precision=" & _
                "&quot;8&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name" & _
                "=&quot;ITTIMI&quot; msprop:dgtype=&quot;Packed&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Pack" & _
                "ed&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;6&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; " & _
                "/&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;" & _
                "/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:ele" & _
                "ment&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IT0000P1"">" & vbCrLf & _
                "          <xs:complexType>" & vbCrLf & _
                "            <xs:sequence>" & vbCrLf & _
                "              <xs:element name=""ITARTAL"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop" & _
                ":fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=" & _
                """0"" />" & vbCrLf & _
                "              <xs:element name=""ITDAGS"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:" & _
                "fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""8"" type=""xs:decimal"" default=" & _
                """0"" />" & vbCrLf & _
                "              <xs:element name=""ITTIMI"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:" & _
                "fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""6"" type=""xs:decimal"" default=" & _
                """0"" />" & vbCrLf & _
                "              <xs:element name=""ITDAGSC"" msprop:length=""10"" msprop:fieldType=""Char"" mspro" & _
                "p:direction=""6"" default=""          "">" & vbCrLf & _
                "                <xs:simpleType>" & vbCrLf & _
                "                  <xs:restriction base=""xs:string"">" & vbCrLf & _
                "                    <xs:maxLength value=""10"" />" & vbCrLf & _
                "                  </xs:restriction>" & vbCrLf & _
                "                </xs:simpleType>" & vbCrLf & _
                "              </xs:element>" & vbCrLf & _
                "              <xs:element name=""ITFJOLDI"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop" & _
                ":fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""7"" type=""xs:decimal"" default=" & _
                """0"" />" & vbCrLf & _
                "            </xs:sequence>" & vbCrLf & _
                "          </xs:complexType>" & vbCrLf & _
                "        </xs:element>" & vbCrLf & _
                "      </xs:choice>" & vbCrLf & _
                "    </xs:complexType>" & vbCrLf & _
                "  </xs:element>" & vbCrLf & _
                "</xs:schema>"

    Public abb As IT0000P1

#Region "Constructors"
    Public Sub New()
      MyBase.New("Cynelix_IT0000P")
    End Sub

    Protected Sub New(info As System.Runtime.Serialization.SerializationInfo,
    context As System.Runtime.Serialization.StreamingContext)
      MyBase.New(info, context)
    End Sub
#End Region

#Region "InitializeFormats"
    Public Overrides Sub InitializeFormats()
      abb = New IT0000P1(Me.Tables("IT0000P1"), Me)
    End Sub
#End Region

    Public Overrides Sub Initialize()
      Me.ReadXmlSchema(new StringReader(xmlStr))
      Me.InitializeFormats()
    End Sub

#Region "IT0000P1"
    <Serializable()> _
    Public Class IT0000P1
      Inherits AdgTable

#Region "Constructor"
      Public Sub New(t As DataTable, ds As AdgDataSet)
        MyBase.New(t, ds)
      End Sub
#End Region

#Region "Fields"

    <FieldType(DataTypes.Packed), FixedDecimal(4, 0), Direction(6)> _
    Public Property ITARTAL() As [Decimal]
      Get
        Return DirectCast(Me.Row(0), [Decimal])
      End Get
      Set 
        Me.Row(0) = value
      End Set
    End Property

    <FieldType(DataTypes.Packed), FixedDecimal(8, 0), Direction(6)> _
    Public Property ITDAGS() As [Decimal]
      Get
        Return DirectCast(Me.Row(1), [Decimal])
      End Get
      Set 
        Me.Row(1) = value
      End Set
    End Property

    <FieldType(DataTypes.Packed), FixedDecimal(6, 0), Direction(6)> _
    Public Property ITTIMI() As [Decimal]
      Get
        Return DirectCast(Me.Row(2), [Decimal])
      End Get
      Set 
        Me.Row(2) = value
      End Set
    End Property

    <FieldType(DataTypes.Char), VectorLength(10), Direction(6)> _
    Public Property ITDAGSC() As String
      Get
        Return DirectCast(Me.Row(3), String)
      End Get
      Set 
        Me.Row(3) = value
      End Set
    End Property

    <FieldType(DataTypes.Packed), FixedDecimal(7, 0), Direction(6)> _
    Public Property ITFJOLDI() As [Decimal]
      Get
        Return DirectCast(Me.Row(4), [Decimal])
      End Get
      Set 
        Me.Row(4) = value
      End Set
    End Property
#End Region

#Region "Key"
    <Serializable()> _
    Public Class Key
      Inherits AdgKeyTable

      Private Shared ReadOnly keyFormat As DataTable
      Shared Sub New()
          Dim ds = New DataSet("IT0000P1_key")
          ds.ReadXmlSchema(New StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
                "<xs:schema id=""IT0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" x" & _
                "mlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-micro" & _
                "soft-com:xml-msprop"">" & vbCrLf & _
                "  <xs:element name=""IT0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""tr" & _
                "ue"">" & vbCrLf & _
                "    <xs:complexType>" & vbCrLf & _
                "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
                "        <xs:element name=""IT0000P1_key"" msprop:formatID=""gezQwi6U8l+gbIN9GZdg6fqAyEk="" ms" & _
                "prop:iFormat=""0"" msprop:format=""IT0000P1"">" & vbCrLf & _
                "          <xs:complexType>" & vbCrLf & _
                "            <xs:sequence>" & vbCrLf & _
                "              <xs:element name=""ITARTAL"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop" & _
                ":fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=" & _
                """0"" />" & vbCrLf & _
                "              <xs:element name=""ITDAGS"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:" & _
                "fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""8"" type=""xs:decimal"" default=" & _
                """0"" />" & vbCrLf & _
                "              <xs:element name=""ITTIMI"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:" & _
                "fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""6"" type=""xs:decimal"" default=" & _
                """0"" />" & vbCrLf & _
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

      <FieldType(DataTypes.Packed), FixedDecimal(4, 0), Direction(6)> _
      Public Property ITARTAL() As [Decimal]
        Get
          Return DirectCast(Me.Row(0), [Decimal])
        End Get
        Set 
          Me.Row(0) = value
        End Set
      End Property

      <FieldType(DataTypes.Packed), FixedDecimal(8, 0), Direction(6)> _
      Public Property ITDAGS() As [Decimal]
        Get
          Return DirectCast(Me.Row(1), [Decimal])
        End Get
        Set 
          Me.Row(1) = value
        End Set
      End Property

      <FieldType(DataTypes.Packed), FixedDecimal(6, 0), Direction(6)> _
      Public Property ITTIMI() As [Decimal]
        Get
          Return DirectCast(Me.Row(2), [Decimal])
        End Get
        Set 
          Me.Row(2) = value
        End Set
      End Property
    End Class
#End Region
    End Class
#End Region

  End Class
End Namespace
