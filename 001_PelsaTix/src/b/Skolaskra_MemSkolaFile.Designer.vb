Namespace MemoryFileFormats
<Serializable>
<System.ComponentModel.ToolboxItem(False)> _
Public Class Skolaskra_MemSkolaFile
    Inherits ASNA.DataGate.Client.AdgDataSet
    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""MemSkolaFile"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & "  <xs:element name=""MemSkolaFile"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""MemFileFmt"" msprop:format=""MemFileFmt"" msprop:iFormat=""0"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:attribute name=""mNumer"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" use=""required"" />" & vbCrLf & "            <xs:attribute name=""mLysing"" msprop:direction=""6"" msprop:length=""31"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""31"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mRRN1"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""5"" type=""xs:decimal"" use=""required"" />" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"
    Public Sub New()
        MyBase.New("Skolaskra_MemSkolaFile")
    End Sub
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
    Public MemFileFmtRecord As MemFileFmt
    Public Overrides Sub InitializeFormats()
        MemFileFmtRecord = New MemFileFmt(Me.Tables("MemFileFmt"), Me)
    End Sub
    Public Overrides Sub Initialize()
        Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
        InitializeFormats()
    End Sub
    <Serializable> _
    Public Class MemFileFmt
        Inherits ASNA.DataGate.Client.AdgTable
        Public Sub New(ByVal t As System.Data.DataTable, ByVal ds As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(t, ds)
        End Sub
        <ASNA.DataGate.Client.Direction(6), ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Packed), ASNA.DataGate.Client.FixedDecimal(4, 0)> Public Property mNumer() As Decimal
            Get
                Return CType(Row(0), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(0) = value
            End Set
        End Property
        <ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Chars), ASNA.DataGate.Client.Direction(6), ASNA.DataGate.Client.VectorLength(31)> Public Property mLysing() As String
            Get
                Return CType(Row(1), String)
            End Get
            Set(ByVal value As String)
                Row(1) = value
            End Set
        End Property
        <ASNA.DataGate.Client.Direction(6), ASNA.DataGate.Client.FieldType(ASNA.DataGate.Common.DataTypes.Zoned), ASNA.DataGate.Client.FixedDecimal(5, 0)> Public Property mRRN1() As Decimal
            Get
                Return CType(Row(2), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(2) = value
            End Set
        End Property
    End Class
End Class
End Namespace
