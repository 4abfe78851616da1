' Defines an in-memory record buffer as an ASNA DataGate AdgDataSet whose single table,
' MemFileFmt1, is built at run time from the XSD text in xmlStr. Initialize reads that schema,
' which creates twelve length-limited string columns followed by one decimal column.
' InitializeFormats then wraps the table in a MemFileFmt1 object and stores it in RecMemFileFmt1.
' The nested class exposes each column as a typed property that reads and writes Row by column
' position. Because of that, the order of attributes in xmlStr, the ordinals in the properties and
' the VectorLength or FixedDecimal values must stay in step.
Option Strict Off

Imports ASNA.DataGate.Client

Namespace MemBuffers
''' <summary>
''' Serializable lets the dataset pass through runtime serialization, and ToolBoxItem(false) keeps
''' the component off the designer toolbox.
''' </summary>
<Serializable(),System.ComponentModel.ToolBoxItem(false)> _
Public Class UrvinnslurFRH_MemFileUrvFrh
   Inherits AdgDataSet

   ''' <summary>
   ''' ReadXmlSchema turns each xs:attribute into one column, in the order written, and each
   ''' maxLength into that column's MaxLength. Assigning a longer string is therefore rejected; for
   ''' example, four characters into xu2adg exceeds its limit of 3. The last attribute is declared
   ''' xs:decimal with precision 7 and scale 0, meaning whole numbers of at most seven digits, up to
   ''' 9999999 in magnitude.
   ''' </summary>
   Public Shared ReadOnly xmlStr As String = _
      "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
      "<xs:schema id=""MemFileUrvFrh"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" " & _
      "xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" " & _
      "xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & _
      "  <xs:element name=""MemFileUrvFrh"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" " & _
      "msprop:cFormats=""1"">" & vbCrLf & _
      "    <xs:complexType>" & vbCrLf & _
      "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
      "        <xs:element name=""MemFileFmt1"" msprop:format=""MemFileFmt1"" msprop:iFormat=""0"">" & vbCrLf & _
      "          <xs:complexType>" & vbCrLf & _
      "            <xs:attribute name=""xu2adg"" msprop:direction=""6"" msprop:length=""3"" " & _
      "msprop:fieldType=""Char"" use=""required"">" & vbCrLf & _
      "              <xs:simpleType>" & vbCrLf & _
      "                <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                  <xs:maxLength value=""3"" />" & vbCrLf & _
      "                </xs:restriction>" & vbCrLf & _
      "              </xs:simpleType>" & vbCrLf & _
      "            </xs:attribute>" & vbCrLf & _
      "            <xs:attribute name=""xu2hverfi"" msprop:direction=""6"" msprop:length=""31"" " & _
      "msprop:fieldType=""Char"" use=""required"">" & vbCrLf & _
      "              <xs:simpleType>" & vbCrLf & _
      "                <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                  <xs:maxLength value=""31"" />" & vbCrLf & _
      "                </xs:restriction>" & vbCrLf & _
      "              </xs:simpleType>" & vbCrLf & _
      "            </xs:attribute>" & vbCrLf & _
      "            <xs:attribute name=""xu2stgr"" msprop:direction=""6"" msprop:length=""4"" " & _
      "msprop:fieldType=""Char"" use=""required"">" & vbCrLf & _
      "              <xs:simpleType>" & vbCrLf & _
      "                <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                  <xs:maxLength value=""4"" />" & vbCrLf & _
      "                </xs:restriction>" & vbCrLf & _
      "              </xs:simpleType>" & vbCrLf & _
      "            </xs:attribute>" & vbCrLf & _
      "            <xs:attribute name=""xu2gata"" msprop:direction=""6"" msprop:length=""31"" " & _
      "msprop:fieldType=""Char"" use=""required"">" & vbCrLf & _
      "              <xs:simpleType>" & vbCrLf & _
      "                <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                  <xs:maxLength value=""31"" />" & vbCrLf & _
      "                </xs:restriction>" & vbCrLf & _
      "              </xs:simpleType>" & vbCrLf & _
      "            </xs:attribute>" & vbCrLf & _
      "            <xs:attribute name=""xu2fart"" msprop:direction=""6"" msprop:length=""4"" " & _
      "msprop:fieldType=""Char"" use=""required"">" & vbCrLf & _
      "              <xs:simpleType>" & vbCrLf & _
      "                <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                  <xs:maxLength value=""4"" />" & vbCrLf & _
      "                </xs:restriction>" & vbCrLf & _
      "              </xs:simpleType>" & vbCrLf & _
      "            </xs:attribute>" & vbCrLf & _
      "            <xs:attribute name=""xu2fjol"" msprop:direction=""6"" msprop:length=""4"" " & _
      "msprop:fieldType=""Char"" use=""required"">" & vbCrLf & _
      "              <xs:simpleType>" & vbCrLf & _
      "                <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                  <xs:maxLength value=""4"" />" & vbCrLf & _
      "                </xs:restriction>" & vbCrLf & _
      "              </xs:simpleType>" & vbCrLf & _
      "            </xs:attribute>" & vbCrLf & _
      "            <xs:attribute name=""xu2ktal"" msprop:direction=""6"" msprop:length=""10"" " & _
      "msprop:fieldType=""Char"" use=""required"">" & vbCrLf & _
      "              <xs:simpleType>" & vbCrLf & _
      "                <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                  <xs:maxLength value=""10"" />" & vbCrLf & _
      "                </xs:restriction>" & vbCrLf & _
      "              </xs:simpleType>" & vbCrLf & _
      "            </xs:attribute>" & vbCrLf & _
      "            <xs:attribute name=""xu2nafn"" msprop:direction=""6"" msprop:length=""31"" " & _
      "msprop:fieldType=""Char"" use=""required"">" & vbCrLf & _
      "              <xs:simpleType>" & vbCrLf & _
      "                <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                  <xs:maxLength value=""31"" />" & vbCrLf & _
      "                </xs:restriction>" & vbCrLf & _
      "              </xs:simpleType>" & vbCrLf & _
      "            </xs:attribute>" & vbCrLf & _
      "            <xs:attribute name=""xu2heim"" msprop:direction=""6"" msprop:length=""21"" " & _
      "msprop:fieldType=""Char"" use=""required"">" & vbCrLf & _
      "              <xs:simpleType>" & vbCrLf & _
      "                <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                  <xs:maxLength value=""21"" />" & vbCrLf & _
      "                </xs:restriction>" & vbCrLf & _
      "              </xs:simpleType>" & vbCrLf & _
      "            </xs:attribute>" & vbCrLf & _
      "            <xs:attribute name=""xu2ibud"" msprop:direction=""6"" msprop:length=""10"" " & _
      "msprop:fieldType=""Char"" use=""required"">" & vbCrLf & _
      "              <xs:simpleType>" & vbCrLf & _
      "                <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                  <xs:maxLength value=""10"" />" & vbCrLf & _
      "                </xs:restriction>" & vbCrLf & _
      "              </xs:simpleType>" & vbCrLf & _
      "            </xs:attribute>" & vbCrLf & _
      "            <xs:attribute name=""xu2kyn"" msprop:direction=""6"" msprop:length=""1"" " & _
      "msprop:fieldType=""Char"" use=""required"">" & vbCrLf & _
      "              <xs:simpleType>" & vbCrLf & _
      "                <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                  <xs:maxLength value=""1"" />" & vbCrLf & _
      "                </xs:restriction>" & vbCrLf & _
      "              </xs:simpleType>" & vbCrLf & _
      "            </xs:attribute>" & vbCrLf & _
      "            <xs:attribute name=""xu2fjolsk"" msprop:direction=""6"" msprop:length=""10"" " & _
      "msprop:fieldType=""Char"" use=""required"">" & vbCrLf & _
      "              <xs:simpleType>" & vbCrLf & _
      "                <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                  <xs:maxLength value=""10"" />" & vbCrLf & _
      "                </xs:restriction>" & vbCrLf & _
      "              </xs:simpleType>" & vbCrLf & _
      "            </xs:attribute>" & vbCrLf & _
      "            <xs:attribute name=""xRRN1"" msprop:dgtype=""Zoned"" msprop:direction=""6"" " & _
      "msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""7"" type=""xs:decimal"" " & _
      "use=""required"" />" & vbCrLf & _
      "          </xs:complexType>" & vbCrLf & _
      "        </xs:element>" & vbCrLf & _
      "      </xs:choice>" & vbCrLf & _
      "    </xs:complexType>" & vbCrLf & _
      "  </xs:element>" & vbCrLf & _
      "</xs:schema>"

   ''' <summary>
   ''' Typed wrapper for the MemFileFmt1 table; it is assigned only in InitializeFormats, which
   ''' replaces it with a new wrapper on every call.
   ''' </summary>
   Public RecMemFileFmt1 As MemFileFmt1

   Public Sub New()
      ' Passes the dataset name to AdgDataSet; this constructor loads no schema, which is left to
      ' Initialize.
      MyBase.New("UrvinnslurFRH_MemFileUrvFrh")
   End Sub

   ''' <summary>
   ''' Used when the dataset is deserialized; it hands the stored state to AdgDataSet and does not
   ''' read xmlStr itself.
   ''' </summary>
   Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
                     ByVal context As System.Runtime.Serialization.StreamingContext)
      MyBase.New(info, context)
   End Sub

   Public Overrides Sub InitializeFormats()
      ' The lookup is by the name MemFileFmt1, which must equal the element name in xmlStr. A name
      ' lookup in the table collection yields Nothing for an unknown name, so the two names have
      ' to be renamed together.
      Me.RecMemFileFmt1 = New MemFileFmt1(Me.Tables("MemFileFmt1"), Me)
   End Sub

   Public Overrides Sub Initialize()
      ' The schema must be read first, since InitializeFormats looks up the table it creates.
      ' Swapping these two lines leaves RecMemFileFmt1 wrapping no table.
      Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
      InitializeFormats()
   End Sub

   ''' <summary>
   ''' Typed view over one table; every property below reaches its value through the Row member
   ''' inherited from AdgTable by column index, not by column name. A property is therefore bound to
   ''' whatever column sits at that position.
   ''' </summary>
   <Serializable()> Public Class MemFileFmt1 : Inherits AdgTable
      Public Sub New(ByVal t As System.Data.DataTable, ByVal d As AdgDataSet)
         MyBase.New(t, d)
      End Sub

      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
      VectorLength(3)> Public Property xu2adg() As String
         Get
            ' Index 0 is xu2adg, the first attribute in xmlStr. DirectCast only accepts an actual
            ' String, so a DBNull in the column makes this getter throw InvalidCastException
            ' instead of returning Nothing.
            Return DirectCast(Row(0), String)
         End Get
         Set(ByVal value As String)
            ' The value is stored as given, with no padding to the fixed length of 3. A longer
            ' string is refused by the column's MaxLength.
            Row(0) = value
         End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
      VectorLength(31)> Public Property xu2hverfi() As String
         Get
            ' Index 1 matches xu2hverfi, the second schema attribute. VectorLength 31 repeats its
            ' maxLength, and both must change together.
            Return DirectCast(Row(1), String)
         End Get
         Set(ByVal value As String)
            Row(1) = value
         End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
      VectorLength(4)> Public Property xu2stgr() As String
         Get
            ' Index 2 matches xu2stgr; its limit is 4 characters in both the schema and
            ' VectorLength.
            Return DirectCast(Row(2), String)
         End Get
         Set(ByVal value As String)
            Row(2) = value
         End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
      VectorLength(31)> Public Property xu2gata() As String
         Get
            ' Index 3 is xu2gata, limited to 31 characters.
            Return DirectCast(Row(3), String)
         End Get
         Set(ByVal value As String)
            Row(3) = value
         End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
      VectorLength(4)> Public Property xu2fart() As String
         Get
            ' Index 4 is xu2fart; this and the next field share the 4-character limit.
            Return DirectCast(Row(4), String)
         End Get
         Set(ByVal value As String)
            Row(4) = value
         End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
      VectorLength(4)> Public Property xu2fjol() As String
         Get
            ' Index 5 is xu2fjol, limited to 4 characters.
            Return DirectCast(Row(5), String)
         End Get
         Set(ByVal value As String)
            Row(5) = value
         End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
      VectorLength(10)> Public Property xu2ktal() As String
         Get
            ' Index 6 is xu2ktal, limited to 10 characters.
            Return DirectCast(Row(6), String)
         End Get
         Set(ByVal value As String)
            Row(6) = value
         End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
       VectorLength(31)> Public Property xu2nafn() As String
         Get
            ' Index 7 is xu2nafn, limited to 31 characters like xu2hverfi and xu2gata.
            Return DirectCast(Row(7), String)
         End Get
         Set(ByVal value As String)
            Row(7) = value
         End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
      VectorLength(21)> Public Property xu2heim() As String
         Get
            ' Index 8 is xu2heim, limited to 21 characters.
            Return DirectCast(Row(8), String)
         End Get
         Set(ByVal value As String)
            Row(8) = value
         End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
      VectorLength(10)> Public Property xu2ibud() As String
         Get
            ' Index 9 is xu2ibud, limited to 10 characters.
            Return DirectCast(Row(9), String)
         End Get
         Set(ByVal value As String)
            Row(9) = value
         End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
      VectorLength(1)> Public Property xu2kyn() As String
         Get
            ' Index 10 is xu2kyn, a single character, so any string of two or more characters is
            ' refused on assignment.
            Return DirectCast(Row(10), String)
         End Get
         Set(ByVal value As String)
            Row(10) = value
         End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
      VectorLength(10)> Public Property xu2fjolsk() As String
         Get
            ' Index 11 is xu2fjolsk, the last string column, limited to 10 characters.
            Return DirectCast(Row(11), String)
         End Get
         Set(ByVal value As String)
            Row(11) = value
         End Set
      End Property

      ''' <summary>
      ''' FixedDecimal(7,0) mirrors precision 7 and scale 0 on xRRN1 in xmlStr, and the two must be
      ''' kept equal.
      ''' </summary>
      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
      FixedDecimal(7,0)> Public Property xRRN1() As Decimal
         Get
            ' Index 12 is the only decimal column. DirectCast succeeds only for a boxed Decimal,
            ' which the xs:decimal column type yields once a value is set.
            Return DirectCast(Me.Row(12), Decimal)
         End Get
         Set(ByVal value As Decimal)
            ' This setter does no rounding or range check against precision 7 and scale 0. For
            ' example, 12.5 is stored as 12.5 here.
            Me.Row(12) = value
         End Set
      End Property

   End Class  ' class MemFileFmt1

End Class  ' class UrvinnslurFRH_MemFileUrvFrh
End Namespace
