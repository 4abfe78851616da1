Option Strict Off
Option Explicit On

Namespace PelsaTix.MemoryFileBuffers
<System.SerializableAttribute(), System.ComponentModel.ToolboxItem(False)> _
Public Class Hreyfingar_MemfileHreyf2
   Inherits ASNA.DataGate.Client.AdgDataSet
   Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""MemfileHreyf2"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & "  <xs:element name=""MemfileHreyf2"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""MemFileFmt2"" msprop:format=""MemFileFmt2"" msprop:iFormat=""0"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:attribute name=""mKtal2"" msprop:direction=""6"" msprop:length=""11"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""11"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mNafn2"" msprop:direction=""6"" msprop:length=""31"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""31"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mHeim2"" msprop:direction=""6"" msprop:length=""21"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""21"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mPonr2"" msprop:direction=""6"" msprop:length=""3"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""3"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mIbud2"" msprop:direction=""6"" msprop:length=""6"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""6"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mSvfe2"" msprop:direction=""6"" msprop:length=""4"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""4"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mStadgr2"" msprop:direction=""6"" msprop:length=""9"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""9"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mSvfv2"" msprop:direction=""6"" msprop:length=""4"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""4"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mBrdags2"" msprop:direction=""6"" msprop:length=""10"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""10"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mTegund2"" msprop:direction=""6"" msprop:length=""1"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""1"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mKdag2"" msprop:direction=""6"" msprop:length=""10"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""10"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mFjolsk2"" msprop:direction=""6"" msprop:length=""11"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""11"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mKyn2"" msprop:direction=""6"" msprop:length=""1"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""1"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mRfang2"" msprop:direction=""6"" msprop:length=""2"" msprop:fieldType=""Char"" use=""required"">" & vbCrLf & "              <xs:simpleType>" & vbCrLf & "                <xs:restriction base=""xs:string"">" & vbCrLf & "                  <xs:maxLength value=""2"" />" & vbCrLf & "                </xs:restriction>" & vbCrLf & "              </xs:simpleType>" & vbCrLf & "            </xs:attribute>" & vbCrLf & "            <xs:attribute name=""mRRN2"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""5"" type=""xs:decimal"" use=""required"" />" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"
   Public avm As MemFileFmt2

#Region "Constructors and private Initialize"

   Public Sub New()
      MyBase.New("Hreyfingar_MemfileHreyf2")
   End Sub

   Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
      MyBase.New(info, context)
   End Sub

#End Region
   Public Overrides Sub InitializeFormats()

      Me.avm = New MemFileFmt2(Me.Tables("MemFileFmt2"), Me)
   End Sub

   Public Overrides Sub Initialize()

      Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
      Me.InitializeFormats()
   End Sub

#Region "MemFileFmt2 Row and RowCollection"

