Imports Xunit

Public Class Form1Tests
    <Fact>
    Public Sub SettingsSetInTheWindowComeBackInANewWindow()
        Dim first As New Form1()
        first.Show()
        first.SpeakerVolUpDown.Value = 21
        first.HeadphoneVolUpDown.Value = 64
        first.IntervalUpDown.Value = 250
        first.ForceModeCheckBox.Checked = Not first.ForceModeCheckBox.Checked
        first.EnableListenerCheckBox.Checked = Not first.EnableListenerCheckBox.Checked
        Dim second As New Form1()
        second.Show()
        Assert.Equal(21D, second.SpeakerVolUpDown.Value)
        Assert.Equal(64D, second.HeadphoneVolUpDown.Value)
        Assert.Equal(250D, second.IntervalUpDown.Value)
        Assert.Equal(first.ForceModeCheckBox.Checked, second.ForceModeCheckBox.Checked)
        Assert.Equal(first.EnableListenerCheckBox.Checked, second.EnableListenerCheckBox.Checked)
    End Sub
End Class
