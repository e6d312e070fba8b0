''' <summary>
''' Keeps a growable array of registered LaserEvent listeners, indexed from 1 with slot 0 unused,
''' and fans events out to them. Registering reuses the first empty slot or grows the array by one,
''' and the slot number is stored in NotifyID; with slots 1 and 2 filled, a new listener lands in
''' slot 3. Removal clears that slot, and broadcasting drops any listener whose Notify raises an
''' error other than -2147418107.
''' </summary>
Friend Module modEvents
    Friend g_Notify() As LaserEvent
    Friend g_MaxNotify As Short

    Friend Sub AddNotify(ByRef objNotify As Object)

        Dim n As Short
        For n = 1 To g_MaxNotify
            If g_Notify(n) Is Nothing Then Exit For
        Next n
        If n > g_MaxNotify Then
            g_MaxNotify += 1S
            ReDim Preserve g_Notify(0 To g_MaxNotify)
        End If
        g_Notify(n) = CType(objNotify, LaserEvent)
        g_Notify(n).NotifyID = CByte(n)

    End Sub

	Friend Sub DeleteNotify(ByRef objNotify As Object)
		g_Notify(objNotify.NotifyID) = Nothing
	End Sub

    Friend Sub DoNotify(ByRef nEvent As LaserEvent.NotifyEvents, ByRef bytLaserNetworkIDNumber As Byte, Optional ByRef byData As Byte = Nothing, Optional ByRef strData As String = "")

        On Error Resume Next
        Dim n As Short
        For n = 1 To g_MaxNotify
            If Not (g_Notify(n) Is Nothing) Then
                If IsNothing(byData) And IsNothing(strData) Then
                    g_Notify(n).Notify(nEvent, bytLaserNetworkIDNumber, 0, "")
                ElseIf IsNothing(strData) Then
                    g_Notify(n).Notify(nEvent, bytLaserNetworkIDNumber, byData, "")
                Else
                    g_Notify(n).Notify(nEvent, bytLaserNetworkIDNumber, byData, strData)
                End If
                If Err.Number Then
                    If Err.Number <> -2147418107 Then g_Notify(n) = Nothing
                    Err.Clear()
                End If
            End If
        Next n

    End Sub
End Module
