Imports System.Reflection
Imports System.Threading

' Helpers shared by the tests that drive FiberView's forms and the simulated laser.
Module TestHelpers

    Friend Const AnyMember As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static

    Friend ReadOnly Fv As Assembly = GetType(FiberView.frmMain).Assembly

    ' A variable of one of FiberView's modules (they are Friend), or one of its items.
    Function Setting(ByVal moduleName As String, ByVal name As String, ByVal ParamArray index() As Object) As Object
        Dim t As Type = Fv.GetType("FiberView." & moduleName)
        Dim field As FieldInfo = t.GetField(name, AnyMember)
        Return If(field IsNot Nothing, field.GetValue(Nothing), t.GetProperty(name, AnyMember).GetValue(Nothing, index))
    End Function

    Sub SetSetting(ByVal moduleName As String, ByVal name As String, ByVal value As Object)
        Fv.GetType("FiberView." & moduleName).GetProperty(name, AnyMember).SetValue(Nothing, value)
    End Sub

    ' Runs a routine of a form or module (owner a module's name) as its timer or click runs it.
    Function Run(ByVal owner As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim t As Type = If(TypeOf owner Is String, Fv.GetType("FiberView." & owner), owner.GetType())
        Return t.GetMethod(name, AnyMember).Invoke(If(TypeOf owner Is String, Nothing, owner), args)
    End Function

    ' Runs the form timers of this thread until the condition holds or the time is up.
    Function WaitFor(ByVal condition As Func(Of Boolean), ByVal ms As Integer) As Boolean
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do Until condition()
            If watch.ElapsedMilliseconds > ms Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return True
    End Function

    ' A field or property of the object or of a base class, whatever its access.
    Function Member(ByVal owner As Object, ByVal name As String) As Object
        Dim t As Type = owner.GetType()
        Do Until t.GetField(name, AnyMember) IsNot Nothing OrElse t.GetProperty(name, AnyMember) IsNot Nothing
            t = t.BaseType
        Loop
        Dim field As FieldInfo = t.GetField(name, AnyMember)
        Return If(field IsNot Nothing, field.GetValue(owner), t.GetProperty(name, AnyMember).GetValue(owner))
    End Function

End Module
