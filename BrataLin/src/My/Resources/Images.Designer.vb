Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class Images

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("BrataLin.Images", GetType(Images).Assembly)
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
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property button() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("button", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property buttondown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("buttondown", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property green_01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("green_01", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property green_02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("green_02", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property green_03() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("green_03", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property green_04() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("green_04", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property green_05() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("green_05", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property green_06() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("green_06", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property green_07() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("green_07", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property green_08() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("green_08", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property green_09() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("green_09", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property green_10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("green_10", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property green_11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("green_11", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property green_12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("green_12", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property green_13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("green_13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property In_Mix_Button_Down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("In_Mix_Button_Down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property In_Mix_Button_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("In_Mix_Button_Up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___1___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___1___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___1___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___1___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___2___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___2___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___2___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___2___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___3___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___3___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___3___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___3___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___4___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___4___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___4___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___4___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___5___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___5___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___5___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___5___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___6___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___6___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___6___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___6___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___7___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___7___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___7___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___7___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___8___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___8___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___8___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___8___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___comp___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___comp___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___comp___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___comp___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___dly___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___dly___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___dly___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___dly___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___eq___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___eq___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___eq___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___eq___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___fbx___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___fbx___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___fbx___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___fbx___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___mute___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___mute___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___mute___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___mute___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___pol___neg___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___pol___neg___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT___pol___pos___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT___pol___pos___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_1_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_1_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_1_downeq() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_1_downeq", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_1_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_1_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_1_up_copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_1_up_copy", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_2_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_2_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_2_downeq() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_2_downeq", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_2_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_2_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_2_up_copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_2_up_copy", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_3_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_3_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_3_downeq() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_3_downeq", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_3_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_3_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_3_up_copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_3_up_copy", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_4_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_4_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_4_downeq() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_4_downeq", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_4_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_4_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_4_up_copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_4_up_copy", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_5_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_5_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_5_downeq() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_5_downeq", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_5_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_5_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_5_up_copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_5_up_copy", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_6_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_6_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_6_downeq() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_6_downeq", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_6_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_6_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_6_up_copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_6_up_copy", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_7_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_7_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_7_downeq() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_7_downeq", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_7_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_7_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_7_up_copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_7_up_copy", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_8_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_8_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_8_downeq() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_8_downeq", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_8_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_8_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_8_up_copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_8_up_copy", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT_pol_neg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT_pol_neg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_pol_neg_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_pol_neg_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_pol_neg_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_pol_neg_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT_pol_neg1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT_pol_neg1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT_pol_neg2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT_pol_neg2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property INPUT_pol_plus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUT_pol_plus", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_pos_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_pos_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property input_pos_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("input_pos_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property inputmixergrey() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("inputmixergrey", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property inputmixergrey1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("inputmixergrey1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property knoblight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("knoblight", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property matrix_mute_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("matrix_mute_off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property matrix_mute_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("matrix_mute_on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property matrix_out_strip_bg_light() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("matrix_out_strip_bg_light", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property matrix_strip_bg_light() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("matrix_strip_bg_light", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property MeterOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MeterOff", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property mixstrip_new_light() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mixstrip_new_light", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property mixstrip_out_new_light() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mixstrip_out_new_light", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property mute_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mute_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property mute_up_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mute_up_off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Out_Mix_Button_Down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Out_Mix_Button_Down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Out_Mix_Button_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Out_Mix_Button_Up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___1___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___1___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___1___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___1___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___2___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___2___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___2___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___2___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___3___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___3___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___3___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___3___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___4___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___4___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___4___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___4___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___5___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___5___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___5___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___5___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___6___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___6___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___6___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___6___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___7___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___7___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___7___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___7___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___8___off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___8___off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___8___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___8___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___pol___neg___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___pol___neg___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OUTPUT___pol___pos___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OUTPUT___pol___pos___on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_1_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_1_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_1_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_1_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_2_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_2_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_2_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_2_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_3_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_3_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_3_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_3_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_4_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_4_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_4_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_4_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_5_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_5_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_5_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_5_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_6_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_6_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_6_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_6_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_7_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_7_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_7_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_7_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_8_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_8_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_8_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_8_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_pol_neg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_pol_neg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_pol_neg_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_pol_neg_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_pol_neg2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_pol_neg2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_pol_plus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_pol_plus", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_pol_pos_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_pol_pos_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output_up", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output1_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output1_off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output1_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output1_on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output2_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output2_off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output2_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output2_on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output3_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output3_off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output3_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output3_on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output4_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output4_off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output4_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output4_on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output5_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output5_off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output5_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output5_on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output6_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output6_off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output6_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output6_on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output7_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output7_off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output7_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output7_on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output8_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output8_off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property output8_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("output8_on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("red", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property sliderknob() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sliderknob", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property tray_light_full() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tray_light_full", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property TrayDark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TrayDark", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property TrayLight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TrayLight", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property traynewdark2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("traynewdark2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property yellow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("yellow", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
