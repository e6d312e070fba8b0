Option Strict On
Option Explicit On

Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_Alarm_3520() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3520", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3521() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3521", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3522() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3522", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3523() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3523", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3524() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3524", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3525() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3525", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3526() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3526", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3527() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3527", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3528() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3528", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3529() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3529", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3530() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3530", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3531() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3531", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3537() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3537", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3538() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3538", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3539() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3539", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3540() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3540", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3541() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3541", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3542() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3542", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3543() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3543", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3545() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3545", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3546() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3546", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3547() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3547", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3549() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3549", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3550() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3550", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3551() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3551", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3601() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3601", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3602() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3602", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3603() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3603", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3604() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3604", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3605() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3605", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3620() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3620", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3621() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3621", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3622() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3622", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3623() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3623", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3624() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3624", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3625() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3625", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3626() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3626", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3627() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3627", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3628() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3628", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3629() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3629", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3630() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3630", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3631() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3631", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3637() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3637", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3638() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3638", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3639() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3639", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3640() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3640", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3641() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3641", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3642() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3642", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3643() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3643", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3645() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3645", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3646() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3646", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3647() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3647", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3649() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3649", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3650() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3650", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_3651() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_3651", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4101() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4101", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4102() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4102", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4103() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4103", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4104() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4104", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4105() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4105", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4106() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4106", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4107() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4107", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4108() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4108", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4109() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4109", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4110() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4110", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4111() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4111", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4112() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4112", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4113() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4113", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4114() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4114", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4115() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4115", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4120() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4120", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4121() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4121", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4122() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4122", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4123() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4123", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4124() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4124", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4125() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4125", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4126() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4126", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4129() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4129", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4130() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4130", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4131() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4131", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4132() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4132", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4133() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4133", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4134() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4134", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4135() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4135", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4136() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4136", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4137() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4137", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4138() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4138", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4139() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4139", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4140() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4140", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4141() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4141", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4142() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4142", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4143() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4143", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4207() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4207", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4208() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4208", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4209() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4209", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4210() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4210", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4211() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4211", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4212() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4212", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4213() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4213", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4214() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4214", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4215() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4215", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4220() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4220", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4221() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4221", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4222() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4222", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4223() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4223", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4224() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4224", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4225() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4225", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4226() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4226", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4229() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4229", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4230() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4230", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4231() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4231", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4232() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4232", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4233() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4233", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4234() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4234", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4235() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4235", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4236() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4236", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4237() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4237", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4238() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4238", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4239() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4239", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4240() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4240", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4241() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4241", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4242() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4242", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4243() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4243", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4307() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4307", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4308() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4308", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4309() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4309", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4310() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4310", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4311() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4311", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4312() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4312", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4313() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4313", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4314() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4314", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4315() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4315", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4320() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4320", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4321() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4321", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4322() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4322", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4323() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4323", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4324() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4324", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4325() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4325", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4326() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4326", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4329() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4329", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4330() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4330", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4331() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4331", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4332() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4332", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4333() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4333", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4334() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4334", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4335() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4335", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4336() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4336", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4337() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4337", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4338() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4338", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4339() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4339", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4340() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4340", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4341() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4341", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4342() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4342", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4343() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4343", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4407() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4407", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4408() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4408", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4409() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4409", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4410() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4410", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4411() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4411", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4412() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4412", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4413() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4413", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4414() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4414", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4415() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4415", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4420() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4420", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4421() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4421", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4422() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4422", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4423() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4423", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4424() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4424", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4425() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4425", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4426() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4426", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4429() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4429", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4430() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4430", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4431() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4431", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4432() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4432", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4433() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4433", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4434() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4434", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4435() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4435", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4436() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4436", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4437() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4437", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4438() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4438", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4439() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4439", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4440() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4440", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4441() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4441", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4442() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4442", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_4443() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_4443", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_5101() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_5101", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_5102() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_5102", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_6101() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_6101", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_7101() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_7101", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_7102() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_7102", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_7103() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_7103", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_7104() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_7104", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_7105() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_7105", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_7106() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_7106", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_7110() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_7110", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_7111() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_7111", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_7201() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_7201", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_7202() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_7202", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_7203() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_7203", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8101() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8101", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8102() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8102", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8103() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8103", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8104() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8104", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8105() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8105", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8106() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8106", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8107() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8107", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8108() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8108", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8109() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8109", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8110() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8110", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8111() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8111", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8112() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8112", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8113() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8113", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8114() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8114", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8115() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8115", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8116() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8116", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8117() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8117", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8118() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8118", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8119() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8119", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8201() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8201", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8202() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8202", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8203() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8203", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8204() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8204", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8205() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8205", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
