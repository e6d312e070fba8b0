Imports System.Reflection
Imports Xunit
Imports FiberViewResource = My.Resources.FiberViewResource

Public Class FiberViewResourceTests

    <Fact>
    Public Sub AnAlarmTextIsFoundByItsNumber()
        ' The log screens build the key from the number (modSubroutines GetAlarmText).
        Dim shoAlarmNumber As Short = 3520
        Dim text = FiberViewResource.ResourceManager.GetString("rs_Alarm_" & shoAlarmNumber, FiberViewResource.Culture)
        Assert.Equal("Alarm 3520", text)
    End Sub

    <Fact>
    Public Sub AFormTextIsReadUnderTheNameItsCallersUse()
        ' FiberView names the class FiberView.My.Resources.FiberViewResource.
        Assert.Equal("Unable to display corrupted alarm data log.", FiberView.My.Resources.FiberViewResource.rs_frmLogs_Unable_to_display_corrupted_alarm_data_log_)
        Assert.Equal("MELRADEX FiberView", FiberView.My.Resources.FiberViewResource.rs_frmMain_frmMain_T_MELRADEX_FiberView)
    End Sub

    <Fact>
    Public Sub ADialogShowsItsDesignersCaptions()
        ' In English the dialog's load (WriteLanguageStringsAuto) puts back its designer's title and sentence.
        Dim dialog As New FiberView.dlgPowerTestAccess
        Dim sentence As Label = Member(dialog, "Label1")
        Dim designed As String() = {dialog.Text, sentence.Text}
        dialog.Show()
        Try
            Assert.Equal(designed, {dialog.Text, sentence.Text})
        Finally
            dialog.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EveryPropertyReturnsItsText()
        Dim missing As New List(Of String)
        For Each p In GetType(FiberViewResource).GetProperties(BindingFlags.Public Or BindingFlags.Static)
            If p.PropertyType Is GetType(String) AndAlso String.IsNullOrEmpty(CStr(p.GetValue(Nothing))) Then missing.Add(p.Name)
        Next
        Assert.Empty(missing)
    End Sub

    <Fact>
    Public Sub EachLanguageShowsItsOwnTexts()
        ' The start form's language choice sets modAppDefs.eLanguage, which sets the thread's UI culture;
        ' the forms then read their texts through FiberViewResource from the satellite assemblies.
        Dim fv As Assembly = GetType(FiberView.frmMain).Assembly
        Dim language As PropertyInfo = fv.GetType("FiberView.modAppDefs").GetProperty("eLanguage", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static)
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture, uiCulture = Threading.Thread.CurrentThread.CurrentUICulture
        Try
            For Each pair As String() In {New String() {"German", "Info"}, New String() {"Chinese", "关于"}, New String() {"Japanese", "バージョン情報"}, New String() {"English", "About"}}
                language.SetValue(Nothing, [Enum].Parse(language.PropertyType, pair(0)))
                Assert.Equal(pair(1), FiberView.My.Resources.FiberViewResource.rs_About)
                ' The soak and cycle grid offers its steps in English only, and a step acts when its text equals this.
                Assert.Equal("Shutter Open", FiberView.My.Resources.FiberViewResource.rs_ShutterOpen)
            Next
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            Threading.Thread.CurrentThread.CurrentUICulture = uiCulture
        End Try
    End Sub

End Class
