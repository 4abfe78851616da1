' Describes one record format, IL0000P1, as a typed dataset over the DataGate client, with a
' four-digit whole-number field ILHVER and a 31-character text field ILHVEH. Initialize reads the
' XML schema in xmlStr, which creates the IL0000P1 table, and InitializeFormats then wraps that
' table in the typed IL0000P1 class held in Record. The nested Key class holds only ILHVER. It is
' built from a separate one-field schema that is parsed once and shared by all Key instances.
' Column indexes, schema order and attributes have to agree for the properties to reach the right
' values.
Imports System.ComponentModel
Imports ASNA.DataGate.Client

Namespace DiskFileData
''' <summary>
''' ToolboxItem(False) hides the class from the designer toolbox, and Serializable works together
''' with the protected constructor below so the dataset can be serialized.
''' </summary>
<ToolboxItem(False)>
<Serializable>
Public Class Kynjaskipting_IL0000P
    Inherits AdgDataSet
    ''' <summary>
    ''' ILHVER precedes ILHVEH here, which fixes them at columns 0 and 1 as the properties assume.
    ''' The msprop:key attribute repeats the one-field key schema and formatID that Key parses, so
    ''' both copies have to be edited together to stay alike.
    ''' </summary>
    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>
<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIL0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIL0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIL0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">
  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">
    <xs:complexType>
      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">
        <xs:element name=""IL0000P1"" msprop:formatID=""m9ML/x13D0iQ8dnpR0oJu7Zuras="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IL0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IL0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IL0000P1_key&quot; msprop:formatID=&quot;m9ML/x13D0iQ8dnpR0oJu7Zuras=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IL0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ILHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IL0000P1"">
          <xs:complexType>
            <xs:sequence>
              <xs:element name=""ILHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""ILHVEH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">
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
        ' Gives the base constructor the class name; no schema is loaded until Initialize runs.
        MyBase.New("Kynjaskipting_IL0000P")
    End Sub

    ''' <summary>
    ''' Constructor used by the serializer when rebuilding the dataset; its body only forwards the
    ''' stored state to the base class.
    ''' </summary>
    Protected Sub New(ByVal e As System.Runtime.Serialization.SerializationInfo, ByVal i As System.Runtime.Serialization.StreamingContext)
        MyBase.New(e, i)
    End Sub

    Public Overrides Sub InitializeFormats()
        ' The table is looked up by name and exists only once the schema has been read; before
        ' that, this lookup yields Nothing.
        Record = New IL0000P1(Me.Tables("IL0000P1"), Me)
    End Sub

    Public Overrides Sub Initialize()
        ' The schema must be read first because it creates the IL0000P1 table that
        ' InitializeFormats wraps; swapping these calls would leave no table to wrap.
        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub

    ''' <summary>
    ''' Typed access to the only record format; it is Nothing until InitializeFormats has run.
    ''' </summary>
    Public Record As IL0000P1

    ''' <summary>
    ''' Typed wrapper over the IL0000P1 table whose properties read and write Row by column
    ''' position.
    ''' </summary>
    <Serializable>
    Public Class IL0000P1
        Inherits AdgTable

        Sub New(ByVal table As System.Data.DataTable, ByVal ds As AdgDataSet)
            MyBase.New(table, ds)
        End Sub

        ''' <summary>
        ''' Precision 4 and scale 0 as in the schema: for example, 9999 fits the declared size,
        ''' while 10000 or 0.5 do not.
        ''' </summary>
        <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), FixedDecimalAttribute(4, 0)>
        Public Property ILHVER As Decimal
            Get
                ' Index 0 is ILHVER because it is first in the schema sequence; the two must
                ' change together.
                Return CType(Row(0), Decimal)
            End Get
            Set(ByVal v As Decimal)
                Row(0) = v
            End Set
        End Property

        ''' <summary>
        ''' Length 31 matches the schema's maxLength, whose default value is 31 spaces.
        ''' </summary>
        <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), VectorLengthAttribute(31)>
        Public Property ILHVEH As String
            Get
                ' Index 1 is ILHVEH, second in the schema sequence.
                Return CType(Row(1), String)
            End Get
            Set(ByVal v As String)
                Row(1) = v
            End Set
        End Property

        ''' <summary>
        ''' Holds the key fields of IL0000P1, which in the key schema are ILHVER alone.
        ''' </summary>
        <Serializable>
        Public Class Key
            Inherits AdgKeyTable

            ''' <summary>
            ''' One DataTable shared by all Key instances, set once by the shared constructor.
            ''' </summary>
            Private Shared keyFormat As System.Data.DataTable
            ''' <summary>
            ''' Runs once per type before first use, so the key schema is parsed a single time
            ''' rather than on every New.
            ''' </summary>
            Shared Sub New()
                Dim ds As New System.Data.DataSet("IL0000P1_key")
                ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>
<xs:schema id=""IL0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">
  <xs:element name=""IL0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">
    <xs:complexType>
      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">
        <xs:element name=""IL0000P1_key"" msprop:formatID=""m9ML/x13D0iQ8dnpR0oJu7Zuras="" msprop:iFormat=""0"" msprop:format=""IL0000P1"">
          <xs:complexType>
            <xs:sequence>
              <xs:element name=""ILHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />
            </xs:sequence>
          </xs:complexType>
        </xs:element>
      </xs:choice>
    </xs:complexType>
  </xs:element>
</xs:schema>"))
                ' The key schema defines one table only, so index 0 is IL0000P1_key.
                keyFormat = ds.Tables(0)
            End Sub

            Public Sub New()
                ' Each instance is handed the same shared format table.
                MyBase.New(keyFormat)
            End Sub

            <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), FixedDecimalAttribute(4, 0)>
            Public Property ILHVER As Decimal
                Get
                    ' ILHVER is column 0 of the key table, its only field.
                    Return CType(Me.Row(0), Decimal)
                End Get
                Set(ByVal v As Decimal)
                    Me.Row(0) = v
                End Set
            End Property
        End Class ' Key
    End Class ' IL0000P1
End Class ' Kynjaskipting_IL0000P
End Namespace
