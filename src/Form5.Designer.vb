<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TrackBar4 = New System.Windows.Forms.TrackBar
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.DateTimePicker8 = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.OKButton = New System.Windows.Forms.Button
        Me.CancelBtn = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(12, 12)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(300, 20)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Start with Windows"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(12, 36)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(300, 20)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "Show Bible verse"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Place:"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Items.AddRange(New Object() {"Top left", "Bottom left", "Top right", "Bottom right"})
        Me.ComboBox3.Location = New System.Drawing.Point(110, 60)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(202, 21)
        Me.ComboBox3.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Opacity:"
        '
        'TrackBar4
        '
        Me.TrackBar4.Location = New System.Drawing.Point(110, 88)
        Me.TrackBar4.Minimum = 1
        Me.TrackBar4.Maximum = 10
        Me.TrackBar4.Name = "TrackBar4"
        Me.TrackBar4.Size = New System.Drawing.Size(202, 45)
        Me.TrackBar4.TabIndex = 5
        Me.TrackBar4.Value = 10
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(12, 134)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(300, 20)
        Me.CheckBox5.TabIndex = 6
        Me.CheckBox5.Text = "Always on top"
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(12, 158)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(300, 20)
        Me.CheckBox6.TabIndex = 7
        Me.CheckBox6.Text = "Show date"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 185)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 20)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Background:"
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Items.AddRange(New Object() {"Resurrection", "Angel", "Nativity", "Shepherd", "Christmas", "Knocking"})
        Me.ComboBox7.Location = New System.Drawing.Point(110, 182)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(202, 21)
        Me.ComboBox7.TabIndex = 9
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(12, 213)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(90, 20)
        Me.CheckBox8.TabIndex = 10
        Me.CheckBox8.Text = "Alarm at"
        '
        'DateTimePicker8
        '
        Me.DateTimePicker8.CustomFormat = "h:mm:ss tt"
        Me.DateTimePicker8.Enabled = False
        Me.DateTimePicker8.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker8.Location = New System.Drawing.Point(110, 212)
        Me.DateTimePicker8.Name = "DateTimePicker8"
        Me.DateTimePicker8.ShowUpDown = True
        Me.DateTimePicker8.Size = New System.Drawing.Size(202, 20)
        Me.DateTimePicker8.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(12, 243)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 20)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "The alarm:"
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.Items.AddRange(New Object() {"Plays the sound", "Opens a window", "Does both"})
        Me.ComboBox9.Location = New System.Drawing.Point(110, 240)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(202, 21)
        Me.ComboBox9.TabIndex = 13
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(12, 272)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 20)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Alarm sound:"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(110, 269)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(202, 20)
        Me.TextBox10.TabIndex = 15
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(110, 295)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(98, 23)
        Me.Button10.TabIndex = 16
        Me.Button10.Text = "Browse..."
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(214, 295)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(98, 23)
        Me.Button11.TabIndex = 17
        Me.Button11.Text = "Default Sound"
        '
        'OKButton
        '
        Me.OKButton.Location = New System.Drawing.Point(156, 334)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(75, 23)
        Me.OKButton.TabIndex = 18
        Me.OKButton.Text = "OK"
        '
        'CancelBtn
        '
        Me.CancelBtn.Location = New System.Drawing.Point(237, 334)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(75, 23)
        Me.CancelBtn.TabIndex = 19
        Me.CancelBtn.Text = "Cancel"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Sounds (*.wma;*.mp3;*.wav;*.mid;*.rm;*.ram)|*.wma;*.mp3;*.wav;*.mid;*.rm;*.ram"
        '
        'Form5
        '
        Me.ClientSize = New System.Drawing.Size(324, 369)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TrackBar4)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboBox7)
        Me.Controls.Add(Me.CheckBox8)
        Me.Controls.Add(Me.DateTimePicker8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ComboBox9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.CancelBtn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form5"
        Me.Text = "Settings"
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TrackBar4 As System.Windows.Forms.TrackBar
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePicker8 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents OKButton As System.Windows.Forms.Button
    Friend WithEvents CancelBtn As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

End Class
