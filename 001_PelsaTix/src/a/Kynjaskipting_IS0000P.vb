' Describes one record format, IS0000P1, as a typed dataset over the DataGate client, with a
' four-digit whole-number field ISHVER and a 31-character text field ISHVEH. Initialize reads the
' XML schema in xmlStr to create the IS0000P1 table, and InitializeFormats then wraps that table
' in the typed IS0000P1 class stored in Record. The nested Key class carries only ISHVER. It comes
' from its own one-field schema, parsed once and shared by every Key instance. Column indexes,
' schema order and field attributes must match for the properties to hit the right values.
Imports System.ComponentModel
Imports ASNA.DataGate.Client

Namespace DiskFileData
''' <summary>
''' ToolboxItem(False) keeps the class out of the designer toolbox, and Serializable pairs with the
''' protected constructor below to let the dataset be serialized.
''' </summary>
<ToolboxItem(False)>
<Serializable>
Public Class Kynjaskipting_IS0000P
    Inherits AdgDataSet
    ''' <summary>
    ''' ISHVER is listed before ISHVEH, giving them columns 0 and 1 as the properties expect. The
    ''' msprop:key attribute carries a copy of the one-field key schema and formatID that Key
    ''' parses, so both copies need the same edits to stay alike.
    ''' </summary>
    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>
<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIS0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIS0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIS0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">
  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">
    <xs:complexType>
      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">
        <xs:element name=""IS0000P1"" msprop:formatID=""sLEm8PwcSVVAqyBvpYYaGyMlWVI="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IS0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IS0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IS0000P1_key&quot; msprop:formatID=&quot;sLEm8PwcSVVAqyBvpYYaGyMlWVI=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IS0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ISHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IS0000P1"">
          <xs:complexType>
            <xs:sequence>
              <xs:element name=""ISHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""ISHVEH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""31"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
            </xs:sequence>
          </xs:complexType>
        </xs:element>
      </xs:choice>
    </xs:complexType>
  </xs:element>
</xs:schema>"

    Public Sub New()
        ' Hands the class name to the base constructor; the schema is loaded later, in Initialize.
        MyBase.New("Kynjaskipting_IS0000P")
    End Sub

    ''' <summary>
    ''' Called by the serializer when the dataset is rebuilt; its body just forwards the stored
    ''' state to the base class.
    ''' </summary>
    Protected Sub New(ByVal e As System.Runtime.Serialization.SerializationInfo, ByVal i As System.Runtime.Serialization.StreamingContext)
        MyBase.New(e, i)
    End Sub

    Public Overrides Sub InitializeFormats()
        ' Finds the table by name, which works only after the schema has been read; earlier, the
        ' lookup returns Nothing.
        Record = New IS0000P1(Me.Tables("IS0000P1"), Me)
    End Sub

    Public Overrides Sub Initialize()
        ' The schema read creates the IS0000P1 table that InitializeFormats wraps, so it has to
        ' come first.
        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub

    ''' <summary>
    ''' Typed handle on the only record format; it remains Nothing until InitializeFormats runs.
    ''' </summary>
    Public Record As IS0000P1

    ''' <summary>
    ''' Typed wrapper over the IS0000P1 table, with properties that read and write Row by column
    ''' position.
    ''' </summary>
    <Serializable>
    Public Class IS0000P1
        Inherits AdgTable

        Sub New(table As System.Data.DataTable, ds As AdgDataSet)
            MyBase.New(table, ds)
        End Sub

        ''' <summary>
        ''' Mirrors the schema's precision 4 and scale 0: for example, 150 fits the declared size,
        ''' while 99999 or 2.25 do not.
        ''' </summary>
        <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), FixedDecimalAttribute(4, 0)>
        Public Property ISHVER As Decimal
            Get
                ' Index 0 is ISHVER, first in the schema sequence; changing one without the other
                ' would read the wrong field.
                Return CType(Row(0), Decimal)
            End Get
            Set(v As Decimal)
                Row(0) = v
            End Set
        End Property

        ''' <summary>
        ''' Width 31 matches the schema's maxLength, whose default is 31 spaces.
        ''' </summary>
        <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), VectorLengthAttribute(31)>
        Public Property ISHVEH As String
            Get
                ' Index 1 is ISHVEH, second in the schema sequence.
                Return CType(Row(1), String)
            End Get
            Set(v As String)
                Row(1) = v
            End Set
        End Property

        ''' <summary>
        ''' [Key] is bracketed because Key is a Visual Basic keyword, and the type name is still
        ''' Key. It holds the key fields of IS0000P1, which in the key schema are ISHVER alone.
        ''' </summary>
        <Serializable>
        Public Class [Key]
            Inherits AdgKeyTable

            ''' <summary>
            ''' Format table shared by every Key instance, assigned once in the shared constructor.
            ''' </summary>
            Private Shared keyFormat As System.Data.DataTable
            ''' <summary>
            ''' Runs once per type before first use, so the key schema is parsed only a single time.
            ''' </summary>
            Shared Sub New()
                Dim ds As New System.Data.DataSet("IS0000P1_key")
                ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>
<xs:schema id=""IS0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">
  <xs:element name=""IS0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">
    <xs:complexType>
      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">
        <xs:element name=""IS0000P1_key"" msprop:formatID=""sLEm8PwcSVVAqyBvpYYaGyMlWVI="" msprop:iFormat=""0"" msprop:format=""IS0000P1"">
          <xs:complexType>
            <xs:sequence>
              <xs:element name=""ISHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />
            </xs:sequence>
          </xs:complexType>
        </xs:element>
      </xs:choice>
    </xs:complexType>
  </xs:element>
</xs:schema>"))
                ' Only one table is defined in the key schema, so index 0 is IS0000P1_key.
                keyFormat = ds.Tables(0)
            End Sub

            Public Sub New()
                ' All instances pass the same shared format table to the base class.
                MyBase.New(keyFormat)
            End Sub

            <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), FixedDecimalAttribute(4, 0)>
            Public Property ISHVER As Decimal
                Get
                    ' ISHVER is column 0 of the key table, its sole field.
                    Return CType(Me.Row(0), Decimal)
                End Get
                Set(v As Decimal)
                    Me.Row(0) = v
                End Set
            End Property
        End Class ' Key
    End Class ' IS0000P1
End Class ' Kynjaskipting_IS0000P
End Namespace
