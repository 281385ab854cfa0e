Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("VipCardResDll.Resources", GetType(Resources).Assembly)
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
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 0.
        '''</summary>
        Friend ReadOnly Property AgentID() As String
            Get
                Return ResourceManager.GetString("AgentID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 代理中文全称.
        '''</summary>
        Friend ReadOnly Property AgentMidTitle() As String
            Get
                Return ResourceManager.GetString("AgentMidTitle", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 代理商名称.
        '''</summary>
        Friend ReadOnly Property AgentName() As String
            Get
                Return ResourceManager.GetString("AgentName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 代理商电话.
        '''</summary>
        Friend ReadOnly Property AgentPhoneNo() As String
            Get
                Return ResourceManager.GetString("AgentPhoneNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to  代理商网址.
        '''</summary>
        Friend ReadOnly Property AgentURL() As String
            Get
                Return ResourceManager.GetString("AgentURL", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend ReadOnly Property AllowChangeAccountNo() As String
            Get
                Return ResourceManager.GetString("AllowChangeAccountNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LeftTitleImg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LeftTitleImg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LoginBack() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LoginBack", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LoginBackInternet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LoginBackInternet", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property LtdBig() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("LtdBig", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property LtdMid() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("LtdMid", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property LtdSmall() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("LtdSmall", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property LtdTitle() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("LtdTitle", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MiddleTitleImg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MiddleTitleImg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property RegAccountNo() As String
            Get
                Return ResourceManager.GetString("RegAccountNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property VersionName() As String
            Get
                Return ResourceManager.GetString("VersionName", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