#Region "MemFileFmt2 Table"

   <System.SerializableAttribute()> _
   Public Class MemFileFmt2
      Inherits ASNA.DataGate.Client.AdgTable

      Public Sub New(ByVal table As DataTable, ByVal dataSet As ASNA.DataGate.Client.AdgDataSet)
         MyBase.New(table, dataSet)
      End Sub

      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
       ASNA.DataGate.Client.VectorLengthAttribute(11), _
       ASNA.DataGate.Client.DirectionAttribute(6)> _
      Public Property mKtal2() As String
         Get
            Return DirectCast(MyBase.Row(0), System.String)
         End Get
         Set(ByVal Value As String)

            MyBase.Row(0) = Value
         End Set
      End Property

      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
       ASNA.DataGate.Client.VectorLengthAttribute(31), _
       ASNA.DataGate.Client.DirectionAttribute(6)> _
      Public Property mNafn2() As String
         Get
            Return DirectCast(MyBase.Row(1), System.String)
         End Get
         Set(ByVal Value As String)
            MyBase.Row(1) = Value
         End Set
      End Property

      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
       ASNA.DataGate.Client.VectorLengthAttribute(21), _
       ASNA.DataGate.Client.DirectionAttribute(6)> _
      Public Property mHeim2() As String
         Get
            Return DirectCast(MyBase.Row(2), System.String)
         End Get
         Set(ByVal Value As String)
            MyBase.Row(2) = Value
         End Set
      End Property

      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
       ASNA.DataGate.Client.VectorLengthAttribute(3), _
       ASNA.DataGate.Client.DirectionAttribute(6)> _
      Public Property mPonr2() As String
         Get
            Return DirectCast(MyBase.Row(3), System.String)
         End Get
         Set(ByVal Value As String)

            MyBase.Row(3) = Value
         End Set
      End Property

      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
       ASNA.DataGate.Client.VectorLengthAttribute(6), _
       ASNA.DataGate.Client.DirectionAttribute(6)> _
      Public Property mIbud2() As String
         Get
            Return DirectCast(MyBase.Row(4), System.String)
         End Get
         Set(ByVal Value As String)
            MyBase.Row(4) = Value
         End Set
      End Property

      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
       ASNA.DataGate.Client.VectorLengthAttribute(4), _
       ASNA.DataGate.Client.DirectionAttribute(6)> _
      Public Property mSvfe2() As String
         Get
            Return DirectCast(MyBase.Row(5), System.String)
         End Get
         Set(ByVal Value As String)
            MyBase.Row(5) = Value
         End Set
      End Property

      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
       ASNA.DataGate.Client.VectorLengthAttribute(9), _
       ASNA.DataGate.Client.DirectionAttribute(6)> _
      Public Property mStadgr2() As String
         Get
            Return DirectCast(MyBase.Row(6), System.String)
         End Get
         Set(ByVal Value As String)
            MyBase.Row(6) = Value
         End Set
      End Property

      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
       ASNA.DataGate.Client.VectorLengthAttribute(4), _
       ASNA.DataGate.Client.DirectionAttribute(6)> _
      Public Property mSvfv2() As String
         Get
            Return DirectCast(MyBase.Row(7), System.String)
         End Get
         Set(ByVal Value As String)
            MyBase.Row(7) = Value
         End Set
      End Property

      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
       ASNA.DataGate.Client.VectorLengthAttribute(10), _
       ASNA.DataGate.Client.DirectionAttribute(6)> _
      Public Property mBrdags2() As String
         Get
            Return DirectCast(MyBase.Row(8), System.String)
         End Get
         Set(ByVal Value As String)
            MyBase.Row(8) = Value
         End Set
      End Property

      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
       ASNA.DataGate.Client.VectorLengthAttribute(1), _
       ASNA.DataGate.Client.DirectionAttribute(6)> _
      Public Property mTegund2() As String
         Get
            Return DirectCast(MyBase.Row(9), System.String)
         End Get
         Set(ByVal Value As String)

            MyBase.Row(9) = Value
         End Set
      End Property

      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
       ASNA.DataGate.Client.VectorLengthAttribute(10), _
       ASNA.DataGate.Client.DirectionAttribute(6)> _
      Public Property mKdag2() As String
         Get
            Return DirectCast(MyBase.Row(10), System.String)
         End Get
         Set(ByVal Value As String)
            MyBase.Row(10) = Value
         End Set
      End Property

      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
       ASNA.DataGate.Client.VectorLengthAttribute(11), _
       ASNA.DataGate.Client.DirectionAttribute(6)> _
      Public Property mFjolsk2() As String
         Get
            Return DirectCast(MyBase.Row(11), System.String)
         End Get
         Set(ByVal Value As String)
            MyBase.Row(11) = Value
         End Set
      End Property

      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
       ASNA.DataGate.Client.VectorLengthAttribute(1), _
       ASNA.DataGate.Client.DirectionAttribute(6)> _
      Public Property mKyn2() As String
         Get
            Return DirectCast(MyBase.Row(12), System.String)
         End Get
         Set(ByVal Value As String)
            MyBase.Row(12) = Value
         End Set
      End Property

      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
       ASNA.DataGate.Client.VectorLengthAttribute(2), _
       ASNA.DataGate.Client.DirectionAttribute(6)> _
      Public Property mRfang2() As String
         Get
            Return DirectCast(MyBase.Row(13), System.String)
         End Get
         Set(ByVal Value As String)
            MyBase.Row(13) = Value
         End Set
      End Property

      <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
       ASNA.DataGate.Client.FixedDecimalAttribute(5, 0), _
       ASNA.DataGate.Client.DirectionAttribute(6)> _
      Public Property mRRN2() As Decimal
         Get
            Return DirectCast(MyBase.Row(14), System.Decimal)
         End Get
         Set(ByVal Value As Decimal)
            MyBase.Row(14) = Value
         End Set
      End Property

   End Class

#End Region

#End Region

End Class

End Namespace
