Namespace MemoryFileDefinitions

<Serializable(), System.ComponentModel.ToolboxItem(False)> _
Public Class Adsetur_MemFileAdsetur
    Inherits ASNA.DataGate.Client.AdgDataSet

    Public Shared ReadOnly xmlStr As String =
        "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf &
        "<xs:schema id=""MemFileAdsetur"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf &
        "  <xs:element name=""MemFileAdsetur"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf &
        "    <xs:complexType>" & vbCrLf &
        "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf &
        "        <xs:element name=""MemFileFmt"" msprop:format=""MemFileFmt"" msprop:iFormat=""0"">" & vbCrLf &
        "          <xs:complexType>" & vbCrLf &
        "            <xs:attribute name=""mKtal"" msprop:direction=""6"" msprop:length=""11"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf &
        "              <xs:simpleType>" & vbCrLf &
        "                <xs:restriction base=""xs:string"">" & vbCrLf &
        "                  <xs:maxLength value=""11"" />" & vbCrLf &
        "                </xs:restriction>" & vbCrLf &
        "              </xs:simpleType>" & vbCrLf &
        "            </xs:attribute>" & vbCrLf &
        "            <xs:attribute name=""mNafn"" msprop:direction=""6"" msprop:length=""31"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf &
        "              <xs:simpleType>" & vbCrLf &
        "                <xs:restriction base=""xs:string"">" & vbCrLf &
        "                  <xs:maxLength value=""31"" />" & vbCrLf &
        "                </xs:restriction>" & vbCrLf &
        "              </xs:simpleType>" & vbCrLf &
        "            </xs:attribute>" & vbCrLf &
        "            <xs:attribute name=""mHeim"" msprop:direction=""6"" msprop:length=""21"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf &
        "              <xs:simpleType>" & vbCrLf &
        "                <xs:restriction base=""xs:string"">" & vbCrLf &
        "                  <xs:maxLength value=""21"" />" & vbCrLf &
        "                </xs:restriction>" & vbCrLf &
        "              </xs:simpleType>" & vbCrLf &
        "            </xs:attribute>" & vbCrLf &
        "            <xs:attribute name=""mPonr"" msprop:direction=""6"" msprop:length=""3"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf &
        "              <xs:simpleType>" & vbCrLf &
        "                <xs:restriction base=""xs:string"">" & vbCrLf &
        "                  <xs:maxLength value=""3"" />" & vbCrLf &
        "                </xs:restriction>" & vbCrLf &
        "              </xs:simpleType>" & vbCrLf &
        "            </xs:attribute>" & vbCrLf &
        "            <xs:attribute name=""mPostfang"" msprop:direction=""6"" msprop:length=""21"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf &
        "              <xs:simpleType>" & vbCrLf &
        "                <xs:restriction base=""xs:string"">" & vbCrLf &
        "                  <xs:maxLength value=""21"" />" & vbCrLf &
        "                </xs:restriction>" & vbCrLf &
        "              </xs:simpleType>" & vbCrLf &
        "            </xs:attribute>" & vbCrLf &
        "            <xs:attribute name=""mAdseturskodi"" msprop:direction=""6"" msprop:length=""14"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf &
        "              <xs:simpleType>" & vbCrLf &
        "                <xs:restriction base=""xs:string"">" & vbCrLf &
        "                  <xs:maxLength value=""14"" />" & vbCrLf &
        "                </xs:restriction>" & vbCrLf &
        "              </xs:simpleType>" & vbCrLf &
        "            </xs:attribute>" & vbCrLf &
        "            <xs:attribute name=""mAdsetur"" msprop:direction=""6"" msprop:length=""21"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf &
        "              <xs:simpleType>" & vbCrLf &
        "                <xs:restriction base=""xs:string"">" & vbCrLf &
        "                  <xs:maxLength value=""21"" />" & vbCrLf &
        "                </xs:restriction>" & vbCrLf &
        "              </xs:simpleType>" & vbCrLf &
        "            </xs:attribute>" & vbCrLf &
        "            <xs:attribute name=""mPonrAdseturs"" msprop:direction=""6"" msprop:length=""3"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf &
        "              <xs:simpleType>" & vbCrLf &
        "                <xs:restriction base=""xs:string"">" & vbCrLf &
        "                  <xs:maxLength value=""3"" />" & vbCrLf &
        "                </xs:restriction>" & vbCrLf &
        "              </xs:simpleType>" & vbCrLf &
        "            </xs:attribute>" & vbCrLf &
        "            <xs:attribute name=""mPostAdseturs"" msprop:direction=""6"" msprop:length=""21"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf &
        "              <xs:simpleType>" & vbCrLf &
        "                <xs:restriction base=""xs:string"">" & vbCrLf &
        "                  <xs:maxLength value=""21"" />" & vbCrLf &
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
        MyBase.New("Adsetur_MemFileAdsetur")
    End Sub

    Protected Sub New(ByVal EInfo As System.Runtime.Serialization.SerializationInfo, ByVal EContext As System.Runtime.Serialization.StreamingContext)
        MyBase.New(EInfo, EContext)
    End Sub 'New 

    Public ave As MemFileFmt

    Public Overrides Sub InitializeFormats()
        ave = New MemFileFmt(MyBase.Tables("MemFileFmt"), Me)
    End Sub

    Public Overrides Sub Initialize()
        Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
        Me.InitializeFormats()
    End Sub

    <Serializable()> _
    Public Class MemFileFmt
        Inherits ASNA.DataGate.Client.AdgTable

        Public Sub New(ByVal T As DataTable, ByVal D As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(T, D)
        End Sub

        <ASNA.DataGate.Client.VectorLengthAttribute(11)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])>
        Public Property mKtal As String
            Get
                Return DirectCast(Row(0), String)
            End Get
            Set(value As String)
                Me.Row(0) = value
            End Set
        End Property

        <ASNA.DataGate.Client.VectorLengthAttribute(31)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])>
        Public Property mNafn As String
            Get
                Return DirectCast(Row(1), String)
            End Get
            Set(value As String)
                Me.Row(1) = value
            End Set
        End Property

        <ASNA.DataGate.Client.VectorLengthAttribute(21)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])>
        Public Property mHeim As String
            Get
                Return DirectCast(Row(2), String)
            End Get
            Set(value As String)
                Me.Row(2) = value
            End Set
        End Property

        <ASNA.DataGate.Client.VectorLengthAttribute(3)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])>
        Public Property mPonr As String
            Get
                Return DirectCast(Row(3), String)
            End Get
            Set(value As String)
                Me.Row(3) = value
            End Set
        End Property

        <ASNA.DataGate.Client.VectorLengthAttribute(21)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])>
        Public Property mPostfang As String
            Get
                Return DirectCast(Row(4), String)
            End Get
            Set(value As String)
                Me.Row(4) = value
            End Set
        End Property

        <ASNA.DataGate.Client.VectorLengthAttribute(14)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])>
        Public Property mAdseturskodi As String
            Get
                Return DirectCast(Row(5), String)
            End Get
            Set(value As String)
                Me.Row(5) = value
            End Set
        End Property

        <ASNA.DataGate.Client.VectorLengthAttribute(21)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])>
        Public Property mAdsetur As String
            Get
                Return DirectCast(Row(6), String)
            End Get
            Set(value As String)
                Me.Row(6) = value
            End Set
        End Property

        <ASNA.DataGate.Client.VectorLengthAttribute(3)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])>
        Public Property mPonrAdseturs As String
            Get
                Return DirectCast(Row(7), String)
            End Get
            Set(value As String)
                Me.Row(7) = value
            End Set
        End Property

        <ASNA.DataGate.Client.VectorLengthAttribute(21)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.[Char])>
        Public Property mPostAdseturs As String
            Get
                Return DirectCast(Row(8), String)
            End Get
            Set(value As String)
                Me.Row(8) = value
            End Set
        End Property

        <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)> <ASNA.DataGate.Client.FixedDecimal(5, 0)>
        Public Property mRRN1 As Decimal
            Get
                Return DirectCast(Row(9), Decimal)
            End Get
            Set(value As Decimal)
                Me.Row(9) = value
            End Set
        End Property

    End Class


End Class


End Namespace
