Imports System.IO
Imports System.Reflection
Imports System.Xml.Linq

' The tests share the Globals and the data-store folder, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What the tests share: a fresh data store, data files, the forms' private parts and the modal dialogs.</summary>
Public Module Support

    Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static

    ''' <summary>A fresh data store whose database name points at this machine, with Globals.ValneroDB opened on it.</summary>
    Public Function NewStore() As String
        Dim home As String = Path.Combine(Path.GetTempPath(), "ibuasyn-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(home)
        Environment.SetEnvironmentVariable("DATAGATE_HOME", home)
        PelsaTix.Globals.xgblTimerTimi2 = 1800000

        ASNA.DataGate.Providers.DatabaseName.Add("*PUBLIC/VALNERO-WinServer", "localhost")
        PelsaTix.Globals.ValneroDB.Open(PelsaTix.Globals.ErrorIndicator)
        Return home
    End Function

    Public Function DataPath(library As String, file As String) As String
        Return Path.Combine(Environment.GetEnvironmentVariable("DATAGATE_HOME"), "data", library, file & ".xml")
    End Function

    ''' <summary>Writes a data file by hand; each record is "FIELD=value|FIELD=value".</summary>
    Public Sub WriteData(library As String, file As String, format As String, ParamArray records As String())
        Dim root As New XElement(file)
        For Each rec As String In records
            Dim e As New XElement(format)
            For Each pair As String In rec.Split("|"c)
                Dim i As Integer = pair.IndexOf("="c)
                e.Add(New XElement(pair.Substring(0, i), pair.Substring(i + 1)))
            Next
            root.Add(e)
        Next
        Directory.CreateDirectory(Path.GetDirectoryName(DataPath(library, file)))
        root.Save(DataPath(library, file))
    End Sub

    ''' <summary>The records of a data file, each as "FIELD=value|…" of the fields named, trailing blanks dropped.</summary>
    Public Function ReadData(library As String, file As String, ParamArray fields As String()) As List(Of String)
        Dim list As New List(Of String)
        If Not System.IO.File.Exists(DataPath(library, file)) Then Return list
        For Each e As XElement In XDocument.Load(DataPath(library, file)).Root.Elements()
            list.Add(String.Join("|", Array.ConvertAll(fields, Function(f) f & "=" & CStr(e.Element(f)).TrimEnd())))
        Next
        Return list
    End Function

    ''' <summary>A private control, field or property of a form.</summary>
    Public Function Member(Of T)(target As Object, name As String) As T
        Dim type As Type = target.GetType()
        Do While type IsNot Nothing
            Dim p As PropertyInfo = type.GetProperty(name, Flags Or BindingFlags.DeclaredOnly)
            If p IsNot Nothing AndAlso p.GetIndexParameters().Length = 0 Then Return CType(p.GetValue(target), T)
            Dim f As FieldInfo = type.GetField(name, Flags Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return CType(f.GetValue(target), T)
            type = type.BaseType
        Loop
        Throw New MissingMemberException(target.GetType().Name, name)
    End Function

    Public Sub SetMember(target As Object, name As String, value As Object)
        Dim f As FieldInfo = target.GetType().GetField(name, Flags)
        f.SetValue(target, value)
    End Sub

    ''' <summary>Calls a private method of a form.</summary>
    Public Function CallPrivate(target As Object, name As String, ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(name, Flags).Invoke(target, args)
    End Function

    ''' <summary>The rows of a grid, each as its visible cells joined with "|", trailing blanks dropped.</summary>
    Public Function GridRows(grid As DataGridView) As List(Of String)
        Dim list As New List(Of String)
        For Each r As DataGridViewRow In grid.Rows
            If r.IsNewRow Then Continue For
            Dim cells As New List(Of String)
            For Each c As DataGridViewCell In r.Cells
                If c.OwningColumn.Visible Then cells.Add(Convert.ToString(c.FormattedValue).Trim())
            Next
            list.Add(String.Join("|", cells))
        Next
        Return list
    End Function

    ''' <summary>The sheet of the last Excel application made.</summary>
    Public Function Sheet() As Microsoft.Office.Interop.Excel.Worksheet
        Return DirectCast(Microsoft.Office.Interop.Excel.Application.Instances.Last().Workbooks(1).Sheets(1), Microsoft.Office.Interop.Excel.Worksheet)
    End Function

    ''' <summary>Closes the window of every sheet the exports showed.</summary>
    Public Sub CloseExcel()
        For Each app In Microsoft.Office.Interop.Excel.Application.Instances
            For Each book As Microsoft.Office.Interop.Excel.Workbook In app.Workbooks
                For Each ws As Microsoft.Office.Interop.Excel.Worksheet In book.Sheets
                    ws.ViewWindow?.Close()
                Next
            Next
        Next
    End Sub

    ''' <summary>Shows a form modelessly and lets its Load run.</summary>
    Public Function Shown(Of T As Form)(f As T) As T
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Answers every modal dialog that opens while it lives: a message box is answered with the
    ''' button named and its text kept in Texts; any other modal form is handed to OnForm.
    ''' </summary>
    Public Class Dialogs
        Implements IDisposable

        Public ReadOnly Texts As New List(Of String)
        Public Answer As String
        Public OnForm As Action(Of Form)
        Private ReadOnly mTimer As New Timer() With {.Interval = 100}
        Private ReadOnly mSeen As New HashSet(Of Form)

        Public Sub New(Optional answer As String = "OK", Optional onForm As Action(Of Form) = Nothing)
            Me.Answer = answer
            Me.OnForm = onForm
            AddHandler mTimer.Tick, AddressOf Tick
            mTimer.Start()
        End Sub

        Private Sub Tick(sender As Object, e As EventArgs)
            For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                If Not f.Modal OrElse mSeen.Contains(f) Then Continue For
                mSeen.Add(f)
                If f.GetType().Name.Contains("MessageBox") Then
                    Dim text As String = f.Text
                    For Each fi As FieldInfo In f.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance)
                        If fi.FieldType Is GetType(String) Then text &= vbLf & CStr(fi.GetValue(f))
                    Next
                    Texts.Add(text)
                    For Each b As Control In f.Controls
                        If TypeOf b Is Button AndAlso b.Text.Replace("&", "") = Answer Then DirectCast(b, Button).PerformClick() : Exit For
                    Next
                    If f.Visible Then f.Close()
                ElseIf OnForm IsNot Nothing Then
                    OnForm(f)
                End If
            Next
        End Sub

        Public Function AllText() As String
            Return String.Join(vbLf, Texts)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            mTimer.Stop()
            mTimer.Dispose()
        End Sub
    End Class

End Module
