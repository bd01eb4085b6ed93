' Looks up bitmaps stored as embedded resources of this assembly. Every image property goes
' through one ResourceManager, which is built on first use for the resource set named
' Singletons.ImageResources and then reused. Each lookup passes the Culture value, so setting
' Culture before reading an image picks the localized version. Left as Nothing, lookups follow the
' current thread's UI culture.
Imports LabelInitializer
Namespace Global.Singletons
'''<summary>
'''A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
Friend Module ImageResources

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            ' The manager is built lazily and then reused by every later call, so all lookups
            ' share its cache of loaded resource sets.
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Singletons.ImageResources", _
                        GetType(ImageResources).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            ' Culture is read on each image lookup, so a change applies only to images fetched
            ' afterwards, not to bitmaps already returned.
            resourceCulture = value
        End Set
    End Property

    Friend ReadOnly Property ApexBackground() As System.Drawing.Bitmap
        Get
            ' If no resource has this name, the lookup yields Nothing and so does the property. An
            ' object of another type makes the CType cast throw InvalidCastException.
            Dim obj As Object = ResourceManager.GetObject("ApexBackground", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property apexrfidlogo() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("apexrfidlogo", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend ReadOnly Property BRIVIVIA_Healthcare_full_logo_copy() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("BRIVIVIA_Healthcare_full_logo_copy", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property
End Module
End Namespace
