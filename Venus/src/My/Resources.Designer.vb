Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource module, for looking up localized strings, images, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this module.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Venus.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource module.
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

        Friend ReadOnly Property button_gray_bg_normal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("button_gray_bg_normal", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property button_gray_bg_press() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("button_gray_bg_press", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property button_light_purple_bg_normal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("button_light_purple_bg_normal", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property button_light_purple_bg_press() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("button_light_purple_bg_press", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property button_purple_bg_normal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("button_purple_bg_normal", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property button_purple_bg_press() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("button_purple_bg_press", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CIE1931_BG241_SIZE256() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CIE1931_BG241_SIZE256", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  256 decimal bytes, one per line: a CRC-16 lookup table.
        '''</summary>
        Friend ReadOnly Property CRCHI() As String
            Get
                Return ResourceManager.GetString("CRCHI", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  256 decimal bytes, one per line: a CRC-16 lookup table.
        '''</summary>
        Friend ReadOnly Property CRCLO() As String
            Get
                Return ResourceManager.GetString("CRCLO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Icon", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property menu_bar_bottom() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_bar_bottom", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property menu_bar_left() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_bar_left", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property menu_bar_right() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_bar_right", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property menu_bar_subitem_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_bar_subitem_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property menu_bar_subitem_checked_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_bar_subitem_checked_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property menu_bar_subitem_focus_checked_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_bar_subitem_focus_checked_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property menu_bar_top() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_bar_top", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RS232_connect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RS232_connect", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RS232_disconnect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RS232_disconnect", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property status_bg_bottom() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("status_bg_bottom", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property status_bg_middle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("status_bg_middle", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property status_bg_top() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("status_bg_top", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property status_div_line() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("status_div_line", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_Advance() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_Advance", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_Advance_click() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_Advance_click", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_bg_left() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_bg_left", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_bg_middle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_bg_middle", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_bg_right() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_bg_right", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_coverpage_bg_bottom() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_coverpage_bg_bottom", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_coverpage_bg_left() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_coverpage_bg_left", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_coverpage_bg_right() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_coverpage_bg_right", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_coverpage_bg_top() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_coverpage_bg_top", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_coverpage_bg_top_right() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_coverpage_bg_top_right", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_title_div_line() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_title_div_line", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_TV_Wall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_TV_Wall", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_TV_Wall_click() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_TV_Wall_click", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TVWall_item_Fail_normal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TVWall_item_Fail_normal", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TVWall_item_Fail_press() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TVWall_item_Fail_press", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TVWall_item_None_normal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TVWall_item_None_normal", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TVWall_item_None_press() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TVWall_item_None_press", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TVWall_item_Pass_normal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TVWall_item_Pass_normal", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TVWall_item_Pass_press() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TVWall_item_Pass_press", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wait_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wait_1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wait_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wait_2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wait_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wait_3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wait_4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wait_4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wait_5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wait_5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wait_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wait_6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wait_7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wait_7", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wait_8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wait_8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property waiting_bg_left_bottom() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("waiting_bg_left_bottom", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property waiting_bg_left_middle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("waiting_bg_left_middle", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property waiting_bg_left_top() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("waiting_bg_left_top", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property waiting_bg_middle_bottom() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("waiting_bg_middle_bottom", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property waiting_bg_middle_top() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("waiting_bg_middle_top", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property waiting_bg_right_bottom() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("waiting_bg_right_bottom", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property waiting_bg_right_middle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("waiting_bg_right_middle", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property waiting_bg_right_top() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("waiting_bg_right_top", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
