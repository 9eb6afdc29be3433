Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ThumbDeskInstaller.Resources", GetType(Resources).Assembly)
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
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property e() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("e", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property e999() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("e999", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_avi() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_avi", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_bat() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_bat", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_dat() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_dat", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_dll() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_dll", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_doc() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_doc", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_document() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_document", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_docx() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_docx", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_exe0() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_exe0", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_folder() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_folder", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_font() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_font", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_help() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_help", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_htm() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_htm", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_html() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_html", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_ico0() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_ico0", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_inf() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_inf", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_ini() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_ini", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_jpeg() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_jpeg", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_jpg() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_jpg", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_m4a() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_m4a", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_m4v() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_m4v", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_mp3() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_mp3", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_mp4() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_mp4", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_mpeg() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_mpeg", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_msi() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_msi", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_mus() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_mus", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_odt() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_odt", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_php() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_php", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_png0() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_png0", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_tiff() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_tiff", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_txt() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_txt", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_vcf() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_vcf", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_vcsf() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_vcsf", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_vid() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_vid", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_wav() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_wav", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_wma() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_wma", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_wmv() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_wmv", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_xml() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_xml", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ft_zip() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ft_zip", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PortableDesktop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PortableDesktop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property th_Menu() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("th_Menu", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property th_Menu_Item() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("th_Menu_Item", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property th_Start() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("th_Start", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property th_Start_click() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("th_Start_click", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property th_Start_mouseover() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("th_Start_mouseover", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property th_Taskbar() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("th_Taskbar", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property th_Taskbar_Item() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("th_Taskbar_Item", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property th_Taskbar_Item___click() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("th_Taskbar_Item___click", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property th_Taskbar_Item___mouseover() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("th_Taskbar_Item___mouseover", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property thumbdesk() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("thumbdesk", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte().
        '''</summary>
        Friend ReadOnly Property ThumbDesk1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ThumbDesk1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
    End Module
End Namespace
