Namespace b

<Serializable(), System.ComponentModel.ToolboxItem(False)> _
Public Class EruGoturOK_MemFileGotur
    Inherits ASNA.DataGate.Client.AdgDataSet

    Public Shared ReadOnly xmlStr As String =
        "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf &
        "<xs:schema id=""MemFileGotur"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf &
        "  <xs:element name=""MemFileGotur"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf &
        "    <xs:complexType>" & vbCrLf &
        "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf &
        "        <xs:element name=""MemFileFmt1"" msprop:format=""MemFileFmt1"" msprop:iFormat=""0"">" & vbCrLf &
        "          <xs:complexType>" & vbCrLf &
        "            <xs:attribute name=""mStadgr"" msprop:direction=""6"" msprop:length=""4"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf &
        "              <xs:simpleType>" & vbCrLf &
        "                <xs:restriction base=""xs:string"">" & vbCrLf &
        "                  <xs:maxLength value=""4"" />" & vbCrLf &
        "                </xs:restriction>" & vbCrLf &
        "              </xs:simpleType>" & vbCrLf &
        "            </xs:attribute>" & vbCrLf &
        "            <xs:attribute name=""mHus"" msprop:direction=""6"" msprop:length=""8"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf &
        "              <xs:simpleType>" & vbCrLf &
        "                <xs:restriction base=""xs:string"">" & vbCrLf &
        "                  <xs:maxLength value=""8"" />" & vbCrLf &
        "                </xs:restriction>" & vbCrLf &
        "              </xs:simpleType>" & vbCrLf &
        "            </xs:attribute>" & vbCrLf &
        "            <xs:attribute name=""mGata"" msprop:direction=""6"" msprop:length=""25"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf &
        "              <xs:simpleType>" & vbCrLf &
        "                <xs:restriction base=""xs:string"">" & vbCrLf &
        "                  <xs:maxLength value=""25"" />" & vbCrLf &
        "                </xs:restriction>" & vbCrLf &
        "              </xs:simpleType>" & vbCrLf &
        "            </xs:attribute>" & vbCrLf &
        "            <xs:attribute name=""mRRN1"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""5"" type=""xs:decimal"" use=""required"" />" & vbCrLf &
        "          </xs:complexType>" & vbCrLf &
        "        </xs:element>" & vbCrLf &
        "      </xs:choice>" & vbCrLf &
        "    </xs:complexType>" & vbCrLf &
        "  </xs:element>" & vbCrLf &
        "</xs:schema>"

    Public Sub New()
        MyBase.New("EruGoturOK_MemFileGotur")
    End Sub

    Protected Sub New(ByVal EInfo As System.Runtime.Serialization.SerializationInfo, ByVal EContext As System.Runtime.Serialization.StreamingContext)
        MyBase.New(EInfo, EContext)
    End Sub 'New 

    Public RecordMemFileFmt1 As MemFileFmt1

    Public Overrides Sub InitializeFormats()
        RecordMemFileFmt1 = New MemFileFmt1(MyBase.Tables("MemFileFmt1"), Me)
    End Sub

    Public Overrides Sub Initialize()
        Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
        Me.InitializeFormats()
    End Sub

    <Serializable()> _
    Public Class MemFileFmt1
        Inherits ASNA.DataGate.Client.AdgTable

        Public Sub New(ByVal T As DataTable, ByVal D As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(T, D)
        End Sub

        <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])> <ASNA.DataGate.Client.VectorLengthAttribute(4)>
        Public Property mStadgr As String
            Get
                Return DirectCast(Row(0), String)
            End Get
            Set(value As String)
                Me.Row(0) = value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.VectorLengthAttribute(8)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])>
        Public Property mHus As String
            Get
                Return DirectCast(Row(1), String)
            End Get
            Set(value As String)
                Me.Row(1) = value
            End Set
        End Property

        <ASNA.DataGate.Client.VectorLengthAttribute(25)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])>
        Public Property mGata As String
            Get
                Return DirectCast(Row(2), String)
            End Get
            Set(value As String)
                Me.Row(2) = value
            End Set
        End Property

        <ASNA.DataGate.Client.FixedDecimal(5, 0)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)>
        Public Property mRRN1 As Decimal
            Get
                Return DirectCast(Row(3), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(3) = value
            End Set
        End Property

    End Class


End Class


End Namespace
