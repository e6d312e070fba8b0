' Stand-in for the COM library TLI (TypeLib Information, ProgId "TLI.TLIApplication"), which
' PRIRIVIK's frmSerialComms.CallByNameEx creates with CreateObject to call a member by its
' dispatch ID. Here the member is found and called by name through the VB late binder.
Imports System.Reflection
Imports System.Runtime.InteropServices

<ProgId("TLI.TLIApplication")>
Public Class TLIApplication
    ' A dispatch ID is the position of the member name in this list, plus one.
    Private Shared ReadOnly s_Names As New List(Of String)

    ''' <summary>
    ''' The dispatch ID of the named member of Obj; an unknown name throws, as the COM call does.
    ''' </summary>
    Public Function InvokeID(ByVal Obj As Object, ByVal Name As String) As Integer
        If Obj.GetType().GetMember(Name, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.IgnoreCase).Length = 0 Then
            Throw New MissingMemberException(Obj.GetType().FullName, Name)
        End If
        SyncLock s_Names
            Dim intIndex As Integer = s_Names.IndexOf(Name)
            If intIndex < 0 Then
                s_Names.Add(Name)
                intIndex = s_Names.Count - 1
            End If
            Return intIndex + 1
        End SyncLock
    End Function

    Public Function InvokeHook(ByVal Obj As Object, ByVal DispID As Integer, ByVal InvokeKind As CallType) As Object
        Return InvokeHookArray(Obj, DispID, InvokeKind, New Object() {})
    End Function

    ''' <summary>
    ''' Args come last-first, as IDispatch takes them, so {c, b, a} calls the member with a, b, c.
    ''' </summary>
    Public Function InvokeHookArray(ByVal Obj As Object, ByVal DispID As Integer, ByVal InvokeKind As CallType, ByVal Args As Object()) As Object
        Dim strName As String
        SyncLock s_Names
            strName = s_Names(DispID - 1)
        End SyncLock
        Dim varArgs As Object() = CType(Args.Clone(), Object())
        Array.Reverse(varArgs)
        Return CallByName(Obj, strName, InvokeKind, varArgs)
    End Function
End Class
