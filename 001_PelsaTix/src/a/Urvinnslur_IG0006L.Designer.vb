Option Strict On
Option Explicit On
Option Infer Off

Imports ASNA.DataGate.Common
Imports ASNA.DataGate.Client

Namespace DataBuffers
<Global.System.Serializable(), System.ComponentModel.ToolboxItem(False)> _
Partial Public Class Urvinnslur_IG0006L
   Inherits AdgDataSet

   Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & ControlChars.CrLf & _
     "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIG0006L.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIG0006L.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIG0006L.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & ControlChars.CrLf & _
     "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & ControlChars.CrLf & _
     "    <xs:complexType>" & ControlChars.CrLf & _
     "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & ControlChars.CrLf & _
     "        <xs:element name=""IG0000P1"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:key=""" & _
     "&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;" & _
     "&lt;xs:schema id=&quot;IG0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;" & _
     "  &lt;xs:element name=&quot;IG0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;" & _
     "    &lt;xs:complexType&gt;&#xD;&#xA;" & _
     "      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;" & _
     "        &lt;xs:element name=&quot;IG0000P1_key&quot; msprop:formatID=&quot;WgLg+P4/UQIQGv83/0nhPO3mTXA=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IG0000P1&quot;&gt;&#xD;&#xA;" & _
     "          &lt;xs:complexType&gt;&#xD;&#xA;" & _
     "            &lt;xs:sequence&gt;&#xD;&#xA;" & _
     "              &lt;xs:element name=&quot;IGHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;" & _
     "              &lt;xs:element name=&quot;IGGATA&quot; msprop:length=&quot;31&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;                               &quot;&gt;&#xD;&#xA;" & _
     "                &lt;xs:simpleType&gt;&#xD;&#xA;" & _
     "                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;" & _
     "                    &lt;xs:maxLength value=&quot;31&quot; /&gt;&#xD;&#xA;" & _
     "                  &lt;/xs:restriction&gt;&#xD;&#xA;" & _
     "                &lt;/xs:simpleType&gt;&#xD;&#xA;" & _
     "              &lt;/xs:element&gt;&#xD;&#xA;" & _
     "            &lt;/xs:sequence&gt;&#xD;&#xA;" & _
     "          &lt;/xs:complexType&gt;&#xD;&#xA;" & _
     "        &lt;/xs:element&gt;&#xD;&#xA;" & _
     "      &lt;/xs:choice&gt;&#xD;&#xA;" & _
     "    &lt;/xs:complexType&gt;&#xD;&#xA;" & _
     "  &lt;/xs:element&gt;&#xD;&#xA;" & _
     "&lt;/xs:schema&gt;"" msprop:format=""IG0000P1"">" & ControlChars.CrLf & _
     "          <xs:complexType>" & ControlChars.CrLf & _
     "            <xs:sequence>" & ControlChars.CrLf & _
     "              <xs:element name=""IGGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & ControlChars.CrLf & _
     "                <xs:simpleType>" & ControlChars.CrLf & _
     "                  <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
     "                    <xs:maxLength value=""31"" />" & ControlChars.CrLf & _
     "                  </xs:restriction>" & ControlChars.CrLf & _
     "                </xs:simpleType>" & ControlChars.CrLf & _
     "              </xs:element>" & ControlChars.CrLf & _
     "              <xs:element name=""IGGATS"" msprop:length=""10"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""          "">" & ControlChars.CrLf & _
     "                <xs:simpleType>" & ControlChars.CrLf & _
     "                  <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
     "                    <xs:maxLength value=""10"" />" & ControlChars.CrLf & _
     "                  </xs:restriction>" & ControlChars.CrLf & _
     "                </xs:simpleType>" & ControlChars.CrLf & _
     "              </xs:element>" & ControlChars.CrLf & _
     "              <xs:element name=""IGNUMF"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & ControlChars.CrLf & _
     "                <xs:simpleType>" & ControlChars.CrLf & _
     "                  <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
     "                    <xs:maxLength value=""4"" />" & ControlChars.CrLf & _
     "                  </xs:restriction>" & ControlChars.CrLf & _
     "                </xs:simpleType>" & ControlChars.CrLf & _
     "              </xs:element>" & ControlChars.CrLf & _
     "              <xs:element name=""IGNUMT"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & ControlChars.CrLf & _
     "                <xs:simpleType>" & ControlChars.CrLf & _
     "                  <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
     "                    <xs:maxLength value=""4"" />" & ControlChars.CrLf & _
     "                  </xs:restriction>" & ControlChars.CrLf & _
     "                </xs:simpleType>" & ControlChars.CrLf & _
     "              </xs:element>" & ControlChars.CrLf & _
     "              <xs:element name=""IGFLOK"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & ControlChars.CrLf & _
     "                <xs:simpleType>" & ControlChars.CrLf & _
     "                  <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
     "                    <xs:maxLength value=""1"" />" & ControlChars.CrLf & _
     "                  </xs:restriction>" & ControlChars.CrLf & _
     "                </xs:simpleType>" & ControlChars.CrLf & _
     "              </xs:element>" & ControlChars.CrLf & _
     "              <xs:element name=""IGHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & ControlChars.CrLf & _
     "              <xs:element name=""IGSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & ControlChars.CrLf & _
     "                <xs:simpleType>" & ControlChars.CrLf & _
     "                  <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
     "                    <xs:maxLength value=""4"" />" & ControlChars.CrLf & _
     "                  </xs:restriction>" & ControlChars.CrLf & _
     "                </xs:simpleType>" & ControlChars.CrLf & _
     "              </xs:element>" & ControlChars.CrLf & _
     "              <xs:element name=""IGLEIK"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & ControlChars.CrLf & _
     "              <xs:element name=""IGSKOL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & ControlChars.CrLf & _
     "              <xs:element name=""IGKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & ControlChars.CrLf & _
     "              <xs:element name=""IGKOD1"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & ControlChars.CrLf & _
     "              <xs:element name=""IGKOD2"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & ControlChars.CrLf & _
     "              <xs:element name=""IGKOD3"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & ControlChars.CrLf & _
     "              <xs:element name=""IGKOD4"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & ControlChars.CrLf & _
     "            </xs:sequence>" & ControlChars.CrLf & _
     "          </xs:complexType>" & ControlChars.CrLf & _
     "        </xs:element>" & ControlChars.CrLf & _
     "      </xs:choice>" & ControlChars.CrLf & _
     "    </xs:complexType>" & ControlChars.CrLf & _
     "  </xs:element>" & ControlChars.CrLf & _
     "</xs:schema>"

   Public IG0000P1Record As IG0000P1

   Public Sub New()
      MyBase.New("Urvinnslur_IG0006L")
   End Sub

   Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
      MyBase.New(info, context)
   End Sub

   Public Overrides Sub InitializeFormats()
      IG0000P1Record = New IG0000P1(Tables("IG0000P1"), Me)
   End Sub

   Public Overrides Sub Initialize()
      ReadXmlSchema(New System.IO.StringReader(xmlStr))
      InitializeFormats()
   End Sub

   <Global.System.Serializable()> _
   Public Class IG0000P1
      Inherits AdgTable

      Public Sub New(ByVal table As System.Data.DataTable, ByVal dataset As AdgDataSet)
         MyBase.New(table, dataset)
      End Sub

      <DirectionAttribute(6), FieldTypeAttribute(DataTypes.Char), VectorLengthAttribute(31)> _
      Public Property IGGATA() As String
            Get
                    Return CStr(Row(0))
                    
            End Get
            Set(ByVal Value As String)
                    Row(0) = Value
                    
            End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(DataTypes.Char), VectorLengthAttribute(10)> _
      Public Property IGGATS() As String
            Get
                    Return CStr(Row(1))
                    
            End Get
            Set(ByVal Value As String)
                    Row(1) = Value
                    
            End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(DataTypes.Char), VectorLengthAttribute(4)> _
      Public Property IGNUMF() As String
            Get
                    Return CStr(Row(2))
                    
            End Get
            Set(ByVal Value As String)
                    Row(2) = Value
                    
            End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(DataTypes.Char), VectorLengthAttribute(4)> _
      Public Property IGNUMT() As String
            Get
                    Return CStr(Row(3))
                    
            End Get
            Set(ByVal Value As String)
                    Row(3) = Value
                    
            End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(DataTypes.Char), VectorLengthAttribute(1)> _
      Public Property IGFLOK() As String
            Get
                    Return CStr(Row(4))
                    
            End Get
            Set(ByVal Value As String)
                    Row(4) = Value
                    
            End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
      Public Property IGHVER() As Decimal
            Get
                    Return CDec(Row(5))
                    
            End Get
            Set(ByVal Value As Decimal)
                    Row(5) = Value
                    
            End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(DataTypes.Char), VectorLengthAttribute(4)> _
      Public Property IGSTGR() As String
            Get
                    Return CStr(Row(6))
                    
            End Get
            Set(ByVal Value As String)
                    Row(6) = Value
                    
            End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
      Public Property IGLEIK() As Decimal
            Get
                    Return CDec(Row(7))
                    
            End Get
            Set(ByVal Value As Decimal)
                    Row(7) = Value
                    
            End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
      Public Property IGSKOL() As Decimal
            Get
                    Return CDec(Row(8))
                    
            End Get
            Set(ByVal Value As Decimal)
                    Row(8) = Value
                    
            End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
      Public Property IGKJOR() As Decimal
            Get
                    Return CDec(Row(9))
                    
            End Get
            Set(ByVal Value As Decimal)
                    Row(9) = Value
                    
            End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
      Public Property IGKOD1() As Decimal
            Get
                    Return CDec(Row(10))
                    
            End Get
            Set(ByVal Value As Decimal)
                    Row(10) = Value
                    
            End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
      Public Property IGKOD2() As Decimal
            Get
                    Return CDec(Row(11))
                    
            End Get
            Set(ByVal Value As Decimal)
                    Row(11) = Value
                    
            End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
      Public Property IGKOD3() As Decimal
            Get
                    Return CDec(Row(12))
                    
            End Get
            Set(ByVal Value As Decimal)
                    Row(12) = Value
                    
            End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
      Public Property IGKOD4() As Decimal
            Get
                    Return CDec(Row(13))
                    
            End Get
            Set(ByVal Value As Decimal)
                    Row(13) = Value
                    
            End Set
      End Property

      <Global.System.Serializable()> _
      Public Class Key
         Inherits AdgKeyTable

         Public Sub New()
            MyBase.New(keyFormat)
         End Sub

         <DirectionAttribute(6), FieldTypeAttribute(DataTypes.Zoned), FixedDecimalAttribute(4, 0)> _
         Public Property IGHVER() As Decimal
               Get
                       Return CDec(Row(0))
                       
               End Get
               Set(ByVal Value As Decimal)
                       Row(0) = Value
                       
               End Set
         End Property

         <DirectionAttribute(6), FieldTypeAttribute(DataTypes.Char), VectorLengthAttribute(31)> _
         Public Property IGGATA() As String
               Get
                       Return CStr(Row(1))
                       
               End Get
               Set(ByVal Value As String)
                       Row(1) = Value
                       
               End Set
         End Property

         ' ************************************************************************
         ' Initializes the Key structure ...
         ' ************************************************************************
         Private Shared keyFormat As System.Data.DataTable

         Shared Sub New()
            Dim keyDataSet As System.Data.DataSet

            keyDataSet = New System.Data.DataSet("IG0000P1_key")

            keyDataSet.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & ControlChars.CrLf & _
              "<xs:schema id=""IG0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & ControlChars.CrLf & _
              "  <xs:element name=""IG0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & ControlChars.CrLf & _
              "    <xs:complexType>" & ControlChars.CrLf & _
              "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & ControlChars.CrLf & _
              "        <xs:element name=""IG0000P1_key"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:format=""IG0000P1"">" & ControlChars.CrLf & _
              "          <xs:complexType>" & ControlChars.CrLf & _
              "            <xs:sequence>" & ControlChars.CrLf & _
              "              <xs:element name=""IGHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & ControlChars.CrLf & _
              "              <xs:element name=""IGGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & ControlChars.CrLf & _
              "                <xs:simpleType>" & ControlChars.CrLf & _
              "                  <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
              "                    <xs:maxLength value=""31"" />" & ControlChars.CrLf & _
              "                  </xs:restriction>" & ControlChars.CrLf & _
              "                </xs:simpleType>" & ControlChars.CrLf & _
              "              </xs:element>" & ControlChars.CrLf & _
              "            </xs:sequence>" & ControlChars.CrLf & _
              "          </xs:complexType>" & ControlChars.CrLf & _
              "        </xs:element>" & ControlChars.CrLf & _
              "      </xs:choice>" & ControlChars.CrLf & _
              "    </xs:complexType>" & ControlChars.CrLf & _
              "  </xs:element>" & ControlChars.CrLf & _
              "</xs:schema>"))

            keyFormat = keyDataSet.Tables(0)
         End Sub
      End Class
   End Class
End Class
End Namespace
