' Stand-in for the ASNA DataGate client and data store (not the real product), written from this
' program's callers. There is no DataGate server: a database name is kept in names.xml under the
' home folder (DATAGATE_HOME, else DataGate in the user's application data), and each physical
' file is one plain XML file, <home>/data/<LIBRARY>/<FILE>[.<MEMBER>].xml, one element per record
' with one child element per field. A logical file reads its physical file (its record format
' less the trailing 1) in its own key order.
Imports System.IO
Imports System.Threading
Imports System.Xml
Imports System.Globalization
Imports ASNA.DataGate.Client
Imports ASNA.DataGate.Common

Namespace ASNA.DataGate.Client

    ''' <summary>A typed record buffer: its formats are the AdgTable instances made over its tables.</summary>
    <Serializable()> Public Class AdgDataSet
        Inherits System.Data.DataSet

        Friend ReadOnly Formats As New List(Of AdgTable)

        Public Sub New()
            MyBase.New()
            Initialize()
        End Sub

        Public Sub New(name As String)
            MyBase.New(name)
            Initialize()
        End Sub

        Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Overridable Sub Initialize()
        End Sub

        Public Overridable Sub InitializeFormats()
        End Sub

        ''' <summary>The format named, or the first one for "*FILE" or an unknown name.</summary>
        Friend Function Format(name As String) As AdgTable
            For Each f As AdgTable In Formats
                If String.Equals(f.Table.TableName, name, StringComparison.OrdinalIgnoreCase) Then Return f
            Next
            Return If(Formats.Count > 0, Formats(0), Nothing)
        End Function
    End Class

    ''' <summary>One record format: Row is its record buffer.</summary>
    <Serializable()> Public Class AdgTable
        Public ReadOnly Table As DataTable
        Private mRow As DataRow

        Public Sub New(table As DataTable, dataSet As AdgDataSet)
            Me.Table = table
            mRow = table.NewRow()
            dataSet.Formats.Add(Me)
        End Sub

        Public Property Row As DataRow
            Get
                Return mRow
            End Get
            Set(value As DataRow)
                mRow = value
            End Set
        End Property
    End Class

    ''' <summary>A key buffer; KeyPartCount limits a search to the first parts.</summary>
    <Serializable()> Public Class AdgKeyTable
        Private mRow As DataRow
        Private mParts As Integer

        Public Sub New(keyFormat As DataTable)
            mRow = keyFormat.NewRow()
            mParts = keyFormat.Columns.Count
        End Sub

        Public Property Row As DataRow
            Get
                Return mRow
            End Get
            Set(value As DataRow)
                mRow = value
            End Set
        End Property

        Public Property KeyPartCount As Integer
            Get
                Return mParts
            End Get
            Set(value As Integer)
                mParts = value
            End Set
        End Property
    End Class

End Namespace

