'''<summary>
'''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Class OdsRes

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    Friend Sub New()
        MyBase.New()
    End Sub

    '''<summary>
    '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("cynedex.OdsRes", GetType(OdsRes).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    '''<summary>
    '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
    '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property

    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge ähnlich der hier dargestellten.
    '''</summary>
    Friend Shared ReadOnly Property Configurations2_accelerator_current_xml() As String
        Get
            Return ResourceManager.GetString("Configurations2\accelerator\current.xml", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge ähnlich der hier dargestellten.
    '''</summary>
    Friend Shared ReadOnly Property content_xml() As String
        Get
            Return ResourceManager.GetString("content.xml", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge ähnlich der hier dargestellten.
    '''</summary>
    Friend Shared ReadOnly Property manifest_rdf() As String
        Get
            Return ResourceManager.GetString("manifest.rdf", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge ähnlich der hier dargestellten.
    '''</summary>
    Friend Shared ReadOnly Property META_INF_manifest_xml() As String
        Get
            Return ResourceManager.GetString("META-INF\manifest.xml", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge ähnlich der hier dargestellten.
    '''</summary>
    Friend Shared ReadOnly Property meta_xml() As String
        Get
            Return ResourceManager.GetString("meta.xml", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge ähnlich der hier dargestellten.
    '''</summary>
    Friend Shared ReadOnly Property mimetype() As String
        Get
            Return ResourceManager.GetString("mimetype", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge ähnlich der hier dargestellten.
    '''</summary>
    Friend Shared ReadOnly Property settings_xml() As String
        Get
            Return ResourceManager.GetString("settings.xml", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge ähnlich der hier dargestellten.
    '''</summary>
    Friend Shared ReadOnly Property styles_xml() As String
        Get
            Return ResourceManager.GetString("styles.xml", resourceCulture)
        End Get
    End Property
End Class
