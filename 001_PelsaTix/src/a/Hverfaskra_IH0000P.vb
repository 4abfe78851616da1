' Typed record access over the ASNA DataGate client: the dataset's table layout comes from the XML
' schema text in xmlStr, and nested classes read and write a row's columns by position. Initialize
' loads that schema and then InitializeFormats wraps the resulting IH0000P1 table, so both must
' run in that order before IH0000P1Data is used. The one record format holds a four-digit zoned
' number and a 31-character text field. A nested Key class carries only the numeric field, using
' its own one-table schema that is built once and shared by every key instance.
Option Strict Off
Option Explicit On
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common
Imports System.ComponentModel

Namespace DiskDataSets

  <Serializable(), ToolboxItem(False)> Public Class Hverfaskra_IH0000P
  Inherits AdgDataSet

  Public Sub New()
    ' The name string goes to AdgDataSet unchanged; this constructor loads no schema itself, since
    ' that is done in Initialize.
    MyBase.New("Hverfaskra_IH0000P")
  End Sub

  ''' <summary>
  ''' Deserialization constructor backing the Serializable attribute; it forwards the stored state
  ''' to AdgDataSet and does not call Initialize.
  ''' </summary>
  Protected Sub New( _
        ByVal e As System.Runtime.Serialization.SerializationInfo, _
        ByVal i As System.Runtime.Serialization.StreamingContext)
    MyBase.New(e, i)
  End Sub

  Public Overrides Sub InitializeFormats()
    ' The name must match the IH0000P1 element in xmlStr. Until this line runs, IH0000P1Data is Nothing.
    IH0000P1Data = New IH0000P1(Me.Tables("IH0000P1"), Me)
  End Sub

  Public Overrides Sub Initialize()
    ' Parses the schema from memory, so the DataSet gains the IH0000P1 table with IHHVER and
    ' IHHVEH in schema sequence order; Row(0) and Row(1) rely on those positions.
    Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
    ' Must follow the schema read, because Me.Tables("IH0000P1") exists only once the schema has
    ' created that table.
    InitializeFormats()
  End Sub

  ''' <summary>
  ''' The typed wrapper for the dataset's single table; callers reach the record fields through it.
  ''' </summary>
  Public IH0000P1Data As IH0000P1

  <Serializable()> Public Class IH0000P1
    Inherits AdgTable

    ''' <summary>
    ''' Wraps an existing DataTable together with its owning dataset; the table is expected to have
    ''' the IH0000P1 column layout.
    ''' </summary>
    Public Sub New(ByVal e As System.Data.DataTable, ByVal i As AdgDataSet)
      MyBase.New(e, i)
    End Sub

    ''' <summary>
    ''' Declared as four digits with no decimal places, matching precision 4 and scale 0 in xmlStr,
    ''' so whole numbers such as 1234 fit the declared layout.
    ''' </summary>
    <FieldType(DataTypes.ZonedDecimal), FixedDecimal(4, 0), Direction(([Direction].Output Or [Direction].Input))> Public Property IHHVER() As Decimal
    Get
      ' Reads by column position rather than by name, so reordering the schema sequence would
      ' silently swap fields; CType throws InvalidCastException if the stored value cannot become
      ' a Decimal.
      Return CType(MyBase.Row(0), Decimal)
    End Get
    Set (ByVal Value As Decimal)
      MyBase.Row(0) = Value
    End Set
    End Property

    ''' <summary>
    ''' The fixed length of 31 matches maxLength 31 and the 31-space default in xmlStr.
    ''' </summary>
    <FieldType(DataTypes.Character), VectorLength(31), Direction(([Direction].Output Or [Direction].Input))> Public Property IHHVEH() As String
    Get
      ' Column 1 is IHHVEH because it is the second element in the schema sequence.
      Return CType(MyBase.Row(1), String)
    End Get
    Set (ByVal Value As String)
      MyBase.Row(1) = Value
    End Set
    End Property

    ' Key--------------------------------------------------------------
    <Serializable()> Public Class Key
      Inherits AdgKeyTable

      Public Sub New()

        ' Every Key instance is built on the same shared keyFormat table, which the shared
        ' constructor fills before any instance constructor runs.
        MyBase.New(keyFormat)

      End Sub
      ''' <summary>
      ''' Same position and layout as IHHVER in the record, because the key schema lists only this
      ''' one column.
      ''' </summary>
      <FieldType(DataTypes.ZonedDecimal), FixedDecimal(4, 0), Direction(([Direction].Output Or [Direction].Input))> Public Property IHHVER() As Decimal
      Get
        Return CType(MyBase.Row(0), Decimal)
      End Get
      Set (ByVal Value As Decimal)
        MyBase.Row(0) = Value
      End Set
      End Property

      ''' <summary>
      ''' Assigned once by the shared constructor and not reassigned anywhere in this class.
      ''' </summary>
      Private Shared keyFormat As DataTable
      Shared Sub New()
        ' A DataSet separate from the main one; its schema text describes the same single IHHVER
        ' column as the key schema embedded in the msprop:key attribute of xmlStr.
        Dim keySet As New DataSet("IH0000P1_key")

        keySet.ReadXmlSchema(New System.IO.StringReader( _
"<?xml version=""1.0"" encoding=""utf-16""?>" & ControlChars.Cr & ControlChars.Lf & _
"<xs:schema id=""IH0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & ControlChars.Cr & ControlChars.Lf & _
"  <xs:element name=""IH0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & ControlChars.Cr & ControlChars.Lf & _
"    <xs:complexType>" & ControlChars.Cr & ControlChars.Lf & _
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & ControlChars.Cr & ControlChars.Lf & _
"        <xs:element name=""IH0000P1_key"" msprop:formatID=""fBeEHuYBiGnfsnaWMevnM2m9LrY="" msprop:iFormat=""0"" msprop:format=""IH0000P1"">" & ControlChars.Cr & ControlChars.Lf & _
"          <xs:complexType>" & ControlChars.Cr & ControlChars.Lf & _
"            <xs:sequence>" & ControlChars.Cr & ControlChars.Lf & _
"              <xs:element name=""IHHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & ControlChars.Cr & ControlChars.Lf & _
"            </xs:sequence>" & ControlChars.Cr & ControlChars.Lf & _
"          </xs:complexType>" & ControlChars.Cr & ControlChars.Lf & _
"        </xs:element>" & ControlChars.Cr & ControlChars.Lf & _
"      </xs:choice>" & ControlChars.Cr & ControlChars.Lf & _
"    </xs:complexType>" & ControlChars.Cr & ControlChars.Lf & _
"  </xs:element>" & ControlChars.Cr & ControlChars.Lf & _
"</xs:schema>"))
        ' The key schema declares exactly one table, IH0000P1_key, so index 0 selects it.
        keyFormat = keySet.Tables(0)

      End Sub
    End Class

  End Class


  ''' <summary>
  ''' Shared and read-only, so one copy of the schema text serves every instance; the msprop:key
  ''' attribute carries the key schema escaped as XML entities, and the IH0000P1 element name is
  ''' what Tables("IH0000P1") looks up.
  ''' </summary>
  Public Shared ReadOnly xmlStr As String = _
