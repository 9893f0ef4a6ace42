Imports System.Globalization
''' <summary>
''' The settings window. Form1 shows it first and then sets the current values through the
''' optionN_set properties. Changes to 2 to 7 made by the user apply at once through SettingEvent;
''' OK hands all ten values to Form1, which saves them.
''' </summary>
Public Class Form5
    Public Event SettingEvent(ByVal choice As Integer, ByVal Intvalue As Integer, ByVal BValue As Boolean)
    Public Event AlarmEvent(ByVal AlarmValStr As String)
    Public Event OkButtonClicked(ByVal first As Boolean, ByVal second As Boolean, ByVal third As Integer, ByVal forth As Integer, ByVal fifth As Boolean, ByVal sixth As Boolean, ByVal seventh As Integer, ByVal eighth As String, ByVal ninth As Integer, ByVal tenth As String)

    Public WriteOnly Property option1_set() As Boolean
        Set(ByVal value As Boolean)
            CheckBox1.Checked = value
        End Set
    End Property
    Public WriteOnly Property option2_set() As Boolean
        Set(ByVal value As Boolean)
            CheckBox2.Checked = value
        End Set
    End Property
    ' 1 to 4 are top left, bottom left, top right and bottom right, as in Form1.getLocationPoint.
    Public WriteOnly Property option3_set() As Integer
        Set(ByVal value As Integer)
            ComboBox3.SelectedIndex = value - 1
        End Set
    End Property
    ' Opacity in tenths, 1 to 10.
    Public WriteOnly Property option4_set() As Integer
        Set(ByVal value As Integer)
            TrackBar4.Value = value
        End Set
    End Property
    Public WriteOnly Property option5_set() As Boolean
        Set(ByVal value As Boolean)
            CheckBox5.Checked = value
        End Set
    End Property
    Public WriteOnly Property option6_set() As Boolean
        Set(ByVal value As Boolean)
            CheckBox6.Checked = value
        End Set
    End Property
    ' 1 to 6 in the order of Form1.getBgImage.
    Public WriteOnly Property option7_set() As Integer
        Set(ByVal value As Integer)
            ComboBox7.SelectedIndex = value - 1
        End Set
    End Property
    ' The alarm time written like "7:30:00 AM", or "" when the alarm is off.
    Public WriteOnly Property option8_set() As String
        Set(ByVal value As String)
            If value <> "" Then DateTimePicker8.Value = DateTime.Parse(value, CultureInfo.InvariantCulture)
            CheckBox8.Checked = value <> ""
        End Set
    End Property
    ' 0 sound, 1 window, 2 both.
    Public WriteOnly Property option9_set() As Integer
        Set(ByVal value As Integer)
            ComboBox9.SelectedIndex = value
        End Set
    End Property
    ' "Default Sound" or the path of a sound file.
    Public WriteOnly Property option10_set() As String
        Set(ByVal value As String)
            TextBox10.Text = value
        End Set
    End Property
    Public WriteOnly Property demoOption() As Boolean
        Set(ByVal value As Boolean)
            Me.Text = If(value, "Settings (Demo Version)", "Settings")
        End Set
    End Property

    Private Function AlarmValue() As String
        If CheckBox8.Checked Then Return DateTimePicker8.Value.ToString("h:mm:ss tt", CultureInfo.InvariantCulture)
        Return ""
    End Function

    ' Click, SelectionChangeCommitted and Scroll come from the user only, so setting the current
    ' values above raises no SettingEvent.
    Private Sub CheckBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        RaiseEvent SettingEvent(2, 0, CheckBox2.Checked)
    End Sub
    Private Sub ComboBox3_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectionChangeCommitted
        RaiseEvent SettingEvent(3, ComboBox3.SelectedIndex + 1, False)
    End Sub
    Private Sub TrackBar4_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar4.Scroll
        RaiseEvent SettingEvent(4, TrackBar4.Value, False)
    End Sub
    Private Sub CheckBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.Click
        RaiseEvent SettingEvent(5, 0, CheckBox5.Checked)
    End Sub
    Private Sub CheckBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.Click
        RaiseEvent SettingEvent(6, 0, CheckBox6.Checked)
    End Sub
    Private Sub ComboBox7_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectionChangeCommitted
        RaiseEvent SettingEvent(7, ComboBox7.SelectedIndex + 1, False)
    End Sub
    Private Sub Alarm_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged, DateTimePicker8.ValueChanged
        DateTimePicker8.Enabled = CheckBox8.Checked
        RaiseEvent AlarmEvent(AlarmValue())
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then TextBox10.Text = OpenFileDialog1.FileName
    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        TextBox10.Text = "Default Sound"
    End Sub
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        RaiseEvent OkButtonClicked(CheckBox1.Checked, CheckBox2.Checked, ComboBox3.SelectedIndex + 1, TrackBar4.Value, CheckBox5.Checked, CheckBox6.Checked, ComboBox7.SelectedIndex + 1, AlarmValue(), ComboBox9.SelectedIndex, TextBox10.Text)
        Me.Close()
    End Sub
    Private Sub CancelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBtn.Click
        Me.Close()
    End Sub
End Class