Namespace ASNA.DataGate.Providers

    ''' <summary>The stored database names, each with the server it names.</summary>
    Public NotInheritable Class DatabaseName

        Public Shared ReadOnly Property Home As String
            Get
                Dim h As String = Environment.GetEnvironmentVariable("DATAGATE_HOME")
                If String.IsNullOrEmpty(h) Then
                    h = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "DataGate")
                End If
                Return h
            End Get
        End Property

        Private Shared ReadOnly Property NamesFile As String
            Get
                Return Path.Combine(Home, "names.xml")
            End Get
        End Property

        Private Shared Function Load() As XmlDocument
            Dim doc As New XmlDocument()
            If File.Exists(NamesFile) Then
                doc.Load(NamesFile)
            Else
                doc.AppendChild(doc.CreateElement("Databases"))
            End If
            Return doc
        End Function

        Private Shared Function Bare(name As String) As String
            name = name.Trim()
            If name.StartsWith("*PUBLIC/", StringComparison.OrdinalIgnoreCase) Then name = name.Substring(8)
            Return name
        End Function

        ''' <summary>The stored names; with publicOnly each carries the *PUBLIC/ prefix.</summary>
        Public Shared Function GetNames(publicOnly As Boolean) As String()
            Dim names As New List(Of String)
            For Each e As XmlElement In Load().DocumentElement.SelectNodes("Database")
                names.Add(If(publicOnly, "*PUBLIC/", "") & e.GetAttribute("Name"))
            Next
            Return names.ToArray()
        End Function

        ''' <summary>Stores a name with its server, replacing one of the same name.</summary>
        Public Shared Sub Add(name As String, server As String)
            Dim doc As XmlDocument = Load()
            Dim e As XmlElement = Find(doc, name)
            If e Is Nothing Then
                e = doc.CreateElement("Database")
                doc.DocumentElement.AppendChild(e)
            End If
            e.SetAttribute("Name", Bare(name))
            e.SetAttribute("Server", server.Trim())
            Directory.CreateDirectory(Home)
            doc.Save(NamesFile)
        End Sub

        ''' <summary>The server stored for a name, or Nothing.</summary>
        Public Shared Function GetServer(name As String) As String
            Dim e As XmlElement = Find(Load(), name)
            Return If(e Is Nothing, Nothing, e.GetAttribute("Server"))
        End Function

        Private Shared Function Find(doc As XmlDocument, name As String) As XmlElement
            For Each e As XmlElement In doc.DocumentElement.SelectNodes("Database")
                If String.Equals(e.GetAttribute("Name"), Bare(name), StringComparison.OrdinalIgnoreCase) Then Return e
            Next
            Return Nothing
        End Function
    End Class

End Namespace

