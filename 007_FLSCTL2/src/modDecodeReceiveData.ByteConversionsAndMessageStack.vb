Imports System.Convert
Imports System.BitConverter
Imports System.Text
Imports System.Object

Partial Module modDecodeReceiveData
    ''' <summary>
    ''' Big-endian: byByte1 is the high byte. For example, 1 and 44 give 1 * 256 + 44 = 300. The
    ''' result ranges from 0 to 65535.
    ''' </summary>
    Private Function TwoBytesToDouble(ByRef byByte1 As Byte, ByRef byByte2 As Byte) As Double
        'convert bytes into a DOUBLE to accommodate large numbers
        Dim dReturn As Double
        dReturn = CDbl(byByte1) * 256.0# + CDbl(byByte2)
        Return dReturn
    End Function

    ''' <summary>
    ''' The first byte is the most significant. The largest result is 16777215.
    ''' </summary>
    Private Function ThreeBytesToDouble(ByRef byByte1 As Byte, ByRef byByte2 As Byte, ByRef byByte3 As Byte) As Double
        'convert bytes into a DOUBLE to accommodate large numbers
        Dim dReturn As Double
        dReturn = CDbl(byByte1) * 65536.0# + CDbl(byByte2) * 256.0# + CDbl(byByte3)
        Return dReturn
    End Function
    ''' <summary>
    ''' The first byte is the most significant. The largest result, 4294967295, is still held
    ''' exactly by a Double.
    ''' </summary>
    Private Function FourBytesToDouble(ByRef byByte1 As Byte, ByRef byByte2 As Byte, ByRef byByte3 As Byte, ByRef byByte4 As Byte) As Double
        'convert bytes into a DOUBLE to accommodate large numbers
        Dim dReturn As Double
        dReturn = CDbl(byByte1) * 16777216.0# + CDbl(byByte2) * 65536.0# + CDbl(byByte3) * 256.0# + CDbl(byByte4)
        Return dReturn
    End Function
    Private Function FourBytesToUint32(ByRef byByte1 As Byte, ByRef byByte2 As Byte, ByRef byByte3 As Byte, ByRef byByte4 As Byte) As Double
        'gets four bytes and makes into a uint32
        'Convert all 4 bytes
        Dim achArray() As Byte = {byByte4, byByte3, byByte2, byByte1}
        Dim iValue As Double = System.BitConverter.ToUInt32(achArray, 0)
        Return iValue
    End Function
    Public Function NewConvertSoftwareVersionStringToNumeric(ByVal strSoftwareVersion As String) As Long
        'converts a sofware version string into numeric for easier comparison
        Dim rVal As Long
        Dim strTempVersion As String
        If strSoftwareVersion.Length > 3 Then
            ' Only the last three characters count. A shorter string gives 0.
            strTempVersion = strSoftwareVersion.Substring(strSoftwareVersion.Length - 3)
        Else
            strTempVersion = strSoftwareVersion
        End If
        If strTempVersion.Length = 3 Then
            'need to add a dot and convert character to numeric
            Try
                ' Val reads leading digits only, so for "2A5" it yields 2, giving 2000.
                Dim im As Integer = Val(Left(strTempVersion, 1)) * 1000
                ' Asc takes the first of the last two characters, which is the middle one. For "A"
                ' (65) this gives 650, so "2A5" becomes 2000 + 650 + 5 = 2655.
                Dim ie As Integer = Asc(Right(strTempVersion, 2)) * 10
                Dim ip As Integer = Val(Right(strTempVersion, 1))
                rVal = im + ie + ip
            Catch ex As Exception
                rVal = 0
            End Try
        Else
            rVal = 0
        End If
        Return rVal
    End Function
    Private Function ConvertBytesToAlarmWarnCode(ByVal byt1 As Byte, ByVal byt2 As Byte, ByVal byt3 As Byte, ByVal byt4 As Byte) As String
        'converts up to 4 bytes to a single value
        Dim rVal As String
        'if digits 5 and 6 are not used then we will just treat is as an integer
        If byt3 = 0 And byt4 = 0 Then
            rVal = Convert.ToString(TwoBytesToDouble(byt1, byt2))
        ElseIf byt1 > 0 And byt2 > 0 And byt3 > 0 And byt4 > 0 Then
            rVal = Encoding.ASCII.GetString(New Byte() {byt1, byt2, byt3, byt4})
        Else
            'error
            rVal = "0"
        End If
        Return rVal
    End Function

End Module
''' <summary>
''' This class is used to track all sent and responses to check that we have received all that has been sent 
''' an excluded for the automatic sending commands
''' </summary>
''' <remarks></remarks>
Module modMessageStack
    Structure StackItem
        Public _name As String
        Public _time As Long
    End Structure
    Private msgStack As New List(Of StackItem)
    Private tmrTimeout As New System.Timers.Timer
    Private strTimedoutMessage As String

    Sub New()
        ' The handler runs every 2 seconds, so a message older than 5 seconds is counted between 5
        ' and 7 seconds after it was sent.
        AddHandler tmrTimeout.Elapsed, New System.Timers.ElapsedEventHandler(AddressOf OnTimeoutEvent)
        tmrTimeout.Interval = 2000
        tmrTimeout.Enabled = True

        GC.KeepAlive(tmrTimeout)
    End Sub
    Public Sub EmptyMessageStack()
        SyncLock msgStack
            msgStack.Clear()
        End SyncLock
    End Sub
    Public Sub Finalize()
        tmrTimeout.Enabled = False
    End Sub
    Public Sub AddMessageToStack(ByVal sName As String)
        Try
            Dim mItem As New StackItem
            mItem._name = sName
            ' Ticks are 100 ns units, so 5 seconds equals 50,000,000 ticks.
            mItem._time = Now.Ticks
            SyncLock msgStack
                msgStack.Add(mItem)
            End SyncLock
        Catch ex As Exception

        End Try
    End Sub
    Public Sub RemoveMessageFromStack(ByVal sName As String)
        Dim mList As List(Of StackItem)

        Try
            SyncLock msgStack
            mList = New List(Of StackItem)(msgStack)
            If mList.Count > 0 Then
                For Each m As StackItem In mList
                    If m._name = sName Then
                        ' Only the first entry with this name is removed, and later duplicates
                        ' stay queued.
                        msgStack.Remove(m)
                        Exit For
                    End If
                Next
            End If
            End SyncLock
        Catch ex As Exception

        End Try
    End Sub
    Public Function CheckMessageStack() As String
        'checks any message present after 5 seconds
        Dim rVal As String = ""
        Try
            Dim mList As List(Of StackItem)
            SyncLock msgStack
                mList = New List(Of StackItem)(msgStack)
            End SyncLock
            If mList.Count > 0 Then
                ' Entries are appended in send order, so index 0 is the oldest.
                Dim span As New TimeSpan(Now.Ticks - mList(0)._time)
                Dim delay As Double = span.TotalSeconds
                If delay > 5 Then
                    rVal = mList(0)._name
                    RemoveMessageFromStack(mList(0)._name)
                Else
                    rVal = ""
                End If
            End If
        Catch ex As Exception

        End Try
        Return rVal
    End Function
    Public Function RemoveAllOldMessagesFromStack() As Int16
        'checks any message present after 5 seconds
        Dim rVal As Int16
        Dim i As StackItem
        Dim y As Integer = msgStack.Count

        Try
            If msgStack.Count > 0 Then
                Dim mList As List(Of StackItem)
                SyncLock msgStack
                    mList = New List(Of StackItem)(msgStack)
                End SyncLock
                For Each i In mList
                    Dim span As New TimeSpan(Now.Ticks - i._time)
                    Dim delay As Double = span.TotalSeconds
                    If delay > 5 Then
                        RemoveMessageFromStack(i._name)
                    Else
                        ' Entries are in time order, so none after this one can be older.
                        Exit For
                    End If
                Next
            End If
            ' The count is taken after CheckMessageStack has already removed its entry, so that
            ' entry is not counted twice.
            rVal = y - msgStack.Count
        Catch ex As Exception

        End Try
        Return rVal
    End Function

    Private Sub OnTimeoutEvent(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)
        'check for messages which have not received a response within 5 seconds
        strTimedoutMessage = CheckMessageStack()
        If strTimedoutMessage <> "" Then
            'means we have received no response so remove and update the error counts
            CommsController.mdMessageTimeouts += 1
            Dim iCount As Int16 = RemoveAllOldMessagesFromStack()
            CommsController.mdMessageTimeouts += iCount
        End If
    End Sub

End Module
