Partial Public Class frmLaserModules
    Inherits System.Windows.Forms.Form

    Public Delegate Sub FormModulesDockedEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Populates a list of keys that the user can use to continue entering values in text fields.
    ''' After reaching the maximum number of digits in the field, the user can add a trailing zero
    ''' to the end of the current selected digits to increase the magnitude of the number in the field.
    ''' </summary>
    Public Sub populateNumericKeyList()
        numKeys.Add(Keys.D0)
        numKeys.Add(Keys.D1)
        numKeys.Add(Keys.D2)
        numKeys.Add(Keys.D3)
        numKeys.Add(Keys.D4)
        numKeys.Add(Keys.D5)
        numKeys.Add(Keys.D6)
        numKeys.Add(Keys.D7)
        numKeys.Add(Keys.D8)
        numKeys.Add(Keys.D9)
        ' Keypad digits are separate Keys values from the top-row digits, so both sets are listed.
        numKeys.Add(Keys.NumPad0)
        numKeys.Add(Keys.NumPad1)
        numKeys.Add(Keys.NumPad2)
        numKeys.Add(Keys.NumPad3)
        numKeys.Add(Keys.NumPad4)
        numKeys.Add(Keys.NumPad5)
        numKeys.Add(Keys.NumPad6)
        numKeys.Add(Keys.NumPad7)
        numKeys.Add(Keys.NumPad8)
        numKeys.Add(Keys.NumPad9)
    End Sub

    ''' <summary>
    ''' Navigation, focus and deletion keys that stay allowed alongside digits.
    ''' </summary>
    Public Sub populateOtherKeyList()
        othKeys.Add(Keys.Up)
        othKeys.Add(Keys.Down)
        othKeys.Add(Keys.Left)
        othKeys.Add(Keys.Right)
        othKeys.Add(Keys.PageUp)
        othKeys.Add(Keys.PageDown)
        othKeys.Add(Keys.Tab)
        othKeys.Add(Keys.Back)
        othKeys.Add(Keys.Enter)
    End Sub

End Class
