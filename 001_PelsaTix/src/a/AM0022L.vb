Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace a
''' <summary>
''' Dataset of AMFIL/AM0022L (logical file over AM0020P), record format AM0020P1, 14 fields.
''' Key: ATSVFE, ATNAFN.
''' </summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.ToolboxItem(False)> _
Public Class AM0022L
    Inherits ASNA.DataGate.Client.AdgDataSet

    ''' <summary>
    ''' Unlike the files built through AM0001P.SchemaOf, this dataset carries its whole schema
    ''' inline. The schema has one record table, AM0020P1, with 14 columns whose order the
    ''' index-based properties below depend on, and the key layout is escaped into the msprop:key
    ''' attribute. Record elements are qualified in this file's target namespace, while the key
    ''' schema uses an empty namespace. Adding, removing or reordering an element here shifts the
    ''' Row.Item index of every field after it.
    ''' </summary>
    Public Shared ReadOnly xmlStr As String = _
"<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
"<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/AMFIL%2FAM0022L.xsd"" xmlns:mstns=""http://www.tempuri.org/AMFIL%2FAM0022L.xsd"" xmlns=""http://www.tempuri.org/AMFIL%2FAM0022L.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & _
"  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & _
"    <xs:complexType>" & vbCrLf & _
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
"        <xs:element name=""AM0020P1"" msprop:formatID=""WLB2Feh+A1FGjWpTYgB3e8te5tI="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;AM0020P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;AM0020P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;AM0020P1_key&quot; msprop:formatID=&quot;WLB2Feh+A1FGjWpTYgB3e8te5tI=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;AM0020P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ATSVFE&quot; msprop:length=&quot;4&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;    &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;4&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ATNAFN&quot; msprop:length=&quot;31&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;                               &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;31&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""AM0020P1"">" & vbCrLf & _
"          <xs:complexType>" & vbCrLf & _
"            <xs:sequence>" & vbCrLf & _
"              <xs:element name=""ATKENN"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""ATNAFN"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""31"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATRANA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""31"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATHEIM"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""21"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATSVFE"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""4"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATKYN"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""1"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATFJSK"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""ATHJU"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""1"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATMAKI"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""ATAFDR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""4"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATDAGSA"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""8"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""ATNYNA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""31"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATNYKT"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""ATDABR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""6"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"            </xs:sequence>" & vbCrLf & _
"          </xs:complexType>" & vbCrLf & _
"        </xs:element>" & vbCrLf & _
"      </xs:choice>" & vbCrLf & _
"    </xs:complexType>" & vbCrLf & _
"  </xs:element>" & vbCrLf & _
"</xs:schema>"
    ''' <summary>
    ''' Holds Nothing until InitializeFormats assigns it, so Initialize must be called before the
    ''' record is used.
    ''' </summary>
    Public AM0020P1Record As AM0020P1

    Public Sub New()
        MyBase.New("AM0022L")
    End Sub
    ''' <summary>
    ''' Required so the runtime can rebuild the dataset when deserializing; it is Protected, so
    ''' ordinary callers go through the parameterless constructor.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
    Public Overrides Sub InitializeFormats()
        ' The table is found by the element name AM0020P1 from xmlStr. If that schema has not been
        ' read, the lookup returns Nothing and the wrapper is built over no table.
        AM0020P1Record = New AM0020P1(Tables("AM0020P1"), Me)
    End Sub
    Public Overrides Sub Initialize()
        ' Reading the schema first creates the AM0020P1 table that InitializeFormats looks up;
        ' calling them in the other order leaves AM0020P1Record without its table.
        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub

    ''' <summary>
    ''' Derives straight from AdgTable with no shared base record class, so every field accessor is
    ''' declared here, and each one reads Row by column position rather than by name.
    ''' </summary>
    <Global.System.Serializable()>
    Public Class AM0020P1
        Inherits ASNA.DataGate.Client.AdgTable
        Public Sub New(table As System.Data.DataTable, dataSet As ASNA.DataGate.Client.AdgDataSet)
            ' Passes the table and its owning dataset to AdgTable unchanged; InitializeFormats is
            ' where the instance is created.
            MyBase.New(table, dataSet)
        End Sub
        ''' <summary>
        ''' Column 0. FixedDecimal(10, 0) mirrors the schema's precision 10 and scale 0, so the
        ''' field holds whole numbers up to 9999999999; a value such as 12.5 does not fit.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(10, 0)>
        Public Property ATKENN As Decimal
            Get
                ' The cell must hold a Decimal: a DBNull cell makes DirectCast throw
                ' InvalidCastException. The column carries the schema default 0.
                Return DirectCast(Row.Item(0), Decimal)
            End Get
            Set
                Row.Item(0) = value
            End Set
        End Property
        ''' <summary>
        ''' Column 1 is a 31-character field. ATNAFN is also the second key field and sits at index
        ''' 1 in Key as well.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(31)>
        Public Property ATNAFN As String
            Get
                Return DirectCast(Row.Item(1), String)
            End Get
            Set
                ' The schema's maxLength of 31 becomes the column's MaxLength, so a 32-character
                ' string is rejected with an ArgumentException rather than cut short.
                Row.Item(1) = value
            End Set
        End Property
        ''' <summary>
        ''' Column 2 is a 31-character field whose schema default is 31 blanks.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(31)>
        Public Property ATRANA As String
            Get
                Return DirectCast(Row.Item(2), String)
            End Get
            Set
                Row.Item(2) = value
            End Set
        End Property
        ''' <summary>
        ''' Column 3 is a 21-character field, with the same String-only getter rule as the other
        ''' text fields.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(21)>
        Public Property ATHEIM As String
            Get
                Return DirectCast(Row.Item(3), String)
            End Get
            Set
                Row.Item(3) = value
            End Set
        End Property
        ''' <summary>
        ''' ATSVFE is column 4 here but the first field of Key, at index 0. Because the same field
        ''' sits at different positions in the record table and the key table, positions cannot be
        ''' copied from one to the other.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(4)>
        Public Property ATSVFE As String
            Get
                Return DirectCast(Row.Item(4), String)
            End Get
            Set
                Row.Item(4) = value
            End Set
        End Property
        ''' <summary>
        ''' Column 5 is a one-character field whose schema default is a single blank.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(1)>
        Public Property ATKYN As String
            Get
                Return DirectCast(Row.Item(5), String)
            End Get
            Set
                Row.Item(5) = value
            End Set
        End Property
        ''' <summary>
        ''' Column 6 is a whole number of up to 10 digits, the same range as column 0.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(10, 0)>
        Public Property ATFJSK As Decimal
            Get
                Return DirectCast(Row.Item(6), Decimal)
            End Get
            Set
                Row.Item(6) = value
            End Set
        End Property
        ''' <summary>
        ''' Column 7 is another one-character field, defaulting to a blank.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(1)>
        Public Property ATHJU As String
            Get
                Return DirectCast(Row.Item(7), String)
            End Get
            Set
                Row.Item(7) = value
            End Set
        End Property
        ''' <summary>
        ''' Column 8 is a whole number of up to 10 digits.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(10, 0)>
        Public Property ATMAKI As Decimal
            Get
                Return DirectCast(Row.Item(8), Decimal)
            End Get
            Set
                Row.Item(8) = value
            End Set
        End Property
        ''' <summary>
        ''' Column 9 is a four-character field whose default is four blanks.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(4)>
        Public Property ATAFDR As String
            Get
                Return DirectCast(Row.Item(9), String)
            End Get
            Set
                Row.Item(9) = value
            End Set
        End Property
        ''' <summary>
        ''' Column 10 has precision 8 and scale 0, which bounds it to whole numbers up to 99999999,
        ''' two digits fewer than the other numeric fields.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(8, 0)>
        Public Property ATDAGSA As Decimal
            Get
                Return DirectCast(Row.Item(10), Decimal)
            End Get
            Set
                Row.Item(10) = value
            End Set
        End Property
        ''' <summary>
        ''' Column 11 is a 31-character field.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(31)>
        Public Property ATNYNA As String
            Get
                Return DirectCast(Row.Item(11), String)
            End Get
            Set
                Row.Item(11) = value
            End Set
        End Property
        ''' <summary>
        ''' Column 12 is a whole number of up to 10 digits.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(10, 0)>
        Public Property ATNYKT As Decimal
            Get
                Return DirectCast(Row.Item(12), Decimal)
            End Get
            Set
                Row.Item(12) = value
            End Set
        End Property
        ''' <summary>
        ''' Column 13 is the last column. Its precision of 6 caps it at 999999, and a schema with
        ''' fewer than 14 columns puts this index out of range.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(6, 0)>
        Public Property ATDABR As Decimal
            Get
                Return DirectCast(Row.Item(13), Decimal)
            End Get
            Set
                Row.Item(13) = value
            End Set
        End Property

        ''' <summary>
        ''' The key fields run in schema order, so index 0 is ATSVFE and index 1 is ATNAFN.
        ''' </summary>
        <Global.System.Serializable()>
        Public Class Key
            Inherits ASNA.DataGate.Client.AdgKeyTable

            ''' <summary>
            ''' Set once by the shared constructor and shared by every Key instance; each New passes
            ''' this same table to AdgKeyTable.
            ''' </summary>
            Private Shared keyFormat As System.Data.DataTable

            ' The same key schema as the msprop:key attribute in xmlStr.
            Shared Sub New()
                ' The key schema is an inline literal here rather than a named constant, so
                ' changing the key means editing both this text and the escaped copy in xmlStr's
                ' msprop:key.
                Dim ds As New DataSet("AM0020P1_key")
                ds.ReadXmlSchema(New System.IO.StringReader( _
"<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
"<xs:schema id=""AM0020P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & _
"  <xs:element name=""AM0020P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & _
"    <xs:complexType>" & vbCrLf & _
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
"        <xs:element name=""AM0020P1_key"" msprop:formatID=""WLB2Feh+A1FGjWpTYgB3e8te5tI="" msprop:iFormat=""0"" msprop:format=""AM0020P1"">" & vbCrLf & _
"          <xs:complexType>" & vbCrLf & _
"            <xs:sequence>" & vbCrLf & _
"              <xs:element name=""ATSVFE"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""4"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATNAFN"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & _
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
"</xs:schema>"))
                ' The schema declares exactly one table, AM0020P1_key, so index 0 is that table,
                ' and it stays attached to the temporary DataSet.
                keyFormat = ds.Tables(0)
            End Sub

            Public Sub New()
                ' The runtime runs the shared constructor before the first instance is created, so
                ' keyFormat is already set when this line runs.
                MyBase.New(keyFormat)
            End Sub
            ''' <summary>
            ''' Key index 0 is a four-character field, and the column enforces the schema's
            ''' maxLength of 4.
            ''' </summary>
            <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(4)>
            Public Property ATSVFE As String
                Get
                    ' The cell must hold a String; a DBNull cell makes DirectCast throw
                    ' InvalidCastException.
                    Return DirectCast(Row.Item(0), String)
                End Get
                Set
                    Row.Item(0) = value
                End Set
            End Property
            ''' <summary>
            ''' Key index 1 has the same 31-character length as record column 1, so a record's
            ''' ATNAFN value fits into the key as it is.
            ''' </summary>
            <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(31)>
            Public Property ATNAFN As String
                Get
                    Return DirectCast(Row.Item(1), String)
                End Get
                Set
                    ' A string longer than 31 characters is rejected by the column's MaxLength.
                    Row.Item(1) = value
                End Set
            End Property
        End Class
    End Class
End Class
End Namespace