Namespace ASNA.VisualRPG.Runtime

    ''' <summary>A connection to a stored database name; it opens only when its server is this machine.</summary>
    Public Class Database
        Public ReadOnly Name As String
        Private mOpen As Boolean

        Public Sub New(name As String, terminal As VirtualTerminal, dspf As OpenAccessDspF)
            Me.Name = name
        End Sub

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return mOpen
            End Get
        End Property

        Public Sub Open()
            Dim err As Char = "0"c
            Open(err)
            If err <> "0"c Then Throw New DataGateException()
        End Sub

        ''' <summary>errorIndicator is "1" when the name is not stored or its server is not this machine.</summary>
        Public Sub Open(ByRef errorIndicator As Char)
            Dim server As String = ASNA.DataGate.Providers.DatabaseName.GetServer(Name)
            mOpen = server IsNot Nothing AndAlso IsThisMachine(server)
            errorIndicator = If(mOpen, "0"c, "1"c)
        End Sub

        Private Shared Function IsThisMachine(server As String) As Boolean
            Select Case server.Trim().ToLowerInvariant()
                Case "localhost", "127.0.0.1", "::1", Environment.MachineName.ToLowerInvariant()
                    Return True
            End Select
            Return False
        End Function

        Public Sub Close()
            mOpen = False
        End Sub
    End Class

    ''' <summary>What the disk files and the memory files share: the record buffer and the operations on one record.</summary>
    Public MustInherit Class RpgFile
        Protected ReadOnly FileTitle As String
        Friend Buffer As AdgDataSet
        Protected Current As DataRow
        Private mFound As Boolean
        Private mEof As Boolean

        Protected Sub New(name As String)
            FileTitle = name
            Buffer = allocateBuffer()
        End Sub

        Protected Overridable Function allocateBuffer() As AdgDataSet
            Return Nothing
        End Function

        Protected Overridable Sub populateBuffer(recordFormat As String)
        End Sub

        Protected Overridable Sub populateBufferWithFields(recordFormat As String, fieldsToBeSet As String())
        End Sub

        Protected Overridable Sub populateFields()
        End Sub

        Public ReadOnly Property IsFound As Boolean
            Get
                Return mFound
            End Get
        End Property

        Public ReadOnly Property IsEof As Boolean
            Get
                Return mEof
            End Get
        End Property

        Public MustOverride Sub Close()

        ''' <summary>The rows in reading order.</summary>
        Protected MustOverride Function Rows() As IList(Of DataRow)

        Protected MustOverride Function AddRow(format As AdgTable) As Boolean

        Protected MustOverride Function Save() As Boolean

        Protected Overridable Function CanChange() As Boolean
            Return True
        End Function

        Protected Position As Integer

        Protected Shared Sub SetSlot(slot As String, value As Boolean)
            Thread.SetData(Thread.GetNamedDataSlot(slot), value)
        End Sub

        ''' <summary>Reads a row into the buffer of the format and from there into the program's fields.</summary>
        Protected Sub Take(row As DataRow, format As String)
            Current = row
            Dim f As AdgTable = Buffer.Format(format)
            For Each c As DataColumn In f.Table.Columns
                If row.Table.Columns.Contains(c.ColumnName) Then
                    f.Row(c.ColumnName) = ToColumn(row(c.ColumnName), c)
                End If
            Next
            populateFields()
        End Sub

        Friend Shared Function ToColumn(value As Object, c As DataColumn) As Object
            If value Is DBNull.Value OrElse value Is Nothing Then
                If c.DataType Is GetType(String) Then value = "" Else value = 0D
            End If
            If c.DataType Is GetType(String) Then
                Dim s As String = Convert.ToString(value, CultureInfo.InvariantCulture)
                Return If(c.MaxLength > 0 AndAlso s.Length < c.MaxLength, s.PadRight(c.MaxLength), s)
            End If
            Return Convert.ChangeType(value, c.DataType, CultureInfo.InvariantCulture)
        End Function

        Private Sub Signal(ok As Boolean, ByRef ind As Char)
            ind = If(ok, "0"c, "1"c)
        End Sub

        Private Sub Fail(ok As Boolean)
            If Not ok Then Throw New DataGateException()
        End Sub

        Public Sub Write(format As String, indicators As Char())
            Fail(DoWrite(format))
        End Sub

        Public Sub Write(format As String, indicators As Char(), ByRef ind As Char)
            Signal(DoWrite(format), ind)
        End Sub

        Private Function DoWrite(format As String) As Boolean
            If Not CanChange() Then Return False
            populateBuffer(format)
            Return AddRow(Buffer.Format(format)) AndAlso Save()
        End Function

        Public Sub Update(format As String, indicators As Char())
            Fail(DoUpdate(format))
        End Sub

        Public Sub Update(format As String, indicators As Char(), ByRef ind As Char)
            Signal(DoUpdate(format), ind)
        End Sub

        Private Function DoUpdate(format As String) As Boolean
            If Current Is Nothing OrElse Current.RowState = DataRowState.Detached OrElse Not CanChange() Then Return False
            populateBuffer(format)
            Dim f As AdgTable = Buffer.Format(format)
            If KeyTaken(f, Current) Then Return False
            CopyInto(f, Current)
            Return Save()
        End Function

        ''' <summary>True when the buffer's full key stands on a record other than self in a file whose keys are unique.</summary>
        Protected Overridable Function KeyTaken(f As AdgTable, self As DataRow) As Boolean
            Return False
        End Function

        ''' <summary>Copies the buffer's fields into a stored row, trailing blanks dropped.</summary>
        Protected Overridable Sub CopyInto(f As AdgTable, row As DataRow)
            For Each c As DataColumn In f.Table.Columns
                If Not row.Table.Columns.Contains(c.ColumnName) Then row.Table.Columns.Add(c.ColumnName, c.DataType)
                Dim v As Object = f.Row(c.ColumnName)
                row(c.ColumnName) = v
            Next
        End Sub

        Public Sub ChainKey(format As String, key As AdgKeyTable, lock As Boolean)
            Dim ind As Char
            ChainKey(format, key, lock, ind)
        End Sub

        ''' <summary>
        ''' The lock argument is ignored here, as it is in ChainRRN, ReadSeq and ReadEqualKey. This
        ''' stub locks no record, unlike the DataGate client, which can lock the record it reads for
        ''' update.
        ''' </summary>
        Public Sub ChainKey(format As String, key As AdgKeyTable, lock As Boolean, ByRef ind As Char)
            Dim i As Integer = FindKey(key, True)
            Found(i, format, ind)
        End Sub

        Public Sub ChainRRN(format As String, rrn As Integer, lock As Boolean)
            Dim ind As Char
            ChainRRN(format, rrn, lock, ind)
        End Sub

        Public Sub ChainRRN(format As String, rrn As Integer, lock As Boolean, ByRef ind As Char)
            Found(RrnIndex(rrn), format, ind)
        End Sub

        Protected Overridable Function RrnIndex(rrn As Integer) As Integer
            Return If(rrn >= 1 AndAlso rrn <= Rows().Count, rrn - 1, -1)
        End Function

        Private Sub Found(i As Integer, format As String, ByRef ind As Char)
            mFound = i >= 0
            If mFound Then
                Take(Rows()(i), format)
                Position = i + 1
            End If
            SetSlot("%notfound", Not mFound)
            ind = If(mFound, "0"c, "1"c)
        End Sub

        Public Sub ReadSeq(format As String, lock As Boolean, b As Boolean)
            Dim ind As Char
            ReadSeq(format, lock, b, ind)
        End Sub

        ''' <summary>Reads the next record; at the end IsEof, %eof and the indicator are set.</summary>
        Public Sub ReadSeq(format As String, lock As Boolean, b As Boolean, ByRef eofInd As Char)
            Dim list As IList(Of DataRow) = Rows()
            ReadAt(If(Position < list.Count, Position, -1), format, eofInd)
        End Sub

        Protected Sub ReadAt(i As Integer, format As String, ByRef ind As Char)
            mEof = i < 0
            If Not mEof Then
                Take(Rows()(i), format)
                Position = i + 1
            End If
            SetSlot("%eof", mEof)
            ind = If(mEof, "1"c, "0"c)
        End Sub

        ''' <summary>Index of the first row whose key equals (exact) or is at least (not exact) the key, or -1.</summary>
        Protected Overridable Function FindKey(key As AdgKeyTable, exact As Boolean) As Integer
            Return -1
        End Function
    End Class

    ''' <summary>A file of the data store, physical or logical, opened through a Database.</summary>
    Public Class DBFile
        Inherits RpgFile

        Private ReadOnly mLibrary As String
        Private ReadOnly mFile As String
        Private mMember As String
        Private mOpen As Boolean
        Private mMode As AccessMode
        Private mKeyFields As String()
        Private mUniqueKey As Boolean
        Private mStore As Store
        Private mOrder As List(Of DataRow)
        Private mOrderVersion As Integer = -1

        Protected Sub New(name As String, fileName As String, openAction As String, openOpt As Integer, useKnownFormat As String, userOpen As Boolean, userMode As Integer, [alias] As String, library As String, rename As String, commit As Boolean, setFilePositionAtOpen As Boolean, eof As Action)
            MyBase.New(name)
            Dim parts As String() = fileName.Split("/"c)
            mLibrary = If(parts.Length > 1, parts(0), "*LIBL").ToUpperInvariant()
            mFile = parts(parts.Length - 1).ToUpperInvariant()
            mMember = openAction
        End Sub

        Public Property MemberName As String
            Get
                Return mMember
            End Get
            Set(value As String)
                mMember = value
            End Set
        End Property

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return mOpen
            End Get
        End Property

        Public ReadOnly Property RecCount As Integer
            Get
                Return Rows().Count
            End Get
        End Property

        Public Sub Open(db As Database, mode As AccessMode, b1 As Boolean, b2 As Boolean, cursors As ServerCursors)
            Dim res As Char
            Open(db, mode, b1, b2, cursors, res)
            If res <> "0"c Then Throw New DataGateException()
        End Sub

        ''' <summary>Opens the file's data in the store; openResult is "1" when the database is not open.</summary>
        Public Sub Open(db As Database, mode As AccessMode, b1 As Boolean, b2 As Boolean, cursors As ServerCursors, ByRef openResult As Char)
            If db Is Nothing OrElse Not db.IsOpen Then
                openResult = "1"c
                Return
            End If
            Dim f As AdgTable = Buffer.Format("*FILE")
            Dim physical As String = f.Table.TableName.ToUpperInvariant()
            If physical.EndsWith("1") Then physical = physical.Substring(0, physical.Length - 1)
            Dim member As String = If(String.IsNullOrEmpty(mMember) OrElse mMember.Trim().ToUpperInvariant() = "*FIRST", "", "." & mMember.Trim().ToUpperInvariant())
            mStore = Store.Get(Path.Combine(ASNA.DataGate.Providers.DatabaseName.Home, "data", mLibrary, physical & member & ".xml"), f.Table)
            mKeyFields = KeyFields(f.Table)
            ' Only the first member keeps its keys unique: a member the program adds is a work
            ' list, such as a listing, where several records may share a key.
            mUniqueKey = (physical = mFile) AndAlso member = ""
            mMode = mode
            mOpen = True
            Position = 0
            Current = Nothing
            mOrderVersion = -1
            openResult = "0"c
        End Sub

        Public Overrides Sub Close()
            mOpen = False
        End Sub

        Protected Overrides Function CanChange() As Boolean
            Return mOpen AndAlso (mMode And AccessMode.RWCD) = AccessMode.RWCD
        End Function

        ''' <summary>The key field names, from the msprop:key schema of the format.</summary>
        Private Function KeyFields(t As DataTable) As String()
            Dim keyXml As String = TryCast(t.ExtendedProperties("key"), String)
            If keyXml Is Nothing Then keyXml = KeyFromXmlStr(t.TableName)
            If String.IsNullOrEmpty(keyXml) Then Return New String() {}
            Dim doc As New XmlDocument()
            doc.LoadXml(keyXml.Substring(keyXml.IndexOf("<xs:schema", StringComparison.Ordinal)))
            Dim ns As New XmlNamespaceManager(doc.NameTable)
            ns.AddNamespace("xs", "http://www.w3.org/2001/XMLSchema")
            Dim names As New List(Of String)
            For Each e As XmlElement In doc.SelectNodes("//xs:sequence/xs:element", ns)
                names.Add(e.GetAttribute("name"))
            Next
            Return names.ToArray()
        End Function

        Private Function KeyFromXmlStr(format As String) As String
            Dim fi = Buffer.GetType().GetField("xmlStr", Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.FlattenHierarchy)
            If fi Is Nothing Then Return Nothing
            Dim doc As New XmlDocument()
            doc.LoadXml(CStr(fi.GetValue(Nothing)).Substring(CStr(fi.GetValue(Nothing)).IndexOf("<xs:schema", StringComparison.Ordinal)))
            For Each e As XmlElement In doc.GetElementsByTagName("element", "http://www.w3.org/2001/XMLSchema")
                If e.GetAttribute("name") = format Then
                    Return e.GetAttribute("key", "urn:schemas-microsoft-com:xml-msprop")
                End If
            Next
            Return Nothing
        End Function

        Protected Overrides Function Rows() As IList(Of DataRow)
            If Not mOpen Then Throw New DataGateException("File " & mFile & " is not open.")
            mStore.Refresh()
            If mOrderVersion <> mStore.Version Then
                Dim last As DataRow = If(Position > 0 AndAlso mOrder IsNot Nothing AndAlso Position <= mOrder.Count, mOrder(Position - 1), Nothing)
                mOrder = New List(Of DataRow)
                For Each r As DataRow In mStore.Table.Rows
                    If r.RowState <> DataRowState.Deleted Then mOrder.Add(r)
                Next
                If mKeyFields.Length > 0 Then
                    ' A stable sort, so equal keys keep their arrival order.
                    Dim arrival As New Dictionary(Of DataRow, Integer)
                    For i As Integer = 0 To mOrder.Count - 1
                        arrival(mOrder(i)) = i
                    Next
                    mOrder.Sort(Function(a, b)
                                    Dim c As Integer = CompareKeys(a, b, mKeyFields.Length)
                                    Return If(c <> 0, c, arrival(a).CompareTo(arrival(b)))
                                End Function)
                End If
                If last IsNot Nothing AndAlso mOrder.Contains(last) Then Position = mOrder.IndexOf(last) + 1
                mOrderVersion = mStore.Version
            End If
            Return mOrder
        End Function

        Private Function CompareKeys(a As DataRow, b As DataRow, parts As Integer) As Integer
            For i As Integer = 0 To parts - 1
                Dim c As Integer = CompareValues(a(mKeyFields(i)), b(mKeyFields(i)))
                If c <> 0 Then Return c
            Next
            Return 0
        End Function

        Private Shared Function CompareValues(a As Object, b As Object) As Integer
            If a Is DBNull.Value Then a = Nothing
            If b Is DBNull.Value Then b = Nothing
            If TypeOf a Is String OrElse TypeOf b Is String Then
                Dim sa As String = Convert.ToString(a, CultureInfo.InvariantCulture).TrimEnd()
                Dim sb As String = Convert.ToString(b, CultureInfo.InvariantCulture).TrimEnd()
                Dim da, db As Decimal
                If Not (TypeOf a Is String AndAlso TypeOf b Is String) AndAlso
                   Decimal.TryParse(sa, NumberStyles.Any, CultureInfo.InvariantCulture, da) AndAlso
                   Decimal.TryParse(sb, NumberStyles.Any, CultureInfo.InvariantCulture, db) Then
                    Return da.CompareTo(db)
                End If
                Return String.CompareOrdinal(sa, sb)
            End If
            Return Convert.ToDecimal(If(a, 0D)).CompareTo(Convert.ToDecimal(If(b, 0D)))
        End Function

        Private Function CompareToKey(r As DataRow, key As AdgKeyTable) As Integer
            Dim parts As Integer = Math.Min(key.KeyPartCount, mKeyFields.Length)
            For i As Integer = 0 To parts - 1
                Dim c As Integer = CompareValues(r(mKeyFields(i)), key.Row(i))
                If c <> 0 Then Return c
            Next
            Return 0
        End Function

        Protected Overrides Function FindKey(key As AdgKeyTable, exact As Boolean) As Integer
            Dim list As IList(Of DataRow) = Rows()
            For i As Integer = 0 To list.Count - 1
                Dim c As Integer = CompareToKey(list(i), key)
                If c = 0 OrElse (c > 0 AndAlso Not exact) Then Return i
                If c > 0 Then Exit For
            Next
            Return -1
        End Function

        Public Sub Seek(format As String, key As AdgKeyTable, mode As Integer)
            Dim ind As Char
            Seek(format, key, mode, ind)
        End Sub

        ''' <summary>Mode 47 sets the position before the first record whose key is at least the key given; mode 5 at the start. The indicator is "1" when no such record stands.</summary>
        Public Sub Seek(format As String, key As AdgKeyTable, mode As Integer, ByRef ind As Char)
            Dim list As IList(Of DataRow) = Rows()
            Dim i As Integer = If(mode = 5, If(list.Count > 0, 0, -1), FindKey(key, False))
            Position = If(i < 0, list.Count, i)
            Current = Nothing
            ind = If(i < 0, "1"c, "0"c)
        End Sub

        Public Sub ReadEqualKey(format As String, key As AdgKeyTable, lock As Boolean, b As Boolean)
            Dim ind As Char
            ReadEqualKey(format, key, lock, b, ind)
        End Sub

        ''' <summary>Reads the next record if its key equals the key given, else sets end of file.</summary>
        Public Sub ReadEqualKey(format As String, key As AdgKeyTable, lock As Boolean, b As Boolean, ByRef ind As Char)
            Dim list As IList(Of DataRow) = Rows()
            Dim i As Integer = Position
            ReadAt(If(i < list.Count AndAlso CompareToKey(list(i), key) = 0, i, -1), format, ind)
        End Sub

        Public Sub DeleteByKey(format As String, key As AdgKeyTable)
            Dim ind As Char
            DeleteByKey(format, key, ind)
            If ind <> "0"c Then Throw New DataGateException()
        End Sub

        Public Sub DeleteByKey(format As String, key As AdgKeyTable, ByRef ind As Char)
            Dim i As Integer = If(CanChange(), FindKey(key, True), -1)
            If i >= 0 Then
                mStore.Table.Rows.Remove(Rows()(i))
                mStore.Changed()
            End If
            ind = If(i >= 0 AndAlso Save(), "0"c, "1"c)
        End Sub

        Protected Overrides Function RrnIndex(rrn As Integer) As Integer
            ' A relative record number counts in arrival order, whatever the key.
            If mStore Is Nothing OrElse rrn < 1 OrElse rrn > mStore.Table.Rows.Count Then Return -1
            Return Rows().IndexOf(mStore.Table.Rows(rrn - 1))
        End Function

        Protected Overrides Function AddRow(format As AdgTable) As Boolean
            If KeyTaken(format, Nothing) Then Return False
            Dim t As DataTable = mStore.Table
            Dim r As DataRow = t.NewRow()
            CopyInto(format, r)
            t.Rows.Add(r)
            mStore.Changed()
            Return True
        End Function

        Protected Overrides Function KeyTaken(f As AdgTable, self As DataRow) As Boolean
            If Not mUniqueKey OrElse mKeyFields.Length = 0 Then Return False
            Dim r As DataRow = mStore.Table.NewRow()
            CopyInto(f, r)
            For Each other As DataRow In Rows()
                If other IsNot self AndAlso CompareKeys(other, r, mKeyFields.Length) = 0 Then Return True
            Next
            Return False
        End Function

        Protected Overrides Sub CopyInto(f As AdgTable, row As DataRow)
            MyBase.CopyInto(f, row)
            For Each c As DataColumn In row.Table.Columns
                If TypeOf row(c) Is String Then row(c) = CStr(row(c)).TrimEnd()
            Next
        End Sub

        Protected Overrides Function Save() As Boolean
            If mStore IsNot Nothing Then mStore.Changed()
            Return mStore IsNot Nothing AndAlso mStore.Save()
        End Function

        ''' <summary>One physical file's records, shared by every file opened over it.</summary>
        Private Class Store
            Private Shared ReadOnly Stores As New Dictionary(Of String, Store)(StringComparer.OrdinalIgnoreCase)
            Public ReadOnly FilePath As String
            Public ReadOnly Table As DataTable
            Public Version As Integer
            Private mStamp As Date
            Private ReadOnly mPhysicalName As String

            Private Sub New(filePath As String, format As DataTable)
                Me.FilePath = filePath
                mPhysicalName = Path.GetFileNameWithoutExtension(filePath).Split("."c)(0)
                Table = New DataTable(format.TableName)
                AddColumns(format)
                Load()
            End Sub

            Public Shared Function [Get](filePath As String, format As DataTable) As Store
                Dim s As Store = Nothing
                SyncLock Stores
                    If Not Stores.TryGetValue(filePath, s) Then
                        s = New Store(filePath, format)
                        Stores(filePath) = s
                    End If
                End SyncLock
                s.AddColumns(format)
                s.Refresh()
                Return s
            End Function

            ''' <summary>Gives the table the format's fields with their types, so a number read from the file is a number.</summary>
            Private Sub AddColumns(format As DataTable)
                For Each c As DataColumn In format.Columns
                    If Not Table.Columns.Contains(c.ColumnName) Then Table.Columns.Add(c.ColumnName, c.DataType)
                Next
            End Sub

            ''' <summary>Reads the file again when it changed on disk since it was read or written.</summary>
            Public Sub Refresh()
                If File.Exists(FilePath) AndAlso File.GetLastWriteTimeUtc(FilePath) <> mStamp Then Load()
            End Sub

            Private Sub Load()
                Table.Rows.Clear()
                If File.Exists(FilePath) Then
                    Dim doc As New XmlDocument()
                    doc.Load(FilePath)
                    For Each rec As XmlNode In doc.DocumentElement.ChildNodes
                        If rec.NodeType <> XmlNodeType.Element Then Continue For
                        Dim r As DataRow = Table.NewRow()
                        For Each fld As XmlNode In rec.ChildNodes
                            If fld.NodeType <> XmlNodeType.Element Then Continue For
                            If Not Table.Columns.Contains(fld.LocalName) Then Table.Columns.Add(fld.LocalName, GetType(String))
                            Dim c As DataColumn = Table.Columns(fld.LocalName)
                            r(c) = If(c.DataType Is GetType(String), fld.InnerText, If(fld.InnerText.Trim() = "", 0D, ToColumn(fld.InnerText.Trim(), c)))
                        Next
                        Table.Rows.Add(r)
                    Next
                    mStamp = File.GetLastWriteTimeUtc(FilePath)
                End If
                Changed()
            End Sub

            Public Sub Changed()
                Version += 1
            End Sub

            Public Function Save() As Boolean
                Try
                    Directory.CreateDirectory(Path.GetDirectoryName(FilePath))
                    Table.AcceptChanges()
                    Dim ds As New DataSet(mPhysicalName)
                    Dim copy As DataTable = Table.Copy()
                    ds.Tables.Add(copy)
                    copy.WriteXml(FilePath)
                    ds.Tables.Remove(copy)
                    mStamp = File.GetLastWriteTimeUtc(FilePath)
                    Return True
                Catch ex As IOException
                    Return False
                End Try
            End Function
        End Class
    End Class

    ''' <summary>An in-memory table of its buffer's format, such as a grid's data source.</summary>
    Public Class MemoryFile
        Inherits RpgFile

        Protected Sub New(name As String)
            MyBase.New(name)
        End Sub

        Public ReadOnly Property DataSet As AdgDataSet
            Get
                Return Buffer
            End Get
        End Property

        Public ReadOnly Property RecCount As Integer
            Get
                Return Rows().Count
            End Get
        End Property

        Public ReadOnly Property SflRRN As Integer
            Get
                Return RecCount
            End Get
        End Property

        Public Sub Open()
            Position = 0
        End Sub

        Public Overrides Sub Close()
        End Sub

        Public Sub ClearFileData()
            For Each f As AdgTable In Buffer.Formats
                f.Table.Rows.Clear()
            Next
            Position = 0
        End Sub

        Protected Overrides Function Rows() As IList(Of DataRow)
            Dim list As New List(Of DataRow)
            For Each r As DataRow In Buffer.Format("*FILE").Table.Rows
                If r.RowState <> DataRowState.Deleted Then list.Add(r)
            Next
            Return list
        End Function

        Protected Overrides Function AddRow(format As AdgTable) As Boolean
            Dim r As DataRow = format.Table.NewRow()
            CopyInto(format, r)
            format.Table.Rows.Add(r)
            Return True
        End Function

        Protected Overrides Function Save() As Boolean
            Return True
        End Function
    End Class

End Namespace
