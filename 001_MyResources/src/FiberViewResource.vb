Namespace My.Resources
    Partial Public Class FiberViewResource

        ''' <summary>
        ''' Entries are listed in key-name order only. A property's position has no effect on
        ''' lookup, so a new entry can go anywhere in the class.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmLogs_tslbtnSortByDate_TTT() As String
            Get
                ' The key is matched exactly against the resource file, including case and every
                ' underscore. Renaming the property leaves the key unchanged. Editing this string
                ' without editing the resource makes the getter return Nothing instead of text.
                Return ResourceManager.GetString("rs_frmLogs_tslbtnSortByDate_TTT", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Each getter reads the resource again on every call and keeps no copy. A change of
        ''' culture therefore shows up on the next read without reloading anything.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmLogs_tslbtnSortByNumber_TTT() As String
            Get
                ' If the key names a resource that is not a string, GetString throws rather than
                ' returning Nothing. Callers only get Nothing when no culture, including the
                ' neutral one, holds the key.
                Return ResourceManager.GetString("rs_frmLogs_tslbtnSortByNumber_TTT", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The _T and _TTT entries for the same button are separate keys. Translating one leaves
        ''' the other as it was.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmLogs_tslbtnWarning_T() As String
            Get
                ' Lookup starts from resourceCulture. When that value is Nothing, GetString uses
                ' the calling thread's current UI culture, so two threads set to different UI
                ' cultures can read different text from this same getter.
                Return ResourceManager.GetString("rs_frmLogs_tslbtnWarning_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key differs from the one above only in its ending, _TTT instead of _T. A slip in
        ''' those letters selects the other entry or no entry at all.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmLogs_tslbtnWarning_TTT() As String
            Get
                ' Worked case: with resourceCulture set to fr-CA and the key present only in fr
                ' resources, lookup tries fr-CA, then fr, and returns the fr text. With neither
                ' present, it ends at the neutral resources.
                Return ResourceManager.GetString("rs_frmLogs_tslbtnWarning_TTT", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' An entry that exists but holds an empty string comes back as an empty string, not
        ''' Nothing. A caller that tests only for Nothing will still show a blank.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmLogs_tsLocalToolStrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_tsLocalToolStrip_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Each kind of log has its own corrupted-data message. The alarm data log and the alarm
        ''' log are distinct entries, and neither stands in for the other when its text is missing.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmLogs_Unable_to_display_corrupted_alarm_data_log_() As String
            Get
                ' Among the corrupted-log keys, only this one has an extra word, data, between
                ' alarm and log. It and the next key therefore differ by exactly the five
                ' characters data_.
                Return ResourceManager.GetString("rs_frmLogs_Unable_to_display_corrupted_alarm_data_log_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' All six corrupted-log keys share the 39-character stem
        ''' rs_frmLogs_Unable_to_display_corrupted_ (11 + 7 + 3 + 8 + 10). Only the log kind and the
        ''' trailing underscore follow it.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmLogs_Unable_to_display_corrupted_alarm_log_() As String
            Get
                ' The text is passed straight through and nothing is formatted here. Any
                ' placeholder stored in the resource is left for the caller to fill.
                Return ResourceManager.GetString("rs_frmLogs_Unable_to_display_corrupted_alarm_log_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The event, maintenance, soak and warning variants repeat this pattern. Another log kind
        ''' needs both a resource entry and a property, because no key is assembled from the kind at
        ''' run time.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmLogs_Unable_to_display_corrupted_event_log_() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Unable_to_display_corrupted_event_log_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Unable_to_display_corrupted_maintenance_log_() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Unable_to_display_corrupted_maintenance_log_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' If no resources can be found at all for the chosen culture, its parents and the neutral
        ''' set, GetString throws MissingManifestResourceException instead of returning Nothing.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmLogs_Unable_to_display_corrupted_soak_log_() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Unable_to_display_corrupted_soak_log_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Warning appears in several rs_frmLogs_ keys with different tails, this one included.
        ''' Each key is matched as a whole name and never by prefix.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmLogs_Unable_to_display_corrupted_warning_log_() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Unable_to_display_corrupted_warning_log_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key has no trailing underscore, unlike the corrupted-log keys above. It is looked
        ''' up exactly as written.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmLogs_Unable_to_display_error_log() As String
            Get
                ' This key ends in error_log and does not contain the word corrupted. A key
                ' written by analogy with the corrupted family above would not match it.
                Return ResourceManager.GetString("rs_frmLogs_Unable_to_display_error_log", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is the shortest rs_frmLogs_ key here: the 11-character prefix plus Warning, 18
        ''' characters in all.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmLogs_Warning() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Warning", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The key ends with two underscores after Log. Dropping one gives rs_frmLogs_Warning_Log_,
        ''' which is a different name, so this entry would not be found.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmLogs_Warning_Log__() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Warning_Log__", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' From here on, keys start with rs_frmMain_. The prefix is part of the lookup name and is
        ''' not added by the code, so it must be kept when entries are moved or copied.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain__msg_sec() As String
            Get
                ' A double underscore follows frmMain, so the part after the rs_frmMain_ prefix
                ' begins with an underscore: _msg_sec.
                Return ResourceManager.GetString("rs_frmMain__msg_sec", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The plain and the extended confirmation texts are separate keys. Reading one never falls
        ''' back to the other.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_Are_you_sure_you_want_to_continue_() As String
            Get
                ' The longer confirmation key below begins with these same 45 characters (11 + 4 +
                ' 4 + 5 + 4 + 5 + 3 + 9). GetString compares whole names, so the shared start
                ' never selects this entry for the other.
                Return ResourceManager.GetString("rs_frmMain_Are_you_sure_you_want_to_continue_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' A search of the source for the full key finds only this property name, not the lookup,
        ''' because the literal is split after utili. The name and the joined key must be kept equal
        ''' by hand.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_Are_you_sure_you_want_to_continue_and_launch_the_node_programming_utility_() As String
            Get
                ' The two literals are constants joined at compile time into one key. A space
                ' slipped into either piece would change the key, and the lookup would return
                ' Nothing.
                Return ResourceManager.GetString("rs_frmMain_Are_you_sure_you_want_to_continue_and_launch_the_node_programming_utili" &
                        "ty_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The next key extends this one by without_saving_, 15 more characters. Each is a complete
        ''' key, and neither is reached through the other.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_Are_you_sure_you_want_to_quit_() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_Are_you_sure_you_want_to_quit_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is wording only. The getter does not check whether any unsaved changes exist.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_Are_you_sure_you_want_to_quit_without_saving_() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_Are_you_sure_you_want_to_quit_without_saving_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Cycles, Params, Power and Energy are short one-word keys. These getters attach no number
        ''' or unit to the returned text.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_Cycles() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_Cycles", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' rs_frmMain_Energy is separate from rs_frmMain_msmView_DisplayValue_Energy_T further
        ''' down. Both contain Energy, but a translation stored under one is never returned by the
        ''' other.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_Energy() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_Energy", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The Esc, F1, F12 and Space Bar texts are four separate keys, one per key binding. A
        ''' translation edited for one leaves the other three untouched.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_Esc___ALL_OFF() As String
            Get
                ' Three underscores separate Esc from ALL_OFF. The same triple appears in the F1,
                ' F12 and Space Bar keys, and writing only two would miss the entry.
                Return ResourceManager.GetString("rs_frmMain_Esc___ALL_OFF", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Exit_Program and msmFile_Exit_T further down are unrelated keys. Changing the wording of
        ''' one leaves the other as it was.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_Exit_Program() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_Exit_Program", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' F1___ALL_OFF and F12___ALL_OFF share their first 13 characters, rs_frmMain_F1. The next
        ''' character, an underscore or a 2, is what tells them apart.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_F1___ALL_OFF() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_F1___ALL_OFF", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' For a given culture, each of these key-binding texts reads the same whether it is
        ''' fetched before or after the others, because no lookup depends on another.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_F12___ALL_OFF() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_F12___ALL_OFF", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The first literal stops at have_to_be_ and the second starts with restarted_. Because
        ''' the break falls just after an underscore, neither piece loses a separator when they are
        ''' joined.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_FiberView_TM__will_automatically_shut_down_on_return_and_will_have_to_be_restarted_if_required_() As String
            Get
                ' This is another split key, and the joined string must equal the resource name
                ' character for character.
                Return ResourceManager.GetString("rs_frmMain_FiberView_TM__will_automatically_shut_down_on_return_and_will_have_to_be_" &
                        "restarted_if_required_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The product word before will_now is spelled differently here than in the key above. Each
        ''' spelling must match its own resource entry exactly.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_FibreView_will_now_shut_down_() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_FibreView_will_now_shut_down_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The short title and the longer title are two keys. Which one appears depends only on
        ''' which property the caller reads.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_frmMain_T() As String
            Get
                ' frmMain appears twice in this key, once in the prefix and once as the name
                ' segment, for 20 characters in all (11 + 9).
                Return ResourceManager.GetString("rs_frmMain_frmMain_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_frmMain_T_MELRADEX_FiberView() As String
            Get
                ' The 20-character short-title key is the leading part of this one. Lookup
                ' compares whole names, so this entry can exist while the short one is missing, or
                ' the reverse.
                Return ResourceManager.GetString("rs_frmMain_frmMain_T_MELRADEX_FiberView", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' IMPORTANT is in capitals and is followed by three underscores. Both details are part of
        ''' the key.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_IMPORTANT___Launching_Programmer() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_IMPORTANT___Launching_Programmer", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is wording only. No password comparison takes place in this getter.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_Incorrect_Password() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_Incorrect_Password", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This getter neither watches nor waits for any process. It only supplies the message
        ''' text.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_Laser_programming_utility_has_terminated_() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_Laser_programming_utility_has_terminated_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' msMainMenuStrip begins with ms, while the menu-item keys that follow use msm. The key
        ''' keeps the spelling shown here.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_msMainMenuStrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msMainMenuStrip_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The Communications menu has a heading key and two item keys, each fetched on its own.
        ''' The heading can fall back to neutral text while an item shows a translation.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_msmCommunications_LaserConnection_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmCommunications_LaserConnection_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmCommunications_RemoteInterfaces_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmCommunications_RemoteInterfaces_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This heading key is the shared stem plus _T, and the two item keys above extend that
        ''' stem. Changing this entry affects neither item.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_msmCommunications_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmCommunications_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The five access-level texts are independent entries. Their order here follows the key
        ''' names and says nothing about any ranking of levels.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_msmConfiguration_AccessLevel_Locked_T() As String
            Get
                ' Each access-level key is the 40-character stem
                ' rs_frmMain_msmConfiguration_AccessLevel_ (11 + 17 + 12) followed by a level word
                ' and _T.
                Return ResourceManager.GetString("rs_frmMain_msmConfiguration_AccessLevel_Locked_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmConfiguration_AccessLevel_Maintenance_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmConfiguration_AccessLevel_Maintenance_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmConfiguration_AccessLevel_Operator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmConfiguration_AccessLevel_Operator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmConfiguration_AccessLevel_Programmer_T() As String
            Get
                ' This level text is separate from rs_frmMain_msmTools_Programmer_T below, even
                ' though both names end in Programmer_T.
                Return ResourceManager.GetString("rs_frmMain_msmConfiguration_AccessLevel_Programmer_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmConfiguration_AccessLevel_T() As String
            Get
                ' This heading key is the same 40-character stem followed directly by T, with no
                ' level word in between.
                Return ResourceManager.GetString("rs_frmMain_msmConfiguration_AccessLevel_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmConfiguration_Laser_T() As String
            Get
                ' Laser_T under msmConfiguration is its own key. None of the many other keys
                ' containing Laser shares its text.
                Return ResourceManager.GetString("rs_frmMain_msmConfiguration_Laser_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmConfiguration_PulseStabilityControl_Settings_T() As String
            Get
                ' Settings_T adds one segment to the next key's name. The two are independent
                ' entries.
                Return ResourceManager.GetString("rs_frmMain_msmConfiguration_PulseStabilityControl_Settings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmConfiguration_PulseStabilityControl_T() As String
            Get
                ' When this entry is missing, the Settings entry above is not consulted in its
                ' place.
                Return ResourceManager.GetString("rs_frmMain_msmConfiguration_PulseStabilityControl_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmConfiguration_T() As String
            Get
                ' This Configuration heading is looked up separately, so it can be translated
                ' while its items are not, or the reverse.
                Return ResourceManager.GetString("rs_frmMain_msmConfiguration_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmFile_Exit_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmFile_Exit_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmFile_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The Local and Remote texts share the ControlMode prefix with the menu heading, but each
        ''' is looked up on its own. A missing heading does not affect the item texts.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_msmMode_ControlMode_Local_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmMode_ControlMode_Local_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmMode_ControlMode_Remote_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmMode_ControlMode_Remote_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmMode_ControlMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmMode_ControlMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmMode_ParameterMode_ParameterSets_T() As String
            Get
                ' The ParameterMode heading and its two items, ParameterSets and ProcessCycles,
                ' follow the ControlMode layout above, each as its own lookup.
                Return ResourceManager.GetString("rs_frmMain_msmMode_ParameterMode_ParameterSets_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmMode_ParameterMode_ProcessCycles_T() As String
            Get
                ' ProcessCycles here is unrelated to
                ' rs_frmMain_msmView_Display_ProcessCycleEditor_T below. The words are close, but
                ' the keys share no lookup.
                Return ResourceManager.GetString("rs_frmMain_msmMode_ParameterMode_ProcessCycles_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmMode_ParameterMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmMode_ParameterMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmMode_T() As String
            Get
                ' This is the shortest msmMode key, the prefix plus msmMode_T, 20 characters. None
                ' of the Mode items is read through it.
                Return ResourceManager.GetString("rs_frmMain_msmMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmTools_Options_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmTools_Options_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmTools_PowerMonitorCalibration_T() As String
            Get
                ' PowerMonitorCalibration_T is the menu key. rs_frmMain_Power_Monitor_Calibration,
                ' with underscores between the words, is a different entry.
                Return ResourceManager.GetString("rs_frmMain_msmTools_PowerMonitorCalibration_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmTools_ProcessVision_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmTools_ProcessVision_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmTools_Programmer_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmTools_Programmer_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmTools_ScanHeadInterface_T() As String
            Get
                ' ScanHeadInterface_T here and msmView_Display_ScanHead_T below are separate keys,
                ' even though one name contains the other's words.
                Return ResourceManager.GetString("rs_frmMain_msmTools_ScanHeadInterface_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmTools_StabilityMonitor_T() As String
            Get
                ' StabilityMonitor is a Tools key. The PulseStabilityControl keys under
                ' Configuration are separate lookups.
                Return ResourceManager.GetString("rs_frmMain_msmTools_StabilityMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmTools_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmTools_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' All View menu texts below carry the msmView prefix. Nested menu positions are expressed
        ''' only in the key names, not in any structure the code builds.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_msmView_Change_Text_Colour_T() As String
            Get
                ' Colour is spelled with a u in this key, and the resource entry must use that
                ' same spelling to match.
                Return ResourceManager.GetString("rs_frmMain_msmView_Change_Text_Colour_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_Display_AdvancedParameterProgramming_T() As String
            Get
                ' Every Display item key is rs_frmMain_msmView_Display_ followed by the item name
                ' and _T. The stem alone is 27 characters (11 + 8 + 8).
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_AdvancedParameterProgramming_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_Display_LaserNetwork_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_LaserNetwork_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_Display_Logs_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_Logs_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The Maintenance items add Maintenance_ after Display_, which makes a 39-character stem
        ''' (27 + 12).
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_msmView_Display_Maintenance_AdvancedDiagnostics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_Maintenance_AdvancedDiagnostics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_Display_Maintenance_Char_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_Maintenance_Char_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_Display_Maintenance_Comms_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_Maintenance_Comms_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_Display_Maintenance_Cycle_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_Maintenance_Cycle_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_Display_Maintenance_Intlk_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_Maintenance_Intlk_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' MCIF appears here only as a name segment. The rs_frmMCIF_ keys further down are a
        ''' separate group and share no text with this key.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_msmView_Display_Maintenance_MCIF_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_Maintenance_MCIF_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_Display_Maintenance_PowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_Maintenance_PowerTest_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This is the menu key for Soak. The corrupted soak log message above is a different key.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_msmView_Display_Maintenance_Soak_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_Maintenance_Soak_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_Display_Maintenance_Software_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_Maintenance_Software_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This heading for the Maintenance items is the 39-character stem followed by T in place
        ''' of an item name.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_msmView_Display_Maintenance_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_Maintenance_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_Display_ParameterStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_ParameterStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_Display_ProcessCycleEditor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_ProcessCycleEditor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_Display_ScanHead_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_ScanHead_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_Display_SystemOverview_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_SystemOverview_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' SystemOverview and SystemStatus differ only after System. Each is found by its full name
        ''' alone.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_msmView_Display_SystemStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_SystemStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_Display_T() As String
            Get
                ' This heading for the Display items is the 27-character stem followed by T.
                Return ResourceManager.GetString("rs_frmMain_msmView_Display_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_DisplayValue_Energy_T() As String
            Get
                ' DisplayValue_ is a different segment from Display_. These value keys are
                ' therefore not part of the Display group, even though their names begin the same
                ' way.
                Return ResourceManager.GetString("rs_frmMain_msmView_DisplayValue_Energy_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_DisplayValue_Power_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_msmView_DisplayValue_Power_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_DisplayValue_T() As String
            Get
                ' This heading for the Energy and Power value keys is
                ' rs_frmMain_msmView_DisplayValue_ followed by T.
                Return ResourceManager.GetString("rs_frmMain_msmView_DisplayValue_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_msmView_T() As String
            Get
                ' This top-level View heading is 20 characters long (11 + 9). None of the View
                ' item lookups depends on it.
                Return ResourceManager.GetString("rs_frmMain_msmView_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' A caller that builds a message from this text must allow for Nothing when the key is
        ''' absent from every culture's resources.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_Not_in_Standby() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_Not_in_Standby", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_Params() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_Params", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_Power() As String
            Get
                ' rs_frmMain_Power is the leading part of rs_frmMain_Power_Monitor_Calibration
                ' below. Whole-name matching keeps the two apart.
                Return ResourceManager.GetString("rs_frmMain_Power", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_Power_Monitor_Calibration() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_Power_Monitor_Calibration", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_Shutting_Down() As String
            Get
                ' Shutting_Down is a short title-cased key. The longer shutdown sentences above
                ' are separate entries.
                Return ResourceManager.GetString("rs_frmMain_Shutting_Down", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_Space_Bar___ALL_OFF() As String
            Get
                ' Space_Bar uses an underscore between its two words. The triple underscore before
                ' ALL_OFF follows, as in the other key-binding texts.
                Return ResourceManager.GetString("rs_frmMain_Space_Bar___ALL_OFF", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_sslabAccessLevel_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_sslabAccessLevel_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_sslabProgramMode_TTT() As String
            Get
                ' ProgramMode in this key has no link to the ParameterMode menu keys. Each is a
                ' separate lookup.
                Return ResourceManager.GetString("rs_frmMain_sslabProgramMode_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_ssMainStatusStrip_T() As String
            Get
                ' ssMainStatusStrip begins with a lowercase ss, and the key keeps that casing.
                Return ResourceManager.GetString("rs_frmMain_ssMainStatusStrip_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This property only returns wording. It enforces nothing about the laser state, and any
        ''' Standby check before running the recovery utility is not made here.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_The_Laser_must_be_in_Standby_to_run_the_Safe_Mode_recovery_utility_() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_The_Laser_must_be_in_Standby_to_run_the_Safe_Mode_recovery_utility_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The full key, from rs_ to personnel_, appears in one piece only as the property name.
        ''' The lookup itself is built from two literals.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_The_power_monitor_calibration_process_should_only_be_carried_out_by_qualified_personnel_() As String
            Get
                ' The pieces "qualif" and "ied_personnel_" join to "qualified_personnel_", which
                ' completes the key. Splitting the line elsewhere is fine as long as the joined
                ' result stays the same.
                Return ResourceManager.GetString("rs_frmMain_The_power_monitor_calibration_process_should_only_be_carried_out_by_qualif" &
                        "ied_personnel_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The break falls after Laser_, so the second literal begins with in_. A source search for
        ''' Laser_in finds neither piece.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_The_programming_of_Laser_nodes_by_untrained_personnel_may_leave_the_Laser_in_an_unusable_state_() As String
            Get
                ' This split key follows the same rule. "Laser_" and "in_an_unusable_state_" must
                ' join without a gap.
                Return ResourceManager.GetString("rs_frmMain_The_programming_of_Laser_nodes_by_untrained_personnel_may_leave_the_Laser_" &
                        "in_an_unusable_state_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_The_Scan_Head_Programmer_has_unsaved_changes_() As String
            Get
                ' Scan_Head has an underscore in this key, unlike ScanHead in the menu keys. Each
                ' spelling must match its own resource entry.
                Return ResourceManager.GetString("rs_frmMain_The_Scan_Head_Programmer_has_unsaved_changes_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' This key is looked up exactly as written, like every other entry here.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMain_ToolStripButton1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_ToolStripButton1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_TRIG_Loc() As String
            Get
                ' TRIG_Loc and TRIG_Rem share their first 16 characters (11 + 5) and differ only
                ' in the last three letters.
                Return ResourceManager.GetString("rs_frmMain_TRIG_Loc", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_TRIG_Rem() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_TRIG_Rem", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_tsMainToolstrip_T() As String
            Get
                ' tsMainToolstrip has a lowercase s in strip, while msMainMenuStrip and
                ' ssMainStatusStrip use a capital S. Each key keeps its own casing.
                Return ResourceManager.GetString("rs_frmMain_tsMainToolstrip_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_tsmbtnControlSource_T() As String
            Get
                ' The tsmbtn keys below come in _T and _TTT pairs for ControlSource, Diode,
                ' LaserOff, LaserOn, LaserStandby and Scanner. ResetAlarm is listed with only a _T
                ' key.
                Return ResourceManager.GetString("rs_frmMain_tsmbtnControlSource_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_tsmbtnControlSource_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_tsmbtnControlSource_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_tsmbtnDiode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_tsmbtnDiode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_tsmbtnDiode_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_tsmbtnDiode_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_tsmbtnLaserOff_T() As String
            Get
                ' LaserOff, LaserOn and LaserStandby supply wording only. None of these getters
                ' changes the laser's state.
                Return ResourceManager.GetString("rs_frmMain_tsmbtnLaserOff_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_tsmbtnLaserOff_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_tsmbtnLaserOff_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_tsmbtnLaserOn_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_tsmbtnLaserOn_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_tsmbtnLaserOn_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_tsmbtnLaserOn_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_tsmbtnLaserStandby_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_tsmbtnLaserStandby_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_tsmbtnLaserStandby_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_tsmbtnLaserStandby_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_tsmbtnResetAlarm_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_tsmbtnResetAlarm_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_tsmbtnScanner_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_tsmbtnScanner_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_tsmbtnScanner_TTT() As String
            Get
                ' Every property here is ReadOnly with no setter. Text changes go through the
                ' resource entries, not through this code.
                Return ResourceManager.GetString("rs_frmMain_tsmbtnScanner_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_User_access_level_has_not_been_changed_() As String
            Get
                Return ResourceManager.GetString("rs_frmMain_User_access_level_has_not_been_changed_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMain_You_have_chosen_to_launch_the_Laser_node_programming_utility_() As String
            Get
                ' This text and the IMPORTANT and confirmation keys above are separate lookups.
                ' How they are combined into a message is left to the caller.
                Return ResourceManager.GetString("rs_frmMain_You_have_chosen_to_launch_the_Laser_node_programming_utility_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' From here on, keys use the rs_frmMCIF_ prefix, which again is part of each lookup name.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMCIF_Are_you_sure_you_want_to_exit_without_saving_() As String
            Get
                ' Exit without saving appears both here as a question and in
                ' rs_frmMCIF_Exit_Without_Saving_Changes in title case. The two are looked up
                ' independently.
                Return ResourceManager.GetString("rs_frmMCIF_Are_you_sure_you_want_to_exit_without_saving_", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' A source search for functions_ finds neither the input nor the output lookup, because
        ''' both literals are split inside that word.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMCIF_Are_you_sure_you_want_to_restore_the_default_machine_interface_input_functions_() As String
            Get
                ' "funct" & "ions_" gives "functions_". The output key below splits at a different
                ' point, but both must still produce the full word.
                Return ResourceManager.GetString("rs_frmMCIF_Are_you_sure_you_want_to_restore_the_default_machine_interface_input_funct" &
                        "ions_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_Are_you_sure_you_want_to_restore_the_default_machine_interface_output_functions_() As String
            Get
                ' "func" & "tions_" also gives "functions_". The split point differs from the
                ' input key, while the joined names differ only in "input" versus "output".
                Return ResourceManager.GetString("rs_frmMCIF_Are_you_sure_you_want_to_restore_the_default_machine_interface_output_func" &
                        "tions_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_Changes_made_to_the_machine_interface_configuration_have_not_been_saved_() As String
            Get
                ' No formatting step runs on this text. It is handed back exactly as the resource
                ' stores it for the chosen culture.
                Return ResourceManager.GetString("rs_frmMCIF_Changes_made_to_the_machine_interface_configuration_have_not_been_saved_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_Confirmation_Required() As String
            Get
                ' This key is title-cased, unlike the question keys above that end in an
                ' underscore. The casing is part of the name that is matched.
                Return ResourceManager.GetString("rs_frmMCIF_Confirmation_Required", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The duplicate-input and duplicate-output titles are separate keys. Each side's message
        ''' is looked up without reference to the other.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMCIF_Duplicate_Input_Functions() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_Duplicate_Input_Functions", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_Duplicate_Output_Functions() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_Duplicate_Output_Functions", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_Exit_Without_Saving_Changes() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_Exit_Without_Saving_Changes", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_frmMCIF_T() As String
            Get
                ' rs_frmMCIF_frmMCIF_T is the 20-character short key. The two longer variants
                ' below begin with it followed by an underscore.
                Return ResourceManager.GetString("rs_frmMCIF_frmMCIF_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' There are three title variants for this form, each its own key. Changing the wording of
        ''' one never changes the others.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMCIF_frmMCIF_T_FiberView___Maintenance___Machine_Interface() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_frmMCIF_T_FiberView___Maintenance___Machine_Interface", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_frmMCIF_T_Maintenance___Machine_Interface() As String
            Get
                ' Three underscores separate Maintenance from Machine_Interface, and the count
                ' must match the resource name exactly.
                Return ResourceManager.GetString("rs_frmMCIF_frmMCIF_T_Maintenance___Machine_Interface", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labEPCLevel_T() As String
            Get
                ' EPC is in capitals in labEPCLevel, and the key is matched with that casing.
                Return ResourceManager.GetString("rs_frmMCIF_labEPCLevel_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The seven input labels are fixed keys, one property each. A further input needs its own
        ''' resource entry and its own property, since nothing here builds a key from a number.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMCIF_labInput1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labInput1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labInput2_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labInput2_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labInput3_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labInput3_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labInput4_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labInput4_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labInput5_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labInput5_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labInput6_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labInput6_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labInput7_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labInput7_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labInputFunction_T() As String
            Get
                ' InputFunction, InputNumber and InputStatus are label keys separate from the
                ' seven numbered input labels.
                Return ResourceManager.GetString("rs_frmMCIF_labInputFunction_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labInputNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labInputNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labInputs_T() As String
            Get
                ' labInputs_T differs from labInput1_T by an s in place of the digit. Both are
                ' exact names, and neither is derived from the other.
                Return ResourceManager.GetString("rs_frmMCIF_labInputs_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labInputsSeparator_T() As String
            Get
                ' A separator label still has its own text key. If its entry is empty, an empty
                ' string is returned.
                Return ResourceManager.GetString("rs_frmMCIF_labInputsSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labInputStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labInputStatus_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The seven output labels follow the same rule as the inputs. Each number has its own key
        ''' and property, and none is computed.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMCIF_labOutput1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labOutput1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labOutput2_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labOutput2_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labOutput3_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labOutput3_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labOutput4_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labOutput4_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labOutput5_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labOutput5_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labOutput6_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labOutput6_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labOutput7_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labOutput7_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labOutputFunction_T() As String
            Get
                ' The output label keys match the input ones name for name, with Output in place
                ' of Input. No output key shares a lookup with its input twin.
                Return ResourceManager.GetString("rs_frmMCIF_labOutputFunction_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labOutputNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labOutputNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labOutputs_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labOutputs_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labOutputsSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labOutputsSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labOutputStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_labOutputStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_labPowerApplied_T() As String
            Get
                ' labPowerApplied_T is a single key with no numbered siblings.
                Return ResourceManager.GetString("rs_frmMCIF_labPowerApplied_T", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' As with the Standby text, this property supplies only the wording. The check that the
        ''' laser is off is not made here.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMCIF_Laser_must_be_off_to_make_changes_() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_Laser_must_be_off_to_make_changes_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_Laser_Not_Off() As String
            Get
                ' Laser_Not_Off is the short title-cased form. The sentence form above is a
                ' separate key.
                Return ResourceManager.GetString("rs_frmMCIF_Laser_Not_Off", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' The menu action texts are independent entries. A missing translation for one action does
        ''' not affect the others.
        ''' </summary>
        Public Shared ReadOnly Property rs_frmMCIF_mslAction_ChangeConfiguration_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslAction_ChangeConfiguration_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslAction_PauseTest_T() As String
            Get
                ' The mslAction segment begins with msl, not the msm used in the rs_frmMain_ menu
                ' keys, and it is matched exactly as written.
                Return ResourceManager.GetString("rs_frmMCIF_mslAction_PauseTest_T", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
