' Defines a typed DataGate dataset for one record format, IK0000P1, whose layout comes from an
' embedded XML schema and not from code. Initialize loads that schema into the dataset, then wraps
' the resulting IK0000P1 table in the RecIK0000P1 accessor, whose properties read and write the
' current row by column position. The nested Key class builds its own one-column table, holding
' only IKKJOR, from the key schema once per process and hands it to each key instance. The schema
' and the property indexes must agree on field order: IKKJOR is column 0 and IKKJOH is column 1.
Option Explicit On
Option Strict On
Imports System.ComponentModel
Imports System.IO
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common
Imports System.Data
Imports System.Runtime.Serialization

Namespace DiskBuffers

<Serializable(), ToolboxItem(False)>
Public Class UrvinnslurFRH_IK0000P
   Inherits AdgDataSet

   Public Sub New()  
      MyBase.New("UrvinnslurFRH_IK0000P")
   End Sub

   ''' <summary>
   ''' Lets the base class rebuild the dataset during deserialization, which the Serializable
   ''' attribute calls for.
   ''' </summary>
   Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
       MyBase.New(info, context)
   End Sub

   ''' <summary>
   ''' Works only after the schema has been read, because Tables returns Nothing for a table name
   ''' that does not yet exist.
   ''' </summary>
   Public Overrides Sub InitializeFormats()
      RecIK0000P1 = New IK0000P1(Tables("IK0000P1"), Me) 
   End Sub

   Public Overrides Sub Initialize()
      ' The schema must load first so that the IK0000P1 table exists when InitializeFormats looks
      ' it up.
      ReadXmlSchema(New StringReader(xmlStr))
      InitializeFormats()
   End Sub

   ''' <summary>
   ''' One format with two fields. IKKJOR is zoned with precision 4 and scale 0, so it holds whole
   ''' numbers of up to four digits: 1234 fits but 12345 does not. IKKJOH is a string of at most 31
   ''' characters that defaults to 31 spaces. The key attribute embeds the same key schema that Key
   ''' parses, with IKKJOR as the only key field.
   ''' </summary>
   Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
                  "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/ibfil%2FIK0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/ibfil%2FIK0000P.xsd"" xmlns=""http://www.tempuri.org/ibfil%2FIK0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & _
"  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & _
"    <xs:complexType>" & vbCrLf & _
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
"        <xs:element name=""IK0000P1"" msprop:formatID=""OhRdr3L1NStFb6+1fMfXCOL+ty0="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IK0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IK0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IK0000P1_key&quot; msprop:formatID=&quot;OhRdr3L1NStFb6+1fMfXCOL+ty0=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IK0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IKKJOR&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IK0000P1"">" & vbCrLf & _
"          <xs:complexType>" & vbCrLf & _
"            <xs:sequence>" & vbCrLf & _
"              <xs:element name=""IKKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""IKKJOH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & _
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

   ''' <summary>
   ''' Assigned only by InitializeFormats and stays Nothing until that has run.
   ''' </summary>
   Public RecIK0000P1 As IK0000P1

   <Serializable()>
   Public class IK0000P1 
      Inherits AdgTable

      Public Sub New(ByVal table As DataTable, ByVal dataSet As AdgDataSet)
        MyBase.New(table, dataSet)
      End Sub

<FixedDecimal(4, 0), FieldType(DataTypes.Zoned), DirectionAttribute(6)> _
Property IKKJOR() As Decimal
  Get
    ' Index 0 is IKKJOR because it comes first in the schema's sequence; the schema default of 0
    ' gives new rows a value this cast can convert.
    Return CType(me.Row(0), Decimal)
  End Get
  Set(value as decimal)
  me.Row(0) = value
  End Set
End Property

<Direction(6), VectorLength(31), FieldType(DataTypes.Char)> _
Property IKKJOH() As String
  Get
    ' Index 1 is IKKJOH, the second element in the sequence; reordering the schema would silently
    ' swap the two properties.
    Return CType(me.Row(1), String)
  End Get
  Set(value as string)
  ' The column carries the 31-character maximum that the schema sets through maxLength.
  me.Row(1) = value
  End Set
End Property


      <Serializable()> _
   Public Class Key 
   Inherits AdgKeyTable

      ''' <summary>
      ''' Shared by all Key instances and built once by the shared constructor, so every key starts
      ''' from the same table definition.
      ''' </summary>
      Shared keyFormat As DataTable

      Shared Sub New()
           Dim ds as DataSet = new DataSet("IK0000P1_key")
           ds.ReadXmlSchema(new StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
"<xs:schema id=""IK0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & _
"  <xs:element name=""IK0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & _
"    <xs:complexType>" & vbCrLf & _
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
"        <xs:element name=""IK0000P1_key"" msprop:formatID=""OhRdr3L1NStFb6+1fMfXCOL+ty0="" msprop:iFormat=""0"" msprop:format=""IK0000P1"">" & vbCrLf & _
"          <xs:complexType>" & vbCrLf & _
"            <xs:sequence>" & vbCrLf & _
"              <xs:element name=""IKKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"            </xs:sequence>" & vbCrLf & _
"          </xs:complexType>" & vbCrLf & _
"        </xs:element>" & vbCrLf & _
"      </xs:choice>" & vbCrLf & _
"    </xs:complexType>" & vbCrLf & _
"  </xs:element>" & vbCrLf & _
"</xs:schema>"))
           ' The key schema defines exactly one table, so index 0 is that table.
           keyFormat = ds.Tables(0)
      End Sub

      Public Sub New()
            ' The shared constructor runs before the first instance is created, so keyFormat is
            ' already set here.
            MyBase.New(keyFormat)
      End Sub

<FixedDecimal(4, 0), Direction(6), FieldType(DataTypes.Zoned)> _
Property IKKJOR() As Decimal
  Get
    ' The key table has a single column, so index 0 is IKKJOR, the same field that comes first in
    ' the outer format.
    Return CType(Me.Row(0), Decimal)
  End Get
  Set(value as decimal)
  Me.Row(0) = value
  End Set
End Property

   End Class
 
      End Class

End Class
                  
End Namespace
