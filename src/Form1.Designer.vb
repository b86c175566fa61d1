<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.EnableListenerCheckBox = New CheckBox()
        Me.SpeakerVolLabel = New Label()
        Me.SpeakerVolUpDown = New NumericUpDown()
        Me.HeadphoneVolLabel = New Label()
        Me.HeadphoneVolUpDown = New NumericUpDown()
        Me.IntervalLabel = New Label()
        Me.IntervalUpDown = New NumericUpDown()
        Me.ForceModeCheckBox = New CheckBox()
        Me.Timer1 = New Timer()
        Me.EnableListenerCheckBox.AutoSize = True
        Me.EnableListenerCheckBox.Location = New Point(12, 12)
        Me.EnableListenerCheckBox.Text = "Enable listener"
        Me.EnableListenerCheckBox.DataBindings.Add(New Binding("Checked", My.Settings, "Enablelistener", True, DataSourceUpdateMode.OnPropertyChanged))
        Me.SpeakerVolLabel.AutoSize = True
        Me.SpeakerVolLabel.Location = New Point(12, 44)
        Me.SpeakerVolLabel.Text = "Speaker volume"
        Me.SpeakerVolUpDown.Location = New Point(150, 42)
        Me.SpeakerVolUpDown.DataBindings.Add(New Binding("Value", My.Settings, "speakervol", True, DataSourceUpdateMode.OnPropertyChanged))
        Me.HeadphoneVolLabel.AutoSize = True
        Me.HeadphoneVolLabel.Location = New Point(12, 72)
        Me.HeadphoneVolLabel.Text = "Headphone volume"
        Me.HeadphoneVolUpDown.Location = New Point(150, 70)
        Me.HeadphoneVolUpDown.DataBindings.Add(New Binding("Value", My.Settings, "headphonevol", True, DataSourceUpdateMode.OnPropertyChanged))
        Me.IntervalLabel.AutoSize = True
        Me.IntervalLabel.Location = New Point(12, 100)
        Me.IntervalLabel.Text = "Interval (ms)"
        Me.IntervalUpDown.Location = New Point(150, 98)
        Me.IntervalUpDown.Maximum = 60000
        Me.IntervalUpDown.Minimum = 1
        Me.IntervalUpDown.DataBindings.Add(New Binding("Value", My.Settings, "triggInterval", True, DataSourceUpdateMode.OnPropertyChanged))
        Me.ForceModeCheckBox.AutoSize = True
        Me.ForceModeCheckBox.Location = New Point(12, 128)
        Me.ForceModeCheckBox.Text = "Force mode"
        Me.ForceModeCheckBox.DataBindings.Add(New Binding("Checked", My.Settings, "ForcMode", True, DataSourceUpdateMode.OnPropertyChanged))
        Me.Timer1.Enabled = True
        Me.ClientSize = New Size(280, 160)
        Me.Controls.Add(Me.EnableListenerCheckBox)
        Me.Controls.Add(Me.SpeakerVolLabel)
        Me.Controls.Add(Me.SpeakerVolUpDown)
        Me.Controls.Add(Me.HeadphoneVolLabel)
        Me.Controls.Add(Me.HeadphoneVolUpDown)
        Me.Controls.Add(Me.IntervalLabel)
        Me.Controls.Add(Me.IntervalUpDown)
        Me.Controls.Add(Me.ForceModeCheckBox)
        Me.Text = "JackListener"
    End Sub

    Friend WithEvents EnableListenerCheckBox As CheckBox
    Friend WithEvents SpeakerVolLabel As Label
    Friend WithEvents SpeakerVolUpDown As NumericUpDown
    Friend WithEvents HeadphoneVolLabel As Label
    Friend WithEvents HeadphoneVolUpDown As NumericUpDown
    Friend WithEvents IntervalLabel As Label
    Friend WithEvents IntervalUpDown As NumericUpDown
    Friend WithEvents ForceModeCheckBox As CheckBox
    Friend WithEvents Timer1 As Timer
End Class
