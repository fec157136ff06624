Option Strict On
Option Explicit On

Imports System


'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Friend Class Bitmaps
    
    Private Shared resourceMan As Global.System.Resources.ResourceManager
    
    Private Shared resourceCulture As Global.System.Globalization.CultureInfo
    
    Friend Sub New()
        MyBase.New
    End Sub
    
    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("cynedex.Bitmaps", GetType(Bitmaps).Assembly)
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
    
    Friend Shared ReadOnly Property Down32x32() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Down32x32", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property NewRight20x20() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("NewRight20x20", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property NewRightTransaction20x20() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("NewRightTransaction20x20", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Page1_20x20() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Page1_20x20", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Page1_red20x20() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Page1_red20x20", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Page2_20x20() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Page2_20x20", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Page2_red20x20() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Page2_red20x20", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Page3_20x20() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Page3_20x20", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Page3_red20x20() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Page3_red20x20", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Page4_20x20() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Page4_20x20", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Page4_red20x20() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Page4_red20x20", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Page6_20x20() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Page6_20x20", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Page6_red20x20() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Page6_red20x20", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Page8_20x20() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Page8_20x20", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Page8_red20x20() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Page8_red20x20", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Up32x32() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Up32x32", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
End Class
