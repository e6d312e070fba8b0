Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Partial Public Class FiberViewResource
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Languages.FiberViewResource", GetType(FiberViewResource).Assembly)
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
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Public Shared ReadOnly Property rs_0VoltMonitor() As String
            Get
                Return ResourceManager.GetString("rs_0VoltMonitor", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_15NegMonitor() As String
            Get
                Return ResourceManager.GetString("rs_15NegMonitor", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_15PosMonitor() As String
            Get
                Return ResourceManager.GetString("rs_15PosMonitor", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_24VoltMonitor() As String
            Get
                Return ResourceManager.GetString("rs_24VoltMonitor", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_24vsupplyStatusToolTip() As String
            Get
                Return ResourceManager.GetString("rs_24vsupplyStatusToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_About() As String
            Get
                Return ResourceManager.GetString("rs_About", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_AboutFiberView() As String
            Get
                Return ResourceManager.GetString("rs_AboutFiberView", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_AC1State() As String
            Get
                Return ResourceManager.GetString("rs_AC1State", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_AC2State() As String
            Get
                Return ResourceManager.GetString("rs_AC2State", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_AC3State() As String
            Get
                Return ResourceManager.GetString("rs_AC3State", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_AC4State() As String
            Get
                Return ResourceManager.GetString("rs_AC4State", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_AC5State() As String
            Get
                Return ResourceManager.GetString("rs_AC5State", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_AC6State() As String
            Get
                Return ResourceManager.GetString("rs_AC6State", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_AC7State() As String
            Get
                Return ResourceManager.GetString("rs_AC7State", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_AC8State() As String
            Get
                Return ResourceManager.GetString("rs_AC8State", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_AC9State() As String
            Get
                Return ResourceManager.GetString("rs_AC9State", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_AccessLevel() As String
            Get
                Return ResourceManager.GetString("rs_AccessLevel", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_AccessLevelPasscode() As String
            Get
                Return ResourceManager.GetString("rs_AccessLevelPasscode", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ACContactorOrDCRelayFault() As String
            Get
                Return ResourceManager.GetString("rs_ACContactorOrDCRelayFault", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Acknowledge() As String
            Get
                Return ResourceManager.GetString("rs_Acknowledge", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Action() As String
            Get
                Return ResourceManager.GetString("rs_Action", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Active() As String
            Get
                Return ResourceManager.GetString("rs_Active", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ActiveCAPS() As String
            Get
                Return ResourceManager.GetString("rs_ActiveCAPS", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ActiveSet() As String
            Get
                Return ResourceManager.GetString("rs_ActiveSet", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ActiveStatusTooltip() As String
            Get
                Return ResourceManager.GetString("rs_ActiveStatusTooltip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ActualDriverVoltage() As String
            Get
                Return ResourceManager.GetString("rs_ActualDriverVoltage", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ActualValue() As String
            Get
                Return ResourceManager.GetString("rs_ActualValue", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Address() As String
            Get
                Return ResourceManager.GetString("rs_Address", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Address_Switch() As String
            Get
                Return ResourceManager.GetString("rs_Address_Switch", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_AddressSwitch() As String
            Get
                Return ResourceManager.GetString("rs_AddressSwitch", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_AdjustmentValue() As String
            Get
                Return ResourceManager.GetString("rs_AdjustmentValue", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_After() As String
            Get
                Return ResourceManager.GetString("rs_After", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_AfterMinutes() As String
            Get
                Return ResourceManager.GetString("rs_AfterMinutes", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Air() As String
            Get
                Return ResourceManager.GetString("rs_Air", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm() As String
            Get
                Return ResourceManager.GetString("rs_Alarm", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1101() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1101", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1102() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1102", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1103() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1103", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1104() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1104", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1105() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1105", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1106() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1106", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1107() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1107", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1108() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1108", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1109() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1109", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1110() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1110", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1111() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1111", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1112() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1112", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1113() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1113", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1114() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1114", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1115() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1115", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1118() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1118", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1119() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1119", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1120() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1120", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1121() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1121", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1122() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1122", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1123() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1123", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1130() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1130", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1131() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1131", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1132() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1132", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1133() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1133", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1134() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1134", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1135() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1135", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1138() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1138", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1139() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1139", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1140() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1140", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1141() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1141", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1142() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1142", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1143() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1143", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1144() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1144", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1145() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1145", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1146() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1146", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1147() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1147", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1148() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1148", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1149() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1149", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1150() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1150", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1151() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1151", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1152() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1152", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1153() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1153", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1154() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1154", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1155() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1155", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1160() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1160", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1161() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1161", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1162() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1162", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1190() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1190", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1191() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1191", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1192() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1192", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1193() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1193", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1194() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1194", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_1200() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_1200", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_2101() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_2101", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_2102() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_2102", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_2103() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_2103", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_2105() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_2105", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_2106() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_2106", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3101() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3101", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3102() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3102", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3103() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3103", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3104() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3104", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3105() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3105", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3120() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3120", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3121() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3121", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3122() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3122", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3123() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3123", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3124() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3124", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3125() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3125", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3126() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3126", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3127() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3127", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3128() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3128", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3129() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3129", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3130() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3130", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3131() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3131", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3137() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3137", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3138() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3138", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3139() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3139", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3140() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3140", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3141() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3141", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3142() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3142", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3143() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3143", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3145() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3145", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3146() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3146", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3147() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3147", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3149() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3149", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3150() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3150", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3151() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3151", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3201() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3201", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3202() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3202", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3203() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3203", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3204() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3204", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3205() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3205", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3220() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3220", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3221() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3221", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3222() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3222", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3223() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3223", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3224() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3224", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3225() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3225", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3226() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3226", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3227() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3227", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3228() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3228", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3229() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3229", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3230() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3230", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3231() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3231", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3237() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3237", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3238() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3238", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3239() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3239", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3240() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3240", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3241() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3241", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3242() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3242", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3243() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3243", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3245() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3245", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3246() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3246", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3247() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3247", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3249() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3249", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3250() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3250", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3251() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3251", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3301() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3301", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3302() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3302", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3303() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3303", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3304() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3304", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3305() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3305", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3320() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3320", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3321() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3321", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3322() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3322", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3323() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3323", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3324() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3324", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3325() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3325", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3326() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3326", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3327() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3327", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3328() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3328", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3329() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3329", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3330() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3330", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3331() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3331", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3337() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3337", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3338() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3338", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3339() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3339", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3340() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3340", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3341() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3341", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3342() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3342", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3343() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3343", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3345() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3345", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3346() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3346", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3347() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3347", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3349() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3349", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3350() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3350", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3351() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3351", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3401() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3401", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3402() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3402", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3403() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3403", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3404() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3404", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3405() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3405", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3420() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3420", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3421() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3421", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3422() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3422", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3423() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3423", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3424() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3424", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3425() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3425", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3426() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3426", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3427() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3427", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3428() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3428", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3429() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3429", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3430() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3430", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3431() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3431", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3437() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3437", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3438() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3438", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3439() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3439", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3440() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3440", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3441() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3441", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3442() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3442", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3443() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3443", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3445() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3445", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3446() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3446", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3447() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3447", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3449() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3449", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3450() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3450", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3451() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3451", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3501() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3501", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3502() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3502", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3503() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3503", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3504() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3504", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Alarm_3505() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3505", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
