' Defines a serializable typed data set for one record format, AM0006P1, with two fixed-length
' character fields: a 2-character ARIFKO and a 21-character ARFANG. Initialize loads the embedded
' XML schema, which creates the AM0006P1 table, and then InitializeFormats wraps that table in
' AM0006P1Record so callers read and write fields through typed properties. The nested Key class
' builds its own one-field table, holding only ARIFKO, from a separate schema, and all Key
' instances share that table definition. Callers must run Initialize before using AM0006P1Record,
' which is Nothing until then.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Runtime.Serialization
Imports System.ComponentModel

Imports ASNA.DataGate.Common
Imports ASNA.DataGate.Client


  Namespace Rikisfong_WindowsDF
  <Serializable(), ToolboxItem(False)> Public Class Rikisfong_am0006p
  Inherits AdgDataSet

#Region "XML Schema"
    ''' <summary>
    ''' The order of elements in this schema fixes the column positions: ARIFKO becomes column 0 and
    ''' ARFANG column 1, which the properties below index directly. The defaults are spaces filling
    ''' each field's full length, 2 and 21 characters. The maxLength values cap each field at those
    ''' same lengths. The escaped msprop:key attribute repeats the key schema that the Key class
    ''' reads, so the two texts must change together.
    ''' </summary>
    Public Shared ReadOnly xmlStr As String = _
    "<?xml version=""1.0"" encoding=""utf-16""?>" + ControlChars.CrLf + _
    "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/amfil%2Fam0006p.xsd"" xmlns:mstns=""http://www.tempuri.org/amfil%2Fam0006p.xsd"" xmlns=""http://www.tempuri.org/amfil%2Fam0006p.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" + ControlChars.CrLf + _
    "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" + ControlChars.CrLf + _
    "    <xs:complexType>" + ControlChars.CrLf + _
    "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" + ControlChars.CrLf + _
    "        <xs:element name=""AM0006P1"" msprop:formatID=""KOFEfN6vBO6s4Xmh8nyMhpXpj74="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;AM0006P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;AM0006P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;AM0006P1_key&quot; msprop:formatID=&quot;KOFEfN6vBO6s4Xmh8nyMhpXpj74=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;AM0006P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ARIFKO&quot; msprop:length=&quot;2&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;  &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;2&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""AM0006P1"">" + ControlChars.CrLf + _
    "          <xs:complexType>" + ControlChars.CrLf + _
    "            <xs:sequence>" + ControlChars.CrLf + _
    "              <xs:element name=""ARIFKO"" msprop:length=""2"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""  "">" + ControlChars.CrLf + _
    "                <xs:simpleType>" + ControlChars.CrLf + _
    "                  <xs:restriction base=""xs:string"">" + ControlChars.CrLf + _
    "                    <xs:maxLength value=""2"" />" + ControlChars.CrLf + _
    "                  </xs:restriction>" + ControlChars.CrLf + _
    "                </xs:simpleType>" + ControlChars.CrLf + _
    "              </xs:element>" + ControlChars.CrLf + _
    "              <xs:element name=""ARFANG"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">" + ControlChars.CrLf + _
    "                <xs:simpleType>" + ControlChars.CrLf + _
    "                  <xs:restriction base=""xs:string"">" + ControlChars.CrLf + _
    "                    <xs:maxLength value=""21"" />" + ControlChars.CrLf + _
    "                  </xs:restriction>" + ControlChars.CrLf + _
    "                </xs:simpleType>" + ControlChars.CrLf + _
    "              </xs:element>" + ControlChars.CrLf + _
    "            </xs:sequence>" + ControlChars.CrLf + _
    "          </xs:complexType>" + ControlChars.CrLf + _
    "        </xs:element>" + ControlChars.CrLf + _
    "      </xs:choice>" + ControlChars.CrLf + _
    "    </xs:complexType>" + ControlChars.CrLf + _
    "  </xs:element>" + ControlChars.CrLf + _
    "</xs:schema>"
#End Region

    ''' <summary>
    ''' Passes the data set name to AdgDataSet but loads no schema, so Initialize still has to run.
    ''' </summary>
    Public Sub New()
      MyBase.New("Rikisfong_am0006p")
    End Sub

    ''' <summary>
    ''' Deserialization constructor, needed because the class is marked Serializable; it hands the
    ''' stored state to the base class.
    ''' </summary>
    Protected Sub New(ByVal e As SerializationInfo, ByVal i As StreamingContext)
      MyBase.New(e, i)
    End Sub

  ''' <summary>
  ''' Must run after the schema is read, because Tables("AM0006P1") exists only then; run earlier,
  ''' it would hand Nothing to the AM0006P1 constructor. Each call replaces AM0006P1Record with a
  ''' new wrapper over the same table.
  ''' </summary>
  Public Overrides Sub InitializeFormats()
    AM0006P1Record = New AM0006P1(Me.Tables("AM0006P1"), Me)
  End Sub

  Public Overrides Sub Initialize()
      ' The schema has to be loaded before InitializeFormats looks up the table by name, so these
      ' two steps cannot be swapped.
      Me.ReadXmlSchema(New StringReader(xmlStr))
      InitializeFormats()
    End Sub

#Region "Format Classes"

  ''' <summary>
  ''' Typed wrapper for one AM0006P1 row; its properties reach the base class's Row by column
  ''' position, not by column name.
  ''' </summary>
  <Serializable()> _
  Public Class AM0006P1
    Inherits AdgTable
    Public Sub New(ByVal e As DataTable, ByVal i As AdgDataSet)
      MyBase.New(e, i)
    End Sub

    <Direction(6), VectorLength(2), _
        FieldType(DataTypes.[Char])> _
    Public Property ARIFKO() As String
      Get
        ' DirectCast needs the stored value to be a String, so a DBNull in this column throws
        ' InvalidCastException instead of returning Nothing.
        Return DirectCast(Me.Row(0), String)
      End Get
      Set(ByVal Value As String)
        ' The setter does no length check itself; a string longer than 2 characters is rejected by
        ' the column's MaxLength, which comes from the schema.
        Me.Row(0) = Value
      End Set
    End Property

    <Direction(6), VectorLength(21), _
        FieldType(DataTypes.[Char])> _
    Public Property ARFANG() As String
      Get
        ' Column 1 is ARFANG only because it follows ARIFKO in the schema's sequence; reordering
        ' the schema elements would make this property read the wrong field.
        Return DirectCast(Me.Row(1), String)
      End Get
      Set(ByVal Value As String)
        Me.Row(1) = Value
      End Set
    End Property
#Region "Key Class"
  ''' <summary>
  ''' Holds only ARIFKO, so a key identifies an AM0006P1 record by that 2-character field alone.
  ''' </summary>
  <Serializable()> _
  Public Class Key
    Inherits AdgKeyTable

      ''' <summary>
      ''' Shared by all Key instances and filled once by the shared constructor.
      ''' </summary>
      Private Shared keyFormat As DataTable

      ''' <summary>
      ''' Runs once, before the first Key is created, so keyFormat is already set when New passes it
      ''' to AdgKeyTable.
      ''' </summary>
      Shared Sub New()
        Dim ds As New DataSet("AM0006P1_key")
        ds.ReadXmlSchema(New StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" + ControlChars.CrLf + _
"<xs:schema id=""AM0006P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" + ControlChars.CrLf + _
"  <xs:element name=""AM0006P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" + ControlChars.CrLf + _
"    <xs:complexType>" + ControlChars.CrLf + _
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" + ControlChars.CrLf + _
"        <xs:element name=""AM0006P1_key"" msprop:formatID=""KOFEfN6vBO6s4Xmh8nyMhpXpj74="" msprop:iFormat=""0"" msprop:format=""AM0006P1"">" + ControlChars.CrLf + _
"          <xs:complexType>" + ControlChars.CrLf + _
"            <xs:sequence>" + ControlChars.CrLf + _
"              <xs:element name=""ARIFKO"" msprop:length=""2"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""  "">" + ControlChars.CrLf + _
"                <xs:simpleType>" + ControlChars.CrLf + _
"                  <xs:restriction base=""xs:string"">" + ControlChars.CrLf + _
"                    <xs:maxLength value=""2"" />" + ControlChars.CrLf + _
"                  </xs:restriction>" + ControlChars.CrLf + _
"                </xs:simpleType>" + ControlChars.CrLf + _
"              </xs:element>" + ControlChars.CrLf + _
"            </xs:sequence>" + ControlChars.CrLf + _
"          </xs:complexType>" + ControlChars.CrLf + _
"        </xs:element>" + ControlChars.CrLf + _
"      </xs:choice>" + ControlChars.CrLf + _
"    </xs:complexType>" + ControlChars.CrLf + _
"  </xs:element>" + ControlChars.CrLf + _
"</xs:schema>"))
        ' The key schema declares a single table, so index 0 is the AM0006P1_key table.
        keyFormat = ds.Tables(0)
      End Sub


      Public Sub New()
        MyBase.New(keyFormat)
      End Sub


      <VectorLength(2), FieldType(DataTypes.[Char]), _
          Direction(6)> _
      Public Property ARIFKO() As String
        Get
          ' ARIFKO is the key table's only column, hence index 0.
          Return DirectCast(Me.Row(0), String)
        End Get
        Set(ByVal Value As String)
          Me.Row(0) = Value
        End Set
      End Property

  End Class
#End Region
  End Class

#End Region

  ''' <summary>
  ''' Stays Nothing until InitializeFormats assigns it.
  ''' </summary>
  Public AM0006P1Record As AM0006P1

  End Class
  End Namespace
