Imports System.Reflection
Imports System.Threading

' Helpers shared by the tests that drive FiberView's forms and the simulated laser.
Module TestHelpers

    Friend Const AnyMember As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static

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
        Return If(t.GetField(name, AnyMember)?.GetValue(owner), t.GetProperty(name, AnyMember).GetValue(owner))
    End Function

End Module
