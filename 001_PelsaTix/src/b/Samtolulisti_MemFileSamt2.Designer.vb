Namespace MemBuffers
<Serializable>
<System.ComponentModel.ToolboxItem(False)> _
Public Class Samtolulisti_MemFileSamt2
    Inherits ASNA.DataGate.Client.AdgDataSet
    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""MemFileSamt2"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & "  <xs:element name=""MemFileSamt2"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""MemFileFmt2"" msprop:format=""MemFileFmt2"" msprop:iFormat=""0"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:attribute name=""mKenni"" msprop:direction=""6"" msprop:length=""11"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""11"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mNafn"" msprop:direction=""6"" msprop:length=""31"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""31"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mHeima"" msprop:direction=""6"" msprop:length=""21"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""21"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mRRN2"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""5"" type=""xs:decimal"" use=""required"" />" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"
    Public Sub New()
        MyBase.New("Samtolulisti_MemFileSamt2")
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
    Public RecordMemFileFmt2 As MemFileFmt2
    Public Overrides Sub InitializeFormats()
        RecordMemFileFmt2 = New MemFileFmt2(Me.Tables("MemFileFmt2"), Me)
    End Sub
    Public Overrides Sub Initialize()
        Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub
    <Serializable> _
    Public Class MemFileFmt2
        Inherits ASNA.DataGate.Client.AdgTable
        Public Sub New(ByVal t As System.Data.DataTable, ByVal ds As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(t, ds)
        End Sub
        <ASNA.DataGate.Client.Direction(6), ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Chars), ASNA.DataGate.Client.VectorLength(11)> Public Property mKenni() As String
            Get
                Return CType(Row(0), String)
            End Get
            Set(ByVal value As String)
                Row(0) = value
            End Set
        End Property
        <ASNA.DataGate.Client.Direction(6), ASNA.DataGate.Client.VectorLength(31), ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Chars)> Public Property mNafn() As String
            Get
                Return CType(Row(1), String)
            End Get
            Set(ByVal value As String)
                Row(1) = value
            End Set
        End Property
        <ASNA.DataGate.Client.Direction(6), ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Chars), ASNA.DataGate.Client.VectorLength(21)> Public Property mHeima() As String
            Get
                Return CType(Row(2), String)
            End Get
            Set(ByVal value As String)
                Row(2) = value
            End Set
        End Property
        <ASNA.DataGate.Client.Direction(6), ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Zoned), ASNA.DataGate.Client.FixedDecimal(5, 0)> Public Property mRRN2() As Decimal
            Get
                Return CType(Row(3), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(3) = value
            End Set
        End Property
    End Class
End Class
End Namespace
