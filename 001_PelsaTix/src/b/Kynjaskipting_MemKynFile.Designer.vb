Option Strict On
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.IO
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace MemoryFileData
<ToolBoxItem(False)> _
<Serializable()> _
Public Class Kynjaskipting_MemKynFile
    Inherits AdgDataSet

    ''' <summary>
    ''' The AdpNet xml string for Kynjaskipting_MemKynFile
    ''' </summary>
    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & ControlChars.CrLf & _
                                            "<xs:schema id=""MemKynFile"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & ControlChars.CrLf & _
                                            "  <xs:element name=""MemKynFile"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & ControlChars.CrLf & _
                                            "    <xs:complexType>" & ControlChars.CrLf & _
                                            "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & ControlChars.CrLf & _
                                            "        <xs:element name=""MemFileFmt"" msprop:format=""MemFileFmt"" msprop:iFormat=""0"">" & ControlChars.CrLf & _
                                            "          <xs:complexType>" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mGATA"" msprop:direction=""6"" msprop:length=""31"" msprop:fieldType=""Char"" use=""required"">" & ControlChars.CrLf & _
                                            "              <xs:simpleType>" & ControlChars.CrLf & _
                                            "                <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
                                            "                  <xs:maxLength value=""31"" />" & ControlChars.CrLf & _
                                            "                </xs:restriction>" & ControlChars.CrLf & _
                                            "              </xs:simpleType>" & ControlChars.CrLf & _
                                            "            </xs:attribute>" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mHverfi"" msprop:direction=""6"" msprop:length=""31"" msprop:fieldType=""Char"" use=""required"">" & ControlChars.CrLf & _
                                            "              <xs:simpleType>" & ControlChars.CrLf & _
                                            "                <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
                                            "                  <xs:maxLength value=""31"" />" & ControlChars.CrLf & _
                                            "                </xs:restriction>" & ControlChars.CrLf & _
                                            "              </xs:simpleType>" & ControlChars.CrLf & _
                                            "            </xs:attribute>" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mGaggo"" msprop:direction=""6"" msprop:length=""31"" msprop:fieldType=""Char"" use=""required"">" & ControlChars.CrLf & _
                                            "              <xs:simpleType>" & ControlChars.CrLf & _
                                            "                <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
                                            "                  <xs:maxLength value=""31"" />" & ControlChars.CrLf & _
                                            "                </xs:restriction>" & ControlChars.CrLf & _
                                            "              </xs:simpleType>" & ControlChars.CrLf & _
                                            "            </xs:attribute>" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mSkoli"" msprop:direction=""6"" msprop:length=""31"" msprop:fieldType=""Char"" use=""required"">" & ControlChars.CrLf & _
                                            "              <xs:simpleType>" & ControlChars.CrLf & _
                                            "                <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
                                            "                  <xs:maxLength value=""31"" />" & ControlChars.CrLf & _
                                            "                </xs:restriction>" & ControlChars.CrLf & _
                                            "              </xs:simpleType>" & ControlChars.CrLf & _
                                            "            </xs:attribute>" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mLeik"" msprop:direction=""6"" msprop:length=""31"" msprop:fieldType=""Char"" use=""required"">" & ControlChars.CrLf & _
                                            "              <xs:simpleType>" & ControlChars.CrLf & _
                                            "                <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
                                            "                  <xs:maxLength value=""31"" />" & ControlChars.CrLf & _
                                            "                </xs:restriction>" & ControlChars.CrLf & _
                                            "              </xs:simpleType>" & ControlChars.CrLf & _
                                            "            </xs:attribute>" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mKjor"" msprop:direction=""6"" msprop:length=""31"" msprop:fieldType=""Char"" use=""required"">" & ControlChars.CrLf & _
                                            "              <xs:simpleType>" & ControlChars.CrLf & _
                                            "                <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
                                            "                  <xs:maxLength value=""31"" />" & ControlChars.CrLf & _
                                            "                </xs:restriction>" & ControlChars.CrLf & _
                                            "              </xs:simpleType>" & ControlChars.CrLf & _
                                            "            </xs:attribute>" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mKarlar"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""7"" type=""xs:decimal"" use=""required"" />" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mKonur"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""7"" type=""xs:decimal"" use=""required"" />" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mDrengir"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""7"" type=""xs:decimal"" use=""required"" />" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mStulkur"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""7"" type=""xs:decimal"" use=""required"" />" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mKyn7"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""7"" type=""xs:decimal"" use=""required"" />" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mKyn8"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""7"" type=""xs:decimal"" use=""required"" />" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mFjoldiHeim"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""5"" type=""xs:decimal"" use=""required"" />" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mStadgr"" msprop:direction=""6"" msprop:length=""12"" msprop:fieldType=""Char"" use=""required"">" & ControlChars.CrLf & _
                                            "              <xs:simpleType>" & ControlChars.CrLf & _
                                            "                <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
                                            "                  <xs:maxLength value=""12"" />" & ControlChars.CrLf & _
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
    ''' .ctor - Initializes a new instance of the Kynjaskipting_MemKynFile dataset class
    ''' </summary>
    Public Sub New()
        MyBase.New("Kynjaskipting_MemKynFile")
    End Sub

    ''' <summary>
    ''' .ctor - Deserialization constructor
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context)
    End Sub

    Overrides Sub InitializeFormats()
        Record = New MemFileFmt(Tables("MemFileFmt"), Me)
    End Sub

    Overrides Sub Initialize()
        Me.ReadXmlSchema(New StringReader(xmlStr))
        InitializeFormats()
    End Sub

#Region "Table Def: MemFileFmt"
    <Serializable()> _
    Public Class MemFileFmt
        Inherits AdgTable

        Sub New(ByVal dataTable As DataTable, ByVal dataSet As AdgDataSet)
            MyBase.New(dataTable, dataSet)
        End Sub

        <Direction(6), VectorLength(31), FieldType(DataTypes.Char)> _
        Public Property mGATA() As String
            Get
                Return DirectCast(Row(0), String)
            End Get
            Set(ByVal value As String)
                Row(0) = value
            End Set
        End Property

        <Direction(6), VectorLength(31), FieldType(DataTypes.Char)> _
        Public Property mHverfi() As String
            Get
                Return DirectCast(Row(1), String)
            End Get
            Set(ByVal value As String)
                Row(1) = value
            End Set
        End Property

        <Direction(6), VectorLength(31), FieldType(DataTypes.Char)> _
        Public Property mGaggo() As String
            Get
                Return DirectCast(Row(2), String)
            End Get
            Set(ByVal value As String)
                Row(2) = value
            End Set
        End Property

        <Direction(6), VectorLength(31), FieldType(DataTypes.Char)> _
        Public Property mSkoli() As String
            Get
                Return DirectCast(Row(3), String)
            End Get
            Set(ByVal value As String)
                Row(3) = value
            End Set
        End Property

        <Direction(6), VectorLength(31), FieldType(DataTypes.Char)> _
        Public Property mLeik() As String
            Get
                Return DirectCast(Row(4), String)
            End Get
            Set(ByVal value As String)
                Row(4) = value
            End Set
        End Property

        <Direction(6), VectorLength(31), FieldType(DataTypes.Char)> _
        Public Property mKjor() As String
            Get
                Return DirectCast(Row(5), String)
            End Get
            Set(ByVal value As String)
                Row(5) = value
            End Set
        End Property

        <Direction(6), FixedDecimal(7, 0), FieldType(DataTypes.Zoned)> _
        Public Property mKarlar() As Decimal
            Get
                Return DirectCast(Row(6), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(6) = value
            End Set
        End Property

        <Direction(6), FixedDecimal(7, 0), FieldType(DataTypes.Zoned)> _
        Public Property mKonur() As Decimal
            Get
                Return DirectCast(Row(7), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(7) = value
            End Set
        End Property

        <Direction(6), FixedDecimal(7, 0), FieldType(DataTypes.Zoned)> _
        Public Property mDrengir() As Decimal
            Get
                Return DirectCast(Row(8), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(8) = value
            End Set
        End Property

        <Direction(6), FixedDecimal(7, 0), FieldType(DataTypes.Zoned)> _
        Public Property mStulkur() As Decimal
            Get
                Return DirectCast(Row(9), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(9) = value
            End Set
        End Property

        <Direction(6), FixedDecimal(7, 0), FieldType(DataTypes.Zoned)> _
        Public Property mKyn7() As Decimal
            Get
                Return DirectCast(Row(10), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(10) = value
            End Set
        End Property

        <Direction(6), FixedDecimal(7, 0), FieldType(DataTypes.Zoned)> _
        Public Property mKyn8() As Decimal
            Get
                Return DirectCast(Row(11), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(11) = value
            End Set
        End Property

        <Direction(6), FixedDecimal(5, 0), FieldType(DataTypes.Zoned)> _
        Public Property mFjoldiHeim() As Decimal
            Get
                Return DirectCast(Row(12), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(12) = value
            End Set
        End Property

        <Direction(6), VectorLength(12), FieldType(DataTypes.Char)> _
        Public Property mStadgr() As String
            Get
                Return DirectCast(Row(13), String)
            End Get
            Set(ByVal value As String)
                Row(13) = value
            End Set
        End Property

        <Direction(6), FixedDecimal(5, 0), FieldType(DataTypes.Zoned)> _
        Public Property mRRN1() As Decimal
            Get
                Return DirectCast(Row(14), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(14) = value
            End Set
        End Property

    End Class
#End Region

    Public Record As MemFileFmt

End Class
End Namespace
