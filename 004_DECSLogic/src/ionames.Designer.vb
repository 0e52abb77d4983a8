'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Friend Class ionames

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    Friend Sub New()
        MyBase.New()
    End Sub

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DECSLogic.ionames", GetType(ionames).Assembly)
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

    Friend Shared ReadOnly Property INPUT_1() As String
        Get
            Return ResourceManager.GetString("INPUT.1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_10() As String
        Get
            Return ResourceManager.GetString("INPUT.10", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_11() As String
        Get
            Return ResourceManager.GetString("INPUT.11", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_12() As String
        Get
            Return ResourceManager.GetString("INPUT.12", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_13() As String
        Get
            Return ResourceManager.GetString("INPUT.13", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_14() As String
        Get
            Return ResourceManager.GetString("INPUT.14", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_15() As String
        Get
            Return ResourceManager.GetString("INPUT.15", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_16() As String
        Get
            Return ResourceManager.GetString("INPUT.16", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_17() As String
        Get
            Return ResourceManager.GetString("INPUT.17", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_18() As String
        Get
            Return ResourceManager.GetString("INPUT.18", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_19() As String
        Get
            Return ResourceManager.GetString("INPUT.19", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_2() As String
        Get
            Return ResourceManager.GetString("INPUT.2", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_20() As String
        Get
            Return ResourceManager.GetString("INPUT.20", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_21() As String
        Get
            Return ResourceManager.GetString("INPUT.21", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_22() As String
        Get
            Return ResourceManager.GetString("INPUT.22", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_23() As String
        Get
            Return ResourceManager.GetString("INPUT.23", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_24() As String
        Get
            Return ResourceManager.GetString("INPUT.24", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_25() As String
        Get
            Return ResourceManager.GetString("INPUT.25", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_26() As String
        Get
            Return ResourceManager.GetString("INPUT.26", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_27() As String
        Get
            Return ResourceManager.GetString("INPUT.27", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_28() As String
        Get
            Return ResourceManager.GetString("INPUT.28", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_29() As String
        Get
            Return ResourceManager.GetString("INPUT.29", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_3() As String
        Get
            Return ResourceManager.GetString("INPUT.3", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_30() As String
        Get
            Return ResourceManager.GetString("INPUT.30", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_31() As String
        Get
            Return ResourceManager.GetString("INPUT.31", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_32() As String
        Get
            Return ResourceManager.GetString("INPUT.32", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_33() As String
        Get
            Return ResourceManager.GetString("INPUT.33", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_34() As String
        Get
            Return ResourceManager.GetString("INPUT.34", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_35() As String
        Get
            Return ResourceManager.GetString("INPUT.35", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_36() As String
        Get
            Return ResourceManager.GetString("INPUT.36", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_37() As String
        Get
            Return ResourceManager.GetString("INPUT.37", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_38() As String
        Get
            Return ResourceManager.GetString("INPUT.38", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_39() As String
        Get
            Return ResourceManager.GetString("INPUT.39", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_4() As String
        Get
            Return ResourceManager.GetString("INPUT.4", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_40() As String
        Get
            Return ResourceManager.GetString("INPUT.40", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_41() As String
        Get
            Return ResourceManager.GetString("INPUT.41", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_42() As String
        Get
            Return ResourceManager.GetString("INPUT.42", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_43() As String
        Get
            Return ResourceManager.GetString("INPUT.43", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_44() As String
        Get
            Return ResourceManager.GetString("INPUT.44", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_45() As String
        Get
            Return ResourceManager.GetString("INPUT.45", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_46() As String
        Get
            Return ResourceManager.GetString("INPUT.46", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_47() As String
        Get
            Return ResourceManager.GetString("INPUT.47", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_48() As String
        Get
            Return ResourceManager.GetString("INPUT.48", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_49() As String
        Get
            Return ResourceManager.GetString("INPUT.49", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_5() As String
        Get
            Return ResourceManager.GetString("INPUT.5", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_50() As String
        Get
            Return ResourceManager.GetString("INPUT.50", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_51() As String
        Get
            Return ResourceManager.GetString("INPUT.51", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_52() As String
        Get
            Return ResourceManager.GetString("INPUT.52", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_53() As String
        Get
            Return ResourceManager.GetString("INPUT.53", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_54() As String
        Get
            Return ResourceManager.GetString("INPUT.54", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_55() As String
        Get
            Return ResourceManager.GetString("INPUT.55", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_56() As String
        Get
            Return ResourceManager.GetString("INPUT.56", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_57() As String
        Get
            Return ResourceManager.GetString("INPUT.57", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_58() As String
        Get
            Return ResourceManager.GetString("INPUT.58", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_59() As String
        Get
            Return ResourceManager.GetString("INPUT.59", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_6() As String
        Get
            Return ResourceManager.GetString("INPUT.6", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_60() As String
        Get
            Return ResourceManager.GetString("INPUT.60", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_61() As String
        Get
            Return ResourceManager.GetString("INPUT.61", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_62() As String
        Get
            Return ResourceManager.GetString("INPUT.62", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_63() As String
        Get
            Return ResourceManager.GetString("INPUT.63", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_64() As String
        Get
            Return ResourceManager.GetString("INPUT.64", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_65() As String
        Get
            Return ResourceManager.GetString("INPUT.65", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_66() As String
        Get
            Return ResourceManager.GetString("INPUT.66", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_67() As String
        Get
            Return ResourceManager.GetString("INPUT.67", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_68() As String
        Get
            Return ResourceManager.GetString("INPUT.68", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_7() As String
        Get
            Return ResourceManager.GetString("INPUT.7", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_700() As String
        Get
            Return ResourceManager.GetString("INPUT.700", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_701() As String
        Get
            Return ResourceManager.GetString("INPUT.701", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_702() As String
        Get
            Return ResourceManager.GetString("INPUT.702", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_703() As String
        Get
            Return ResourceManager.GetString("INPUT.703", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_704() As String
        Get
            Return ResourceManager.GetString("INPUT.704", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_705() As String
        Get
            Return ResourceManager.GetString("INPUT.705", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_706() As String
        Get
            Return ResourceManager.GetString("INPUT.706", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_707() As String
        Get
            Return ResourceManager.GetString("INPUT.707", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_708() As String
        Get
            Return ResourceManager.GetString("INPUT.708", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_709() As String
        Get
            Return ResourceManager.GetString("INPUT.709", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_8() As String
        Get
            Return ResourceManager.GetString("INPUT.8", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_800() As String
        Get
            Return ResourceManager.GetString("INPUT.800", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_801() As String
        Get
            Return ResourceManager.GetString("INPUT.801", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_802() As String
        Get
            Return ResourceManager.GetString("INPUT.802", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_803() As String
        Get
            Return ResourceManager.GetString("INPUT.803", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_804() As String
        Get
            Return ResourceManager.GetString("INPUT.804", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_805() As String
        Get
            Return ResourceManager.GetString("INPUT.805", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_806() As String
        Get
            Return ResourceManager.GetString("INPUT.806", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_807() As String
        Get
            Return ResourceManager.GetString("INPUT.807", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_808() As String
        Get
            Return ResourceManager.GetString("INPUT.808", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_809() As String
        Get
            Return ResourceManager.GetString("INPUT.809", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property INPUT_9() As String
        Get
            Return ResourceManager.GetString("INPUT.9", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_1() As String
        Get
            Return ResourceManager.GetString("OUTPUT.1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_10() As String
        Get
            Return ResourceManager.GetString("OUTPUT.10", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_101() As String
        Get
            Return ResourceManager.GetString("OUTPUT.101", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_102() As String
        Get
            Return ResourceManager.GetString("OUTPUT.102", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_103() As String
        Get
            Return ResourceManager.GetString("OUTPUT.103", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_104() As String
        Get
            Return ResourceManager.GetString("OUTPUT.104", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_105() As String
        Get
            Return ResourceManager.GetString("OUTPUT.105", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_106() As String
        Get
            Return ResourceManager.GetString("OUTPUT.106", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_107() As String
        Get
            Return ResourceManager.GetString("OUTPUT.107", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_108() As String
        Get
            Return ResourceManager.GetString("OUTPUT.108", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_109() As String
        Get
            Return ResourceManager.GetString("OUTPUT.109", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_11() As String
        Get
            Return ResourceManager.GetString("OUTPUT.11", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_12() As String
        Get
            Return ResourceManager.GetString("OUTPUT.12", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_13() As String
        Get
            Return ResourceManager.GetString("OUTPUT.13", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_14() As String
        Get
            Return ResourceManager.GetString("OUTPUT.14", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_15() As String
        Get
            Return ResourceManager.GetString("OUTPUT.15", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_16() As String
        Get
            Return ResourceManager.GetString("OUTPUT.16", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_17() As String
        Get
            Return ResourceManager.GetString("OUTPUT.17", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_18() As String
        Get
            Return ResourceManager.GetString("OUTPUT.18", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_19() As String
        Get
            Return ResourceManager.GetString("OUTPUT.19", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_2() As String
        Get
            Return ResourceManager.GetString("OUTPUT.2", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_20() As String
        Get
            Return ResourceManager.GetString("OUTPUT.20", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_21() As String
        Get
            Return ResourceManager.GetString("OUTPUT.21", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_22() As String
        Get
            Return ResourceManager.GetString("OUTPUT.22", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_23() As String
        Get
            Return ResourceManager.GetString("OUTPUT.23", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_24() As String
        Get
            Return ResourceManager.GetString("OUTPUT.24", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_25() As String
        Get
            Return ResourceManager.GetString("OUTPUT.25", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_26() As String
        Get
            Return ResourceManager.GetString("OUTPUT.26", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_27() As String
        Get
            Return ResourceManager.GetString("OUTPUT.27", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_28() As String
        Get
            Return ResourceManager.GetString("OUTPUT.28", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_29() As String
        Get
            Return ResourceManager.GetString("OUTPUT.29", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_3() As String
        Get
            Return ResourceManager.GetString("OUTPUT.3", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_30() As String
        Get
            Return ResourceManager.GetString("OUTPUT.30", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_31() As String
        Get
            Return ResourceManager.GetString("OUTPUT.31", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_32() As String
        Get
            Return ResourceManager.GetString("OUTPUT.32", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_33() As String
        Get
            Return ResourceManager.GetString("OUTPUT.33", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_34() As String
        Get
            Return ResourceManager.GetString("OUTPUT.34", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_35() As String
        Get
            Return ResourceManager.GetString("OUTPUT.35", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_36() As String
        Get
            Return ResourceManager.GetString("OUTPUT.36", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_37() As String
        Get
            Return ResourceManager.GetString("OUTPUT.37", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_38() As String
        Get
            Return ResourceManager.GetString("OUTPUT.38", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_39() As String
        Get
            Return ResourceManager.GetString("OUTPUT.39", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_4() As String
        Get
            Return ResourceManager.GetString("OUTPUT.4", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_40() As String
        Get
            Return ResourceManager.GetString("OUTPUT.40", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_41() As String
        Get
            Return ResourceManager.GetString("OUTPUT.41", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_42() As String
        Get
            Return ResourceManager.GetString("OUTPUT.42", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_43() As String
        Get
            Return ResourceManager.GetString("OUTPUT.43", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_44() As String
        Get
            Return ResourceManager.GetString("OUTPUT.44", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_45() As String
        Get
            Return ResourceManager.GetString("OUTPUT.45", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_46() As String
        Get
            Return ResourceManager.GetString("OUTPUT.46", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_47() As String
        Get
            Return ResourceManager.GetString("OUTPUT.47", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_48() As String
        Get
            Return ResourceManager.GetString("OUTPUT.48", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_49() As String
        Get
            Return ResourceManager.GetString("OUTPUT.49", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_5() As String
        Get
            Return ResourceManager.GetString("OUTPUT.5", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_50() As String
        Get
            Return ResourceManager.GetString("OUTPUT.50", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_51() As String
        Get
            Return ResourceManager.GetString("OUTPUT.51", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_52() As String
        Get
            Return ResourceManager.GetString("OUTPUT.52", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_53() As String
        Get
            Return ResourceManager.GetString("OUTPUT.53", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_54() As String
        Get
            Return ResourceManager.GetString("OUTPUT.54", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_55() As String
        Get
            Return ResourceManager.GetString("OUTPUT.55", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_56() As String
        Get
            Return ResourceManager.GetString("OUTPUT.56", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_57() As String
        Get
            Return ResourceManager.GetString("OUTPUT.57", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_58() As String
        Get
            Return ResourceManager.GetString("OUTPUT.58", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_59() As String
        Get
            Return ResourceManager.GetString("OUTPUT.59", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_6() As String
        Get
            Return ResourceManager.GetString("OUTPUT.6", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_60() As String
        Get
            Return ResourceManager.GetString("OUTPUT.60", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_61() As String
        Get
            Return ResourceManager.GetString("OUTPUT.61", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_62() As String
        Get
            Return ResourceManager.GetString("OUTPUT.62", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_63() As String
        Get
            Return ResourceManager.GetString("OUTPUT.63", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_64() As String
        Get
            Return ResourceManager.GetString("OUTPUT.64", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_65() As String
        Get
            Return ResourceManager.GetString("OUTPUT.65", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_66() As String
        Get
            Return ResourceManager.GetString("OUTPUT.66", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_67() As String
        Get
            Return ResourceManager.GetString("OUTPUT.67", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_68() As String
        Get
            Return ResourceManager.GetString("OUTPUT.68", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_69() As String
        Get
            Return ResourceManager.GetString("OUTPUT.69", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_7() As String
        Get
            Return ResourceManager.GetString("OUTPUT.7", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_70() As String
        Get
            Return ResourceManager.GetString("OUTPUT.70", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_71() As String
        Get
            Return ResourceManager.GetString("OUTPUT.71", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_72() As String
        Get
            Return ResourceManager.GetString("OUTPUT.72", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_73() As String
        Get
            Return ResourceManager.GetString("OUTPUT.73", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_74() As String
        Get
            Return ResourceManager.GetString("OUTPUT.74", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_75() As String
        Get
            Return ResourceManager.GetString("OUTPUT.75", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_8() As String
        Get
            Return ResourceManager.GetString("OUTPUT.8", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property OUTPUT_9() As String
        Get
            Return ResourceManager.GetString("OUTPUT.9", resourceCulture)
        End Get
    End Property
End Class
