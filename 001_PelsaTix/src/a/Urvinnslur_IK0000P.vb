' Models a record format made of a four-digit zoned number with no decimals and a 31-character
' text field, as a DataGate dataset with a typed table wrapper. Initialize first loads the schema
' in xmlStr, which adds the table IK0000P1 and its two columns. It then calls InitializeFormats,
' which wraps that table in the nested IK0000P1 class and keeps it in aru. Properties on the
' wrapper map to the base Row by column index. The nested Key class reads a separate one-field
' schema once into a shared table, and every key instance is built on that table.
Option Strict On
Option Explicit On
Option Infer On

Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports ASNA.DataGate.Common
Imports ASNA.DataGate.Client


Namespace a

<Serializable(), ToolboxItem(False)> _
Public Class Urvinnslur_IK0000P
Inherits AdgDataSet

   ''' <summary>
   ''' Columns are created in sequence order, which is why IKKJOR is read at index 0 and IKKJOH at
   ''' index 1. The escaped msprop:key attribute repeats the key schema that Key parses, with the
   ''' same formatID, so the two copies must be kept in step. When loaded, default="0" and the
   ''' 31-space default become column defaults, and maxLength 31 becomes the column's MaxLength.
   ''' </summary>
   Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & ControlChars.NewLine _
        & "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIK0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIK0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIK0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & ControlChars.NewLine _
        & "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & ControlChars.NewLine _
        & "    <xs:complexType>" & ControlChars.NewLine _
        & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & ControlChars.NewLine _
        & "        <xs:element name=""IK0000P1"" msprop:formatID=""OhRdr3L1NStFb6+1fMfXCOL+ty0="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IK0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IK0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IK0000P1_key&quot; msprop:formatID=&quot;OhRdr3L1NStFb6+1fMfXCOL+ty0=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IK0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IKKJOR&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IK0000P1"">" & ControlChars.NewLine _
        & "          <xs:complexType>" & ControlChars.NewLine _
        & "            <xs:sequence>" & ControlChars.NewLine _
        & "              <xs:element name=""IKKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & ControlChars.NewLine _
        & "              <xs:element name=""IKKJOH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & ControlChars.NewLine _
        & "                <xs:simpleType>" & ControlChars.NewLine _
        & "                  <xs:restriction base=""xs:string"">" & ControlChars.NewLine _
        & "                    <xs:maxLength value=""31"" />" & ControlChars.NewLine _
        & "                  </xs:restriction>" & ControlChars.NewLine _
        & "                </xs:simpleType>" & ControlChars.NewLine _
        & "              </xs:element>" & ControlChars.NewLine _
        & "            </xs:sequence>" & ControlChars.NewLine _
        & "          </xs:complexType>" & ControlChars.NewLine _
        & "        </xs:element>" & ControlChars.NewLine _
        & "      </xs:choice>" & ControlChars.NewLine _
        & "    </xs:complexType>" & ControlChars.NewLine _
        & "  </xs:element>" & ControlChars.NewLine _
        & "</xs:schema>"

   ''' <summary>
   ''' Typed wrapper for the IK0000P1 table; it is assigned only by InitializeFormats, so it is
   ''' Nothing before that call.
   ''' </summary>
   Public aru As IK0000P1

   Public Sub New()
   MyBase.New("Urvinnslur_IK0000P")
   End Sub

   ''' <summary>
   ''' Serialization constructor; the stored state goes straight to the base class.
   ''' </summary>
   Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
   MyBase.New(info, context)
   End Sub

   Public Overrides Sub InitializeFormats()
   ' Fetches the table by name, which works only once ReadXmlSchema has created it; before that,
   ' Tables returns Nothing for the name.
   aru = New IK0000P1(Tables("IK0000P1"), Me)
   End Sub
 
   Public Overrides Sub Initialize()
   ' Reversing these two steps would leave aru built over a missing table.
   ReadXmlSchema(New System.IO.StringReader(xmlStr))
   InitializeFormats()
   End Sub

   <Serializable()> _
   Public Class IK0000P1
   Inherits AdgTable

   Public Sub New(ByVal dataTable As DataTable, ByVal dataSet As AdgDataSet)
   MyBase.New(dataTable, dataSet)
   End Sub

    ''' <summary>
    ''' Four digits and scale 0 allow whole values up to 9999 in size; 12.5 or 10000 do not fit the
    ''' declared format.
    ''' </summary>
    <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(4, 0)> _
        Public Property IKKJOR As Decimal
            Get
                ' Unboxing through CType fails on DBNull, so the column must hold a number, which
                ' its default of 0 supplies for new rows.
                Return CType(Row(0), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(0) = value
            End Set
        End Property

    <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(31)> _
        Public Property IKKJOH As String
            Get
                ' An untouched row returns the default of 31 spaces rather than an empty string.
                Return CType(Row(1), String)
            End Get
            Set(ByVal value As String)
                ' The column's MaxLength of 31 makes the DataRow refuse longer strings.
                Row(1) = value
            End Set
        End Property

    ''' <summary>
    ''' Key rows carry only IKKJOR, the first record field, in a table separate from the data table.
    ''' </summary>
    <System.SerializableAttribute()> _
    Public Class Key
        Inherits AdgKeyTable

        ''' <summary>
        ''' Holds the single key table that every Key instance passes to its base.
        ''' </summary>
        Private Shared keyFormat As DataTable

        Shared Sub New()
            Dim ds As DataSet = New DataSet("IK0000P1_key")
            ' The schema here must match, field for field, the escaped copy inside xmlStr's
            ' msprop:key attribute.
            ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & ControlChars.NewLine _
                 & "<xs:schema id=""IK0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & ControlChars.NewLine _
                 & "  <xs:element name=""IK0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & ControlChars.NewLine _
                 & "    <xs:complexType>" & ControlChars.NewLine _
                 & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & ControlChars.NewLine _
                 & "        <xs:element name=""IK0000P1_key"" msprop:formatID=""OhRdr3L1NStFb6+1fMfXCOL+ty0="" msprop:iFormat=""0"" msprop:format=""IK0000P1"">" & ControlChars.NewLine _
                 & "          <xs:complexType>" & ControlChars.NewLine _
                 & "            <xs:sequence>" & ControlChars.NewLine _
                 & "              <xs:element name=""IKKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & ControlChars.NewLine _
                 & "            </xs:sequence>" & ControlChars.NewLine _
                 & "          </xs:complexType>" & ControlChars.NewLine _
                 & "        </xs:element>" & ControlChars.NewLine _
                 & "      </xs:choice>" & ControlChars.NewLine _
                 & "    </xs:complexType>" & ControlChars.NewLine _
                 & "  </xs:element>" & ControlChars.NewLine _
                 & "</xs:schema>"))
            ' The key schema has exactly one table, so index 0 is IK0000P1_key.
            keyFormat = ds.Tables(0)
        End Sub

        Public Sub New()
            ' keyFormat is already set at this point, because shared constructors run before the
            ' first instance is built.
            MyBase.New(keyFormat)
        End Sub

        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(4, 0)> _
            Public Property IKKJOR As Decimal
            Get
                ' Index 0 is the key's sole column, matching IKKJOR's place as column 0 of the
                ' record.
                Return CType(Row(0), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(0) = value
            End Set
        End Property

    End Class

   End Class
End Class

End Namespace
