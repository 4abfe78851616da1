Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace a
''' <summary>
''' Dataset of IBFIL/IN0000P (physical file of user names and e-mail addresses), record format IN0000P1, 3 fields.
''' Key: INUSER.
''' </summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.ToolboxItem(False)> _
Public Class IN0000P
    Inherits ASNA.DataGate.Client.AdgDataSet

    ''' <summary>
    ''' The schema text Initialize reads. It defines one table, IN0000P1, whose columns are INUSER,
    ''' INNAFN and INNETF in that order. Each column is a string with maxLength 30, 31 and 70, and
    ''' its default is blank to that length. The msprop:key attribute embeds a second schema that
    ''' names the key field, INUSER. The nested Key class reads its own copy of that key schema, so
    ''' the two must be changed together.
    ''' </summary>
    Public Shared ReadOnly xmlStr As String = _
"<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
"<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%2FIN0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIN0000P.xsd"" xmlns=""http://www.tempuri.org/IBFIL%2FIN0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & _
"  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & _
"    <xs:complexType>" & vbCrLf & _
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
"        <xs:element name=""IN0000P1"" msprop:formatID=""UevSvaHh/fiF1a7qTt+ZPlOKLYw="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IN0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IN0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IN0000P1_key&quot; msprop:formatID=&quot;UevSvaHh/fiF1a7qTt+ZPlOKLYw=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IN0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;INUSER&quot; msprop:length=&quot;30&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;                              &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;30&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IN0000P1"">" & vbCrLf & _
"          <xs:complexType>" & vbCrLf & _
"            <xs:sequence>" & vbCrLf & _
"              <xs:element name=""INUSER"" msprop:length=""30"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                              "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""30"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""INNAFN"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""31"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""INNETF"" msprop:length=""70"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                                                                      "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""70"" />" & vbCrLf & _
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
    ''' The typed view of the table IN0000P1. It is set only by InitializeFormats and stays Nothing
    ''' until that runs.
    ''' </summary>
    Public IN0000P1Format As IN0000P1

    Public Sub New()
        ' The dataset takes the file's name, IN0000P. The one table inside it takes the record
        ' format's name, IN0000P1, which is the name InitializeFormats looks up.
        MyBase.New("IN0000P")
    End Sub
    ''' <summary>
    ''' The deserialization constructor of the Serializable pattern. It hands the stream to the base
    ''' class and calls neither Initialize nor InitializeFormats itself, so nothing in this class
    ''' sets IN0000P1Format on this path.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
    Public Overrides Sub InitializeFormats()
        ' Looks up by name the table that ReadXmlSchema created. If the schema has not been read,
        ' the lookup gives Nothing, and the format is built over no table.
        IN0000P1Format = New IN0000P1(Tables("IN0000P1"), Me)
    End Sub
    Public Overrides Sub Initialize()
        ' The schema must be read first, because InitializeFormats needs the IN0000P1 table that
        ' the schema defines.
        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub

    ''' <summary>
    ''' Typed access to one record buffer of IN0000P1. Each property reads or writes a column of Row
    ''' by its position, and that position follows the schema's xs:sequence order.
    ''' </summary>
    <Global.System.Serializable()>
    Public Class IN0000P1
        Inherits ASNA.DataGate.Client.AdgTable
        Public Sub New(table As System.Data.DataTable, dataSet As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(table, dataSet)
        End Sub
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(30)>
        Public Property INUSER As String
            Get
                ' Column 0 is INUSER because the schema lists it first. DirectCast throws
                ' InvalidCastException on DBNull, but the schema's default gives new rows 30
                ' blanks instead.
                Return DirectCast(Row.Item(0), String)
            End Get
            Set
                ' A value longer than 30 characters throws ArgumentException, because
                ' ReadXmlSchema turns maxLength into the column's MaxLength. A shorter value is
                ' stored as given and is not padded.
                Row.Item(0) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(31)>
        Public Property INNAFN As String
            Get
                ' Column 1 is INNAFN, the second element of the sequence. Its default is 31
                ' blanks.
                Return DirectCast(Row.Item(1), String)
            End Get
            Set
                ' The limit here is 31 characters. For example, a 32-character name is rejected by
                ' the column's MaxLength.
                Row.Item(1) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(70)>
        Public Property INNETF As String
            Get
                ' Column 2 is INNETF, the last of the three columns. Reordering the schema would
                ' make these indexes read the wrong fields.
                Return DirectCast(Row.Item(2), String)
            End Get
            Set
                ' The limit here is 70 characters, from maxLength in the schema.
                Row.Item(2) = value
            End Set
        End Property

        ''' <summary>
        ''' A key buffer for looking up IN0000P1 by INUSER. Every instance gets its own row over the
        ''' one key table that all instances share.
        ''' </summary>
        <Global.System.Serializable()>
        Public Class Key
            Inherits ASNA.DataGate.Client.AdgKeyTable

            ''' <summary>
            ''' Built once by the shared constructor below and read by every Key instance. Its only
            ''' column is INUSER.
            ''' </summary>
            Private Shared keyFormat As System.Data.DataTable

            ' The same key schema as the msprop:key attribute in xmlStr.
            Shared Sub New()
                ' The dataset name matches the id of the key schema that it reads.
                Dim ds As New DataSet("IN0000P1_key")
                ds.ReadXmlSchema(New System.IO.StringReader( _
"<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
"<xs:schema id=""IN0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & _
"  <xs:element name=""IN0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & _
"    <xs:complexType>" & vbCrLf & _
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
"        <xs:element name=""IN0000P1_key"" msprop:formatID=""UevSvaHh/fiF1a7qTt+ZPlOKLYw="" msprop:iFormat=""0"" msprop:format=""IN0000P1"">" & vbCrLf & _
"          <xs:complexType>" & vbCrLf & _
"            <xs:sequence>" & vbCrLf & _
"              <xs:element name=""INUSER"" msprop:length=""30"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                              "">" & vbCrLf & _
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
"</xs:schema>"))
                ' The key schema defines exactly one table, IN0000P1_key, so Tables(0) is that
                ' table. Its single column INUSER has the same length, 30, as the record's INUSER.
                keyFormat = ds.Tables(0)
            End Sub

            Public Sub New()
                ' keyFormat is already set here, because the shared constructor completes before
                ' the first instance is created.
                MyBase.New(keyFormat)
            End Sub
            <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(30)>
            Public Property INUSER As String
                Get
                    ' Index 0 is the only key column. Like the record's field, it starts at the
                    ' schema's blank default rather than DBNull.
                    Return DirectCast(Row.Item(0), String)
                End Get
                Set
                    ' A value over 30 characters throws, just as it does for the record's INUSER.
                    Row.Item(0) = value
                End Set
            End Property
        End Class
    End Class
End Class
End Namespace