"<?xml version=""1.0"" encoding=""utf-16""?>" & ControlChars.Cr & ControlChars.Lf & _
"<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIH0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIH0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIH0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & ControlChars.Cr & ControlChars.Lf & _
"  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & ControlChars.Cr & ControlChars.Lf & _
"    <xs:complexType>" & ControlChars.Cr & ControlChars.Lf & _
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & ControlChars.Cr & ControlChars.Lf & _
"        <xs:element name=""IH0000P1"" msprop:formatID=""fBeEHuYBiGnfsnaWMevnM2m9LrY="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IH0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IH0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IH0000P1_key&quot; msprop:formatID=&quot;fBeEHuYBiGnfsnaWMevnM2m9LrY=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IH0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IHHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IH0000P1"">" & ControlChars.Cr & ControlChars.Lf & _
"          <xs:complexType>" & ControlChars.Cr & ControlChars.Lf & _
"            <xs:sequence>" & ControlChars.Cr & ControlChars.Lf & _
"              <xs:element name=""IHHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & ControlChars.Cr & ControlChars.Lf & _
"              <xs:element name=""IHHVEH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & ControlChars.Cr & ControlChars.Lf & _
"                <xs:simpleType>" & ControlChars.Cr & ControlChars.Lf & _
"                  <xs:restriction base=""xs:string"">" & ControlChars.Cr & ControlChars.Lf & _
"                    <xs:maxLength value=""31"" />" & ControlChars.Cr & ControlChars.Lf & _
"                  </xs:restriction>" & ControlChars.Cr & ControlChars.Lf & _
"                </xs:simpleType>" & ControlChars.Cr & ControlChars.Lf & _
"              </xs:element>" & ControlChars.Cr & ControlChars.Lf & _
"            </xs:sequence>" & ControlChars.Cr & ControlChars.Lf & _
"          </xs:complexType>" & ControlChars.Cr & ControlChars.Lf & _
"        </xs:element>" & ControlChars.Cr & ControlChars.Lf & _
"      </xs:choice>" & ControlChars.Cr & ControlChars.Lf & _
"    </xs:complexType>" & ControlChars.Cr & ControlChars.Lf & _
"  </xs:element>" & ControlChars.Cr & ControlChars.Lf & _
"</xs:schema>"
End Class
End Namespace
