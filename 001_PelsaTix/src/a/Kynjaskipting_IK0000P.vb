' Describes one record format, IK0000P1, as a typed dataset over the DataGate client, with a
' four-digit whole-number field IKKJOR and a 31-character text field IKKJOH. Initialize loads the
' XML schema in xmlStr, which creates the IK0000P1 table, and then InitializeFormats wraps that
' table in the typed IK0000P1 class and stores it in Record. The nested Key class carries only
' IKKJOR. It is built from its own one-field schema, which is parsed once and shared by every Key
' instance. Column positions, schema order and field attributes must agree for the typed
' properties to read the right values.
Imports System.ComponentModel
Imports ASNA.DataGate.Client

Namespace DiskFileData
''' <summary>
''' ToolboxItem(False) keeps the designer from offering this class in the toolbox, and Serializable
''' lets the dataset pass through .NET serialization together with the protected constructor below.
''' </summary>
<ToolboxItem(False)>
<Serializable>
Public Class Kynjaskipting_IK0000P
    Inherits AdgDataSet
    ''' <summary>
    ''' IKKJOR comes before IKKJOH in this schema, which puts them at columns 0 and 1 as the
    ''' properties expect. The msprop:key attribute embeds the same one-field key schema and
    ''' formatID that Key parses, so the two copies stay alike only if both are edited.
    ''' </summary>
    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>
<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIK0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIK0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIK0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">
  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">
    <xs:complexType>
      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">
        <xs:element name=""IK0000P1"" msprop:formatID=""OhRdr3L1NStFb6+1fMfXCOL+ty0="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IK0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IK0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IK0000P1_key&quot; msprop:formatID=&quot;OhRdr3L1NStFb6+1fMfXCOL+ty0=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IK0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IKKJOR&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IK0000P1"">
          <xs:complexType>
            <xs:sequence>
              <xs:element name=""IKKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""IKKJOH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">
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
        ' Passes the class name to the base constructor; the schema is not read here but in
        ' Initialize.
        MyBase.New("Kynjaskipting_IK0000P")
    End Sub

    ''' <summary>
    ''' Deserialization constructor, invoked by the serializer rather than by user code; its body
    ''' adds nothing beyond handing the stored state to the base class.
    ''' </summary>
    Protected Sub New(ByVal e As System.Runtime.Serialization.SerializationInfo, ByVal i As System.Runtime.Serialization.StreamingContext)
        MyBase.New(e, i)
    End Sub

    Public Overrides Sub InitializeFormats()
        ' Me.Tables finds the table by name, so it only exists after the schema has been read;
        ' called earlier, this lookup yields Nothing.
        Record = New IK0000P1(Me.Tables("IK0000P1"), Me)
    End Sub

    Public Overrides Sub Initialize()
        ' Reading the schema first creates the IK0000P1 table and its two columns, which
        ' InitializeFormats needs, so these two calls must stay in this order.
        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub

    ''' <summary>
    ''' Typed view of the single record format; it stays Nothing until InitializeFormats has run.
    ''' </summary>
    Public Record As IK0000P1

    ''' <summary>
    ''' Typed wrapper over the IK0000P1 table that exposes each column as a property reading or
    ''' writing Row by column position.
    ''' </summary>
    <Serializable>
    Public Class IK0000P1
        Inherits AdgTable

        Sub New(ByVal table As System.Data.DataTable, ByVal ds As AdgDataSet)
            MyBase.New(table, ds)
        End Sub

        ''' <summary>
        ''' Attributes repeat the schema's precision 4 and scale 0: for example, 2024 fits the
        ''' declared size, while 12345 or 1.5 do not.
        ''' </summary>
        <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), FixedDecimalAttribute(4, 0)>
        Public Property IKKJOR As Decimal
            Get
                ' Column 0 is IKKJOR because it is first in the schema sequence; reordering the
                ' schema without changing this index would read the wrong field.
                Return CType(Row(0), Decimal)
            End Get
            Set(ByVal v As Decimal)
                Row(0) = v
            End Set
        End Property

        ''' <summary>
        ''' Length 31 matches the schema's maxLength, and the schema default is 31 spaces, the full
        ''' width of the field.
        ''' </summary>
        <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), VectorLengthAttribute(31)>
        Public Property IKKJOH As String
            Get
                ' Column 1 holds IKKJOH, second in the schema sequence.
                Return CType(Row(1), String)
            End Get
            Set(ByVal v As String)
                Row(1) = v
            End Set
        End Property

        ''' <summary>
        ''' Holds the key fields of IK0000P1, which in the key schema are IKKJOR alone.
        ''' </summary>
        <Serializable>
        Public Class Key
            Inherits AdgKeyTable

            ''' <summary>
            ''' Shared by every Key instance, and filled once by the shared constructor before the
            ''' first Key is created.
            ''' </summary>
            Private Shared keyFormat As System.Data.DataTable
            ''' <summary>
            ''' Runs once per type before first use, so the key schema string is parsed a single
            ''' time rather than on each New.
            ''' </summary>
            Shared Sub New()
                Dim ds As New System.Data.DataSet("IK0000P1_key")
                ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>
<xs:schema id=""IK0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">
  <xs:element name=""IK0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">
    <xs:complexType>
      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">
        <xs:element name=""IK0000P1_key"" msprop:formatID=""OhRdr3L1NStFb6+1fMfXCOL+ty0="" msprop:iFormat=""0"" msprop:format=""IK0000P1"">
          <xs:complexType>
            <xs:sequence>
              <xs:element name=""IKKJOR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />
            </xs:sequence>
          </xs:complexType>
        </xs:element>
      </xs:choice>
    </xs:complexType>
  </xs:element>
</xs:schema>"))
                ' The key schema declares exactly one table, so index 0 is the IK0000P1_key table.
                keyFormat = ds.Tables(0)
            End Sub

            Public Sub New()
                ' Every instance receives the same shared DataTable as its format.
                MyBase.New(keyFormat)
            End Sub

            <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), FixedDecimalAttribute(4, 0)>
            Public Property IKKJOR As Decimal
                Get
                    ' IKKJOR is column 0 in the key schema as well, being its only field.
                    Return CType(Me.Row(0), Decimal)
                End Get
                Set(ByVal v As Decimal)
                    Me.Row(0) = v
                End Set
            End Property
        End Class ' Key
    End Class ' IK0000P1
End Class ' Kynjaskipting_IK0000P
End Namespace
