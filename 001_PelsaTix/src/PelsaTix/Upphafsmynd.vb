' A startup form that starts its indicator flags at "0" and keeps its font matched to the system
' icon-title font. The constructor clears the flags, builds the designer controls, sets the font
' and subscribes to system preference changes, and closing the form removes that subscription.
Namespace PelsaTix
Public Class Upphafsmynd
    'INDICATOR(S)'
    <ASNA.VisualRPG.Runtime.DimArrayTypeAttribute(New Integer() {100}), _
        ASNA.VisualRPG.Runtime.IndicatorTypeAttribute()> _
    Protected ind(99) As Char
    <ASNA.VisualRPG.Runtime.IndicatorTypeAttribute()> _
    Protected LR As Char = "0"c
    <ASNA.VisualRPG.Runtime.IndicatorTypeAttribute()> _
    Protected KL As Char = "0"c

    Public Sub New()
        ' Sets every slot, 0 through 99, to "0", the same value LR and KL start with.
        For i As Integer = 0 To 99
            ind(i) = "0"c
        Next

        amessage()

        ' This call is required by the designer.
        InitializeComponent()


        ' ADDED 2008.07.07
        Me.Font = SystemFonts.IconTitleFont
        ' The static system event keeps a reference to this form until FormClosing removes the
        ' handler.
        AddHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf Me.SystemEvents_UserPreferenceChanged

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
    End Sub
    ' ADDED 2008.07.07 - handles user preference changes (to use new font now set in system)
    Private Sub SystemEvents_UserPreferenceChanged(ByVal sender As Global.System.Object, ByVal e As Global.Microsoft.Win32.UserPreferenceChangedEventArgs)
        ' Only window-category changes reapply the font; other preference changes leave it
        ' unchanged.
        If e.Category = Microsoft.Win32.UserPreferenceCategory.Window Then
            Me.Font = SystemFonts.IconTitleFont
        End If
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        RemoveHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf Me.SystemEvents_UserPreferenceChanged
    End Sub

    Private Sub amessage()

    End Sub

End Class
End Namespace
