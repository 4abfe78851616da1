Option Strict On
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.IO
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace ApplicationDF
<ToolBoxItem(False)> _
<Serializable()> _
Public Class Rikisfong_MemRikisfFile
    Inherits AdgDataSet

    ''' <summary>
    ''' The AdpNet xml string for Rikisfong_MemRikisfFile
    ''' </summary>
    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & ControlChars.CrLf & _
                                            "<xs:schema id=""MemRikisfFile"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & ControlChars.CrLf & _
                                            "  <xs:element name=""MemRikisfFile"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & ControlChars.CrLf & _
                                            "    <xs:complexType>" & ControlChars.CrLf & _
                                            "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & ControlChars.CrLf & _
                                            "        <xs:element name=""MemFileFmt1"" msprop:format=""MemFileFmt1"" msprop:iFormat=""0"">" & ControlChars.CrLf & _
                                            "          <xs:complexType>" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mKtal"" msprop:direction=""6"" msprop:length=""11"" msprop:fieldType=""Char"" use=""required"">" & ControlChars.CrLf & _
                                            "              <xs:simpleType>" & ControlChars.CrLf & _
                                            "                <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
                                            "                  <xs:maxLength value=""11"" />" & ControlChars.CrLf & _
                                            "                </xs:restriction>" & ControlChars.CrLf & _
                                            "              </xs:simpleType>" & ControlChars.CrLf & _
                                            "            </xs:attribute>" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mNafn"" msprop:direction=""6"" msprop:length=""31"" msprop:fieldType=""Char"" use=""required"">" & ControlChars.CrLf & _
                                            "              <xs:simpleType>" & ControlChars.CrLf & _
                                            "                <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
                                            "                  <xs:maxLength value=""31"" />" & ControlChars.CrLf & _
                                            "                </xs:restriction>" & ControlChars.CrLf & _
                                            "              </xs:simpleType>" & ControlChars.CrLf & _
                                            "            </xs:attribute>" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mHeimili"" msprop:direction=""6"" msprop:length=""21"" msprop:fieldType=""Char"" use=""required"">" & ControlChars.CrLf & _
                                            "              <xs:simpleType>" & ControlChars.CrLf & _
                                            "                <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
                                            "                  <xs:maxLength value=""21"" />" & ControlChars.CrLf & _
                                            "                </xs:restriction>" & ControlChars.CrLf & _
                                            "              </xs:simpleType>" & ControlChars.CrLf & _
                                            "            </xs:attribute>" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mponr"" msprop:direction=""6"" msprop:length=""3"" msprop:fieldType=""Char"" use=""required"">" & ControlChars.CrLf & _
                                            "              <xs:simpleType>" & ControlChars.CrLf & _
                                            "                <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
                                            "                  <xs:maxLength value=""3"" />" & ControlChars.CrLf & _
                                            "                </xs:restriction>" & ControlChars.CrLf & _
                                            "              </xs:simpleType>" & ControlChars.CrLf & _
                                            "            </xs:attribute>" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mRikisfang"" msprop:direction=""6"" msprop:length=""25"" msprop:fieldType=""Char"" use=""required"">" & ControlChars.CrLf & _
                                            "              <xs:simpleType>" & ControlChars.CrLf & _
                                            "                <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
                                            "                  <xs:maxLength value=""25"" />" & ControlChars.CrLf & _
                                            "                </xs:restriction>" & ControlChars.CrLf & _
                                            "              </xs:simpleType>" & ControlChars.CrLf & _
                                            "            </xs:attribute>" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mFart"" msprop:direction=""6"" msprop:length=""10"" msprop:fieldType=""Char"" use=""required"">" & ControlChars.CrLf & _
                                            "              <xs:simpleType>" & ControlChars.CrLf & _
                                            "                <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
                                            "                  <xs:maxLength value=""10"" />" & ControlChars.CrLf & _
                                            "                </xs:restriction>" & ControlChars.CrLf & _
                                            "              </xs:simpleType>" & ControlChars.CrLf & _
                                            "            </xs:attribute>" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mRRN1"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""5"" type=""xs:decimal"" use=""required"" />" & ControlChars.CrLf & _
                                            "          </xs:complexType>" & ControlChars.CrLf & _
                                            "        </xs:element>" & ControlChars.CrLf & _
                                            "      </xs:choice>" & ControlChars.CrLf & _
                                            "    </xs:complexType>" & ControlChars.CrLf & _
                                            "  </xs:element>" & ControlChars.CrLf & _
                                            "</xs:schema>"


    ''' <summary>
    ''' .ctor - Initializes a new instance of the Rikisfong_MemRikisfFile dataset class
    ''' </summary>
    Public Sub New()
        MyBase.New("Rikisfong_MemRikisfFile")
    End Sub

    ''' <summary>
    ''' .ctor - Deserialization constructor
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context)
    End Sub

    Overrides Sub InitializeFormats()
        MemFileFmt1Record = New MemFileFmt1(Tables("MemFileFmt1"), Me)
    End Sub

    Overrides Sub Initialize()
        Me.ReadXmlSchema(New StringReader(xmlStr))
        InitializeFormats()
    End Sub

#Region "Table Def: MemFileFmt1"
    <Serializable()> _
    Public Class MemFileFmt1
        Inherits AdgTable

        Sub New(ByVal dataTable As DataTable, ByVal dataSet As AdgDataSet)
            MyBase.New(dataTable, dataSet)
        End Sub

        <Direction(6), VectorLength(11), FieldType(DataTypes.Char)> _
        Public Property mKtal() As String
            Get
                Return DirectCast(Row(0), String)
            End Get
            Set(ByVal value As String)
                Row(0) = value
            End Set
        End Property

        <Direction(6), VectorLength(31), FieldType(DataTypes.Char)> _
        Public Property mNafn() As String
            Get
                Return DirectCast(Row(1), String)
            End Get
            Set(ByVal value As String)
                Row(1) = value
            End Set
        End Property

        <Direction(6), VectorLength(21), FieldType(DataTypes.Char)> _
        Public Property mHeimili() As String
            Get
                Return DirectCast(Row(2), String)
            End Get
            Set(ByVal value As String)
                Row(2) = value
            End Set
        End Property

        <Direction(6), VectorLength(3), FieldType(DataTypes.Char)> _
        Public Property mponr() As String
            Get
                Return DirectCast(Row(3), String)
            End Get
            Set(ByVal value As String)
                Row(3) = value
            End Set
        End Property

        <Direction(6), VectorLength(25), FieldType(DataTypes.Char)> _
        Public Property mRikisfang() As String
            Get
                Return DirectCast(Row(4), String)
            End Get
            Set(ByVal value As String)
                Row(4) = value
            End Set
        End Property

        <Direction(6), VectorLength(10), FieldType(DataTypes.Char)> _
        Public Property mFart() As String
            Get
                Return DirectCast(Row(5), String)
            End Get
            Set(ByVal value As String)
                Row(5) = value
            End Set
        End Property

        <Direction(6), FixedDecimal(5, 0), FieldType(DataTypes.Zoned)> _
        Public Property mRRN1() As Decimal
            Get
                Return DirectCast(Row(6), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(6) = value
            End Set
        End Property

    End Class
#End Region

    Public MemFileFmt1Record As MemFileFmt1

End Class
End Namespace
