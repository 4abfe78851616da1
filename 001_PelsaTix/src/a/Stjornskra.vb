' Defines three typed dataset wrappers, each describing one single-format record layout through an
' embedded XML schema and exposing its columns as typed properties. Each outer class keeps its
' schema text in a shared field filled by its static constructor. Initialize loads that schema
' into the dataset's tables, and InitializeFormats then wraps the resulting table in the nested
' record class, so the two must run in that order. Record properties read and write the base
' class's Row by column ordinal. Each nested Key class builds a separate one-column key table once
' per type and passes it to every Key instance.
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace RecordFormats

    ''' <summary>
    ''' The Serializable attribute and the protected serialization constructor below work together:
    ''' binary deserialization calls that constructor, which hands the stream data to AdgDataSet.
    ''' ToolboxItem(False) keeps the class out of the designer toolbox.
    ''' </summary>
    <Serializable>
    <System.ComponentModel.ToolboxItem(False)>
    Public Class Stjornskra_IC0000P
        Inherits AdgDataSet

        ''' <summary>
        ''' Shared across all instances and set once by the static constructor, so Initialize can
        ''' re-read the same schema text on every instance without rebuilding it. The schema
        ''' declares a single format, IC0000P1, with five fields in the order ICKENN, ICNAFN,
        ''' ICHEIM, ICPONR, ICSVFE, and embeds the key schema as an escaped attribute.
        ''' </summary>
        Public Shared ReadOnly xmlStr As String
        ''' <summary>
        ''' Stays Nothing until InitializeFormats runs, so code that reads it before Initialize gets
        ''' a null reference.
        ''' </summary>
        Public RecordIC0000P1 As Stjornskra_IC0000P.IC0000P1

        ''' <summary>
        ''' Runs once, before the first use of the type, so xmlStr is filled before any instance
        ''' calls Initialize.
        ''' </summary>
        Shared Sub New()
            xmlStr = "<?xml version=""1.0"" encoding=""utf-16""?>
<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIC0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIC0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIC0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">
  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">
    <xs:complexType>
      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">
        <xs:element name=""IC0000P1"" msprop:formatID=""DK6B2uGwjd3ap8IPWtJa+mvnn10="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IC0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IC0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IC0000P1_key&quot; msprop:formatID=&quot;DK6B2uGwjd3ap8IPWtJa+mvnn10=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IC0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ICKENN&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;10&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IC0000P1"">
          <xs:complexType>
            <xs:sequence>
              <xs:element name=""ICKENN"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""ICNAFN"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""31"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""ICHEIM"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""21"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""ICPONR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""3"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""ICSVFE"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""4"" />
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
        End Sub

        ''' <summary>
        ''' Passes the dataset name to AdgDataSet; the schema and RecordIC0000P1 only exist after
        ''' Initialize has run.
        ''' </summary>
        Public Sub New()
            MyBase.New("Stjornskra_IC0000P")
        End Sub

        ''' <summary>
        ''' Needed for deserialization of a Serializable type; it forwards the stream data unchanged
        ''' and does not itself call Initialize or InitializeFormats.
        ''' </summary>
        Protected Sub New(e As System.Runtime.Serialization.SerializationInfo, i As System.Runtime.Serialization.StreamingContext)
            MyBase.New(e, i)
        End Sub

        ''' <summary>
        ''' Looks up the table by the element name from the schema, so the name here must match the
        ''' schema text exactly or the lookup finds no table to wrap.
        ''' </summary>
        Public Overrides Sub InitializeFormats()
            RecordIC0000P1 = New IC0000P1(MyBase.Tables("IC0000P1"), Me)
        End Sub

        ''' <summary>
        ''' Order matters: ReadXmlSchema creates the IC0000P1 table and its columns, and
        ''' InitializeFormats can only wrap that table once it exists.
        ''' </summary>
        Public Overrides Sub Initialize()
            ' Column defaults come from the schema's default attributes, so a new row starts with
            ' zero in the zoned fields and blank-padded text in the character fields, e.g. ICNAFN
            ' starts as 31 spaces.
            ReadXmlSchema(New System.IO.StringReader(xmlStr))
            InitializeFormats()
        End Sub

        ''' <summary>
        ''' Typed view over one table of the dataset; each property maps to a fixed column ordinal
        ''' that follows the element order in the schema sequence.
        ''' </summary>
        <Serializable>
        Public Class IC0000P1
            Inherits AdgTable

            ''' <summary>
            ''' Receives the table created from the schema and its owning dataset; both go straight
            ''' to AdgTable, which supplies the Row used by every property.
            ''' </summary>
            Public Sub New(t As DataTable, ds As AdgDataSet)
                MyBase.New(t, ds)
            End Sub

            ''' <summary>
            ''' Ordinal 0, the first schema element and also the only field of the key. Precision 10
            ''' with scale 0 means a whole number of at most ten digits: 1234567890 fits,
            ''' 12345678901 does not.
            ''' </summary>
            <FixedDecimal(10, 0)>
            <FieldType(DataTypes.FixedDecimal)>
            <Direction(6)>
            Public Property ICKENN() As Decimal
                Get
                    ' DirectCast needs the cell to hold a boxed Decimal; a DBNull in the cell
                    ' throws InvalidCastException instead of returning zero.
                    Return DirectCast(Row.Item(0), Decimal)
                End Get

                Set(e As Decimal)
                    ' Row and row name the same inherited member because Visual Basic ignores
                    ' case.
                    row.Item(0) = e
                End Set
            End Property

            ''' <summary>
            ''' Ordinal 1. The schema gives the column a maximum length of 31, and ADO.NET rejects a
            ''' longer string with an ArgumentException when it is assigned.
            ''' </summary>
            <FieldType(DataTypes.Character)>
            <VectorLength(31)>
            <Direction(6)>
            Public Property ICNAFN() As String
                Get
                    ' A DBNull cell throws InvalidCastException here instead of coming back as
                    ' Nothing or an empty string.
                    Return DirectCast(Row.Item(1), String)
                End Get

                Set(e As String)
                    row.Item(1) = e
                End Set
            End Property

            ''' <summary>
            ''' Ordinal 2, a character column with a maximum length of 21 and a default of 21
            ''' spaces.
            ''' </summary>
            <FieldType(DataTypes.Character)>
            <VectorLength(21)>
            <Direction(6)>
            Public Property ICHEIM() As String
                Get
                    Return DirectCast(Row.Item(2), String)
                End Get

                Set(e As String)
                    row.Item(2) = e
                End Set
            End Property

            ''' <summary>
            ''' Ordinal 3, a whole number of at most three digits, so the largest value that fits is
            ''' 999.
            ''' </summary>
            <Direction(6)>
            <FixedDecimal(3, 0)>
            <FieldType(DataTypes.FixedDecimal)>
            Public Property ICPONR() As Decimal
                Get
                    Return DirectCast(Row.Item(3), Decimal)
                End Get

                Set(e As Decimal)
                    row.Item(3) = e
                End Set
            End Property

            ''' <summary>
            ''' Ordinal 4, the last column of the sequence; maximum length 4 and a default of four
            ''' spaces.
            ''' </summary>
            <Direction(6)>
            <VectorLength(4)>
            <FieldType(DataTypes.Character)>
            Public Property ICSVFE() As String
                Get
                    Return DirectCast(Row.Item(4), String)
                End Get

                Set(e As String)
                    row.Item(4) = e
                End Set
            End Property

            ''' <summary>
            ''' Holds the lookup key on its own: only ICKENN, the same field listed in the key
            ''' schema embedded in xmlStr. The two copies of that key definition have to stay in
            ''' agreement.
            ''' </summary>
            <Serializable>
            Public Class Key
                Inherits AdgKeyTable

                ''' <summary>
                ''' Built once per type and shared by every Key instance; the static constructor
                ''' sets it before any constructor can use it.
                ''' </summary>
                Private Shared keyFormat As DataTable

                ''' <summary>
                ''' Reads the key schema into a throwaway DataSet only to obtain its single table
                ''' definition; the dataset itself is not kept.
                ''' </summary>
                Shared Sub New()
                    Dim ds As DataSet = New DataSet("IC0000P1_key")
                    ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>
<xs:schema id=""IC0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">
  <xs:element name=""IC0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">
    <xs:complexType>
      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">
        <xs:element name=""IC0000P1_key"" msprop:formatID=""DK6B2uGwjd3ap8IPWtJa+mvnn10="" msprop:iFormat=""0"" msprop:format=""IC0000P1"">
          <xs:complexType>
            <xs:sequence>
              <xs:element name=""ICKENN"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />
            </xs:sequence>
          </xs:complexType>
        </xs:element>
      </xs:choice>
    </xs:complexType>
  </xs:element>
</xs:schema>"))
                    ' Tables(0) relies on the key schema defining exactly one table, IC0000P1_key.
                    keyFormat = ds.Tables(0)
                End Sub

                ''' <summary>
                ''' Every Key is built on the shared keyFormat table and then filled through the
                ''' ICKENN property.
                ''' </summary>
                Public Sub New()
                    MyBase.New(keyFormat)
                End Sub

                ''' <summary>
                ''' Ordinal 0 of the key table, with the same ten-digit, zero-scale shape as ICKENN
                ''' in the record.
                ''' </summary>
                <Direction(6)>
                <FixedDecimal(10, 0)>
                <FieldType(DataTypes.FixedDecimal)>
                Public Property ICKENN() As Decimal
                    Get
                        Return DirectCast(Row.Item(0), Decimal)
                    End Get

                    Set(e As Decimal)
                        row.Item(0) = e
                    End Set
                End Property
            End Class
        End Class
    End Class


    ''' <summary>
    ''' Same pattern as Stjornskra_IC0000P, built on a schema with one format, AM0005P1, of three
    ''' fields whose key is APPONR.
    ''' </summary>
    <Serializable>
    <System.ComponentModel.ToolboxItem(False)>
    Public Class Stjornskra_AM0005P
        Inherits AdgDataSet

        ''' <summary>
        ''' Set once by the static constructor; the three fields appear in the order APPONR, APPOST,
        ''' APUMBO, which fixes the ordinals the record properties use.
        ''' </summary>
        Public Shared ReadOnly xmlStr As String
        ''' <summary>
        ''' Stays Nothing until InitializeFormats has run.
        ''' </summary>
        Public RecordAM0005P1 As Stjornskra_AM0005P.AM0005P1

        ''' <summary>
        ''' Fills xmlStr before any instance exists, so Initialize never reads an unset schema.
        ''' </summary>
        Shared Sub New()
            xmlStr = "<?xml version=""1.0"" encoding=""utf-16""?>
<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/AMFIL%2FAM0005P.xsd"" xmlns:mstns=""http://www.tempuri.org/AMFIL%2FAM0005P.xsd"" xmlns=""http://www.tempuri.org/AMFIL%2FAM0005P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">
  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">
    <xs:complexType>
      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">
        <xs:element name=""AM0005P1"" msprop:formatID=""m9kXPbtJDN5zxgJvyLM7Hnclgcw="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;AM0005P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;AM0005P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;AM0005P1_key&quot; msprop:formatID=&quot;m9kXPbtJDN5zxgJvyLM7Hnclgcw=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;AM0005P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;APPONR&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;3&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""AM0005P1"">
          <xs:complexType>
            <xs:sequence>
              <xs:element name=""APPONR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""3"" type=""xs:decimal"" default=""0"" />
              <xs:element name=""APPOST"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""21"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""APUMBO"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""3"" type=""xs:decimal"" default=""0"" />
            </xs:sequence>
          </xs:complexType>
        </xs:element>
      </xs:choice>
    </xs:complexType>
  </xs:element>
</xs:schema>"
        End Sub

        ''' <summary>
        ''' Only names the dataset; its tables appear once Initialize reads the schema.
        ''' </summary>
        Public Sub New()
            MyBase.New("Stjornskra_AM0005P")
        End Sub

        Protected Sub New(e As System.Runtime.Serialization.SerializationInfo, i As System.Runtime.Serialization.StreamingContext)
            MyBase.New(e, i)
        End Sub

        ''' <summary>
        ''' The table name AM0005P1 has to match the element name in xmlStr, or no table is found to
        ''' wrap.
        ''' </summary>
        Public Overrides Sub InitializeFormats()
            RecordAM0005P1 = New AM0005P1(MyBase.Tables("AM0005P1"), Me)
        End Sub

        ''' <summary>
        ''' Schema first, then the wrapper: the AM0005P1 table must exist before InitializeFormats
        ''' looks it up.
        ''' </summary>
        Public Overrides Sub Initialize()
            ReadXmlSchema(New System.IO.StringReader(xmlStr))
            InitializeFormats()
        End Sub

        ''' <summary>
        ''' Typed access to the three AM0005P1 columns by ordinal through the inherited Row.
        ''' </summary>
        <Serializable>
        Public Class AM0005P1
            Inherits AdgTable

            Public Sub New(t As DataTable, ds As AdgDataSet)
                MyBase.New(t, ds)
            End Sub

            ''' <summary>
            ''' Ordinal 0 and the key field; at most three digits with no fraction, so values run up
            ''' to 999.
            ''' </summary>
            <FieldType(DataTypes.FixedDecimal)>
            <FixedDecimal(3, 0)>
            <Direction(6)>
            Public Property APPONR() As Decimal
                Get
                    Return DirectCast(Row.Item(0), Decimal)
                End Get

                Set(e As Decimal)
                    row.Item(0) = e
                End Set
            End Property

            ''' <summary>
            ''' Ordinal 1; maximum length 21, default of 21 spaces.
            ''' </summary>
            <FieldType(DataTypes.Character)>
            <Direction(6)>
            <VectorLength(21)>
            Public Property APPOST() As String
                Get
                    Return DirectCast(Row.Item(1), String)
                End Get

                Set(e As String)
                    row.Item(1) = e
                End Set
            End Property

            ''' <summary>
            ''' Ordinal 2, declared with the same three-digit, zero-scale shape as APPONR.
            ''' </summary>
            <Direction(6)>
            <FieldType(DataTypes.FixedDecimal)>
            <FixedDecimal(3, 0)>
            Public Property APUMBO() As Decimal
                Get
                    Return DirectCast(Row.Item(2), Decimal)
                End Get

                Set(e As Decimal)
                    row.Item(2) = e
                End Set
            End Property

            ''' <summary>
            ''' Key table holding only APPONR, matching the key schema embedded in xmlStr; a change
            ''' to one copy needs the same change in the other.
            ''' </summary>
            <Serializable>
            Public Class Key
                Inherits AdgKeyTable

                Private Shared keyFormat As DataTable

                ''' <summary>
                ''' Runs once per type and keeps only the first table of a temporary dataset read
                ''' from the key schema.
                ''' </summary>
                Shared Sub New()
                    Dim ds As DataSet = New DataSet("AM0005P1_key")
                    ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>
<xs:schema id=""AM0005P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">
  <xs:element name=""AM0005P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">
    <xs:complexType>
      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">
        <xs:element name=""AM0005P1_key"" msprop:formatID=""m9kXPbtJDN5zxgJvyLM7Hnclgcw="" msprop:iFormat=""0"" msprop:format=""AM0005P1"">
          <xs:complexType>
            <xs:sequence>
              <xs:element name=""APPONR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""3"" type=""xs:decimal"" default=""0"" />
            </xs:sequence>
          </xs:complexType>
        </xs:element>
      </xs:choice>
    </xs:complexType>
  </xs:element>
</xs:schema>"))
                    ' Assumes the key schema defines a single table, AM0005P1_key, at index 0.
                    keyFormat = ds.Tables(0)
                End Sub

                ''' <summary>
                ''' Each instance starts from the shared keyFormat table built above.
                ''' </summary>
                Public Sub New()
                    MyBase.New(keyFormat)
                End Sub

                ''' <summary>
                ''' Ordinal 0 of the key table; at most three digits, like the record field.
                ''' </summary>
                <FixedDecimal(3, 0)>
                <Direction(6)>
                <FieldType(DataTypes.FixedDecimal)>
                Public Property APPONR() As Decimal
                    Get
                        Return DirectCast(Row.Item(0), Decimal)
                    End Get

                    Set(e As Decimal)
                        row.Item(0) = e
                    End Set
                End Property
            End Class
        End Class
    End Class

    ''' <summary>
    ''' Same pattern again for the AM0004P1 format, whose three fields are all character columns and
    ''' whose key is the character field ASSVNR rather than a number.
    ''' </summary>
    <Serializable>
    <System.ComponentModel.ToolboxItem(False)>
    Public Class Stjornskra_AM0004P
        Inherits AdgDataSet

        ''' <summary>
        ''' Set once by the static constructor; field order ASSVNR, ASSVFE, ASSVTG gives ordinals 0
        ''' to 2.
        ''' </summary>
        Public Shared ReadOnly xmlStr As String
        Public RecordAM0004P1 As Stjornskra_AM0004P.AM0004P1

        Shared Sub New()
            ' The embedded key schema repeats the full ASSVNR definition, including its maximum
            ' length of 4.
            xmlStr = "<?xml version=""1.0"" encoding=""utf-16""?>
<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/AMFIL%2FAM0004P.xsd"" xmlns:mstns=""http://www.tempuri.org/AMFIL%2FAM0004P.xsd"" xmlns=""http://www.tempuri.org/AMFIL%2FAM0004P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">
  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">
    <xs:complexType>
      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">
        <xs:element name=""AM0004P1"" msprop:formatID=""yNioNCcPWM+M8Dv32QtPzDD32Vc="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;AM0004P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;AM0004P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;AM0004P1_key&quot; msprop:formatID=&quot;yNioNCcPWM+M8Dv32QtPzDD32Vc=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;AM0004P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ASSVNR&quot; msprop:length=&quot;4&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;    &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;4&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""AM0004P1"">
          <xs:complexType>
            <xs:sequence>
              <xs:element name=""ASSVNR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""4"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""ASSVFE"" msprop:length=""30"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                              "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""30"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
              <xs:element name=""ASSVTG"" msprop:length=""30"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                              "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""30"" />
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
        End Sub

        Public Sub New()
            MyBase.New("Stjornskra_AM0004P")
        End Sub

        Protected Sub New(e As System.Runtime.Serialization.SerializationInfo, i As System.Runtime.Serialization.StreamingContext)
            MyBase.New(e, i)
        End Sub

        ''' <summary>
        ''' Wraps the table named AM0004P1; that name has to match the element in xmlStr.
        ''' </summary>
        Public Overrides Sub InitializeFormats()
            RecordAM0004P1 = New AM0004P1(MyBase.Tables("AM0004P1"), Me)
        End Sub

        ''' <summary>
        ''' Reads the schema before wrapping the table, since InitializeFormats needs the table to
        ''' exist.
        ''' </summary>
        Public Overrides Sub Initialize()
            ReadXmlSchema(New System.IO.StringReader(xmlStr))
            InitializeFormats()
        End Sub

        ''' <summary>
        ''' Typed access to three character columns by ordinal; each getter throws
        ''' InvalidCastException on a DBNull cell.
        ''' </summary>
        <Serializable>
        Public Class AM0004P1
            Inherits AdgTable

            Public Sub New(t As DataTable, ds As AdgDataSet)
                MyBase.New(t, ds)
            End Sub

            ''' <summary>
            ''' Ordinal 0 and the key field; maximum length 4 and a default of four spaces.
            ''' </summary>
            <VectorLength(4)>
            <FieldType(DataTypes.Character)>
            <Direction(6)>
            Public Property ASSVNR() As String
                Get
                    Return DirectCast(Row.Item(0), String)
                End Get

                Set(e As String)
                    row.Item(0) = e
                End Set
            End Property

            ''' <summary>
            ''' Ordinal 1; maximum length 30, so a 31-character value is rejected when it is
            ''' assigned.
            ''' </summary>
            <FieldType(DataTypes.Character)>
            <Direction(6)>
            <VectorLength(30)>
            Public Property ASSVFE() As String
                Get
                    Return DirectCast(Row.Item(1), String)
                End Get

                Set(e As String)
                    row.Item(1) = e
                End Set
            End Property

            ''' <summary>
            ''' Ordinal 2; the same 30-character limit and 30-space default as ASSVFE.
            ''' </summary>
            <FieldType(DataTypes.Character)>
            <VectorLength(30)>
            <Direction(6)>
            Public Property ASSVTG() As String
                Get
                    Return DirectCast(Row.Item(2), String)
                End Get

                Set(e As String)
                    row.Item(2) = e
                End Set
            End Property

            ''' <summary>
            ''' Key table with the single character field ASSVNR, matching the key schema embedded
            ''' in xmlStr.
            ''' </summary>
            <Serializable>
            Public Class Key
                Inherits AdgKeyTable

                Private Shared keyFormat As DataTable

                ''' <summary>
                ''' Builds the key table definition once per type from the key schema text.
                ''' </summary>
                Shared Sub New()
                    Dim ds As DataSet = New DataSet("AM0004P1_key")
                    ds.ReadXmlSchema(New System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>
<xs:schema id=""AM0004P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">
  <xs:element name=""AM0004P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">
    <xs:complexType>
      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">
        <xs:element name=""AM0004P1_key"" msprop:formatID=""yNioNCcPWM+M8Dv32QtPzDD32Vc="" msprop:iFormat=""0"" msprop:format=""AM0004P1"">
          <xs:complexType>
            <xs:sequence>
              <xs:element name=""ASSVNR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">
                <xs:simpleType>
                  <xs:restriction base=""xs:string"">
                    <xs:maxLength value=""4"" />
                  </xs:restriction>
                </xs:simpleType>
              </xs:element>
            </xs:sequence>
          </xs:complexType>
        </xs:element>
      </xs:choice>
    </xs:complexType>
  </xs:element>
</xs:schema>"))
                    ' Index 0 is the only table the key schema defines.
                    keyFormat = ds.Tables(0)
                End Sub

                ''' <summary>
                ''' All Key instances are built on this one shared table definition.
                ''' </summary>
                Public Sub New()
                    MyBase.New(keyFormat)
                End Sub

                ''' <summary>
                ''' Ordinal 0 of the key table, with the same four-character limit as the record
                ''' field.
                ''' </summary>
                <Direction(6)>
                <VectorLength(4)>
                <FieldType(DataTypes.Character)>
                Public Property ASSVNR() As String
                    Get
                        Return DirectCast(Row.Item(0), String)
                    End Get

                    Set(e As String)
                        row.Item(0) = e
                    End Set
                End Property
            End Class
        End Class
    End Class

End Namespace
