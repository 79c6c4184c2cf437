Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DaltaTo.Resources", GetType(Resources).Assembly)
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
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _000_Client_logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_000_Client_logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _000_ica_combo_vista_all() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_000_ica_combo_vista_all", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _000_Ica_fr1_combo() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_000_Ica_fr1_combo", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _000_Ica_fr2_combo() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_000_Ica_fr2_combo", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _000_Ica_fr3_combo() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_000_Ica_fr3_combo", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _000_Ica_fr4_combo() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_000_Ica_fr4_combo", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _000_Ica_fr5_combo() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_000_Ica_fr5_combo", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _000_Ica_fr6_combo() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_000_Ica_fr6_combo", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _000_IcaFolder_h256_256() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_000_IcaFolder_h256_256", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _000_IcaFolder_h256_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_000_IcaFolder_h256_48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _000_IcaNotepad_h32bit_256() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_000_IcaNotepad_h32bit_256", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _000_IcaNotepad_h32bit_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_000_IcaNotepad_h32bit_48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _000_info_Combo_all() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_000_info_Combo_all", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _000_XenDesktop_Combo_All() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_000_XenDesktop_Combo_All", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _005_ChangeFarm_Combo_all() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_005_ChangeFarm_Combo_all", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _005_CopyPolicy_Combo_all() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_005_CopyPolicy_Combo_all", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _005_CreateNewPolicy_combo_all() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_005_CreateNewPolicy_combo_all", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _005_DashboardWatch_Combo_all() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_005_DashboardWatch_Combo_all", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _005_DoubleEastArrow_Combo_all() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_005_DoubleEastArrow_Combo_all", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _005_DoubleWestArrow_Combo_all() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_005_DoubleWestArrow_Combo_all", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _005_FarmMgmt_Combo_all() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_005_FarmMgmt_Combo_all", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _005_IRIS_Log_Manager_combo_all() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_005_IRIS_Log_Manager_combo_all", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property _005_PSE_Active_Session_combo_all() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("_005_PSE_Active_Session_combo_all", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _015_sidebar_493X312_96DPI_24bit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_015_sidebar_493X312_96DPI_24bit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property concentr_114() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("concentr_114", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property OUFolder() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("OUFolder", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property OURoot() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("OURoot", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
