Namespace PelsaTix
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.11.0.0")>  _
Friend NotInheritable Class Settings
    Inherits Global.System.Configuration.ApplicationSettingsBase
    
    <ASNA.VisualRPG.Runtime.DimArrayTypeAttribute(New Integer() {100}), ASNA.VisualRPG.Runtime.IndicatorTypeAttribute()>  _
    Protected indicators As Char()
    
    <ASNA.VisualRPG.Runtime.IndicatorTypeAttribute()>  _
    Protected indicator1 As Char
    
    <ASNA.VisualRPG.Runtime.IndicatorTypeAttribute()>  _
    Protected indicator2 As Char
    
    Private Shared defaultInstance As Settings
    
    Public Sub New()
        indicator1 = "0"c
        indicator2 = "0"c
        indicators = New Char(99) {}
        Dim index As Integer
        Do
            indicators(index) = "0"c
            index += 1
        Loop While index < 100
    End Sub
    
    Public Shared ReadOnly Property [Default]() As Settings
        Get
            Return defaultInstance
        End Get
    End Property
    
    Private Shared Sub InitializeDefaultInstance()
        defaultInstance = TryCast(Global.System.Configuration.SettingsBase.Synchronized(New Settings()), Settings)
    End Sub
    
    Shared Sub New()
        InitializeDefaultInstance()
    End Sub
End Class
End Namespace
