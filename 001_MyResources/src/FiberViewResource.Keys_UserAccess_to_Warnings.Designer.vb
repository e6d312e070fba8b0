Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_UserAccess() As String
            Get
                Return ResourceManager.GetString("rs_UserAccess", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_UserAccessNeedsToBeMELRADEXFactory() As String
            Get
                Return ResourceManager.GetString("rs_UserAccessNeedsToBeMELRADEXFactory", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_UserEnableType() As String
            Get
                Return ResourceManager.GetString("rs_UserEnableType", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Value() As String
            Get
                Return ResourceManager.GetString("rs_Value", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ValueFault() As String
            Get
                Return ResourceManager.GetString("rs_ValueFault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_VariMode() As String
            Get
                Return ResourceManager.GetString("rs_VariMode", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_VerifyDownload() As String
            Get
                Return ResourceManager.GetString("rs_VerifyDownload", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_VerifySoftware() As String
            Get
                Return ResourceManager.GetString("rs_VerifySoftware", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Version() As String
            Get
                Return ResourceManager.GetString("rs_Version", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_VeryHighPowerLaser() As String
            Get
                Return ResourceManager.GetString("rs_VeryHighPowerLaser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_View() As String
            Get
                Return ResourceManager.GetString("rs_View", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_WaitForTimeout() As String
            Get
                Return ResourceManager.GetString("rs_WaitForTimeout", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_waiting_for_standby() As String
            Get
                Return ResourceManager.GetString("rs_waiting_for_standby", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_WaitingForExternalPsuEnable() As String
            Get
                Return ResourceManager.GetString("rs_WaitingForExternalPsuEnable", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning() As String
            Get
                Return ResourceManager.GetString("rs_Warning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1101() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1101", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1102() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1102", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1103() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1103", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1104() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1104", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1105() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1105", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1106() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1106", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1107() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1107", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1108() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1108", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1109() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1109", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1110() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1110", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1111() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1111", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1112() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1112", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1113() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1113", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1114() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1114", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1115() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1115", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1116() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1116", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1117() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1117", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1118() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1118", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1119() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1119", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1120() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1120", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1121() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1121", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1122() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1122", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1123() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1123", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1130() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1130", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1131() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1131", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1132() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1132", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1133() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1133", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1134() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1134", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1139() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1139", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1140() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1140", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1141() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1141", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1142() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1142", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1143() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1143", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1144() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1144", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1145() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1145", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1146() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1146", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1147() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1147", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1148() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1148", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1149() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1149", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1150() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1150", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1151() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1151", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1152() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1152", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1153() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1153", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1155() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1155", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1160() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1160", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1161() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1161", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1162() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1162", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1163() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1163", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1170() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1170", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1171() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1171", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1180() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1180", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1190() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1190", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1191() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1191", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1192() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1192", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1193() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1193", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_1194() As String
            Get
                Return ResourceManager.GetString("rs_Warning_1194", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_2101() As String
            Get
                Return ResourceManager.GetString("rs_Warning_2101", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_2102() As String
            Get
                Return ResourceManager.GetString("rs_Warning_2102", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_2103() As String
            Get
                Return ResourceManager.GetString("rs_Warning_2103", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_2104() As String
            Get
                Return ResourceManager.GetString("rs_Warning_2104", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_2105() As String
            Get
                Return ResourceManager.GetString("rs_Warning_2105", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_2106() As String
            Get
                Return ResourceManager.GetString("rs_Warning_2106", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_2109() As String
            Get
                Return ResourceManager.GetString("rs_Warning_2109", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3101() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3101", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3102() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3102", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3160() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3160", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3161() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3161", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3162() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3162", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3163() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3163", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3164() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3164", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3165() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3165", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3166() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3166", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3167() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3167", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3168() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3168", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3169() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3169", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3170() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3170", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3171() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3171", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3172() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3172", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3173() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3173", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3175() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3175", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3260() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3260", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3261() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3261", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3262() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3262", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3263() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3263", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3264() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3264", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3265() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3265", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3266() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3266", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3267() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3267", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3268() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3268", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3269() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3269", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3270() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3270", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3271() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3271", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3272() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3272", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3273() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3273", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3275() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3275", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3360() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3360", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3361() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3361", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3362() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3362", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3363() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3363", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3364() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3364", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3365() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3365", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3366() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3366", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3367() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3367", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3368() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3368", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3369() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3369", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3370() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3370", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3371() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3371", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3372() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3372", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3373() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3373", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3375() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3375", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3460() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3460", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3461() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3461", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3462() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3462", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3463() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3463", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3464() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3464", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3465() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3465", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3466() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3466", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3467() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3467", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3468() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3468", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3469() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3469", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3470() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3470", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3471() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3471", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3472() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3472", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3473() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3473", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3475() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3475", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3560() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3560", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3561() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3561", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3562() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3562", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3563() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3563", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3564() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3564", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3565() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3565", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3566() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3566", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3567() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3567", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3568() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3568", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3569() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3569", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3570() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3570", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3571() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3571", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3572() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3572", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3573() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3573", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3575() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3575", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3660() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3660", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3661() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3661", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3662() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3662", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3663() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3663", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3664() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3664", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3665() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3665", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3666() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3666", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3667() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3667", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3668() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3668", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3669() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3669", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3670() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3670", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3671() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3671", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3672() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3672", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3673() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3673", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_3675() As String
            Get
                Return ResourceManager.GetString("rs_Warning_3675", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4101() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4101", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4102() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4102", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4103() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4103", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4104() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4104", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4105() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4105", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4106() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4106", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4107() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4107", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4108() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4108", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4109() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4109", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4160() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4160", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4161() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4161", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4162() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4162", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4163() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4163", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4164() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4164", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4165() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4165", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4166() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4166", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4167() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4167", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4168() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4168", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4170() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4170", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4171() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4171", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4172() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4172", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4173() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4173", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4174() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4174", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4175() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4175", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4176() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4176", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4177() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4177", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4260() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4260", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4261() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4261", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4262() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4262", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4263() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4263", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4264() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4264", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4265() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4265", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4266() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4266", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4267() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4267", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4268() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4268", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4270() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4270", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4271() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4271", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4272() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4272", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4273() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4273", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4274() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4274", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4275() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4275", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4276() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4276", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4277() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4277", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4360() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4360", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4361() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4361", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4362() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4362", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4363() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4363", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4364() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4364", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4365() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4365", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4366() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4366", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4367() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4367", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4368() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4368", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4370() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4370", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4371() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4371", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4372() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4372", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4373() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4373", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4374() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4374", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4375() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4375", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4376() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4376", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Warning_4377() As String
            Get
                Return ResourceManager.GetString("rs_Warning_4377", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
