' Collects an activation code typed across four text boxes of four characters each, and decides
' whether the product stays unregistered. Focus moves forward by itself when a box fills with the
' caret at its end. Backspace at the start of a box steps back and removes the last character of
' the previous box. On OK the boxes are joined into one key and checked against today's short date
' string. The key is then passed to EncryptKey and UnpackEncryptedUsageDataFile, and only when
' both the check and the unpack succeed does booUnregistered become False.
Option Explicit On

Imports FiberView.My.Resources.FiberViewResource

Public Class dlgPowerTestAccess

#Region "Public Parameters"
    ''' <summary>
    ''' Holds the joined key; it is cleared on load so that OK builds it from the four box contents
    ''' alone.
    ''' </summary>
    Private sKeyEntered As String
    ''' <summary>
    ''' Caps each box and is also the length that triggers the jump to the next box.
    ''' </summary>
    Private Const chars_per_box As Integer = 4

#End Region

#Region "Constants"

#End Region


#Region "Public Interface"

#End Region

#Region " Private Properties & Methods "

    ''' <summary>
    ''' Loads every caption from the resource strings; the three dash labels all get the same dash
    ''' string.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()
        Text = rs_dlgPowerTestAccess_dlgPowerTestAccess_T
        Cancel_Button.Text = rs_dlgPowerTestAccess_Cancel_Button_T
        OK_Button.Text = rs_OK
        Label1.Text = rs_dlgPowerTestAccess_Label1_T
        Label4.Text = rs_Dash
        Label3.Text = rs_Dash
        Label2.Text = rs_Dash
        labActivationCode.Text = rs_dlgPowerTestAccess_labActivationCode_T
        Label5.Text = rs_dlgPowerTestAccess_Label5_T

    End Sub


    Private Sub dlgRegister_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        WriteLanguageStringsAuto()

        ' MaxLength stops typing past four characters, so a length of four is the full state that
        ' the TextChanged handlers test for.
        txtActivationCode0.MaxLength = chars_per_box
        txtActivationCode1.MaxLength = chars_per_box
        txtActivationCode2.MaxLength = chars_per_box
        txtActivationCode3.MaxLength = chars_per_box

        sKeyEntered = ""
        ' Starts with the caret in the first box so typing can begin at once.
        txtActivationCode0.Select()

    End Sub

    Public Property booUnregistered() As Boolean
        Get
            Return m_booUnregistered
        End Get
        Set(ByVal value As Boolean)
            m_booUnregistered = value
        End Set
    End Property

    ''' <summary>
    ''' The field starts as True, so the dialog reports unregistered unless an OK with an accepted
    ''' key changes it.
    ''' </summary>
    Private m_booUnregistered As Boolean = True

#End Region

#Region "Events"

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim ActCodeEncrypted As Boolean

        ' For example, boxes "ABCD", "EFGH", "IJKL" and "MNOP" give "ABCDEFGHIJKLMNOP". Empty
        ' boxes add nothing, so a partly filled code still reaches the check.
        Me.sKeyEntered = Me.sKeyEntered & Me.txtActivationCode0.Text & Me.txtActivationCode1.Text & Me.txtActivationCode2.Text & Me.txtActivationCode3.Text
        ' When all four boxes are empty, the key is not checked and the result stays unregistered.
        If (Me.sKeyEntered <> "") Then
            'Now check it
            If (modSecurityRoutines.CheckValidKey(Today.ToShortDateString, Me.sKeyEntered)) Then
                Today.ToShortDateString()
                'Don't have to bother encrypting the key, but lets do it anyway
                EncryptKey(Me.sKeyEntered, "PCal")
                ' Registration hangs on the unpack result; the key and the same "PCal" label used
                ' for EncryptKey are passed in.
                If (UnpackEncryptedUsageDataFile(Me.sKeyEntered, "PCal")) Then
                    'File successfully unpacked so key has been accepted
                    Me.m_booUnregistered = False
                Else
                    Me.m_booUnregistered = True
                End If
            Else
                Me.m_booUnregistered = True
            End If
        Else
            Me.m_booUnregistered = True
        End If

        ' DialogResult is OK even when the key was rejected, so callers must read booUnregistered
        ' rather than DialogResult to learn the outcome.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel always forces the unregistered state, whatever an earlier OK set.
        Me.m_booUnregistered = True
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The first box has no earlier box to step back to, so Backspace is left to its normal
    ''' behaviour.
    ''' </summary>
    Private Sub txtActivationCode0_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtActivationCode0.KeyDown

    End Sub

    Private Sub txtActivationCode0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtActivationCode0.TextChanged

        ' Focus jumps only when the box is full and the caret is at its end, so editing inside a
        ' full box does not move focus away.
        If Len(txtActivationCode0.Text) = chars_per_box Then
            If (txtActivationCode0.SelectionStart = txtActivationCode0.Text.Length) Then
                txtActivationCode1.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' With box 0 holding "ABCD" and the caret at the start of box 1, Backspace moves focus to box
    ''' 0, trims it to "ABC" and puts the caret at its end. Box 0 is then below four characters, so
    ''' its TextChanged does not jump forward again.
    ''' </summary>
    Private Sub txtActivationCode1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtActivationCode1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If (KeyCode = System.Windows.Forms.Keys.Back) Then
            If txtActivationCode1.SelectionStart = 0 Then
                txtActivationCode0.Focus()
                If txtActivationCode0.Text.Length > 0 Then
                    txtActivationCode0.Text = txtActivationCode0.Text.Substring(0, txtActivationCode0.Text.Length - 1)
                    txtActivationCode0.SelectionStart = txtActivationCode0.Text.Length
                End If
            End If
        End If
    End Sub

    Private Sub txtActivationCode1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtActivationCode1.TextChanged

        If Len(txtActivationCode1.Text) = chars_per_box Then
            If (txtActivationCode1.SelectionStart = txtActivationCode1.Text.Length) Then
                txtActivationCode2.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same step-back rule as box 1, moving from box 2 into box 1.
    ''' </summary>
    Private Sub txtActivationCode2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtActivationCode2.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If (KeyCode = System.Windows.Forms.Keys.Back) Then
            If txtActivationCode2.SelectionStart = 0 Then
                txtActivationCode1.Focus()
                If txtActivationCode1.Text.Length > 0 Then
                    txtActivationCode1.Text = txtActivationCode1.Text.Substring(0, txtActivationCode1.Text.Length - 1)
                    txtActivationCode1.SelectionStart = txtActivationCode1.Text.Length
                End If
            End If
        End If
    End Sub

    Private Sub txtActivationCode2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtActivationCode2.TextChanged

        If Len(txtActivationCode2.Text) = chars_per_box Then
            If (txtActivationCode2.SelectionStart = txtActivationCode2.Text.Length) Then
                txtActivationCode3.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same step-back rule, moving from box 3 into box 2.
    ''' </summary>
    Private Sub txtActivationCode3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtActivationCode3.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If (KeyCode = System.Windows.Forms.Keys.Back) Then
            If txtActivationCode3.SelectionStart = 0 Then
                txtActivationCode2.Focus()
                If txtActivationCode2.Text.Length > 0 Then
                    txtActivationCode2.Text = txtActivationCode2.Text.Substring(0, txtActivationCode2.Text.Length - 1)
                    txtActivationCode2.SelectionStart = txtActivationCode2.Text.Length
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The last box has no next box to jump to, so a full last box keeps focus.
    ''' </summary>
    Private Sub txtActivationCode3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtActivationCode3.TextChanged

    End Sub


#End Region


End Class
