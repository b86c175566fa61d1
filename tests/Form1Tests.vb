Imports System.Threading
Imports System.Windows.Forms
Imports NAudio.CoreAudioApi
Imports Xunit

Public Class Form1Tests
    Private Shared Function Volume() As Integer
        Return New NotificationClient().GetCurrentSpeakerVolume()
    End Function

    ' Hands a line to the audio stand-in, then lets the form's timer tick as in the program.
    Private Shared Sub Send(line As String)
        MMDeviceEnumerator.Input(line)
        Dim until = DateTime.Now.AddMilliseconds(300)
        Do While DateTime.Now < until
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
    End Sub

    Private Shared Function Listening(force As Boolean) As Form1
        Dim form As New Form1()
        form.Show()
        form.IntervalUpDown.Value = 50
        form.ForceModeCheckBox.Checked = force
        form.EnableListenerCheckBox.Checked = True
        Return form
    End Function

    <Fact>
    Public Sub SettingsSetInTheWindowComeBackInANewWindow()
        Dim first As New Form1()
        first.Show()
        first.SpeakerVolUpDown.Value = 21
        first.HeadphoneVolUpDown.Value = 64
        first.IntervalUpDown.Value = 250
        Assert.Equal(250, first.Timer1.Interval)
        first.ForceModeCheckBox.Checked = Not first.ForceModeCheckBox.Checked
        first.EnableListenerCheckBox.Checked = Not first.EnableListenerCheckBox.Checked
        Dim second As New Form1()
        second.Show()
        Assert.Equal(21D, second.SpeakerVolUpDown.Value)
        Assert.Equal(64D, second.HeadphoneVolUpDown.Value)
        Assert.Equal(250D, second.IntervalUpDown.Value)
        Assert.Equal(first.ForceModeCheckBox.Checked, second.ForceModeCheckBox.Checked)
        Assert.Equal(first.EnableListenerCheckBox.Checked, second.EnableListenerCheckBox.Checked)
        second.EnableListenerCheckBox.Checked = False
        first.EnableListenerCheckBox.Checked = False
    End Sub

    <Fact>
    Public Sub PlugGivesEachOutputItsLastVolume()
        Dim form = Listening(False)
        Send("volume 12.5")
        Dim headphones = JackListener.My.MySettings.Default.headphonheoldvol
        Send("plug")
        Assert.Equal(headphones, Volume())
        Send("volume 30")
        Send("unplug")
        Assert.Equal(12, Volume())
        Send("plug")
        Assert.Equal(30, Volume())
        Send("unplug")
        form.EnableListenerCheckBox.Checked = False
    End Sub

    <Fact>
    Public Sub ForceModeGivesTheFixedLevels()
        Dim form = Listening(True)
        form.SpeakerVolUpDown.Value = 20
        form.HeadphoneVolUpDown.Value = 70
        Send("volume 45")
        Send("plug")
        Assert.Equal(70, Volume())
        Send("unplug")
        Assert.Equal(20, Volume())
        form.EnableListenerCheckBox.Checked = False
    End Sub

    <Fact>
    Public Sub PlugChangesNothingWithTheListenerOff()
        Dim form = Listening(False)
        form.EnableListenerCheckBox.Checked = False
        Send("volume 33")
        Send("plug")
        Assert.Equal(33, Volume())
        Send("unplug")
    End Sub
End Class
