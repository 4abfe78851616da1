Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common
Imports System.IO


Namespace DataLinks
<Serializable(), System.ComponentModel.ToolboxItem(False)>
Public Class Cynelix_AM0004P
   Inherits AdgDataSet

   Public Shared ReadOnly xmlStr As String = _
   "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
   "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/AMFIL%2FAM0004P.xsd"" xmlns:mstns=""http://www.tempuri.org/AMFIL%2FAM0004P.xsd"" xmlns=""http://www.tempuri.org/AMFIL%2FAM0004P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & _
   "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & _
   "    <xs:complexType>" & vbCrLf & _
   "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
   "        <xs:element name=""AM0004P1"" msprop:formatID=""yNioNCcPWM+M8Dv32QtPzDD32Vc="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;AM0004P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;AM0004P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;AM0004P1_key&quot; msprop:formatID=&quot;yNioNCcPWM+M8Dv32QtPzDD32Vc=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;AM0004P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ASSVNR&quot; msprop:length=&quot;4&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;    &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;4&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""AM0004P1"">" & vbCrLf & _
   "          <xs:complexType>" & vbCrLf & _
   "            <xs:sequence>" & vbCrLf & _
   "              <xs:element name=""ASSVNR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & _
   "                <xs:simpleType>" & vbCrLf & _
   "                  <xs:restriction base=""xs:string"">" & vbCrLf & _
   "                    <xs:maxLength value=""4"" />" & vbCrLf & _
   "                  </xs:restriction>" & vbCrLf & _
   "                </xs:simpleType>" & vbCrLf & _
   "              </xs:element>" & vbCrLf & _
   "              <xs:element name=""ASSVFE"" msprop:length=""30"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                              "">" & vbCrLf & _
   "                <xs:simpleType>" & vbCrLf & _
   "                  <xs:restriction base=""xs:string"">" & vbCrLf & _
   "                    <xs:maxLength value=""30"" />" & vbCrLf & _
   "                  </xs:restriction>" & vbCrLf & _
   "                </xs:simpleType>" & vbCrLf & _
   "              </xs:element>" & vbCrLf & _
   "              <xs:element name=""ASSVTG"" msprop:length=""30"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                              "">" & vbCrLf & _
   "                <xs:simpleType>" & vbCrLf & _
   "                  <xs:restriction base=""xs:string"">" & vbCrLf & _
   "                    <xs:maxLength value=""30"" />" & vbCrLf & _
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

   Public Sub New()
      MyBase.New("Cynelix_AM0004P")
   End Sub

   Protected Sub New(ByVal e As System.Runtime.Serialization.SerializationInfo, ByVal i As System.Runtime.Serialization.StreamingContext)
      MyBase.New(e, i)
   End Sub

   Public Overrides Sub InitializeFormats()
      RecordFormat = New AM0004P1(Me.Tables("AM0004P1"), Me)
   End Sub

   Public Overrides Sub Initialize()
      Dim sr As New System.IO.StringReader(xmlStr)
      Me.ReadXmlSchema(sr)
      InitializeFormats()
   End Sub

   Public RecordFormat As AM0004P1

   <Serializable()> _
   Public Class AM0004P1
      Inherits AdgTable
      Public Sub New(ByVal e As System.Data.DataTable, ByVal i As AdgDataSet)
         MyBase.New(e, i)
      End Sub
      <VectorLength(4), Direction(6), FieldType(DataTypes.Char)> _
      Public Property ASSVNR() As String
         Get
            Return DirectCast(Me.Row(0), String)
         End Get
         Set(ByVal value As String)
            MyBase.Row(0) = value
         End Set
      End Property
      <VectorLength(30), FieldType(DataTypes.Char), Direction(6)> _
      Public Property ASSVFE() As String
         Get
            Return DirectCast(Me.Row(1), String)
         End Get
         Set(ByVal value As String)
            MyBase.Row(1) = value
         End Set
      End Property
      <FieldType(DataTypes.Char), Direction(6), VectorLength(30)> _
      Public Property ASSVTG() As String
         Get
            Return DirectCast(Me.Row(2), String)
         End Get
         Set(ByVal value As String)
            MyBase.Row(2) = value
         End Set
      End Property


      <Serializable()> Public Class Key
         Inherits AdgKeyTable

         Public Sub New()
            MyBase.new(keyFormat)
         End Sub

         Shared Sub New()
            Dim ds As New DataSet("AM0004P1_key")
            ds.ReadXmlSchema(New StringReader( _
            "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
            "<xs:schema id=""AM0004P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & _
            "  <xs:element name=""AM0004P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & _
            "    <xs:complexType>" & vbCrLf & _
            "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
            "        <xs:element name=""AM0004P1_key"" msprop:formatID=""yNioNCcPWM+M8Dv32QtPzDD32Vc="" msprop:iFormat=""0"" msprop:format=""AM0004P1"">" & vbCrLf & _
            "          <xs:complexType>" & vbCrLf & _
            "            <xs:sequence>" & vbCrLf & _
            "              <xs:element name=""ASSVNR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & _
            "                <xs:simpleType>" & vbCrLf & _
            "                  <xs:restriction base=""xs:string"">" & vbCrLf & _
            "                    <xs:maxLength value=""4"" />" & vbCrLf & _
            "                  </xs:restriction>" & vbCrLf & _
            "                </xs:simpleType>" & vbCrLf & _
            "              </xs:element>" & vbCrLf & _
            "            </xs:sequence>" & vbCrLf & _
            "          </xs:complexType>" & vbCrLf & _
            "        </xs:element>" & vbCrLf & _
            "      </xs:choice>" & vbCrLf & _
            "    </xs:complexType>" & vbCrLf & _
            "  </xs:element>" & vbCrLf & _
            "</xs:schema>"))
            keyFormat = ds.Tables(0)
         End Sub
         Private Shared keyFormat As DataTable

         <VectorLength(4), Direction(6), FieldType(DataTypes.Char)> _
         Public Property ASSVNR() As [String]
            Get
               Return DirectCast(Row(0), [String])
            End Get
            Set(ByVal value As [String])
               Row(0) = value
            End Set
         End Property

      End Class


   End Class


End Class
End Namespace
