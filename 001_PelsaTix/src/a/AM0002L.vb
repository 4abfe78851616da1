Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace a
''' <summary>
''' Dataset of AMFIL/AM0002L (logical file over AM0001P), record format AM0001P1, 39 fields.
''' Key: ATSVFE, ATADSE.
''' </summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.ToolboxItem(False)> _
Public Class AM0002L
    Inherits ASNA.DataGate.Client.AdgDataSet

    ''' <summary>
    ''' Within this class the name AM0001P1 resolves to the nested subclass below, so the key schema
    ''' handed to AM0001P.SchemaOf is this file's own two-field key, not the one on
    ''' AM0001P.AM0001P1. Reading a Const does not run Key's shared constructor, so xmlStr can be
    ''' built before any key layout exists.
    ''' </summary>
    Public Shared ReadOnly xmlStr As String = AM0001P.SchemaOf("AM0002L", AM0001P1.Key.Schema)
    ''' <summary>
    ''' Holds Nothing until InitializeFormats assigns it, so Initialize has to run before the record
    ''' is used.
    ''' </summary>
    Public RecordAM0001P1 As AM0001P1

    Public Sub New()
        MyBase.New("AM0002L")
    End Sub
    ''' <summary>
    ''' Required so the runtime can rebuild this Serializable dataset from a SerializationInfo; it
    ''' is Protected, so ordinary callers use the parameterless constructor.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
    Public Overrides Sub InitializeFormats()
        ' The table is looked up by the name AM0001P1, which exists only after ReadXmlSchema has
        ' loaded xmlStr; on a dataset without that schema, the lookup returns Nothing and the
        ' wrapper is built over no table.
        RecordAM0001P1 = New AM0001P1(Tables("AM0001P1"), Me)
    End Sub
    Public Overrides Sub Initialize()
        ' The schema has to be read first, because it creates the AM0001P1 table that
        ' InitializeFormats looks up; swapping the two lines leaves the record without its table.
        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub

    ''' <summary>The record format of the physical file AM0001P, with this file's own key.</summary>
    <Global.System.Serializable()>
    Public Class AM0001P1
        Inherits AM0001P.AM0001P1
        Public Sub New(table As System.Data.DataTable, dataSet As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(table, dataSet)
        End Sub

        <Global.System.Serializable()>
        Public Shadows Class Key
            Inherits ASNA.DataGate.Client.AdgKeyTable

            Private Shared keyFormat As System.Data.DataTable

            ' The key schema, which xmlStr carries in its msprop:key attribute.
            Friend Const Schema As String = _
"<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
"<xs:schema id=""AM0001P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & _
"  <xs:element name=""AM0001P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & _
"    <xs:complexType>" & vbCrLf & _
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
"        <xs:element name=""AM0001P1_key"" msprop:formatID=""9rxZ1g1JppaopbHtZomkWQOo9xg="" msprop:iFormat=""0"" msprop:format=""AM0001P1"">" & vbCrLf & _
"          <xs:complexType>" & vbCrLf & _
"            <xs:sequence>" & vbCrLf & _
"              <xs:element name=""ATSVFE"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""4"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATADSE"" msprop:length=""12"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""            "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""12"" />" & vbCrLf & _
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
            ''' Runs once for this Key type, before its first instance is created. It parses Schema
            ''' into a temporary DataSet and keeps that DataSet's only table, AM0001P1_key, as the
            ''' layout that every Key instance shares.
            ''' </summary>
            Shared Sub New()
                Dim ds As New DataSet("AM0001P1_key")
                ds.ReadXmlSchema(New System.IO.StringReader(Schema))
                keyFormat = ds.Tables(0)
            End Sub

            Public Sub New()
                MyBase.New(keyFormat)
            End Sub
            <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(4)>
            Public Property ATSVFE As String
                Get
                    ' Index 0 follows the schema order, in which ATSVFE comes first. The cell must
                    ' hold a String: a DBNull cell makes DirectCast throw InvalidCastException,
                    ' while new rows get the schema default of four blanks.
                    Return DirectCast(Row.Item(0), String)
                End Get
                Set
                    ' The column's MaxLength of 4 comes from the schema's maxLength, so the
                    ' DataTable rejects a five-character string with an ArgumentException instead
                    ' of truncating it.
                    Row.Item(0) = value
                End Set
            End Property
            <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(12)>
            Public Property ATADSE As String
                Get
                    ' ATADSE is the second key field and sits at index 1. Like ATSVFE, it expects
                    ' a String in the cell.
                    Return DirectCast(Row.Item(1), String)
                End Get
                Set
                    ' The schema's maxLength of 12 becomes the column limit, so any string up to
                    ' 12 characters is accepted and a 13-character one is rejected.
                    Row.Item(1) = value
                End Set
            End Property
        End Class
    End Class
End Class
End Namespace
