' Defines a typed record set for the IBFIL/IL0000P file, with one format, IL0000P1, that has a
' 4-digit zoned number ILHVER and a 31-character text field ILHVEH. Initialize reads the embedded
' XML schema into the data set and then wraps the resulting IL0000P1 table in the IL0000P1 class.
' That class exposes the two columns through typed properties by column position. Its nested Key
' class holds only ILHVER, built once from a separate key schema, and the same key schema also
' appears escaped inside the msprop:key attribute of the main schema.
Namespace a
<System.Serializable(),  _
 System.ComponentModel.ToolboxItem(false)>  _
Public Class Leikskolar_IL0000P
    Inherits ASNA.DataGate.Client.AdgDataSet

    Public Sub New()
        ' The name passed here becomes the data set name; the tables themselves come later from
        ' xmlStr in Initialize.
        MyBase.New("Leikskolar_IL0000P")
    End Sub

    ''' <summary>
    ''' A serialization constructor that lets the class marked Serializable be rebuilt from saved
    ''' data by passing it to the base data set.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.new(info, context)
    End Sub

    Public Overrides Sub InitializeFormats()
        ' Looks up the table by the element name given in xmlStr, so it only works once that
        ' schema has been read.
        IL0000P1Record = New IL0000P1(MyBase.Tables("IL0000P1"), Me)
    End Sub

    ''' <summary>
    ''' Reading the schema has to come first: before it, Tables("IL0000P1") returns Nothing and
    ''' IL0000P1Record would wrap no table.
    ''' </summary>
    Public Overrides Sub Initialize()
        Me.ReadXmlSchema(New System.IO.StringReader(xmlStr))
        Me.InitializeFormats()
    End Sub

    ''' <summary>
    ''' Schema for the whole data set, with one IL0000P1 element. ILHVER is decimal with precision 4
    ''' and scale 0, so it allows whole numbers up to 9999 and defaults to 0; ILHVEH is a string of
    ''' at most 31 characters whose default is 3×10+1 = 31 spaces.
    ''' </summary>
    Public Shared ReadOnly xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "<xs:schema id=""GenericDataLinkDataSet"" targetNamespace=""http://www.tempuri.org/IBFIL%" & _ 
    "2FIL0000P.xsd"" xmlns:mstns=""http://www.tempuri.org/IBFIL%2FIL0000P.xsd"" xmlns=""http://www.t" & _ 
    "empuri.org/IBFIL%2FIL0000P.xsd"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msda" & _ 
    "ta=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-com:xml-" & _ 
    "msprop"" attributeFormDefault=""qualified"" elementFormDefault=""qualified"">" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "  <xs:element name=""GenericDataLinkDataSet"" msdata:IsDataSet=""true"" msdata:UseCurrent" & _ 
    "Locale=""true"" msprop:cFormats=""1"">" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "    <xs:complexType>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "        <xs" & _ 
    ":element name=""IL0000P1"" msprop:formatID=""m9ML/x13D0iQ8dnpR0oJu7Zuras="" msprop:iFo" & _ 
    "rmat=""0"" msprop:key=""&lt;?xml version=&quot;1.0&quot; encoding=&quot;utf-16&quot;?&gt;&#xD;&#xA;&lt;xs:" & _ 
    "schema id=&quot;IL0000P1_key&quot; xmlns=&quot;&quot; xmlns:xs=&quot;http://www.w3.org/2001/XMLSchema&" & _ 
    "quot; xmlns:msdata=&quot;urn:schemas-microsoft-com:xml-msdata&quot; xmlns:msprop=&quot;urn:sche" & _ 
    "mas-microsoft-com:xml-msprop&quot;&gt;&#xD;&#xA;  &lt;xs:element name=&quot;IL0000P1_key&quot; msdata:" & _ 
    "IsDataSet=&quot;true&quot; msdata:UseCurrentLocale=&quot;true&quot;&gt;&#xD;&#xA;    &lt;xs:complexType&gt;&#" & _ 
    "xD;&#xA;      &lt;xs:choice minOccurs=&quot;0&quot; maxOccurs=&quot;unbounded&quot;&gt;&#xD;&#xA;        &lt;xs:ele" & _ 
    "ment name=&quot;IL0000P1_key&quot; msprop:formatID=&quot;m9ML/x13D0iQ8dnpR0oJu7Zuras=&quot; msprop:iForma" & _ 
    "t=&quot;0&quot; msprop:format=&quot;IL0000P1&quot;&gt;&#xD;&#xA;          &lt;xs:complexType&gt;&#xD;&#xA;        " & _ 
    "    &lt;xs:sequence&gt;&#xD;&#xA;              &lt;xs:element name=&quot;ILHVER&quot; msprop:dgtype=&q" & _ 
    "uot;Zoned&quot; msprop:direction=&quot;6&quot; msprop:fieldType=&quot;Zoned&quot; msprop:scale=&quot;0&quot;" & _ 
    " msprop:precision=&quot;4&quot; type=&quot;xs:decimal&quot; default=&quot;0&quot; /&gt;&#xD;&#xA;           " & _ 
    " &lt;/xs:sequence&gt;&#xD;&#xA;          &lt;/xs:complexType&gt;&#xD;&#xA;        &lt;/xs:element&gt;&#x" & _ 
    "D;&#xA;      &lt;/xs:choice&gt;&#xD;&#xA;    &lt;/xs:complexType&gt;&#xD;&#xA;  &lt;/xs:element&gt;&#xD;&#xA;&l" & _ 
    "t;/xs:schema&gt;"" msprop:format=""IL0000P1"">" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "          <xs:complexType>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "            <xs:sequence>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "              <xs:element name=""ILHVER"" msprop:" & _ 
    "dgtype=""Zoned"" msprop:direction=""6"" msprop:fieldType=""Zoned"" msprop:scale=""0"" msprop:p" & _ 
    "recision=""4"" type=""xs:decimal"" default=""0"" />" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "              <xs:element name=""ILHVEH"" msprop:length=""31"" msprop:f" & _ 
    "ieldType=""Char"" msprop:direction=""6"" default=""" & "          " & "          " & "          " & " " & """>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "                <xs:simpleType>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "                  <xs:restriction base=""xs:string"">" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "                    <xs:maxLength value=""31"" />" & _ 
    "" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "                  </xs:restriction>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "                </xs:simpleType>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "              </xs:element>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "            </xs:sequence>" & _ 
    "" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "          </xs:complexType>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "        </xs:element>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "      </xs:choice>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "    </xs:complexType>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "  </xs:element>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "</x" & _ 
    "s:schema>"

    ''' <summary>
    ''' Set by InitializeFormats and stays Nothing until Initialize has run.
    ''' </summary>
    Public IL0000P1Record As IL0000P1

    <System.Serializable()>  _
    Public Class IL0000P1
        Inherits ASNA.DataGate.Client.AdgTable

        Public Sub New(ByVal table As System.Data.DataTable, ByVal parent As ASNA.DataGate.Client.AdgDataSet)
            MyBase.New(table, parent)
        End Sub

        ' data handling properties
        <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned), ASNA.DataGate.Client.FixedDecimalAttribute(4, 0)>  _
        Public Property ILHVER() As Decimal
            Get
                ' Column 0 is ILHVER because it is the first element in the schema sequence.
                Return (CType(Me.Row(0), Decimal))
            End Get
            Set
                Me.Row(0) = value
            End Set
        End Property

        <ASNA.DataGate.Client.VectorLengthAttribute(31), ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Char), ASNA.DataGate.Client.DirectionAttribute(6)>  _
        Public Property ILHVEH() As String
            Get
                ' Column 1 is ILHVEH, the second schema element; values longer than 31 characters
                ' are outside the schema's maxLength.
                Return (CType(Me.Row(1), String))
            End Get
            Set
                Me.Row(1) = value
            End Set
        End Property

        <System.Serializable()>  _
        Public Class Key
            Inherits ASNA.DataGate.Client.AdgKeyTable

            Public Sub New()
                ' Every key instance is built on the one shared keyFormat table, which the shared
                ' constructor fills in before any key is created.
                MyBase.New(keyFormat)
            End Sub

            <ASNA.DataGate.Client.DirectionAttribute(6), ASNA.DataGate.Client.FixedDecimalAttribute(4, 0), ASNA.DataGate.Client.FieldTypeAttribute(ASNA.DataGate.Common.DataTypes.Zoned)>  _
            Public Property ILHVER() As Decimal
                Get
                    ' Same column position and the same 4,0 zoned layout as ILHVER in the record.
                    Return (CType(Me.Row(0), Decimal))
                End Get
                Set
                    Me.Row(0) = value
                End Set
            End Property

            ''' <summary>
            ''' The key's table layout is read once for the whole class and shared by every Key
            ''' instance.
            ''' </summary>
            Private Shared keyFormat As System.Data.DataTable

            ''' <summary>
            ''' Runs once before the first Key is created and builds keyFormat from a schema that
            ''' contains only ILHVER.
            ''' </summary>
            Shared Sub New()
                Dim keyDataSet As New System.Data.DataSet("IL0000P1_key")
                Dim xmlStr As String = "<?xml version=""1.0"" encoding=""utf-16""?>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "<xs:schem" & _ 
                "a id=""IL0000P1_key"" xmlns="""" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:msd" & _ 
                "ata=""urn:schemas-microsoft-com:xml-msdata"" xmlns:msprop=""urn:schemas-microsoft-" & _ 
                "com:xml-msprop"">" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "  <xs:element name=""IL0000P1_key"" msdata:IsDataSet=""true"" msdata:UseCurrentLocale" & _ 
                "=""true"">" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "    <xs:complexType>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "      <xs:choice minOccurs=""0"" maxOccurs=""unbounded"">" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "        <xs:element name=""IL0000P1_key"" msprop:formatID=""m9ML/x13D0iQ8dnpR0oJu7Zuras=""" & _ 
                " msprop:iFormat=""0"" msprop:format=""IL0000P1"">" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "          <xs:complexType>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "            <xs:sequence>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "              <xs:element name=""ILHVER"" msprop:dgtype=""Zoned"" msprop:direction=""6"" msprop:fiel" & _ 
                "dType=""Zoned"" msprop:scale=""0"" msprop:precision=""4"" type=""xs:decimal"" default=""0" & _ 
                """ />" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "            </xs:sequence>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "          </xs:complexType>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "        </xs:element>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "      </xs:choice>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "    </" & _ 
                    "xs:complexType>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "  </xs:element>" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + "</xs:schema>"

                keyDataSet.ReadXmlSchema(New System.IO.StringReader(xmlStr))
                ' The schema defines a single table, so index 0 is IL0000P1_key.
                keyFormat = keyDataSet.Tables(0)
            End Sub

        End Class 


    End Class 


End Class 

End Namespace
