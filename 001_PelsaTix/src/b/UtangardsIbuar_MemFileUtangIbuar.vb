' Holds one in-memory record layout as an ASNA DataGate AdgDataSet. Initialize reads the XSD in
' xmlStr to create table MemFileFmt1, with five string columns and one decimal column, and
' InitializeFormats then wraps that table in MemFileFmt1Record. Each property of the nested
' MemFileFmt1 reads and writes Row by column position, so the attribute order in xmlStr must match
' the property ordinals 0 to 5.
Option Strict Off

Imports ASNA.DataGate.Client

Namespace MemBuffers
''' <summary>
''' Serializable allows runtime serialization of the dataset, and ToolBoxItem(false) hides it from
''' the designer toolbox.
''' </summary>
<Serializable(), System.ComponentModel.ToolBoxItem(false)> _
Public Class UtangardsIbuar_MemFileUtangIbuar
   Inherits AdgDataSet

   ''' <summary>
   ''' Each maxLength becomes the MaxLength of its column; for example, mponr takes at most 3
   ''' characters and mKtal and mUmbm 11 each. mRRN1 is declared xs:decimal with precision 5 and
   ''' scale 0, meaning whole numbers up to 99999 in magnitude.
   ''' </summary>
   Public Shared ReadOnly xmlStr As String = _
      "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & _
      "<xs:schema id=""MemFileUtangIbuar"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" " & _
      "xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" " & _
      "xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & _
      "  <xs:element name=""MemFileUtangIbuar"" msdata:IsDataSet=""true"" " & _
      "msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & _
      "    <xs:complexType>" & vbCrLf & _
      "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & _
      "        <xs:element name=""MemFileFmt1"" msprop:format=""MemFileFmt1"" msprop:iFormat=""0"">" & vbCrLf & _
      "          <xs:complexType>" & vbCrLf & _
      "            <xs:attribute name=""mKtal"" msprop:direction=""6"" msprop:length=""11"" " & _
      "msprop:fieldType=""Char"" use=""required"">" & vbCrLf & _
      "              <xs:simpleType>" & vbCrLf & _
      "                <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                  <xs:maxLength value=""11"" />" & vbCrLf & _
      "                </xs:restriction>" & vbCrLf & _
      "              </xs:simpleType>" & vbCrLf & _
      "            </xs:attribute>" & vbCrLf & _
      "            <xs:attribute name=""mNafn"" msprop:direction=""6"" msprop:length=""31"" " & _
      "msprop:fieldType=""Char"" use=""required"">" & vbCrLf & _
      "              <xs:simpleType>" & vbCrLf & _
      "                <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                  <xs:maxLength value=""31"" />" & vbCrLf & _
      "                </xs:restriction>" & vbCrLf & _
      "              </xs:simpleType>" & vbCrLf & _
      "            </xs:attribute>" & vbCrLf & _
      "            <xs:attribute name=""mponr"" msprop:direction=""6"" msprop:length=""3"" " & _
      "msprop:fieldType=""Char"" use=""required"">" & vbCrLf & _
      "              <xs:simpleType>" & vbCrLf & _
      "                <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                  <xs:maxLength value=""3"" />" & vbCrLf & _
      "                </xs:restriction>" & vbCrLf & _
      "              </xs:simpleType>" & vbCrLf & _
      "            </xs:attribute>" & vbCrLf & _
      "            <xs:attribute name=""mSvsk"" msprop:direction=""6"" msprop:length=""4"" " & _
      "msprop:fieldType=""Char"" use=""required"">" & vbCrLf & _
      "              <xs:simpleType>" & vbCrLf & _
      "                <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                  <xs:maxLength value=""4"" />" & vbCrLf & _
      "                </xs:restriction>" & vbCrLf & _
      "              </xs:simpleType>" & vbCrLf & _
      "            </xs:attribute>" & vbCrLf & _
      "            <xs:attribute name=""mUmbm"" msprop:direction=""6"" msprop:length=""11"" " & _
      "msprop:fieldType=""Char"" use=""required"">" & vbCrLf & _
      "              <xs:simpleType>" & vbCrLf & _
      "                <xs:restriction base=""xs:string"">" & vbCrLf & _
      "                  <xs:maxLength value=""11"" />" & vbCrLf & _
      "                </xs:restriction>" & vbCrLf & _
      "              </xs:simpleType>" & vbCrLf & _
      "            </xs:attribute>" & vbCrLf & _
      "            <xs:attribute name=""mRRN1"" msprop:dgtype=""Zoned"" msprop:direction=""6"" " & _
      "msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""5"" type=""xs:decimal"" " & _
      "use=""required"" />" & vbCrLf & _
      "          </xs:complexType>" & vbCrLf & _
      "        </xs:element>" & vbCrLf & _
      "      </xs:choice>" & vbCrLf & _
      "    </xs:complexType>" & vbCrLf & _
      "  </xs:element>" & vbCrLf & _
      "</xs:schema>"

   ''' <summary>
   ''' Assigned only by InitializeFormats; a new wrapper replaces it each time that method runs.
   ''' </summary>
   Public MemFileFmt1Record As MemFileFmt1

   Public Sub New()
      ' Gives AdgDataSet the dataset name; no schema is loaded by this constructor.
      MyBase.New("UtangardsIbuar_MemFileUtangIbuar")
   End Sub

   Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
                     ByVal context As System.Runtime.Serialization.StreamingContext)
      ' Deserialization path: the stored state goes straight to AdgDataSet and xmlStr is not read
      ' here.
      MyBase.New(info, context)
   End Sub

   Public Overrides Sub InitializeFormats()
      ' The table name has to equal the element name in xmlStr, because a lookup by an unknown
      ' name yields Nothing.
      Me.MemFileFmt1Record = New MemFileFmt1(Me.Tables("MemFileFmt1"), Me)
   End Sub

   Public Overrides Sub Initialize()
      ' Reading the schema is what creates the MemFileFmt1 table that InitializeFormats looks up
      ' by name.
      Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
      InitializeFormats()
   End Sub

   ''' <summary>
   ''' Typed view over the table; each property uses a fixed column index into the inherited Row
   ''' member rather than a column name.
   ''' </summary>
   <Serializable()> Public Class MemFileFmt1 : Inherits AdgTable
      Public Sub New(ByVal t As System.Data.DataTable, ByVal d As AdgDataSet)
         MyBase.New(t, d)
      End Sub

      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
      VectorLength(11)> Public Property mKtal() As String
         Get
            ' Position 0 is mKtal, the first schema attribute. A DBNull value there makes
            ' DirectCast throw rather than return Nothing.
            Return DirectCast(Row(0), String)
         End Get
         Set(ByVal value As String)
            Row(0) = value
         End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
       VectorLength(31)> Public Property mNafn() As String
         Get
            ' Position 1 is mNafn, limited to 31 characters in both the schema and VectorLength.
            Return DirectCast(Row(1), String)
         End Get
         Set(ByVal value As String)
            Row(1) = value
         End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
      VectorLength(3)> Public Property mponr() As String
         Get
            ' Position 2 is mponr; a string longer than 3 characters is refused on assignment.
            Return DirectCast(Row(2), String)
         End Get
         Set(ByVal value As String)
            Row(2) = value
         End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
      VectorLength(4)> Public Property mSvsk() As String
         Get
            ' Position 3 is mSvsk, limited to 4 characters.
            Return DirectCast(Row(3), String)
         End Get
         Set(ByVal value As String)
            Row(3) = value
         End Set
      End Property

      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
      VectorLength(11)> Public Property mUmbm() As String
         Get
            ' Position 4 is mUmbm, the last string column, limited to 11 characters.
            Return DirectCast(Row(4), String)
         End Get
         Set(ByVal value As String)
            Row(4) = value
         End Set
      End Property

      ''' <summary>
      ''' FixedDecimal(5,0) must match precision 5 and scale 0 on mRRN1 in xmlStr.
      ''' </summary>
      <DirectionAttribute(6), FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
      FixedDecimal(5,0)> Public Property mRRN1() As Decimal
         Get
            ' Only a boxed Decimal passes DirectCast, which the xs:decimal column supplies once
            ' set.
            Return DirectCast(Me.Row(5), Decimal)
         End Get
         Set(ByVal value As Decimal)
            ' No range or scale check happens in this setter. For example, 123456 exceeds the
            ' declared five digits but is still written to the row here.
            Me.Row(5) = value
         End Set
      End Property

   End Class  ' class MemFileFmt1

End Class  ' class UtangardsIbuar_MemFileUtangIbuar
End Namespace
