Option Strict On
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.IO
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace b
<ToolBoxItem(False)> _
<Serializable()> _
Public Class Leikskolar_MemLeikFile
    Inherits AdgDataSet

    ''' <summary>
    ''' The AdpNet xml string for Leikskolar_MemLeikFile
    ''' </summary>
    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & ControlChars.CrLf & _
                                            "<xs:schema id=""MemLeikFile"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & ControlChars.CrLf & _
                                            "  <xs:element name=""MemLeikFile"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & ControlChars.CrLf & _
                                            "    <xs:complexType>" & ControlChars.CrLf & _
                                            "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & ControlChars.CrLf & _
                                            "        <xs:element name=""MemFileFmt"" msprop:format=""MemFileFmt"" msprop:iFormat=""0"">" & ControlChars.CrLf & _
                                            "          <xs:complexType>" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mNumer"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" use=""required"" />" & ControlChars.CrLf & _
                                            "            <xs:attribute name=""mLysing"" msprop:direction=""6"" msprop:length=""31"" msprop:fieldType=""Char"" use=""required"">" & ControlChars.CrLf & _
                                            "              <xs:simpleType>" & ControlChars.CrLf & _
                                            "                <xs:restriction base=""xs:string"">" & ControlChars.CrLf & _
                                            "                  <xs:maxLength value=""31"" />" & ControlChars.CrLf & _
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
    ''' .ctor - Initializes a new instance of the Leikskolar_MemLeikFile dataset class
    ''' </summary>
    Public Sub New()
        MyBase.New("Leikskolar_MemLeikFile")
    End Sub

    ''' <summary>
    ''' .ctor - Deserialization constructor
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New(info, context)
    End Sub

    Overrides Sub InitializeFormats()
        MemFileFmtRecord = New MemFileFmt(Tables("MemFileFmt"), Me)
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

        <Direction(6), FixedDecimal(4, 0), FieldType(DataTypes.Packed)> _
        Public Property mNumer() As Decimal
            Get
                Return DirectCast(Row(0), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(0) = value
            End Set
        End Property

        <Direction(6), VectorLength(31), FieldType(DataTypes.Char)> _
        Public Property mLysing() As String
            Get
                Return DirectCast(Row(1), String)
            End Get
            Set(ByVal value As String)
                Row(1) = value
            End Set
        End Property

        <Direction(6), FixedDecimal(5, 0), FieldType(DataTypes.Zoned)> _
        Public Property mRRN1() As Decimal
            Get
                Return DirectCast(Row(2), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Row(2) = value
            End Set
        End Property

    End Class
#End Region

    Public MemFileFmtRecord As MemFileFmt

End Class
End Namespace
