Imports System.Reflection
Imports PRIRIVIK
Imports Xunit

' Support for the tests of the toolbar, logs, options and maintenance screens: a simulated laser
' connected as the start form connects it, the program's own routines run by name, screens docked
' as the main window docks them and modal windows answered as a user answers them.
Module SimulatedScreens

    ' The screen docked as frmMain docks it: borderless, the size of the main window's view panel.
    Function Docked(Of T As Form)(ByVal screen As T) As T
        Dim host As New Form With {.ClientSize = New Size(800, 500)}
        Dim panel As New Panel
        Using main As New FiberView.frmMain
            panel.Size = DirectCast(Member(main, "panMainView"), Control).Size
        End Using
        host.Controls.Add(panel)
        host.Show()
        screen.Size = panel.Size
        screen.TopLevel = False
        screen.Parent = panel
        screen.Show()
        Return screen
    End Function

    ' The toolbar button is on its docked screen's toolbar and inside the screen's width.
    Sub AssertInView(ByVal screen As Form, ByVal item As String)
        Dim button As ToolStripItem = Member(screen, item)
        Assert.Equal(ToolStripItemPlacement.Main, button.Placement)
        Assert.InRange(button.Bounds.Right, 1, screen.ClientSize.Width)
    End Sub

    ' Answers every modal window that opens (dialog, message box) with its button of the given text
    ' (or its first button), after typing the given text into its file-name box or first text box;
    ' notes each window's type.
    Class Answerer
        Implements IDisposable
        Public ReadOnly Seen As New List(Of String)
        Private ReadOnly answered As New HashSet(Of Form)
        Private ReadOnly timer As New Windows.Forms.Timer With {.Interval = 100}

        Sub New(ByVal button As String, Optional ByVal text As String = Nothing)
            AddHandler timer.Tick, Sub()
                                       For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso answered.Add(x)).ToList()
                                           Seen.Add(f.GetType().Name)
                                           Dim controls As List(Of Control) = AllControls(f)
                                           Dim box As Control = If(controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown), controls.FirstOrDefault(Function(c) TypeOf c Is TextBox))
                                           If text IsNot Nothing Then box.Text = text
                                           Dim buttons As List(Of Button) = controls.OfType(Of Button).ToList()
                                           Dim answer As Button = If(buttons.FirstOrDefault(Function(b) b.Text = button), buttons.First())
                                           f.BeginInvoke(New Action(AddressOf answer.PerformClick))
                                       Next
                                   End Sub
            timer.Start()
        End Sub

        Private Shared Function AllControls(ByVal parent As Control) As List(Of Control)
            Dim all As New List(Of Control)
            For Each c As Control In parent.Controls
                all.Add(c)
                all.AddRange(AllControls(c))
            Next
            Return all
        End Function

        ' The answered windows are closed; they are disposed with the timer, so that no later test
        ' finds them open.
        Sub Dispose() Implements IDisposable.Dispose
            timer.Stop()
            timer.Dispose()
            For Each f As Form In answered
                f.Dispose()
            Next
        End Sub
    End Class

End Module
