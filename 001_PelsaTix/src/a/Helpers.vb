' Describes two record layouts as DataGate data sets, each built from an XML schema held in a
' string. Calling Initialize reads that schema into the data set, which creates the table, and
' then InitializeFormats hands the table to a nested AdgTable class whose properties read and
' write row values by column position. Each nested Key class builds its own small table once, in a
' shared constructor, from a separate schema that lists only the key fields. The column positions
' used by the properties follow the order of the xs:sequence elements in the schemas, so a schema
' and its property indexes must change together.
Imports ASNA.DataGate.Common

Namespace DiskBuffers

''' <summary>
''' Data set for the IV0001P1 format, which has twelve fields; IVSTGR and IVFART form its key. It is
''' marked Serializable so it can pass through .NET serialization, and ToolboxItem(false) keeps it
''' out of the designer toolbox.
''' </summary>
<Serializable(),  _
 System.ComponentModel.ToolboxItem(false)>  _
Public Class UrvinnslurFRH_IV0001P
	Inherits ASNA.DataGate.Client.AdgDataSet

	''' <summary>
	''' Typed access to the IV0001P1 table. It stays Nothing until InitializeFormats runs, so
	''' callers must call Initialize before they use it.
	''' </summary>
	Public RecIV0001P1 As IV0001P1
 
  'Constructors for data set
  '-------------------------
	Public Sub New()
		' The string is the data set name. This constructor reads no schema itself; Initialize
		' does that.
		MyBase.New("UrvinnslurFRH_IV0001P")
	End Sub
 
	''' <summary>
	''' Deserialization constructor, called by the serialization runtime rather than by application
	''' code. It passes the stored state to the base class and calls neither Initialize nor
	''' InitializeFormats, so this path does not set RecIV0001P1.
	''' </summary>
	Protected Sub New (info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
		MyBase.New (info, context)
	End Sub
 
  '-----------------------------------------------------------------------

  'XML schema for this dataset 
  '--------------------------
	Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/ibfil%2Fiv0001p.xsd"" xmlns:mstns=""http://www.tempuri.org/ibfil%2Fiv0001p.xsd"" xmlns=""http://www.tempuri.org/ibfil%2Fiv0001p.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IV0001P1"" msprop:formatID=""Bi83dBQj5uHyKM3nuFpeNo5bkTY="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IV0001P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IV0001P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IV0001P1_key&quot; msprop:formatID=&quot;Bi83dBQj5uHyKM3nuFpeNo5bkTY=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IV0001P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IVSTGR&quot; msprop:length=&quot;4&quot; msprop:fieldType=&quot;Char&quot; msprop:direction=&quot;6&quot; default=&quot;    &quot;&gt;&#xD;&#xA;                &lt;xs:simpleType&gt;&#xD;&#xA;                  &lt;xs:restriction base=&quot;xs:string&quot;&gt;&#xD;&#xA;                    &lt;xs:maxLength value=&quot;4&quot; /&gt;&#xD;&#xA;                  &lt;/xs:restriction&gt;&#xD;&#xA;                &lt;/xs:simpleType&gt;&#xD;&#xA;              &lt;/xs:element&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IVFART&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IV0001P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""IVADG"" msprop:length=""3"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""   "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""3"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IVHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IVFJOL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IVSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""4"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IVGATA"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""31"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IVFART"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IVKTAL"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IVNAFN"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""31"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IVHEIM"" msprop:length=""21"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                     "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""21"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IVIBUD"" msprop:length=""7"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""       "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""7"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IVKYN"" msprop:length=""1"" msprop:fieldType=""Char"" msprop:direction=""6"" default="" "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""1"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IVFJOLSK"" msprop:dgtype=""Packed"" msprop:direction=""6"" msprop:fieldType=""Packed"" msprop:scale=""0"" msprop:precision=""10"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"

  'InitializeFormats called by adgDataProcesAdapter.Initialize()
  '-----------------------------------------------------------------
	Public Overrides Sub InitializeFormats()
		' Looks up the table by the element name IV0001P1 declared in xmlStr. If the schema has
		' not been read yet, the lookup by name finds no table and the record object is built
		' around Nothing.
		RecIV0001P1 = New IV0001P1( Tables("IV0001P1"), Me )

	End Sub
 
  ' The following read in the XML schema from the embedded string xmlStr
  '   and then call InitalizeFormats
  '---------------------------------
	Public Overrides Sub Initialize()
		' xmlStr declares a single table, IV0001P1, whose columns appear in the same order as the
		' property indexes below. Char fields carry xs:maxLength and a default of that many
		' spaces, so IVGATA defaults to 31 blanks. Zoned and Packed fields are xs:decimal with
		' default 0, and their digit counts sit in msprop attributes. The msprop:key attribute
		' embeds, as escaped XML, the same key schema that the Key class reads.
		Me.ReadXmlSchema( New System.IO.StringReader(xmlStr) )
		' Must come after ReadXmlSchema, because InitializeFormats looks up a table that exists
		' only once the schema has been read.
		InitializeFormats()
	End Sub
 
  '-----------------------------------------------------------------------
	<Serializable()> _
	Public Class IV0001P1
		Inherits ASNA.DataGate.Client.AdgTable

		''' <summary>
		''' Receives the DataTable created from the schema and the data set that owns it, and passes
		''' both to the base class. The properties below reach row values through the inherited Row.
		''' </summary>
		Public Sub New( table As DataTable, dataSet As ASNA.DataGate.Client.AdgDataSet )
			MyBase.New(table, dataSet)
		End Sub


		''' <summary>
		''' These attributes restate the schema entry for the column: Char type, a length of 3
		''' matching xs:maxLength, and the same direction value as msprop:direction.
		''' </summary>
		<ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
		 ASNA.DataGate.Client.Direction(6), _
		 ASNA.DataGate.Client.VectorLength(3)> _
		Public Property IVADG() As String
			Get
				' Column 0 is IVADG because it is the first element of the schema sequence.
				' DirectCast needs the stored value to be a String already; a DBNull or any other
				' type throws InvalidCastException instead of being converted.
				Return DirectCast(Row(0), String)
			End Get
			Set
				' Stores the value as given; nothing here pads or trims it to the 3-character
				' field length.
				Row(0) = Value
				End Set
		End Property

		''' <summary>
		''' FixedDecimal(4, 0) matches precision 4 and scale 0 in the schema: at most four digits
		''' and no decimal places, so the largest magnitude is 9999.
		''' </summary>
		<ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
		 ASNA.DataGate.Client.Direction(6), _
		 ASNA.DataGate.Client.FixedDecimal(4, 0)> _
		Public Property IVHVER() As Decimal
			Get
				' Column 1 is unboxed directly as Decimal; the schema types it xs:decimal with
				' default 0.
				Return DirectCast(Row(1), Decimal)
			End Get
			Set
				' Value is already a Decimal, so no conversion happens here. Keeping it within
				' four integer digits is left to the caller.
				Row(1) = Value
				End Set
		End Property

		<ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
		 ASNA.DataGate.Client.Direction(6), _
		 ASNA.DataGate.Client.FixedDecimal(4, 0)> _
		Public Property IVFJOL() As Decimal
			Get
				' Column 2, the third element of the schema sequence.
				Return DirectCast(Row(2), Decimal)
			End Get
			Set
				Row(2) = Value
				End Set
		End Property

		''' <summary>
		''' IVSTGR is also the first key field. It is column 3 of the full record but column 0 in
		''' Key, so the two index sets must not be mixed.
		''' </summary>
		<ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
		 ASNA.DataGate.Client.Direction(6), _
		 ASNA.DataGate.Client.VectorLength(4)> _
		Public Property IVSTGR() As String
			Get
				' Column 3; IVADG, IVHVER and IVFJOL come before it in the schema.
				Return DirectCast(Row(3), String)
			End Get
			Set
				Row(3) = Value
				End Set
		End Property

		''' <summary>
		''' The longest character field in this format, 31 characters, shared only with IVNAFN.
		''' </summary>
		<ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
		 ASNA.DataGate.Client.Direction(6), _
		 ASNA.DataGate.Client.VectorLength(31)> _
		Public Property IVGATA() As String
			Get
				' Column 4, following IVSTGR in the schema.
				Return DirectCast(Row(4), String)
			End Get
			Set
				Row(4) = Value
				End Set
		End Property

		''' <summary>
		''' IVFART is the second key field: column 5 here and column 1 in Key.
		''' </summary>
		<ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
		 ASNA.DataGate.Client.Direction(6), _
		 ASNA.DataGate.Client.FixedDecimal(4, 0)> _
		Public Property IVFART() As Decimal
			Get
				' Column 5; a missing value in the row fails the cast the same way as the other
				' getters.
				Return DirectCast(Row(5), Decimal)
			End Get
			Set
				Row(5) = Value
				End Set
		End Property

		''' <summary>
		''' FixedDecimal(10, 0) allows up to ten digits, for example 1234567890, which Decimal holds
		''' exactly.
		''' </summary>
		<ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
		 ASNA.DataGate.Client.Direction(6), _
		 ASNA.DataGate.Client.FixedDecimal(10, 0)> _
		Public Property IVKTAL() As Decimal
			Get
				' Column 6, the first field after the key pair.
				Return DirectCast(Row(6), Decimal)
			End Get
			Set
				Row(6) = Value
				End Set
		End Property

		''' <summary>
		''' Char field of 31 characters whose schema default is 31 spaces.
		''' </summary>
		<ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
		 ASNA.DataGate.Client.Direction(6), _
		 ASNA.DataGate.Client.VectorLength(31)> _
		Public Property IVNAFN() As String
			Get
				' Column 7.
				Return DirectCast(Row(7), String)
			End Get
			Set
				Row(7) = Value
				End Set
		End Property

		''' <summary>
		''' Char field of 21 characters.
		''' </summary>
		<ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
		 ASNA.DataGate.Client.Direction(6), _
		 ASNA.DataGate.Client.VectorLength(21)> _
		Public Property IVHEIM() As String
			Get
				' Column 8.
				Return DirectCast(Row(8), String)
			End Get
			Set
				Row(8) = Value
				End Set
		End Property

		''' <summary>
		''' Char field of 7 characters.
		''' </summary>
		<ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
		 ASNA.DataGate.Client.Direction(6), _
		 ASNA.DataGate.Client.VectorLength(7)> _
		Public Property IVIBUD() As String
			Get
				' Column 9.
				Return DirectCast(Row(9), String)
			End Get
			Set
				Row(9) = Value
				End Set
		End Property

		''' <summary>
		''' Single-character field; the schema default is one space.
		''' </summary>
		<ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
		 ASNA.DataGate.Client.Direction(6), _
		 ASNA.DataGate.Client.VectorLength(1)> _
		Public Property IVKYN() As String
			Get
				' Column 10.
				Return DirectCast(Row(10), String)
			End Get
			Set
				Row(10) = Value
				End Set
		End Property

		''' <summary>
		''' Packed rather than Zoned, with the same ten-digit precision as IVKTAL. Only the DataGate
		''' field type differs; the .NET property is Decimal for both.
		''' </summary>
		<ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Packed), _
		 ASNA.DataGate.Client.Direction(6), _
		 ASNA.DataGate.Client.FixedDecimal(10, 0)> _
		Public Property IVFJOLSK() As Decimal
			Get
				' Column 11, the last element of the schema sequence.
				Return DirectCast(Row(11), Decimal)
			End Get
			Set
				Row(11) = Value
				End Set
		End Property

		''' <summary>
		''' Holds the values used to locate an IV0001P1 record: IVSTGR and then IVFART, in the order
		''' the key schema lists them.
		''' </summary>
		<Serializable()> _
		Public Class Key
			Inherits ASNA.DataGate.Client.AdgKeyTable

			''' <summary>
			''' Built once per application domain by the shared constructor and given to the base
			''' constructor of every Key instance. It belongs to no particular data set instance.
			''' </summary>
			Private Shared keyFormat As System.Data.DataTable

			''' <summary>
			''' Runs once, before the first Key is created, so keyFormat is already set when Sub New
			''' uses it. If the schema fails to parse here, the runtime raises
			''' TypeInitializationException and no Key can be created afterwards.
			''' </summary>
			Shared Sub New()
				' This data set exists only to parse the schema, and its name matches the schema
				' id.
				Dim ds As New DataSet("IV0001P1_key")
				' The key schema lists IVSTGR (Char 4) and then IVFART (Zoned 4, 0). That order
				' sets the Row indexes used by the key properties below.
				ds.ReadXmlSchema(new System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""IV0001P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & "  <xs:element name=""IV0001P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IV0001P1_key"" msprop:formatID=""Bi83dBQj5uHyKM3nuFpeNo5bkTY="" msprop:iFormat=""0"" msprop:format=""IV0001P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""IVSTGR"" msprop:length=""4"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""    "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""4"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "              <xs:element name=""IVFART"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"))
				' The schema defines exactly one table, so index 0 is the key table.
				keyFormat = ds.Tables(0)
			End Sub

			Public Sub New()
				' Every Key starts from the same shared keyFormat table.
				MyBase.New(keyFormat)
			End Sub

			<ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
			 ASNA.DataGate.Client.Direction(6), _
			 ASNA.DataGate.Client.VectorLength(4)> _
			Public Property IVSTGR() As String
				Get
					' Key column 0 is IVSTGR, while the full record keeps it in column 3.
					Return DirectCast(Me.Row(0), String)
				End Get
				Set
					' Sets the first part of the key; the schema caps it at 4 characters.
					Me.Row(0) = Value
				End Set
			End Property

			<ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
			 ASNA.DataGate.Client.Direction(6), _
			 ASNA.DataGate.Client.FixedDecimal(4, 0)> _
			Public Property IVFART() As Decimal
				Get
					' Key column 1 is IVFART, while the full record keeps it in column 5.
					Return DirectCast(Me.Row(1), Decimal)
				End Get
				Set
					' Sets the second part of the key, a whole number of up to four digits.
					Me.Row(1) = Value
				End Set
			End Property

		End Class

	End Class

End Class


''' <summary>
''' The same arrangement for the IH0000P1 format, which has two fields; IHHVER is its only key
''' field.
''' </summary>
<Serializable(),  _
 System.ComponentModel.ToolboxItem(false)>  _
Public Class UrvinnslurFRH_IH0000P
	Inherits ASNA.DataGate.Client.AdgDataSet

	''' <summary>
	''' Set only by InitializeFormats, so it stays Nothing until Initialize has run.
	''' </summary>
	Public RecIH0000P1 As IH0000P1
 
  'Constructors for data set
  '-------------------------
	Public Sub New()
		' Gives the data set its name; the schema is loaded later by Initialize.
		MyBase.New("UrvinnslurFRH_IH0000P")
	End Sub
 
	''' <summary>
	''' Deserialization constructor; like the first data set's, it leaves RecIH0000P1 unset.
	''' </summary>
	Protected Sub New (info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
		MyBase.New (info, context)
	End Sub
 
  '-----------------------------------------------------------------------

  'XML schema for this dataset 
  '--------------------------
	Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/ibfil%2FiH0000p.xsd"" xmlns:mstns=""http://www.tempuri.org/ibfil%2FiH0000p.xsd"" xmlns=""http://www.tempuri.org/ibfil%2FiH0000p.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" & vbCrLf & "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"" msprop:cFormats=""1"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IH0000P1"" msprop:formatID=""fBeEHuYBiGnfsnaWMevnM2m9LrY="" msprop:iFormat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:schema id=&quot;IH0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:schemas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IH0000P1_key&quot; msdata:IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:element name=&quot;IH0000P1_key&quot; msprop:formatID=&quot;fBeEHuYBiGnfsnaWMevnM2m9LrY=&quot; msprop:iFormat=&quot;0&quot; msprop:format=&quot;IH0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;            &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;IHHVER&quot; msprop:dgtype=&quot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot; msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;            &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#xD;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&lt;/xs:schema&gt;"" msprop:format=""IH0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""IHHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "              <xs:element name=""IHHVEH"" msprop:length=""31"" msprop:fieldType=""Char"" msprop:direction=""6"" default=""                               "">" & vbCrLf & "                <xs:simpleType>" & vbCrLf & "                  <xs:restriction base=""xs:string"">" & vbCrLf & "                    <xs:maxLength value=""31"" />" & vbCrLf & "                  </xs:restriction>" & vbCrLf & "                </xs:simpleType>" & vbCrLf & "              </xs:element>" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"

  'InitializeFormats called by adgDataProcesAdapter.Initialize()
  '-----------------------------------------------------------------
	Public Overrides Sub InitializeFormats()
		' Looks up the table by the name IH0000P1 from xmlStr. The schema defines IHHVER (Zoned 4,
		' 0) and then IHHVEH (Char 31), and the properties use those positions.
		RecIH0000P1 = New IH0000P1( Tables("IH0000P1"), Me )
	End Sub
 
  ' The following read in the XML schema from the embedded string xmlStr
  '   and then call InitalizeFormats
  '---------------------------------
	Public Overrides Sub Initialize()
		' Reading the schema creates the IH0000P1 table that the next call depends on.
		Me.ReadXmlSchema( New System.IO.StringReader(xmlStr) )
		' Must come after the schema is read; run earlier, the table lookup inside finds nothing.
		InitializeFormats()
	End Sub
 
  '-----------------------------------------------------------------------
	<Serializable()> _
	Public Class IH0000P1
		Inherits ASNA.DataGate.Client.AdgTable

		''' <summary>
		''' Takes the schema-built table and its owning data set and passes both to the base class.
		''' </summary>
		Public Sub New( table As DataTable, dataSet As ASNA.DataGate.Client.AdgDataSet )
			MyBase.New(table, dataSet)
		End Sub


		''' <summary>
		''' IHHVER is column 0 of the record and also the only key field, so here the record index
		''' and the Key index agree.
		''' </summary>
		<ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
		 ASNA.DataGate.Client.Direction(6), _
		 ASNA.DataGate.Client.FixedDecimal(4, 0)> _
		Public Property IHHVER() As Decimal
			Get
				' Unboxes column 0 as Decimal; a DBNull there throws InvalidCastException.
				Return DirectCast(Row(0), Decimal)
			End Get
			Set
				Row(0) = Value
				End Set
		End Property

		''' <summary>
		''' Char field of 31 characters whose schema default is 31 spaces.
		''' </summary>
		<ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), _
		 ASNA.DataGate.Client.Direction(6), _
		 ASNA.DataGate.Client.VectorLength(31)> _
		Public Property IHHVEH() As String
			Get
				' Column 1, the last column of this format.
				Return DirectCast(Row(1), String)
			End Get
			Set
				Row(1) = Value
				End Set
		End Property

		''' <summary>
		''' Key for IH0000P1 with the single field IHHVER, built on the same shared-table pattern as
		''' the IV0001P1 key.
		''' </summary>
		<Serializable()> _
		Public Class Key
			Inherits ASNA.DataGate.Client.AdgKeyTable

			''' <summary>
			''' Shared by all instances and filled once by the shared constructor below.
			''' </summary>
			Private Shared keyFormat As System.Data.DataTable

			''' <summary>
			''' Runs before the first Key is created. A parse failure here makes the Key type
			''' unusable for the rest of the application domain.
			''' </summary>
			Shared Sub New()
				Dim ds As New DataSet("IH0000P1_key")
				' This schema's only element is IHHVER (Zoned 4, 0), which matches the msprop:key
				' entry embedded in the data set schema.
				ds.ReadXmlSchema(new System.IO.StringReader("<?xml version=""1.0"" encoding=""utf-16""?>" & vbCrLf & "<xs:schema id=""IH0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msdata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-msprop"">" & vbCrLf & "  <xs:element name=""IH0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale=""true"">" & vbCrLf & "    <xs:complexType>" & vbCrLf & "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" & vbCrLf & "        <xs:element name=""IH0000P1_key"" msprop:formatID=""fBeEHuYBiGnfsnaWMevnM2m9LrY="" msprop:iFormat=""0"" msprop:format=""IH0000P1"">" & vbCrLf & "          <xs:complexType>" & vbCrLf & "            <xs:sequence>" & vbCrLf & "              <xs:element name=""IHHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0"" />" & vbCrLf & "            </xs:sequence>" & vbCrLf & "          </xs:complexType>" & vbCrLf & "        </xs:element>" & vbCrLf & "      </xs:choice>" & vbCrLf & "    </xs:complexType>" & vbCrLf & "  </xs:element>" & vbCrLf & "</xs:schema>"))
				' The only table in the parsed schema becomes the key definition.
				keyFormat = ds.Tables(0)
			End Sub

			Public Sub New()
				' Every Key starts from the same keyFormat table.
				MyBase.New(keyFormat)
			End Sub

			<ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), _
			 ASNA.DataGate.Client.Direction(6), _
			 ASNA.DataGate.Client.FixedDecimal(4, 0)> _
			Public Property IHHVER() As Decimal
				Get
					' Key column 0 is IHHVER, which is also column 0 in the full record.
					Return DirectCast(Me.Row(0), Decimal)
				End Get
				Set
					Me.Row(0) = Value
				End Set
			End Property

		End Class

	End Class

End Class
End Namespace
