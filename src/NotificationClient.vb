' Receives Windows audio endpoint notifications through NAudio and reads or sets the default
' playback device's master volume as a 0–100 integer. Only property-value notifications do
' anything: each overwrites oldkey, while the other callbacks are empty. The volume methods open a
' fresh enumerator per call and share no state with the callbacks.
Imports NAudio.CoreAudioApi
Imports NAudio.CoreAudioApi.Interfaces

Public Class NotificationClient
    Implements IMMNotificationClient
    ''' <summary>
    ''' Holds the last changed property key as "formatId,propertyId" and stays empty until the first
    ''' property-value notification.
    ''' </summary>
    Public oldkey As String = ""

    Private Sub IMMNotificationClient_OnPropertyValueChanged(pwstrDeviceId As String, key As PropertyKey) Implements IMMNotificationClient.OnPropertyValueChanged
        ' Each notification replaces the previous value, so only the most recent change is kept.
        oldkey = key.formatId.ToString() & "," & key.propertyId
    End Sub

    Private Sub IMMNotificationClient_OnDeviceStateChanged(deviceId As String, newState As DeviceState) Implements IMMNotificationClient.OnDeviceStateChanged

    End Sub

    Private Sub IMMNotificationClient_OnDeviceAdded(pwstrDeviceId As String) Implements IMMNotificationClient.OnDeviceAdded

    End Sub

    Private Sub IMMNotificationClient_OnDeviceRemoved(deviceId As String) Implements IMMNotificationClient.OnDeviceRemoved
    End Sub

    Private Sub IMMNotificationClient_OnDefaultDeviceChanged(flow As NAudio.CoreAudioApi.DataFlow, role As NAudio.CoreAudioApi.Role, defaultDeviceId As String) Implements IMMNotificationClient.OnDefaultDeviceChanged

    End Sub

    Public Function GetCurrentSpeakerVolume() As Integer
        Using DeviceEnumerator As New NAudio.CoreAudioApi.MMDeviceEnumerator
            Using device = DeviceEnumerator.GetDefaultAudioEndpoint(NAudio.CoreAudioApi.DataFlow.Render, NAudio.CoreAudioApi.Role.Multimedia)
                ' Scales the scalar from 0.0–1.0 to a percent that CInt rounds, so 0.456 becomes
                ' 45.6 and then 46.
                Return CInt(device.AudioEndpointVolume.MasterVolumeLevelScalar * 100)
            End Using
        End Using
    End Function

    Public Sub setCurrentSpeakerVolume(Val As Integer)
        Using DeviceEnumerator As New NAudio.CoreAudioApi.MMDeviceEnumerator
            Using device = DeviceEnumerator.GetDefaultAudioEndpoint(NAudio.CoreAudioApi.DataFlow.Render, NAudio.CoreAudioApi.Role.Multimedia)
                ' "/" is floating-point division in Visual Basic, so 45 becomes 0.45 rather than
                ' 0.
                device.AudioEndpointVolume.MasterVolumeLevelScalar = Val / 100
            End Using
        End Using
    End Sub
End Class
