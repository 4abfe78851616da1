Imports System.Runtime.Serialization
Imports System.ComponentModel
Imports ASNA.DataGate.Common
Imports ASNA.DataGate.Client

Namespace DataBuffers
<Serializable()> _
<ToolboxItem(False)> _
Public Class Urvinnslur_IG0010L
Inherits ASNA.DataGate.Client.AdgDataSet

   Public Shared Shadows ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & _
      "" & vbCrLf & "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempu" & _
      "ri.org/IBFIL%2FIG0010L.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIG0010L.xsd" & _
      """ xmlns=""http://www.tempuri.org/IBFIL%2FIG0010L.xsd"" xmlns:xs=""http://www.w3.org" & _
      "/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop" & _
      "=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" element" & _
      "FormDefault=""qualified"">" & vbCrLf & "  <xs:element name=""GenericDataLinkDataSet"" msdata:" & _
      "IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & "    <" & _
      "xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
      "        <xs:element name=""IG0000P1"" msprop:formatID=""WgLg+P4/UQIQGv83/0nhPO3mTXA="" ms" & _
      "prop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;" & _
      "&lt;xs:schema id=&quot;IG0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://ww" & _
      "w.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-m" & _
      "sdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;" & _
      "&#xA;  &lt;xs:element name=&quot;IG0000P1_key&quot; msdata:IsDataSet=&quot;true&quot;" & _
      " msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;" & _
      "&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;   " & _
      "     &lt;xs:element name=&quot;IG0000P1_key&quot; msprop:formatID=&quot;WgLg+P4/UQIQGv" & _
      "83/0nhPO3mTXA=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IG0000P1&quot;&gt;" & _
      "&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#x" & _
      "D;&#xA;              &lt;xs:element name=&quot;IGKOD1&quot; msprop:dgtype=&quot;Zoned&quot;" & _
      " msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&qu" & _
      "ot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&qu" & _
      "ot;0&quot; /&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IGGATA&quot; msprop:leng" & _
      "th=&quot;31&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; " & _
      "default=&quot;                               &quot;&gt;&#xD;&#xA;                &lt" & _
      ";xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&qu" & _
      "ot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;31&quot; /&gt;&#xD;&#xA;  " & _
      "                &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&" & _
      "gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;            &lt;/xs:sequence&gt" & _
      ";&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;" & _
      "&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;" & _
      "/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IG0000P1"">" & vbCrLf & "     " & _
      "     <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              " & _
      "<xs:element name=""IGGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:dir" & _
      "ection=""6"" default=""                               "">" & vbCrLf & "                " & _
      "<xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                    <xs:maxLength value=""31"" />" & vbCrLf & "                  </xs:r" & _
      "estriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </" & _
      "xs:element>" & vbCrLf & "              <xs:element name=""IGGATS"" msprop:length=""10"" msp" & _
      "rop:fieldType=""Char"" msprop:direction=""6"" default=""          "">" & vbCrLf & "       " & _
      "         <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:str" & _
      "ing"">" & vbCrLf & "                    <xs:maxLength value=""10"" />" & vbCrLf & "     " & _
      "             </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & _
      "              </xs:element>" & vbCrLf & "              <xs:element name=""IGNUMF"" msp" & _
      "rop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & _
      "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=" & _
      """xs:string"">" & vbCrLf & "                    <xs:maxLength value=""4"" />" & vbCrLf & _
      "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & _
      vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IGNU" & _
      "MT"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""  " & _
      "  "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:" & _
      "restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=" & _
      """4"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </" & _
      "xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:e" & _
      "lement name=""IGFLOK"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=" & _
      """6"" default="" "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "         " & _
      "         <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLe" & _
      "ngth value=""1"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "       " & _
      "         </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "          " & _
      "    <xs:element name=""IGHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fi" & _
      "eldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=" & _
      """0"" />" & vbCrLf & "              <xs:element name=""IGSTGR"" msprop:length=""4"" msprop" & _
      ":fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & "                " & _
      "<xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                    <xs:maxLength value=""4"" />" & vbCrLf & "                  </xs:res" & _
      "triction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:" & _
      "element>" & vbCrLf & "              <xs:element name=""IGLEIK"" msprop:dgtype=""Zoned"" mspr" & _
      "op:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" ty" & _
      "pe=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IGSKOL"" " & _
      "msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=" & _
      """0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "             " & _
      " <xs:element name=""IGKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fiel" & _
      "dType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0" & _
      """ />" & vbCrLf & "              <xs:element name=""IGKOD1"" msprop:dgtype=""Zoned"" msprop" & _
      ":direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" typ" & _
      "e=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IGKOD2"" " & _
      "msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=" & _
      """0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "             " & _
      " <xs:element name=""IGKOD3"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fiel" & _
      "dType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0" & _
      """ />" & vbCrLf & "              <xs:element name=""IGKOD4"" msprop:dgtype=""Zoned"" msprop" & _
      ":direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" typ" & _
      "e=""xs:decimal"" default=""0"" />" & vbCrLf & "            </xs:sequence>" & vbCrLf & "     " & _
      "     </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & _
      vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"

#Region " IG0000P1 Format "

   Public IG0000P1Record As IG0000P1

   Public Sub New()
      MyBase.New("Urvinnslur_IG0010L")
   End Sub

   Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
      MyBase.New(info, context)
   End Sub

   Public Overrides Sub InitializeFormats()
      IG0000P1Record = New IG0000P1(Tables("IG0000P1"), Me)
   End Sub

   Public Overrides Sub Initialize()
      ReadXmlSchema(New System.IO.StringReader(xmlStr))
      InitializeFormats()
   End Sub

   <Serializable()> _
   Public Class IG0000P1
      Inherits ASNA.DataGate.Client.AdgTable

      Public Sub New(ByVal aTable As DataTable, ByVal aDataSet As AdgDataSet)
         MyBase.New(aTable, aDataSet)
      End Sub

      ' Declarations of columns in the table.

      <FieldType(DataTypes.Char)> _
      <VectorLength(31)> _
      <Direction(6)> _
      Public Property IGGATA As String
         Get
            Return CType(Row(0), String)
         End Get
         Set(ByVal Value As String)
            Row(0) = Value
         End Set
      End Property
      <VectorLength(10)> _
      <Direction(6)> _
      <FieldType(DataTypes.Char)> _
      Public Property IGGATS As String
         Get
            Return CType(Row(1), String)
         End Get
         Set(ByVal Value As String)
            Row(1) = Value
         End Set
      End Property
      <VectorLength(4)> _
      <FieldType(DataTypes.Char)> _
      <Direction(6)> _
      Public Property IGNUMF As String
         Get
            Return CType(Row(2), String)
         End Get
         Set(ByVal Value As String)
            Row(2) = Value
         End Set
      End Property
      <Direction(6)> _
      <VectorLength(4)> _
      <FieldType(DataTypes.Char)> _
      Public Property IGNUMT As String
         Get
            Return CType(Row(3), String)
         End Get
         Set(ByVal Value As String)
            Row(3) = Value
         End Set
      End Property
      <Direction(6)> _
      <FieldType(DataTypes.Char)> _
      <VectorLength(1)> _
      Public Property IGFLOK As String
         Get
            Return CType(Row(4), String)
         End Get
         Set(ByVal Value As String)
            Row(4) = Value
         End Set
      End Property
      <FixedDecimal(4, 0)> _
      <Direction(6)> _
      <FieldType(DataTypes.Zoned)> _
      Public Property IGHVER As Decimal
         Get
            Return CType(Row(5), Decimal)
         End Get
         Set(ByVal Value As Decimal)
            Row(5) = Value
         End Set
      End Property
      <Direction(6)> _
      <VectorLength(4)> _
      <FieldType(DataTypes.Char)> _
      Public Property IGSTGR As String
         Get
            Return CType(Row(6), String)
         End Get
         Set(ByVal Value As String)
            Row(6) = Value
         End Set
      End Property
      <FixedDecimal(4, 0)> _
      <Direction(6)> _
      <FieldType(DataTypes.Zoned)> _
      Public Property IGLEIK As Decimal
         Get
            Return CType(Row(7), Decimal)
         End Get
         Set(ByVal Value As Decimal)
            Row(7) = Value
         End Set
      End Property
      <FieldType(DataTypes.Zoned)> _
      <FixedDecimal(4, 0)> _
      <Direction(6)> _
      Public Property IGSKOL As Decimal
         Get
            Return CType(Row(8), Decimal)
         End Get
         Set(ByVal Value As Decimal)
            Row(8) = Value
         End Set
      End Property
      <Direction(6)> _
      <FieldType(DataTypes.Zoned)> _
      <FixedDecimal(4, 0)> _
      Public Property IGKJOR As Decimal
         Get
            Return CType(Row(9), Decimal)
         End Get
         Set(ByVal Value As Decimal)
            Row(9) = Value
         End Set
      End Property
      <FieldType(DataTypes.Zoned)> _
      <FixedDecimal(4, 0)> _
      <Direction(6)> _
      Public Property IGKOD1 As Decimal
         Get
            Return CType(Row(10), Decimal)
         End Get
         Set(ByVal Value As Decimal)
            Row(10) = Value
         End Set
      End Property
      <Direction(6)> _
      <FieldType(DataTypes.Zoned)> _
      <FixedDecimal(4, 0)> _
      Public Property IGKOD2 As Decimal
         Get
            Return CType(Row(11), Decimal)
         End Get
         Set(ByVal Value As Decimal)
            Row(11) = Value
         End Set
      End Property
      <Direction(6)> _
      <FieldType(DataTypes.Zoned)> _
      <FixedDecimal(4, 0)> _
      Public Property IGKOD3 As Decimal
         Get
            Return CType(Row(12), Decimal)
         End Get
         Set(ByVal Value As Decimal)
            Row(12) = Value
         End Set
      End Property
      <FixedDecimal(4, 0)> _
      <Direction(6)> _
      <FieldType(DataTypes.Zoned)> _
      Public Property IGKOD4 As Decimal
         Get
            Return CType(Row(13), Decimal)
         End Get
         Set(ByVal Value As Decimal)
            Row(13) = Value
         End Set
      End Property


      <Serializable()> _
      Public Class Key
         Inherits ASNA.DataGate.Client.AdgKeyTable

         Private Shared keyFormat As DataTable

         Shared Sub New()

            Dim schema As New DataSet("IG0000P1_key")

            Dim xmldata As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & _
               "" & vbCrLf & "<xs:schema id=""IG0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.o" & _
               "rg/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:m" & _
               "sprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & "  <xs:element name=""" & _
               "IG0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & _
               "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbo" & _
               "unded"">" & vbCrLf & "        <xs:element name=""IG0000P1_key"" msprop:formatID=""" & _
               "WgLg+P4/UQIQGv83/0nhPO3mTXA="" msprop:iFormat=""0"" msprop:format=""IG0000P1"">" & vbCrLf & _
               "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "     " & _
               "         <xs:element name=""IGKOD1"" msprop:dgtype=""Zoned"" msprop:direction=""6" & _
               """ msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:de" & _
               "cimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IGGATA"" ms" & _
               "prop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""        " & _
               "                       "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & _
               "                  <xs:restriction base=""xs:string"">" & vbCrLf & "              " & _
               "      <xs:maxLength value=""31"" />" & vbCrLf & "                  </xs:restricti" & _
               "on>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:e" & _
               "lement>" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complex" & _
               "Type>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & _
               "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"

            schema.ReadXmlSchema(New System.IO.StringReader(xmldata))
            keyFormat = schema.Tables(0)

         End Sub

         Public Sub New()
            MyBase.New(keyFormat)
         End Sub

         <FixedDecimal(4, 0)> _
         <FieldType(DataTypes.Zoned)> _
         <Direction(6)> _
         Public Property IGKOD1 As Decimal
            Get
               Return CType(Row(0), Decimal)
            End Get
            Set(ByVal Value As Decimal)
               Row(0) = Value
            End Set
         End Property

         <Direction(6)> _
         <VectorLength(31)> _
         <FieldType(DataTypes.Char)> _
         Public Property IGGATA As String
            Get
               Return CType(Row(1), String)
            End Get
            Set(ByVal Value As String)
               Row(1) = Value
            End Set
         End Property


      End Class

   End Class

#End Region

End Class

End Namespace
