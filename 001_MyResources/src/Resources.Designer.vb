Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''  Une classe de ressource fortement typée destinée, entre autres, à la consultation des chaînes localisées.
    '''</summary>
    Partial Public Class FiberViewResource
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Public Shared ReadOnly Property rs_Warning_4460() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4460", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_4461() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4461", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_4462() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4462", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_4463() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4463", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_4464() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4464", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_4465() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4465", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_4466() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4466", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_4467() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4467", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_4468() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4468", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_4470() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4470", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_4471() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4471", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_4472() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4472", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_4473() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4473", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_4474() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4474", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_4475() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4475", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_4476() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4476", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_4477() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4477", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_5101() As String
            Get
                Return ResourceManager.GetString("rs_Warning_5101", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_5102() As String
            Get
                Return ResourceManager.GetString("rs_Warning_5102", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_7150() As String
            Get
                Return ResourceManager.GetString("rs_Warning_7150", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_7151() As String
            Get
                Return ResourceManager.GetString("rs_Warning_7151", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_7154() As String
            Get
                Return ResourceManager.GetString("rs_Warning_7154", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8151() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8151", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8152() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8152", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8153() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8153", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8154() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8154", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8155() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8155", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8156() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8156", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8157() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8157", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8158() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8158", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8159() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8159", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8160() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8160", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8161() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8161", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8162() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8162", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8251() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8251", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8252() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8252", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8253() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8253", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8254() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8254", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8255() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8255", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8256() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8256", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8257() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8257", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8258() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8258", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8259() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8259", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8260() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8260", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8261() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8261", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8262() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8262", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8351() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8351", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8352() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8352", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8353() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8353", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8354() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8354", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8355() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8355", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8356() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8356", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8357() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8357", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8358() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8358", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8359() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8359", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8360() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8360", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8361() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8361", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8362() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8362", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8451() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8451", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8452() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8452", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8453() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8453", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8454() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8454", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8455() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8455", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8456() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8456", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8457() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8457", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8458() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8458", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8459() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8459", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8460() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8460", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8461() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8461", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8462() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8462", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8551() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8551", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8552() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8552", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8553() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8553", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8554() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8554", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8555() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8555", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8556() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8556", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8557() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8557", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8558() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8558", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8559() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8559", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8560() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8560", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8561() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8561", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8562() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8562", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8651() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8651", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8652() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8652", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8653() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8653", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8654() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8654", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8655() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8655", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8656() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8656", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8657() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8657", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8658() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8658", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8659() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8659", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8660() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8660", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8661() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8661", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_8662() As String
            Get
                Return ResourceManager.GetString("rs_Warning_8662", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_B1_High() As String
            Get
                Return ResourceManager.GetString("rs_Warning_B1_High", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_B2_High() As String
            Get
                Return ResourceManager.GetString("rs_Warning_B2_High", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_T3_High() As String
            Get
                Return ResourceManager.GetString("rs_Warning_T3_High", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_T3_Low() As String
            Get
                Return ResourceManager.GetString("rs_Warning_T3_Low", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_T5_High() As String
            Get
                Return ResourceManager.GetString("rs_Warning_T5_High", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_T5_Low() As String
            Get
                Return ResourceManager.GetString("rs_Warning_T5_Low", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_T7_High() As String
            Get
                Return ResourceManager.GetString("rs_Warning_T7_High", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warning_T7_Low() As String
            Get
                Return ResourceManager.GetString("rs_Warning_T7_Low", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_WarningLimits() As String
            Get
                Return ResourceManager.GetString("rs_WarningLimits", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Warnings() As String
            Get
                Return ResourceManager.GetString("rs_Warnings", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_WarningStatePresent() As String
            Get
                Return ResourceManager.GetString("rs_WarningStatePresent", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_WarningTime() As String
            Get
                Return ResourceManager.GetString("rs_WarningTime", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_WatchdogEnabled() As String
            Get
                Return ResourceManager.GetString("rs_WatchdogEnabled", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Water() As String
            Get
                Return ResourceManager.GetString("rs_Water", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Waveforms() As String
            Get
                Return ResourceManager.GetString("rs_Waveforms", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_WaveformSelection() As String
            Get
                Return ResourceManager.GetString("rs_WaveformSelection", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Week() As String
            Get
                Return ResourceManager.GetString("rs_Week", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Weeks() As String
            Get
                Return ResourceManager.GetString("rs_Weeks", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_WouldYouLikeToSetTheExternalCalibrationValueTo255Now() As String
            Get
                Return ResourceManager.GetString("rs_WouldYouLikeToSetTheExternalCalibrationValueTo255Now", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_WouldYouLikeToSetTheInternalCalibrationValueTo255Now() As String
            Get
                Return ResourceManager.GetString("rs_WouldYouLikeToSetTheInternalCalibrationValueTo255Now", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Write_Cloned_Data_To_Laser() As String
            Get
                Return ResourceManager.GetString("rs_Write_Cloned_Data_To_Laser", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_WritingBlock() As String
            Get
                Return ResourceManager.GetString("rs_WritingBlock", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_WrongLaserReplied() As String
            Get
                Return ResourceManager.GetString("rs_WrongLaserReplied", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_x1() As String
            Get
                Return ResourceManager.GetString("rs_x1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Year() As String
            Get
                Return ResourceManager.GetString("rs_Year", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Years() As String
            Get
                Return ResourceManager.GetString("rs_Years", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ZeroBytesRequested() As String
            Get
                Return ResourceManager.GetString("rs_ZeroBytesRequested", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Retourne l'instance ResourceManager mise en cache utilisée par cette classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Languages.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Remplace la propriété CurrentUICulture du thread actuel pour toutes
        '''  les recherches de ressources à l'aide de cette classe de ressource fortement typée.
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
    End Module
End Namespace
