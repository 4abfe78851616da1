Option Explicit On

Namespace MemWrk
''' <summary>
''' Serializable lets the runtime serializer copy the data set, and the protected constructor taking
''' SerializationInfo is the one used to rebuild it.
''' </summary>
<System.Serializable()> _
<System.ComponentModel.ToolboxItem(False)> _
Public Class HreyfingarEinn_MemFileEinn
    Inherits ASNA.DataGate.Client.AdgDataSet

    ''' <summary>
    ''' Schema for the single record format, fed to ReadXmlSchema by Initialize. Attribute order
    ''' fixes column order, and every accessor in MemFileFmt1 reads its column by position, so
    ''' reordering, adding or removing an attribute here shifts every Row(n) index below. Each
    ''' maxLength must stay equal to the VectorLengthAttribute on the matching property; for
    ''' example, mNafn is 31 in both places. use="required" leaves no column open to DBNull. The
    ''' declared utf-16 encoding matches the .NET string handed over through a StringReader.
    ''' UseCurrentLocale makes the data set take the culture of the running thread, so sorting and
    ''' comparisons on these columns follow the machine's settings.
    ''' </summary>
    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<xs:schema id=""MemFileEinn"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml" & _
        "-msprop"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  <xs:element name=""MemFileEinn"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" " & _
        "msprop:cFormats=""1"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      <xs:choice minOccurs=""0"" maxO" & _
        "ccurs=""unbounded"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        <xs:element name=""MemFileFmt1"" msprop:format=""MemFileFmt1"" msprop:iFo" & _
        "rmat=""0"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          <xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute nam" & _
        "e=""mKtal"" msprop:direction=""6"" msprop:length=""11"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength value=""11"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute name=""mNafn"" msprop:direction=""6"" " & _
        "msprop:length=""31"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength value=""31"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute name=""mHeim"" msprop:direction=""6"" ms" & _
        "prop:length=""21"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength value=""21"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute name=""mPonr"" msprop:direction=""6"" msprop:le" & _
        "ngth=""3"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength value=""3"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute name=""mIbud"" msprop:direction=""6"" msprop:len" & _
        "gth=""6"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength value=""6"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute name=""mSvfe"" msprop:direction=""6"" msprop:le" & _
        "ngth=""4"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength value=""4"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute name=""mStadgr"" msprop:direction=""6"" " & _
        "msprop:length=""9"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength value=""9"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute name=""mSvfv"" msprop:direction=""6"" msprop:le" & _
        "ngth=""4"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength value=""4"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute n" & _
        "ame=""mBrdags"" msprop:direction=""6"" msprop:length=""10"" msprop:fieldType=""Char"" use=""requi" & _
        "red"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength value=""10"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute name=""mTegund"" msprop:direction=""6"" msprop:le" & _
        "ngth=""1"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength value=""1"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute name=""mKdag"" msprop:direction=""6"" msprop:le" & _
        "ngth=""10"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength value=""10"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute name=""mFjolsk"" msprop:direction=""6"" ms" & _
        "prop:length=""11"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength value=""11"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute nam" & _
        "e=""mKyn"" msprop:direction=""6"" msprop:length=""1"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength value=""1"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute nam" & _
        "e=""mRfang"" msprop:direction=""6"" msprop:length=""2"" msprop:fieldType=""Char"" use=""required"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              <xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <xs:restriction base=""xs:string"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  <xs:maxLength value=""2"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </xs:restriction>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              </xs:simpleType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </xs:attribute>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <xs:attribute name=""mRRN1"" msprop:dgtype=""Zoned"" msprop" & _
        ":direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""5"" type=""xs:d" & _
        "ecimal"" use=""required"" />" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      </xs:choice>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    </xs:complexType>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  </xs:element>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</xs:schema>"

    ''' <summary>
    ''' Typed view over the "MemFileFmt1" table. Only InitializeFormats sets it, so it is Nothing
    ''' before that runs.
    ''' </summary>
    Public RecMemFileFmt1 As MemFileFmt1

    ''' <summary>
    ''' Creates an empty data set. Nothing in this constructor reads xmlStr or assigns
    ''' RecMemFileFmt1. The schema and the typed view come from Initialize, so any code that uses
    ''' RecMemFileFmt1 needs Initialize to have run on this instance first.
    ''' </summary>
    Public Sub New()
        ' The name passed to the base constructor is the full class name, while the schema's own
        ' id in xmlStr is "MemFileEinn". The two strings are independent, so editing one leaves
        ' the other unchanged.
        MyBase.New("HreyfingarEinn_MemFileEinn")
        Return
    End Sub 'New

    ''' <summary>
    ''' Deserialization constructor. The runtime finds it by this exact signature when it rebuilds
    ''' an instance, so the parameter list must not change even though nothing here calls it.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' All rebuilding is left to the base constructor, using the info and context it receives.
        ' This constructor does not read xmlStr and does not assign RecMemFileFmt1, so a rebuilt
        ' instance gets a typed view only from a later call to InitializeFormats.
        MyBase.New(info, context)
        Return
    End Sub 'New

    ''' <summary>
    ''' Wraps the table named "MemFileFmt1" that the data set holds at the moment of the call in a
    ''' new MemFileFmt1 and stores the wrapper in RecMemFileFmt1. Each call makes a fresh wrapper,
    ''' so a reference taken from RecMemFileFmt1 before a second call still points at the earlier
    ''' wrapper object.
    ''' </summary>
    Public Overrides Sub InitializeFormats()
        ' The name must match the element name in xmlStr exactly. DataTableCollection returns
        ' Nothing for an unknown name, and the typed table would then be built over no table at
        ' all.
        RecMemFileFmt1 = New MemFileFmt1(Tables("MemFileFmt1"), Me)
        ' The field is assigned in a single statement after the MemFileFmt1 constructor has
        ' finished. If that constructor throws, RecMemFileFmt1 keeps its previous value rather
        ' than a half-built wrapper.
        Return
    End Sub 'InitializeFormats

    ''' <summary>
    ''' A new StringReader over the shared xmlStr is created on every call. Each instance therefore
    ''' reads its schema from the same text, and no reader state carries over between calls or
    ''' instances.
    ''' </summary>
    Public Overrides Sub Initialize()
        ' The schema has to be read before InitializeFormats runs, because the "MemFileFmt1" table
        ' only exists once ReadXmlSchema has created it.
        ReadXmlSchema(New System.IO.StringReader(xmlStr))
        ' The call goes through Me, so a class deriving from this one that overrides
        ' InitializeFormats has its own version run here, after the schema is already in place.
        Me.InitializeFormats()
        ' On return, RecMemFileFmt1 wraps the table just created, and its fifteen accessors line
        ' up with the fifteen columns read from xmlStr, positions 0 through 14.
        Return
    End Sub 'Initialize

    ''' <summary>
    ''' Typed row access for the single record format. Each property reads and writes one column of
    ''' Row at a fixed position, from 0 for mKtal to 14 for mRRN1.
    ''' </summary>
    <System.Serializable()> _
    Public Class MemFileFmt1
        Inherits ASNA.DataGate.Client.AdgTable

        ''' <summary>
        ''' The table passed in must already carry the fifteen columns from xmlStr, in schema order,
        ''' because the accessors index them by position.
        ''' </summary>
        Public Sub New(ByVal dataTable As System.Data.DataTable, ByVal dataSet As ASNA.DataGate.Client.AdgDataSet)
            ' No check of the column count, order or types happens here; both arguments go
            ' straight to AdgTable. A table laid out differently is only noticed when an accessor
            ' reaches a position that holds the wrong type, or no column at all.
            MyBase.New(dataTable, dataSet)
            ' MemFileFmt1 declares no fields of its own. Every value below is reached through Row
            ' by a fixed index, so the class carries no state beyond what it was constructed with.
            Return
        End Sub 'New

        ''' <summary>
        ''' VectorLengthAttribute(11) here and maxLength 11 on mKtal in xmlStr describe the same
        ''' field and must change together.
        ''' </summary>
        <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> <ASNA.DataGate.Client.VectorLengthAttribute(11)> Public Property mKtal() As String
            Get
                ' DirectCast needs the cell to hold a String. A DBNull cell raises
                ' InvalidCastException instead of giving back an empty string.
                Return DirectCast(Row(0), String)
            End Get
            Set(ByVal value As String)
                ' A value longer than the column's MaxLength of 11 is rejected by the DataColumn
                ' with an ArgumentException; it is not truncated.
                Row(0) = value
                ' The length check runs before anything is stored. When a twelve-character mKtal
                ' is rejected, the cell keeps its previous value and this Return is not reached.
                Return
            End Set
        End Property

        ''' <summary>
        ''' Column 1, the widest field in the format: 31 characters here and in xmlStr. A
        ''' 31-character value fits and a 32-character one is refused by the column. The order in
        ''' which the three attributes are written differs from property to property and carries no
        ''' meaning, since attributes are looked up by type.
        ''' </summary>
        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.VectorLengthAttribute(31)> Public Property mNafn() As String
            Get
                ' The string comes back exactly as it was stored. Nothing here trims it or pads it
                ' to the 31-character width, so a stored 8-character name is returned as 8
                ' characters.
                Return DirectCast(Row(1), String)
            End Get
            Set(ByVal value As String)
                ' Index 1 appears in both the getter and this setter. If the column moves in
                ' xmlStr, both indexes have to move with it, or reads and writes would land in
                ' different columns.
                Row(1) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' Column 2, 21 characters wide in both this attribute and the schema. A 21-character value
        ''' fits; 22 characters are refused when set.
        ''' </summary>
        <ASNA.DataGate.Client.VectorLengthAttribute(21)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> Public Property mHeim() As String
            Get
                ' Reads position 2, which lies between mNafn at 1 and mPonr at 3. An index off by
                ' one would return one of those neighbours instead, with no type error, because
                ' all three are strings.
                Return DirectCast(Row(2), String)
            End Get
            Set(ByVal value As String)
                ' The value is stored unchanged. A shorter value, for example 10 characters, is
                ' not padded to 21.
                Row(2) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' mPonr is 3 characters here and in Husaskra_MemFileHus, and mHeim is 21 in both, so a
        ''' value that fits one table fits the other.
        ''' </summary>
        <ASNA.DataGate.Client.VectorLengthAttribute(3)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> <ASNA.DataGate.Client.DirectionAttribute(6)> Public Property mPonr() As String
            Get
                ' Returns text with no numeric conversion. mRRN1 is the only Decimal column; every
                ' other accessor here, including this one, works on strings.
                Return DirectCast(Row(3), String)
            End Get
            Set(ByVal value As String)
                ' A three-character value succeeds. Four characters are refused by the column's
                ' MaxLength of 3 before the cell changes.
                Row(3) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' Column 4, six characters wide in both the attribute and xmlStr. It is the only
        ''' six-character field in the format.
        ''' </summary>
        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.VectorLengthAttribute(6)> Public Property mIbud() As String
            Get
                Return DirectCast(Row(4), String)
            End Get
            Set(ByVal value As String)
                ' A seven-character value raises ArgumentException here and leaves position 4 as
                ' it was.
                Row(4) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' Column 5, four characters. mSvfv at column 7 has the same width and type, so swapping
        ''' indexes 5 and 7 would still compile and pass every length check while silently mixing
        ''' the two fields.
        ''' </summary>
        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.VectorLengthAttribute(4)> Public Property mSvfe() As String
            Get
                Return DirectCast(Row(5), String)
            End Get
            Set(ByVal value As String)
                Row(5) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' Column 6, nine characters, the only field of that width. It sits between the two
        ''' four-character columns, so inserting or removing a column before it shifts all three.
        ''' </summary>
        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> <ASNA.DataGate.Client.VectorLengthAttribute(9)> <ASNA.DataGate.Client.DirectionAttribute(6)> Public Property mStadgr() As String
            Get
                Return DirectCast(Row(6), String)
            End Get
            Set(ByVal value As String)
                Row(6) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' Column 7, four characters, with the same width and type as mSvfe at column 5.
        ''' </summary>
        <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> <ASNA.DataGate.Client.VectorLengthAttribute(4)> Public Property mSvfv() As String
            Get
                ' Only the index 7 distinguishes this getter from the mSvfe getter, so this number
                ' is the only place where the two fields are kept apart.
                Return DirectCast(Row(7), String)
            End Get
            Set(ByVal value As String)
                Row(7) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' Column 8, ten characters. mKdag at column 10 has the same width, so, as with the
        ''' four-character pair, a swapped index here would not be caught by any length check.
        ''' </summary>
        <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.VectorLengthAttribute(10)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> Public Property mBrdags() As String
            Get
                Return DirectCast(Row(8), String)
            End Get
            Set(ByVal value As String)
                ' Up to ten characters are stored. Eleven are refused with ArgumentException
                ' before the cell changes.
                Row(8) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' Column 9, one character wide, matching mKyn at column 12. A single character fits, and
        ''' any longer string is refused.
        ''' </summary>
        <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> <ASNA.DataGate.Client.VectorLengthAttribute(1)> <ASNA.DataGate.Client.DirectionAttribute(6)> Public Property mTegund() As String
            Get
                ' The getter returns a String of at most one character, not a .NET Char. The Char
                ' in the attribute names the field type for the data layer, while the property
                ' type stays String.
                Return DirectCast(Row(9), String)
            End Get
            Set(ByVal value As String)
                ' Setting a two-character string such as "AB" raises ArgumentException, because
                ' the column's MaxLength is 1.
                Row(9) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' Column 10, ten characters wide, the same width as mBrdags at column 8.
        ''' </summary>
        <ASNA.DataGate.Client.VectorLengthAttribute(10)> <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> Public Property mKdag() As String
            Get
                ' Reads position 10. The one-character mTegund is at 9 and the eleven-character
                ' mFjolsk is at 11, so reading a neighbour by mistake would return a value of a
                ' different width.
                Return DirectCast(Row(10), String)
            End Get
            Set(ByVal value As String)
                Row(10) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' Column 11, eleven characters, the same width as mKtal at column 0.
        ''' </summary>
        <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.VectorLengthAttribute(11)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> Public Property mFjolsk() As String
            Get
                Return DirectCast(Row(11), String)
            End Get
            Set(ByVal value As String)
                ' Eleven characters fit and twelve are refused, exactly as for mKtal.
                Row(11) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' Column 12, one character, the same as mTegund at column 9. Only the index separates the
        ''' two.
        ''' </summary>
        <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.VectorLengthAttribute(1)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> Public Property mKyn() As String
            Get
                Return DirectCast(Row(12), String)
            End Get
            Set(ByVal value As String)
                Row(12) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' Column 13, two characters. It is the last Char column; the next position, 14, is the
        ''' Decimal mRRN1.
        ''' </summary>
        <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.VectorLengthAttribute(2)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char)> Public Property mRfang() As String
            Get
                ' Returns at most two characters. A three-character value can never be stored
                ' here, so it is never read back.
                Return DirectCast(Row(13), String)
            End Get
            Set(ByVal value As String)
                ' Together the fourteen Char columns at positions 0 to 13 allow at most 124
                ' characters per row: 11+31+21+3+6+4+9+4+10+1+10+11+1+2. Any width change must be
                ' made in both the attribute and xmlStr.
                Row(13) = value
                Return
            End Set
        End Property

        ''' <summary>
        ''' Zoned decimal with precision 5 and scale 0, so it holds whole numbers of at most five
        ''' digits, up to 99999 in magnitude. Husaskra_MemFileHus declares its mRRN1 with precision
        ''' 7, so a value taken from there can be wider than this field.
        ''' </summary>
        <ASNA.DataGate.Client.DirectionAttribute(6)> <ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)> <ASNA.DataGate.Client.FixedDecimalAttribute(5, 0)> Public Property mRRN1() As Decimal
            Get
                ' A DBNull cell makes this DirectCast raise InvalidCastException.
                Return DirectCast(Row(14), Decimal)
            End Get
            Set(ByVal value As Decimal)
                ' This setter does not check the five-digit limit; a value such as 123456 is
                ' stored as given.
                Row(14) = value
                ' The setter ends here after storing the Decimal. A fraction such as 12.5 is also
                ' kept as given, because neither this setter nor a decimal DataColumn rounds to
                ' the declared scale of 0.
                Return
            End Set
        End Property
    End Class 'MemFileFmt1
End Class 'HreyfingarEinn_MemFileEinn
End Namespace
