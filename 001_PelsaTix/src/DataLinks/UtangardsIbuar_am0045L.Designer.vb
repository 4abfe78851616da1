Namespace DbBuffers
<System.Serializable(), System.ComponentModel.ToolboxItem(False)>  _
Public Class UtangardsIbuar_am0045L
    Inherits ASNA.DataGate.Client.AdgDataSet
    
    Shared Sub New()
        xmlStr = "<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/amfil%2Fam0045L.xsd"" xmlns:mstns=""http://www.tempuri.org/amfil%2Fam0045L.xsd"" xmlns=""http://www.tempuri.org/amfil%2Fam0045L.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats="""
        xmlStr = (xmlStr + "1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        xmlStr = (xmlStr + "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        <xs:element name=""AM0040P1"" msprop:formatID=""GovoZ25P+gJhijPjyGGP/8/GSu4="" msprop:iFormat=""0"" msprop:key=""")
        xmlStr = (xmlStr + "&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;AM0040P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-mi" & _ 
            "crosoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;AM0040P1_key&quot; msdata:IsDataSet=&quot;true&quot; msda" & _ 
            "ta:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&q" & _ 
            "uot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;AM0040P1_key&quot; msprop:formatID=&quot;GovoZ25P+gJhijPjyGGP/8/GSu4=" & _ 
            "&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;AM0040P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;" & _ 
            "xs:element name=&quot;ATSVSK&quot; msprop:length=&quot;4&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;" & _ 
            "    &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;              " & _ 
            "      &lt;xs:maxLength value=&quot;4&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element" & _ 
            "&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ATKENN&quot; msprop:dgtype=&quot;Packed&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Packed&quot; ms" & _ 
            "prop:scale=&quot;0&quot; msprop:precision=&quot;10&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:c" & _ 
            "omplexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""")
        xmlStr = (xmlStr + "AM0040P1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        xmlStr = (xmlStr + "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "            <xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              <xs:element name=""ATEIN2"" msprop:length=""2"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""  "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                    <xs:maxLength value=""2"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              <xs:element name=""ATNANR"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""8"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        xmlStr = (xmlStr + "              <xs:element name=""ATKENN"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:element name=""ATSVSK"" msprop:length=""")
        xmlStr = (xmlStr + "4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                    <xs:maxLength value=""4"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              <xs:element name=""ATSVPO"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                    <xs:maxLength value=""4"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              <xs:element name=""ATPONR"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""3"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              <xs:element name=""ATPOST"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        xmlStr = (xmlStr + "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                    <xs:maxLength value=""21"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              <xs:element name=""ATNAFN"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                    <xs:maxLength value=""31"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              <xs:element name=""ATEINK"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                    <xs:maxLength value=""1"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              <xs:element name=""ATRANA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        xmlStr = (xmlStr + "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                    <xs:maxLength value=""31"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              <xs:element name=""ATUMBM"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              <xs:element name=""ATBREY"" msprop:length=""8"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""        "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                    <xs:maxLength value=""8"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              <xs:element name=""ATDANY"" msprop:length=""8"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""        "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                    <xs:maxLength value=""8"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              <xs:element name=""ATRFAN"" msprop:length=""2"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""  "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        xmlStr = (xmlStr + "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                    <xs:maxLength value=""2"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              <xs:element name=""ATKYN"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                    <xs:maxLength value=""1"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        xmlStr = (xmlStr + "              <xs:element name=""ATATH1"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                    <xs:maxLength value=""21"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              <xs:element name=""ATATH2"" msprop:length=""16"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                    <xs:maxLength value=""16"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "            </xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "          </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "        </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "      </xs:choice>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "    </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "  </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
            "</xs:schema>")
    End Sub
    
    Public Sub New()
        MyBase.New("UtangardsIbuar_am0045L")
        
    End Sub
    
    Protected Sub New(e as System.Runtime.Serialization.SerializationInfo, i as System.Runtime.Serialization.StreamingContext)
        MyBase.New(e, i)
    End Sub
    
    Public Overrides Sub InitializeFormats()
        AM0040P1Record = new AM0040P1(MyBase.Tables("AM0040P1"), me) 
    End Sub
    
    Public Overrides Sub Initialize()
        Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats() 
    End Sub
    
    <System.Serializable()>  _
    Public Class AM0040P1
        Inherits ASNA.DataGate.Client.AdgTable
        
        Public Sub New(e as System.Data.DataTable, i as ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(e, i)
        End Sub
        
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(1,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.VectorLengthAttribute(2)>  _
        Public Property ATEIN2() As String
            Get 
                Return DirectCast(Row(0), String)
            end Get
            Set(value As String) 
                Row(0) = Value
            end Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(2,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.FixedDecimalAttribute(8,0)>  _
        Public Property ATNANR() As Decimal
            Get 
                Return DirectCast(Row(1), Decimal)
            end Get
            Set(value As Decimal) 
                Row(1) = Value
            end Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(2,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.FixedDecimalAttribute(10,0)>  _
        Public Property ATKENN() As Decimal
            Get 
                Return DirectCast(Row(2), Decimal)
            end Get
            Set(value As Decimal) 
                Row(2) = Value
            end Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(1,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.VectorLengthAttribute(4)>  _
        Public Property ATSVSK() As String
            Get 
                Return DirectCast(Row(3), String)
            end Get
            Set(value As String) 
                Row(3) = Value
            end Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(1,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.VectorLengthAttribute(4)>  _
        Public Property ATSVPO() As String
            Get 
                Return DirectCast(Row(4), String)
            end Get
            Set(value As String) 
                Row(4) = Value
            end Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(2,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.FixedDecimalAttribute(3,0)>  _
        Public Property ATPONR() As Decimal
            Get 
                Return DirectCast(Row(5), Decimal)
            end Get
            Set(value As Decimal) 
                Row(5) = Value
            end Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(1,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.VectorLengthAttribute(21)>  _
        Public Property ATPOST() As String
            Get 
                Return DirectCast(Row(6), String)
            end Get
            Set(value As String) 
                Row(6) = Value
            end Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(1,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.VectorLengthAttribute(31)>  _
        Public Property ATNAFN() As String
            Get 
                Return DirectCast(Row(7), String)
            end Get
            Set(value As String) 
                Row(7) = Value
            end Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(1,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.VectorLengthAttribute(1)>  _
        Public Property ATEINK() As String
            Get 
                Return DirectCast(Row(8), String)
            end Get
            Set(value As String) 
                Row(8) = Value
            end Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(1,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.VectorLengthAttribute(31)>  _
        Public Property ATRANA() As String
            Get 
                Return DirectCast(Row(9), String)
            end Get
            Set(value As String) 
                Row(9) = Value
            end Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(2,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.FixedDecimalAttribute(10,0)>  _
        Public Property ATUMBM() As Decimal
            Get 
                Return DirectCast(Row(10), Decimal)
            end Get
            Set(value As Decimal) 
                Row(10) = Value
            end Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(1,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.VectorLengthAttribute(8)>  _
        Public Property ATBREY() As String
            Get 
                Return DirectCast(Row(11), String)
            end Get
            Set(value As String) 
                Row(11) = Value
            end Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(1,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.VectorLengthAttribute(8)>  _
        Public Property ATDANY() As String
            Get 
                Return DirectCast(Row(12), String)
            end Get
            Set(value As String) 
                Row(12) = Value
            end Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(1,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.VectorLengthAttribute(2)>  _
        Public Property ATRFAN() As String
            Get 
                Return DirectCast(Row(13), String)
            end Get
            Set(value As String) 
                Row(13) = Value
            end Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(1,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.VectorLengthAttribute(1)>  _
        Public Property ATKYN() As String
            Get 
                Return DirectCast(Row(14), String)
            end Get
            Set(value As String) 
                Row(14) = Value
            end Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(1,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.VectorLengthAttribute(21)>  _
        Public Property ATATH1() As String
            Get 
                Return DirectCast(Row(15), String)
            end Get
            Set(value As String) 
                Row(15) = Value
            end Set
        End Property
        
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(1,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.VectorLengthAttribute(16)>  _
        Public Property ATATH2() As String
            Get 
                Return DirectCast(Row(16), String)
            end Get
            Set(value As String) 
                Row(16) = Value
            end Set
        End Property
        
        <System.Serializable()>  _
        Public Class Key
            Inherits ASNA.DataGate.Client.AdgKeyTable
            
            Private Shared keyFormat As System.Data.DataTable 
            Shared Sub New()
                Dim ds As New System.Data.DataSet("AM0040P1_key")
                ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "<xs:schema id=""AM0040P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "  <xs:element name=""AM0040P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "        <xs:element name=""AM0040P1_key"" msprop:formatID=""GovoZ25P+gJhijPjyGGP/8/GSu4="" msprop:iFormat=""0"" msprop:format=""AM0040P1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "            <xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "              <xs:element name=""ATSVSK"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "                <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "                  <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "                    <xs:maxLength value=""4"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "                  </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "                </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "              </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "              <xs:element name=""ATKENN"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "            </xs:sequence>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "          </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "        </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "      </xs:choice>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "    </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "  </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _ 
                            "</xs:schema>"))
                keyFormat = ds.Tables(0)
            End Sub
            
            Public Sub New()
                MyBase.New(keyFormat)
            End Sub
            
            <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(1,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.VectorLengthAttribute(4)>  _
            Public Property ATSVSK() As String
                Get 
                    Return DirectCast(MyBase.Row(0), String)
                end Get
                Set(value As String) 
                    MyBase.Row(0)= value
                end Set
            End Property
            
            <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(CType(2,ASNA.DataGate.Common.DataTypes)), ASNA.DataGate.Client.FixedDecimalAttribute(10,0)>  _
            Public Property ATKENN() As Decimal
                Get 
                    Return DirectCast(MyBase.Row(1), Decimal)
                end Get
                Set(value As Decimal) 
                    MyBase.Row(1)= value
                end Set
            End Property
            
        End Class
    End Class
    
    Public Shared ReadOnly xmlStr As String
    Public AM0040P1Record As AM0040P1
End Class
End Namespace
