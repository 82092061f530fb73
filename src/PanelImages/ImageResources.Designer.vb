Imports selroTia
Namespace Global.PanelImages
    '''<summary>
    '''  様々なローカライズされた文字列などを検索するための、厳密に型指定されたリソース クラスです。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module ImageResources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCultureField As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  このクラスで使用されているキャッシュされた ResourceManager インスタンスを返します。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("selroTia.Resources", GetType(ImageResources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  厳密に型指定されたこのリソース クラスを使用して、すべての検索リソースに対し、
        '''  現在のスレッドの CurrentUICulture プロパティをオーバーライドします。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property ResourceCulture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCultureField
            End Get
            Set
                resourceCultureField = value
            End Set
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property AddTextDisable() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("addtext_disable", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property AddTextDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("addtext_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property AddTextHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("addtext_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property AddTextNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("addtext_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Byte[] に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property CursorCopy() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("CURSOR_COPY", resourceCultureField)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  System.Byte[] に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property CursorRotate() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("CURSOR_ROTATE", resourceCultureField)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property IconBatsu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_batsu", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property IconBikkuri() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_bikkuri", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property IconInfo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_info", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2CDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2C_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2CHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2C_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2CNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2C_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2CSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2C_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2LandscapeDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2Landscape_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2LandscapeHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2Landscape_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2LandscapeNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2Landscape_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2LandscapeSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2Landscape_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2NcDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2NC_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2NcHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2NC_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2NcNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2NC_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2NcSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2NC_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2NLandscapeDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2NLandscape_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2NLandscapeHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2NLandscape_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2NLandscapeNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2NLandscape_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2NLandscapeSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2NLandscape_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2NPortraitDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2NPortrait_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2NPortraitHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2NPortrait_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2NPortraitNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2NPortrait_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2NPortraitSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2NPortrait_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2PortraitDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2Portrait_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2PortraitHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2Portrait_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2PortraitNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2Portrait_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA2PortraitSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A2Portrait_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA3CDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A3C_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA3CHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A3C_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA3CNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A3C_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA3CSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A3C_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA3LandscapeDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A3Landscape_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA3LandscapeHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A3Landscape_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA3LandscapeNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A3Landscape_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA3LandscapeSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A3Landscape_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA3PortraitDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A3Portrait_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA3PortraitHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A3Portrait_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA3PortraitNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A3Portrait_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA3PortraitSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A3Portrait_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA4CDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A4C_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA4CHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A4C_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA4CNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A4C_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA4CSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A4C_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA4LandscapeDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A4Landscape_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA4LandscapeHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A4Landscape_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA4LandscapeNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A4Landscape_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA4LandscapeSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A4Landscape_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA4PortraitDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A4Portrait_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA4PortraitHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A4Portrait_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA4PortraitNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A4Portrait_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutA4PortraitSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_A4Portrait_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutB4CDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_B4C_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutB4CHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_B4C_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutB4CNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_B4C_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutB4CSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_B4C_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutB4LandscapeDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_B4Landscape_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutB4LandscapeHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_B4Landscape_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutB4LandscapeNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_B4Landscape_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutB4LandscapeSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_B4Landscape_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutB4PortraitDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_B4Portrait_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutB4PortraitHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_B4Portrait_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutB4PortraitNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_B4Portrait_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutB4PortraitSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_B4Portrait_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property LayoutBackground() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("layout_background", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property OldLayoutA4LandscapeHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("old_layout_A4Landscape_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property OldLayoutA4LandscapeNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("old_layout_A4Landscape_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property OldLayoutA4LandscapeSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("old_layout_A4Landscape_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property OldLayoutA4PortraitHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("old_layout_A4Portrait_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property OldLayoutA4PortraitNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("old_layout_A4Portrait_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property OldLayoutA4PortraitSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("old_layout_A4Portrait_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property OldLayoutBackground() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("old_layout_background", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property OldLayoutC21Hover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("old_layout_C21_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property OldLayoutC21Normal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("old_layout_C21_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property OldLayoutC21Selected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("old_layout_C21_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property PosAndSizeCloseHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PosAndSize_Close_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property PosAndSizeCloseNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PosAndSize_Close_Normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property PosAndSizeOpenHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PosAndSize_Open_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property PosAndSizeOpenNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PosAndSize_Open_Normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property PrintStartHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("printstart_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property PrintStartNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("printstart_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property Size2LDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_2L_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property Size2LHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_2L_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property Size2LNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_2L_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property Size2LSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_2L_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property Size3LDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_3L_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property Size3LHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_3L_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property Size3LNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_3L_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property Size3LSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_3L_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SizeLDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_L_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SizeLHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_L_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SizeLNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_L_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SizeLSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_L_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SizeMDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_M_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SizeMHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_M_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SizeMNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_M_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SizeMSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_M_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SizeSDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_S_down", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SizeSHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_S_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SizeSNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_S_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SizeSSelected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("size_S_selected", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SizeResetCheck() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sizereset_check", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaBackground() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_background", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaEditDisable() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_edit_disable", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaEditEditing() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_edit_editing", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaEditHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_edit_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaEditNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_edit_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaExportDisable() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_export_disable", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaExportHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_export_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaExportNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_export_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaHelpHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_help_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaHelpNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_help_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaMenushowHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_menushow_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaMenushowNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_menushow_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaNewHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_new_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaNewNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_new_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaOpenHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_open_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaOpenNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_open_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaPrintDisable() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_print_disable", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaPrintHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_print_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaPrintNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_print_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaRedoDisable() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_redo_disable", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaRedoHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_redo_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaRedoNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_redo_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaSaveDisable() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_save_disable", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaSaveHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_save_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaSaveNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_save_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaUndoDisable() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_undo_disable", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaUndoHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_undo_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property SousaUndoNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sousa_undo_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property ZoomMinusDisable() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zoom_minus_disable", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property ZoomMinusHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zoom_minus_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property ZoomMinusNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zoom_minus_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property ZoomPlusDisable() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zoom_plus_disable", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property ZoomPlusHover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zoom_plus_hover", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Bitmap に型指定されたローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property ZoomPlusNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zoom_plus_normal", resourceCultureField)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
