Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace a
''' <summary>
''' Dataset of AMFIL/AM0001P (physical file of the population register), record format AM0001P1, 39 fields.
''' Key: ATKENN.
''' </summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.ToolboxItem(False)> _
Public Class AM0001P
    Inherits ASNA.DataGate.Client.AdgDataSet

    ''' <summary>
    ''' Schema text that Initialize loads into the dataset. It defines one table, AM0001P1, whose 39
    ''' columns appear in the same order as the ordinals used by the typed properties below: ATEINK
    ''' is column 0 and ATKDAG is column 38. Char fields are strings with a maxLength equal to
    ''' msprop:length and a default of that many blanks. Zoned fields are decimals with a default of
    ''' 0, with their digits given by msprop:precision and msprop:scale. The format element's
    ''' msprop:key attribute holds an escaped copy of the one-field key schema for ATKENN, which is
    ''' the part SchemaOf rewrites.
    ''' </summary>
    Public Shared ReadOnly xmlStr As String = _
"<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
"<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/AMFIL%2FAM0001P.xsd"" xmlns:mstns=""http://www.tempuri.org/AMFIL%2FAM0001P.xsd"" xmlns=""http://www.tempuri.org/AMFIL%2FAM0001P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & _
"  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & _
"    <xs:complexType>" & vbCrLf & _
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
"        <xs:element name=""AM0001P1"" msprop:formatID=""9rxZ1g1JppaopbHtZomkWQOo9xg="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;AM0001P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;AM0001P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;AM0001P1_key&quot; msprop:formatID=&quot;9rxZ1g1JppaopbHtZomkWQOo9xg=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;AM0001P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ATKENN&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;10&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""AM0001P1"">" & vbCrLf & _
"          <xs:complexType>" & vbCrLf & _
"            <xs:sequence>" & vbCrLf & _
"              <xs:element name=""ATEINK"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""1"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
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
"              <xs:element name=""ATHEIT"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""21"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATPONR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""3"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""ATFDAG"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""ATFMAN"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""2"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""ATFART"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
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
"              <xs:element name=""ATUMBM"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""ATSOKN"" msprop:length=""3"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""   "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""3"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATBANN"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""1"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATKEVI"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""ATBTIL"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""31"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATAFDR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""4"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATDAGS"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""6"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""ATSVFE"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""4"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATREKF"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""1"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATREK2"" msprop:length=""2"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""  "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""2"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATSEMI"" msprop:length=""16"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""16"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATPOHO"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""5"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""ATPOPO"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""3"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""ATSVF2"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""4"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATSVF3"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""4"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATAVGR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""3"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""ATISAT"" msprop:length=""5"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""     "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""5"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATVASK"" msprop:length=""10"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""          "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""10"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATDABR"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""6"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""ATADSE"" msprop:length=""12"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""            "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""12"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATSILO"" msprop:length=""12"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""            "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""12"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATL112"" msprop:length=""12"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""            "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""12"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATNYSK"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""6"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"              <xs:element name=""ATNYRA"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & vbCrLf & _
"                <xs:simpleType>" & vbCrLf & _
"                  <xs:restriction base=""xs:string"">" & vbCrLf & _
"                    <xs:maxLength value=""1"" />" & vbCrLf & _
"                  </xs:restriction>" & vbCrLf & _
"                </xs:simpleType>" & vbCrLf & _
"              </xs:element>" & vbCrLf & _
"              <xs:element name=""ATKDAG"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""6"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"            </xs:sequence>" & vbCrLf & _
"          </xs:complexType>" & vbCrLf & _
"        </xs:element>" & vbCrLf & _
"      </xs:choice>" & vbCrLf & _
"    </xs:complexType>" & vbCrLf & _
"  </xs:element>" & vbCrLf & _
"</xs:schema>"
    ''' <summary>
    ''' Typed view of the AM0001P1 table. It stays Nothing until InitializeFormats runs, so any
    ''' member access on it before then raises a NullReferenceException.
    ''' </summary>
    Public RecordAM0001P1 As AM0001P1

    ''' <summary>
    ''' This schema as a logical file over AM0001P holds it: under that file's name, with that
    ''' file's key schema in the format's msprop:key attribute.
    ''' </summary>
    Friend Shared Function SchemaOf(file As String, keySchema As String) As String
        ' Rewrites the file name wherever it appears in namespace form: the targetNamespace, mstns
        ' and default xmlns attributes. Here %2F stands for the slash in AMFIL/AM0001P, so for
        ' file X1 the namespace ends in AMFIL%2FX1. The format and table name AM0001P1 are left
        ' alone, because the search string includes the AMFIL%2F prefix.
        Dim s As String = xmlStr.Replace("AMFIL%2FAM0001P", "AMFIL%2F" & file)
        ' i points just past the opening quote of the msprop:key value; the search text
        ' msprop:key=" is 12 characters, so a hit at position p gives i = p + 12. Ordinal
        ' comparison makes this an exact character match whatever the current culture is. The
        ' first hit is the attribute itself, because the escaped key schema inside contains
        ' msprop:formatID and msprop:format but not msprop:key.
        Dim i As Integer = s.IndexOf("msprop:key=""", StringComparison.Ordinal) + "msprop:key=""".Length
        ' The new key schema has to sit inside a double-quoted attribute. Escape therefore turns
        ' <, >, &, " and ' into entities, and CR and LF become the character references &#xD; and
        ' &#xA;, the same form the embedded key already uses. If raw line breaks were left in an
        ' attribute value, an XML parser would normalize them to spaces when the schema is read
        ' back.
        Dim key As String = System.Security.SecurityElement.Escape(keySchema).Replace(vbCr, "&#xD;").Replace(vbLf, "&#xA;")
        ' Keeps everything up to the opening quote, inserts the new value, and resumes at the old
        ' value's closing quote. That quote is found as the first raw quote at or after i, which
        ' works because the escaped old value contains no raw quote of its own. For example,
        ' msprop:key="OLD" msprop:format=... becomes msprop:key="NEW" msprop:format=..., where NEW
        ' is the escaped keySchema; the 39 field definitions stay as in xmlStr.
        Return s.Substring(0, i) & key & s.Substring(s.IndexOf(""""c, i))
    End Function

    ''' <summary>
    ''' Parameterless constructor. It gives the base class the name AM0001P and does not read the
    ''' schema itself; that happens in Initialize.
    ''' </summary>
    Public Sub New()
        MyBase.New("AM0001P")
    End Sub
    ''' <summary>
    ''' Constructor used when an instance is rebuilt from serialized state, as the Serializable
    ''' attribute allows. It only forwards that state to the base class and sets nothing of its own,
    ''' so RecordAM0001P1 gets a value only when InitializeFormats runs.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
    ''' <summary>
    ''' Builds the typed record over the table named AM0001P1, which exists only after a schema
    ''' defining it has been read. Called before that, the lookup by name has no table to find.
    ''' Passing Me gives the record its owning dataset.
    ''' </summary>
    Public Overrides Sub InitializeFormats()
        RecordAM0001P1 = New AM0001P1(Tables("AM0001P1"), Me)
    End Sub
    ''' <summary>
    ''' Order matters here: the schema read creates the AM0001P1 table and its 39 columns, and only
    ''' then can InitializeFormats wrap that table.
    ''' </summary>
    Public Overrides Sub Initialize()
        ' Reads from a StringReader over the shared xmlStr text, so every instance gets the same
        ' columns, types and defaults without touching a file.
        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub

    ''' <summary>
    ''' Typed record for format AM0001P1. Each property reads or writes one cell of the base class's
    ''' Row by column ordinal, so each index must match the position of its element in xmlStr's
    ''' sequence. The attributes on each property repeat that field's direction, type and length or
    ''' precision from the schema, so changing a field means changing both places.
    ''' </summary>
    <Global.System.Serializable()>
    Public Class AM0001P1
        Inherits ASNA.DataGate.Client.AdgTable
        ''' <summary>
        ''' Receives the dataset's DataTable and the owning dataset; InitializeFormats passes
        ''' Tables("AM0001P1") and Me.
        ''' </summary>
        Public Sub New(table As System.Data.DataTable, dataSet As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(table, dataSet)
        End Sub
        ''' <summary>
        ''' Every getter uses DirectCast, which requires the exact stored type: a String for Char
        ''' fields and a Decimal for Zoned ones. A DBNull or any other value in the cell raises
        ''' InvalidCastException rather than being converted.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(1)>
        Public Property ATEINK As String
            Get
                Return DirectCast(Row.Item(0), String)
            End Get
            Set
                Row.Item(0) = value
            End Set
        End Property
        ''' <summary>
        ''' ATKENN sits at ordinal 1 here because ATEINK comes first in the record layout, while in
        ''' the Key table it is ordinal 0.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(10, 0)>
        Public Property ATKENN As Decimal
            Get
                Return DirectCast(Row.Item(1), Decimal)
            End Get
            Set
                ' The setter stores the Decimal as given. The ten-digit, zero-scale limit is
                ' stated only in FixedDecimal(10, 0) and the schema's msprop:precision, and
                ' nothing in this code checks it.
                Row.Item(1) = value
            End Set
        End Property
        ''' <summary>
        ''' A 31-character Char field. Its schema default is 31 blanks, the same as its maxLength,
        ''' so a value padded to the full width fits exactly.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(31)>
        Public Property ATNAFN As String
            Get
                Return DirectCast(Row.Item(2), String)
            End Get
            Set
                Row.Item(2) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(31)>
        Public Property ATRANA As String
            Get
                Return DirectCast(Row.Item(3), String)
            End Get
            Set
                Row.Item(3) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(21)>
        Public Property ATHEIM As String
            Get
                Return DirectCast(Row.Item(4), String)
            End Get
            Set
                Row.Item(4) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(21)>
        Public Property ATHEIT As String
            Get
                Return DirectCast(Row.Item(5), String)
            End Get
            Set
                Row.Item(5) = value
            End Set
        End Property
        ''' <summary>
        ''' Three digits with scale 0, so whole numbers up to 999 in magnitude; the schema's default
        ''' for it, as for every Zoned field here, is 0.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(3, 0)>
        Public Property ATPONR As Decimal
            Get
                Return DirectCast(Row.Item(6), Decimal)
            End Get
            Set
                Row.Item(6) = value
            End Set
        End Property
        ''' <summary>
        ''' FixedDecimal(2, 0) allows whole numbers of at most two digits, so 0 to 99 in magnitude;
        ''' a value such as 100 needs three digits and does not fit the field.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(2, 0)>
        Public Property ATFDAG As Decimal
            Get
                Return DirectCast(Row.Item(7), Decimal)
            End Get
            Set
                Row.Item(7) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(2, 0)>
        Public Property ATFMAN As Decimal
            Get
                Return DirectCast(Row.Item(8), Decimal)
            End Get
            Set
                Row.Item(8) = value
            End Set
        End Property
        ''' <summary>
        ''' Four digits with scale 0, so whole numbers up to 9999 in magnitude.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(4, 0)>
        Public Property ATFART As Decimal
            Get
                Return DirectCast(Row.Item(9), Decimal)
            End Get
            Set
                Row.Item(9) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(1)>
        Public Property ATKYN As String
            Get
                Return DirectCast(Row.Item(10), String)
            End Get
            Set
                Row.Item(10) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(10, 0)>
        Public Property ATFJSK As Decimal
            Get
                Return DirectCast(Row.Item(11), Decimal)
            End Get
            Set
                Row.Item(11) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(1)>
        Public Property ATHJU As String
            Get
                Return DirectCast(Row.Item(12), String)
            End Get
            Set
                Row.Item(12) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(10, 0)>
        Public Property ATMAKI As Decimal
            Get
                Return DirectCast(Row.Item(13), Decimal)
            End Get
            Set
                Row.Item(13) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(10, 0)>
        Public Property ATUMBM As Decimal
            Get
                Return DirectCast(Row.Item(14), Decimal)
            End Get
            Set
                Row.Item(14) = value
            End Set
        End Property
        ''' <summary>
        ''' Three-character field at ordinal 15, between the ten-digit ATUMBM and the one-character
        ''' ATBANN.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(3)>
        Public Property ATSOKN As String
            Get
                Return DirectCast(Row.Item(15), String)
            End Get
            Set
                Row.Item(15) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(1)>
        Public Property ATBANN As String
            Get
                Return DirectCast(Row.Item(16), String)
            End Get
            Set
                Row.Item(16) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(10, 0)>
        Public Property ATKEVI As Decimal
            Get
                Return DirectCast(Row.Item(17), Decimal)
            End Get
            Set
                Row.Item(17) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(31)>
        Public Property ATBTIL As String
            Get
                Return DirectCast(Row.Item(18), String)
            End Get
            Set
                Row.Item(18) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(4)>
        Public Property ATAFDR As String
            Get
                Return DirectCast(Row.Item(19), String)
            End Get
            Set
                Row.Item(19) = value
            End Set
        End Property
        ''' <summary>
        ''' Six-digit zoned field at ordinal 20, holding whole numbers up to 999999 in magnitude.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(6, 0)>
        Public Property ATDAGS As Decimal
            Get
                Return DirectCast(Row.Item(20), Decimal)
            End Get
            Set
                Row.Item(20) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(4)>
        Public Property ATSVFE As String
            Get
                Return DirectCast(Row.Item(21), String)
            End Get
            Set
                Row.Item(21) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(1)>
        Public Property ATREKF As String
            Get
                Return DirectCast(Row.Item(22), String)
            End Get
            Set
                Row.Item(22) = value
            End Set
        End Property
        ''' <summary>
        ''' Two-character field at ordinal 23; its VectorLength(2) matches the schema's maxLength of
        ''' 2 and its two-blank default.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(2)>
        Public Property ATREK2 As String
            Get
                Return DirectCast(Row.Item(23), String)
            End Get
            Set
                Row.Item(23) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(16)>
        Public Property ATSEMI As String
            Get
                Return DirectCast(Row.Item(24), String)
            End Get
            Set
                Row.Item(24) = value
            End Set
        End Property
        ''' <summary>
        ''' Five digits with scale 0, so whole numbers up to 99999; ATPOPO, which follows, allows
        ''' three digits.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(5, 0)>
        Public Property ATPOHO As Decimal
            Get
                Return DirectCast(Row.Item(25), Decimal)
            End Get
            Set
                Row.Item(25) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(3, 0)>
        Public Property ATPOPO As Decimal
            Get
                Return DirectCast(Row.Item(26), Decimal)
            End Get
            Set
                Row.Item(26) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(4)>
        Public Property ATSVF2 As String
            Get
                Return DirectCast(Row.Item(27), String)
            End Get
            Set
                Row.Item(27) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(4)>
        Public Property ATSVF3 As String
            Get
                Return DirectCast(Row.Item(28), String)
            End Get
            Set
                Row.Item(28) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(3, 0)>
        Public Property ATAVGR As Decimal
            Get
                Return DirectCast(Row.Item(29), Decimal)
            End Get
            Set
                Row.Item(29) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(5)>
        Public Property ATISAT As String
            Get
                Return DirectCast(Row.Item(30), String)
            End Get
            Set
                Row.Item(30) = value
            End Set
        End Property
        ''' <summary>
        ''' Ten-character field at ordinal 31; its schema default is ten blanks.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(10)>
        Public Property ATVASK As String
            Get
                Return DirectCast(Row.Item(31), String)
            End Get
            Set
                Row.Item(31) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(6, 0)>
        Public Property ATDABR As Decimal
            Get
                Return DirectCast(Row.Item(32), Decimal)
            End Get
            Set
                Row.Item(32) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(12)>
        Public Property ATADSE As String
            Get
                Return DirectCast(Row.Item(33), String)
            End Get
            Set
                Row.Item(33) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(12)>
        Public Property ATSILO As String
            Get
                Return DirectCast(Row.Item(34), String)
            End Get
            Set
                Row.Item(34) = value
            End Set
        End Property
        ''' <summary>
        ''' Third of three consecutive 12-character fields, at ordinals 33 to 35, all with
        ''' twelve-blank defaults.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(12)>
        Public Property ATL112 As String
            Get
                Return DirectCast(Row.Item(35), String)
            End Get
            Set
                Row.Item(35) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(6, 0)>
        Public Property ATNYSK As Decimal
            Get
                Return DirectCast(Row.Item(36), Decimal)
            End Get
            Set
                Row.Item(36) = value
            End Set
        End Property
        <DirectionAttribute(6), FieldType(DataTypes.Char), VectorLength(1)>
        Public Property ATNYRA As String
            Get
                Return DirectCast(Row.Item(37), String)
            End Get
            Set
                Row.Item(37) = value
            End Set
        End Property
        ''' <summary>
        ''' Ordinal 38 is the last of the 39 columns, so a field appended to the schema would take
        ''' ordinal 39 and need a matching property.
        ''' </summary>
        <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(6, 0)>
        Public Property ATKDAG As Decimal
            Get
                Return DirectCast(Row.Item(38), Decimal)
            End Get
            Set
                Row.Item(38) = value
            End Set
        End Property

        ''' <summary>
        ''' Key table for the record's key. It holds only ATKENN and is built from its own schema,
        ''' not from the dataset's, so a Key can be created without any AM0001P instance.
        ''' </summary>
        <Global.System.Serializable()>
        Public Class Key
            Inherits ASNA.DataGate.Client.AdgKeyTable

            ''' <summary>
            ''' Filled once by the shared constructor. Because it is shared, every Key instance is
            ''' handed the same DataTable object.
            ''' </summary>
            Private Shared keyFormat As System.Data.DataTable

            ' The same key schema as the msprop:key attribute in xmlStr.
            Shared Sub New()
                ' The schema's outer element is marked msdata:IsDataSet, so it names this DataSet,
                ' and the inner element with the same name becomes its only table.
                Dim ds As New DataSet("AM0001P1_key")
                ' The key schema declares an empty default namespace, unlike xmlStr, which places
                ' the record in the AMFIL%2FAM0001P namespace. If this read throws, the shared
                ' constructor fails, and every later use of Key raises
                ' TypeInitializationException.
                ds.ReadXmlSchema(New System.IO.StringReader( _
"<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
"<xs:schema id=""AM0001P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & _
"  <xs:element name=""AM0001P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & _
"    <xs:complexType>" & vbCrLf & _
"      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
"        <xs:element name=""AM0001P1_key"" msprop:formatID=""9rxZ1g1JppaopbHtZomkWQOo9xg="" msprop:iFormat=""0"" msprop:format=""AM0001P1"">" & vbCrLf & _
"          <xs:complexType>" & vbCrLf & _
"            <xs:sequence>" & vbCrLf & _
"              <xs:element name=""ATKENN"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & vbCrLf & _
"            </xs:sequence>" & vbCrLf & _
"          </xs:complexType>" & vbCrLf & _
"        </xs:element>" & vbCrLf & _
"      </xs:choice>" & vbCrLf & _
"    </xs:complexType>" & vbCrLf & _
"  </xs:element>" & vbCrLf & _
"</xs:schema>"))
                ' Tables(0) is the only table this schema defines: AM0001P1_key, with the single
                ' column ATKENN.
                keyFormat = ds.Tables(0)
            End Sub

            ''' <summary>
            ''' Each Key starts from the shared key format, so its one column is the ten-digit zoned
            ''' ATKENN.
            ''' </summary>
            Public Sub New()
                MyBase.New(keyFormat)
            End Sub
            ''' <summary>
            ''' Carries the same attributes as the record's ATKENN, so the key field's direction,
            ''' type and size match the field it stands for.
            ''' </summary>
            <DirectionAttribute(6), FieldType(DataTypes.Zoned), FixedDecimal(10, 0)>
            Public Property ATKENN As Decimal
                Get
                    ' Ordinal 0, because ATKENN is the key table's only column, while the full
                    ' record keeps it at ordinal 1.
                    Return DirectCast(Row.Item(0), Decimal)
                End Get
                Set
                    Row.Item(0) = value
                End Set
            End Property
        End Class
    End Class
End Class
End Namespace
