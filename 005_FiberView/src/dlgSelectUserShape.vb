' Modal dialog that shows a message and a read-only drop-down of fifty numbered user-defined shape
' entries. It preselects intRequestedIndex when it loads and closes with OK or Cancel as its
' DialogResult.
Option Strict On
Option Explicit On

Imports FiberView.My.Resources.FiberViewResource

Public Class dlgSelectUserShape

    Private Sub WriteLanguageStringsAuto()
        'avoid getting string from ressource file at runtime
        OK_Button.Text = rs_OK
        Cancel_Button.Text = rs_dlgSelectUserShape_Cancel_Button_T
        labMessage.Text = rs_dlgSelectUserShape_labMessage_T
    End Sub
    ''' <summary>
    ''' Load reads this only once, so it has to be set before the form is shown. A value of 0
    ''' selects the first entry and 49 the last.
    ''' </summary>
    Private m_intRequestedIndex As Integer = 0
    Public Property intRequestedIndex() As Integer
        Get
            Return m_intRequestedIndex
        End Get
        Set(ByVal value As Integer)
            m_intRequestedIndex = value
        End Set
    End Property
    Private Sub dlgSelectUserShape_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WriteLanguageStringsAuto()
        cboUserShape.DropDownStyle = ComboBoxStyle.DropDownList
        For i As Integer = 1 To 50
            cboUserShape.Items.Add(rs_dlgSelectUserShape_User_Defined_ & i.ToString)
        Next
        ' Item i sits at index i-1, so an index of 2 shows the entry ending in 3. Values above 49
        ' or below -1 throw.
        cboUserShape.SelectedIndex = m_intRequestedIndex
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Setting DialogResult makes ShowDialog return OK to the caller, and Close then ends the
        ' modal loop.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
