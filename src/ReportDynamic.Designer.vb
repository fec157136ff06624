<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Class ReportDynamic

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    Friend Sub New()
        MyBase.New()
    End Sub

    '<summary>
    '  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
    '</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                resourceMan = New Global.System.Resources.ResourceManager("cynedex.ReportDynamic", GetType(ReportDynamic).Assembly)
            End If
            Return resourceMan
        End Get
    End Property

    '<summary>
    '  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
    '  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
    '</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property

    Friend Shared ReadOnly Property DynamicFoot() As String
        Get
            Return ResourceManager.GetString("DynamicFoot", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property DynamicHead() As String
        Get
            Return ResourceManager.GetString("DynamicHead", resourceCulture)
        End Get
    End Property

End Class
