<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer: it lays out the controls that Form1.vb and Form1.GameStats.vb declare.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LoginInfoPanel = New System.Windows.Forms.Panel()
        Me.UsernameTextBox = New System.Windows.Forms.TextBox()
        Me.PasswordTextBox = New System.Windows.Forms.TextBox()
        Me.OKButton = New Global.agast_war_V._1._0._0._0._0.DarkMatterButton()
        Me.LoggedInAsPanel = New System.Windows.Forms.Panel()
        Me.UsernameLabel = New System.Windows.Forms.Label()
        Me.Group = New System.Windows.Forms.Label()
        Me.StrikesLabel = New System.Windows.Forms.Label()
        Me.OpenButton = New Global.agast_war_V._1._0._0._0._0.DarkMatterButton()
        Me.SaveButton = New Global.agast_war_V._1._0._0._0._0.DarkMatterButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown12 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown13 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown14 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown15 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown18 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown19 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown20 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown21 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown22 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown23 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown24 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown25 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown26 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown27 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown28 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown29 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown30 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown31 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown32 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown33 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown34 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown35 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown36 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown37 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown38 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown39 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown40 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown41 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown42 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown43 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown44 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown45 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown46 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown47 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown48 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown49 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown50 = New System.Windows.Forms.NumericUpDown()
        '
        'LoginInfoPanel
        '
        Me.LoginInfoPanel.Location = New System.Drawing.Point(12, 12)
        Me.LoginInfoPanel.Size = New System.Drawing.Size(240, 70)
        Me.LoginInfoPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.UsernameTextBox, Me.PasswordTextBox, Me.OKButton})
        '
        'UsernameTextBox
        '
        Me.UsernameTextBox.Location = New System.Drawing.Point(6, 10)
        Me.UsernameTextBox.Size = New System.Drawing.Size(150, 20)
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.Location = New System.Drawing.Point(6, 40)
        Me.PasswordTextBox.Size = New System.Drawing.Size(150, 20)
        Me.PasswordTextBox.PasswordChar = "*"c
        '
        'OKButton
        '
        Me.OKButton.Location = New System.Drawing.Point(165, 10)
        Me.OKButton.Size = New System.Drawing.Size(65, 50)
        Me.OKButton.Text = "OK"
        '
        'LoggedInAsPanel
        '
        Me.LoggedInAsPanel.Location = New System.Drawing.Point(12, 12)
        Me.LoggedInAsPanel.Size = New System.Drawing.Size(240, 70)
        Me.LoggedInAsPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.UsernameLabel, Me.Group})
        Me.LoggedInAsPanel.Visible = False
        '
        'UsernameLabel
        '
        Me.UsernameLabel.Location = New System.Drawing.Point(6, 10)
        Me.UsernameLabel.Size = New System.Drawing.Size(220, 20)
        '
        'Group
        '
        Me.Group.Location = New System.Drawing.Point(6, 40)
        Me.Group.Size = New System.Drawing.Size(220, 20)
        '
        'StrikesLabel
        '
        Me.StrikesLabel.Location = New System.Drawing.Point(260, 12)
        Me.StrikesLabel.Size = New System.Drawing.Size(40, 20)
        Me.StrikesLabel.Text = "0"
        '
        'OpenButton
        '
        Me.OpenButton.Location = New System.Drawing.Point(260, 40)
        Me.OpenButton.Size = New System.Drawing.Size(80, 30)
        Me.OpenButton.Text = "Open"
        Me.OpenButton.Enabled = False
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(350, 40)
        Me.SaveButton.Size = New System.Drawing.Size(80, 30)
        Me.SaveButton.Text = "Save"
        Me.SaveButton.Enabled = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(12, 90)
        Me.GroupBox1.Size = New System.Drawing.Size(560, 55)
        Me.GroupBox1.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Location = New System.Drawing.Point(12, 155)
        Me.TabControl1.Size = New System.Drawing.Size(290, 200)
        Me.TabControl1.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabPage1, Me.TabPage2})
        Me.TabControl1.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Text = "PS2"
        '
        'TabPage2
        '
        Me.TabPage2.Text = "Xbox 360"
        '
        'TabControl2
        '
        Me.TabControl2.Location = New System.Drawing.Point(310, 155)
        Me.TabControl2.Size = New System.Drawing.Size(290, 200)
        Me.TabControl2.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabPage3, Me.TabPage4})
        Me.TabControl2.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.Text = "PS2"
        '
        'TabPage4
        '
        Me.TabPage4.Text = "Xbox 360"
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.NumericUpDown1, Me.NumericUpDown2, Me.NumericUpDown3, Me.NumericUpDown4})
        Me.TabPage1.Controls.AddRange(New System.Windows.Forms.Control() {Me.NumericUpDown5, Me.NumericUpDown6, Me.NumericUpDown7, Me.NumericUpDown8, Me.NumericUpDown9, Me.NumericUpDown10, Me.NumericUpDown11, Me.NumericUpDown12, Me.NumericUpDown13, Me.NumericUpDown14, Me.NumericUpDown15})
        Me.TabPage2.Controls.AddRange(New System.Windows.Forms.Control() {Me.NumericUpDown16, Me.NumericUpDown17, Me.NumericUpDown18, Me.NumericUpDown19, Me.NumericUpDown20, Me.NumericUpDown21, Me.NumericUpDown22, Me.NumericUpDown23, Me.NumericUpDown24, Me.NumericUpDown25, Me.NumericUpDown26})
        Me.TabPage3.Controls.AddRange(New System.Windows.Forms.Control() {Me.NumericUpDown27, Me.NumericUpDown28, Me.NumericUpDown29, Me.NumericUpDown30, Me.NumericUpDown31, Me.NumericUpDown32, Me.NumericUpDown33, Me.NumericUpDown34, Me.NumericUpDown35, Me.NumericUpDown36, Me.NumericUpDown37, Me.NumericUpDown38})
        Me.TabPage4.Controls.AddRange(New System.Windows.Forms.Control() {Me.NumericUpDown39, Me.NumericUpDown40, Me.NumericUpDown41, Me.NumericUpDown42, Me.NumericUpDown43, Me.NumericUpDown44, Me.NumericUpDown45, Me.NumericUpDown46, Me.NumericUpDown47, Me.NumericUpDown48, Me.NumericUpDown49, Me.NumericUpDown50})
        Me.NumericUpDown1.Location = New System.Drawing.Point(6, 20)
        Me.NumericUpDown1.Maximum = Integer.MaxValue
        Me.NumericUpDown2.Location = New System.Drawing.Point(141, 20)
        Me.NumericUpDown2.Maximum = Integer.MaxValue
        Me.NumericUpDown3.Location = New System.Drawing.Point(276, 20)
        Me.NumericUpDown3.Maximum = Integer.MaxValue
        Me.NumericUpDown4.Location = New System.Drawing.Point(411, 20)
        Me.NumericUpDown4.Maximum = Integer.MaxValue
        Me.NumericUpDown5.Location = New System.Drawing.Point(6, 6)
        Me.NumericUpDown5.Maximum = Integer.MaxValue
        Me.NumericUpDown6.Location = New System.Drawing.Point(146, 6)
        Me.NumericUpDown6.Maximum = Integer.MaxValue
        Me.NumericUpDown7.Location = New System.Drawing.Point(6, 32)
        Me.NumericUpDown7.Maximum = Integer.MaxValue
        Me.NumericUpDown8.Location = New System.Drawing.Point(146, 32)
        Me.NumericUpDown8.Maximum = Integer.MaxValue
        Me.NumericUpDown9.Location = New System.Drawing.Point(6, 58)
        Me.NumericUpDown9.Maximum = Integer.MaxValue
        Me.NumericUpDown10.Location = New System.Drawing.Point(146, 58)
        Me.NumericUpDown10.Maximum = Integer.MaxValue
        Me.NumericUpDown11.Location = New System.Drawing.Point(6, 84)
        Me.NumericUpDown11.Maximum = Integer.MaxValue
        Me.NumericUpDown12.Location = New System.Drawing.Point(146, 84)
        Me.NumericUpDown12.Maximum = Integer.MaxValue
        Me.NumericUpDown13.Location = New System.Drawing.Point(6, 110)
        Me.NumericUpDown13.Maximum = Integer.MaxValue
        Me.NumericUpDown14.Location = New System.Drawing.Point(146, 110)
        Me.NumericUpDown14.Maximum = Integer.MaxValue
        Me.NumericUpDown15.Location = New System.Drawing.Point(6, 136)
        Me.NumericUpDown15.Maximum = Integer.MaxValue
        Me.NumericUpDown16.Location = New System.Drawing.Point(6, 6)
        Me.NumericUpDown16.Maximum = Integer.MaxValue
        Me.NumericUpDown17.Location = New System.Drawing.Point(146, 6)
        Me.NumericUpDown17.Maximum = Integer.MaxValue
        Me.NumericUpDown18.Location = New System.Drawing.Point(6, 32)
        Me.NumericUpDown18.Maximum = Integer.MaxValue
        Me.NumericUpDown19.Location = New System.Drawing.Point(146, 32)
        Me.NumericUpDown19.Maximum = Integer.MaxValue
        Me.NumericUpDown20.Location = New System.Drawing.Point(6, 58)
        Me.NumericUpDown20.Maximum = Integer.MaxValue
        Me.NumericUpDown21.Location = New System.Drawing.Point(146, 58)
        Me.NumericUpDown21.Maximum = Integer.MaxValue
        Me.NumericUpDown22.Location = New System.Drawing.Point(6, 84)
        Me.NumericUpDown22.Maximum = Integer.MaxValue
        Me.NumericUpDown23.Location = New System.Drawing.Point(146, 84)
        Me.NumericUpDown23.Maximum = Integer.MaxValue
        Me.NumericUpDown24.Location = New System.Drawing.Point(6, 110)
        Me.NumericUpDown24.Maximum = Integer.MaxValue
        Me.NumericUpDown25.Location = New System.Drawing.Point(146, 110)
        Me.NumericUpDown25.Maximum = Integer.MaxValue
        Me.NumericUpDown26.Location = New System.Drawing.Point(6, 136)
        Me.NumericUpDown26.Maximum = Integer.MaxValue
        Me.NumericUpDown27.Location = New System.Drawing.Point(6, 6)
        Me.NumericUpDown27.Maximum = Integer.MaxValue
        Me.NumericUpDown28.Location = New System.Drawing.Point(146, 6)
        Me.NumericUpDown28.Maximum = Integer.MaxValue
        Me.NumericUpDown29.Location = New System.Drawing.Point(6, 32)
        Me.NumericUpDown29.Maximum = Integer.MaxValue
        Me.NumericUpDown30.Location = New System.Drawing.Point(146, 32)
        Me.NumericUpDown30.Maximum = Integer.MaxValue
        Me.NumericUpDown31.Location = New System.Drawing.Point(6, 58)
        Me.NumericUpDown31.Maximum = Integer.MaxValue
        Me.NumericUpDown32.Location = New System.Drawing.Point(146, 58)
        Me.NumericUpDown32.Maximum = Integer.MaxValue
        Me.NumericUpDown33.Location = New System.Drawing.Point(6, 84)
        Me.NumericUpDown33.Maximum = Integer.MaxValue
        Me.NumericUpDown34.Location = New System.Drawing.Point(146, 84)
        Me.NumericUpDown34.Maximum = Integer.MaxValue
        Me.NumericUpDown35.Location = New System.Drawing.Point(6, 110)
        Me.NumericUpDown35.Maximum = Integer.MaxValue
        Me.NumericUpDown36.Location = New System.Drawing.Point(146, 110)
        Me.NumericUpDown36.Maximum = Integer.MaxValue
        Me.NumericUpDown37.Location = New System.Drawing.Point(6, 136)
        Me.NumericUpDown37.Maximum = Integer.MaxValue
        Me.NumericUpDown38.Location = New System.Drawing.Point(146, 136)
        Me.NumericUpDown38.Maximum = Integer.MaxValue
        Me.NumericUpDown39.Location = New System.Drawing.Point(6, 6)
        Me.NumericUpDown39.Maximum = Integer.MaxValue
        Me.NumericUpDown40.Location = New System.Drawing.Point(146, 6)
        Me.NumericUpDown40.Maximum = Integer.MaxValue
        Me.NumericUpDown41.Location = New System.Drawing.Point(6, 32)
        Me.NumericUpDown41.Maximum = Integer.MaxValue
        Me.NumericUpDown42.Location = New System.Drawing.Point(146, 32)
        Me.NumericUpDown42.Maximum = Integer.MaxValue
        Me.NumericUpDown43.Location = New System.Drawing.Point(6, 58)
        Me.NumericUpDown43.Maximum = Integer.MaxValue
        Me.NumericUpDown44.Location = New System.Drawing.Point(146, 58)
        Me.NumericUpDown44.Maximum = Integer.MaxValue
        Me.NumericUpDown45.Location = New System.Drawing.Point(6, 84)
        Me.NumericUpDown45.Maximum = Integer.MaxValue
        Me.NumericUpDown46.Location = New System.Drawing.Point(146, 84)
        Me.NumericUpDown46.Maximum = Integer.MaxValue
        Me.NumericUpDown47.Location = New System.Drawing.Point(6, 110)
        Me.NumericUpDown47.Maximum = Integer.MaxValue
        Me.NumericUpDown48.Location = New System.Drawing.Point(146, 110)
        Me.NumericUpDown48.Maximum = Integer.MaxValue
        Me.NumericUpDown49.Location = New System.Drawing.Point(6, 136)
        Me.NumericUpDown49.Maximum = Integer.MaxValue
        Me.NumericUpDown50.Location = New System.Drawing.Point(146, 136)
        Me.NumericUpDown50.Maximum = Integer.MaxValue
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(612, 365)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LoginInfoPanel, Me.LoggedInAsPanel, Me.StrikesLabel, Me.OpenButton, Me.SaveButton, Me.GroupBox1, Me.TabControl1, Me.TabControl2})
        Me.Text = "Form1"
    End Sub
    Friend WithEvents OKButton As Global.agast_war_V._1._0._0._0._0.DarkMatterButton
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
End Class
