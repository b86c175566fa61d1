Public Class Form1
    Private ReadOnly client As New NotificationClient
    Private ReadOnly DeviceEnumerator As New NAudio.CoreAudioApi.MMDeviceEnumerator

    Private Sub EnableListenerCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles EnableListenerCheckBox.CheckedChanged
        If EnableListenerCheckBox.Checked Then
            DeviceEnumerator.RegisterEndpointNotificationCallback(client)
        Else
            DeviceEnumerator.UnregisterEndpointNotificationCallback(client)
        End If
    End Sub

    Private Sub IntervalUpDown_ValueChanged(sender As Object, e As EventArgs) Handles IntervalUpDown.ValueChanged
        Timer1.Interval = IntervalUpDown.Value
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If client.oldkey = "" Then Return
        client.oldkey = ""
        My.Settings.headstate = Not My.Settings.headstate
        If My.Settings.headstate Then
            My.Settings.speakeroldvol = client.GetCurrentSpeakerVolume()
            client.setCurrentSpeakerVolume(If(My.Settings.ForcMode, My.Settings.headphonevol, My.Settings.headphonheoldvol))
        Else
            My.Settings.headphonheoldvol = client.GetCurrentSpeakerVolume()
            client.setCurrentSpeakerVolume(If(My.Settings.ForcMode, My.Settings.speakervol, My.Settings.speakeroldvol))
        End If
    End Sub
End Class
