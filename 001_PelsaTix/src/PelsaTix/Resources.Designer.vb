Namespace PelsaTix
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Resources
        
        <ASNA.VisualRPG.Runtime.IndicatorTypeAttribute(), ASNA.VisualRPG.Runtime.DimArrayTypeAttribute(New Integer() {100})>  _
        Protected indicators As Char()
        
        <ASNA.VisualRPG.Runtime.IndicatorTypeAttribute()>  _
        Protected indicator1 As Char
        
        <ASNA.VisualRPG.Runtime.IndicatorTypeAttribute()>  _
        Protected indicator2 As Char
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            indicator1 = "0"c
            indicator2 = "0"c
            indicators = New Char(99) {}
            Dim index As Integer
            Do
                indicators(index) = "0"c
                index += 1
            Loop While index < 100
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("PelsaTix.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Private Shared Sub InitializeShared()
        End Sub
        
        Shared Sub New()
            InitializeShared()
        End Sub
    End Class
End Namespace
